Imports DevExpress.XtraCharts


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "   Event Handlers"

    ''' <summary>
    ''' Writes the uploaded flight and its notes to an .rff file as one binary-serialized
    ''' FlightRecord. AnalyzeButton5_Click reads that file back through FlightRecordBinder, so both
    ''' handlers must agree on the FlightRecord shape.
    ''' </summary>
    Private Sub AnalyzeButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnalyzeButton4.Click
        Dim BinaryWrite As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim Record As FlightRecord

        SaveFileDialog1.InitialDirectory = My.Settings.StoragePath
        SaveFileDialog1.Title = "Save RRC3 Flight File Data"
        SaveFileDialog1.DefaultExt = ".rff"
        SaveFileDialog1.Filter = "RRC3 Flight File (*.rff)|*.rff"
        ' When NoteUpdates is True, the dialog offers the name shown in FlightFileLabel. Saving
        ' again after the notes change then targets the file already loaded. Otherwise the name
        ' starts blank.
        If NoteUpdates = True Then
            SaveFileDialog1.FileName = FlightFileLabel.Text
        Else
            SaveFileDialog1.FileName = ""
        End If

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' The record pairs the current CommSupport.DataUploadList with the notes text from
                ' FlightNotesForm. These are the two values a load restores.
                Record = New FlightRecord
                Record.FlightData = CommSupport.DataUploadList
                Record.Notes = FlightNotesForm.TextBox1.Text

                ' FileMode.Create replaces any existing file of that name instead of appending to
                ' it.
                Dim OutputStream As New System.IO.FileStream(SaveFileDialog1.FileName, IO.FileMode.Create)
                BinaryWrite = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
                BinaryWrite.Serialize(OutputStream, Record)
                OutputStream.Close()
                ' The label and NoteUpdates change only after Serialize returns. A failed write
                ' leaves both as they were and goes to the error dialog.
                FlightFileLabel.Text = IO.Path.GetFileName(SaveFileDialog1.FileName)
                NoteUpdates = False
            Catch ex As Exception
                ErrorDialog(ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads an .rff file, replaces the upload list and the notes with its contents, then rebuilds
    ''' the graph from the new list.
    ''' </summary>
    Private Sub AnalyzeButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnalyzeButton5.Click
        OpenFileDialog1.InitialDirectory = My.Settings.StoragePath
        OpenFileDialog1.Title = "Load RRC3 Flight File Data"
        OpenFileDialog1.Filter = "RRC3 Flight File (*.rff)|*.rff"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim Record As FlightRecord
            Try
                ' The wait cursor is set only once SystemRunning is True. The Finally below
                ' restores the default cursor whether the load succeeds or fails.
                If SystemRunning Then Cursor = Cursors.WaitCursor
                Using InputStream As New System.IO.FileStream(OpenFileDialog1.FileName, IO.FileMode.Open)
                    Dim BinaryRead As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    ' Only the types of a flight record are built from the file.
                    BinaryRead.Binder = New FlightRecordBinder()
                    ' A root object that is not a FlightRecord fails this cast. It then reaches
                    ' the same Catch as a binder rejection.
                    Record = CType(BinaryRead.Deserialize(InputStream), FlightRecord)
                End Using

                ' The list is replaced before ProcessUploadList runs, so the graph is rebuilt from
                ' the file's data and not from the previous upload.
                CommSupport.DataUploadList = Record.FlightData
                FlightNotesForm.TextBox1.Text = Record.Notes
                ' The graph is cleared and its controls disabled before processing, so the old
                ' plot is not left in place while the new list is drawn.
                ClearGraph(True)
                DisableGraphControls()
                ProcessUploadList()
                FlightFileLabel.Text = IO.Path.GetFileName(OpenFileDialog1.FileName)
            Catch ex As Exception
                ErrorDialog(ex.ToString)
            Finally
                Cursor = Cursors.Default
            End Try
            ' This sits outside the Try, so NoteUpdates is cleared after any load attempt the user
            ' confirmed, including one that failed.
            NoteUpdates = False
        End If

    End Sub

    ''' <summary>
    ''' Serialization binder for flight files. The file's type names decide which local type each
    ''' object becomes, and only three types are accepted.
    ''' </summary>
    Private Class FlightRecordBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        ' Accept only the types that make up a flight record, as SettingsListBinder does for a
        ' settings list. Any other type throws SerializationException, which the load's Catch
        ' turns into the error dialog.

        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            ' Only the type name is compared. The assemblyName argument is ignored, so any record
            ' carrying this full name binds to the local FlightRecord.
            If typeName = GetType(FlightRecord).FullName Then
                Return GetType(FlightRecord)
            End If
            ' A generic list's type name embeds its element type with assembly details. A prefix
            ' test accepts any List of Int16 without comparing the text after the comma.
            If typeName.StartsWith("System.Collections.Generic.List`1[[System.Int16,") Then
                Return GetType(List(Of Short))
            End If
            ' The list's stored items arrive as a separate Int16 array object, so the array type
            ' must be allowed too or the list could not be rebuilt.
            If typeName = "System.Int16[]" Then
                Return GetType(Short())
            End If
            Throw New System.Runtime.Serialization.SerializationException("Unexpected type in flight file: " + typeName)
        End Function

    End Class

    ''' <summary>
    ''' Exports the plotted flight as CSV with one row per Altitude point. Optional columns follow
    ''' the same checkbox order as the header line.
    ''' </summary>
    Private Sub AnalyzeButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnalyzeButton6.Click
        Dim CSVWrite As IO.StreamWriter = Nothing
        Dim LineItem As String
        Dim ElapsedTime As Single
        Dim PointIndex As Integer

        SaveFileDialog1.InitialDirectory = My.Settings.StoragePath
        SaveFileDialog1.Title = "Save RRC3 Flight Data to CSV File"
        SaveFileDialog1.DefaultExt = ".csv"
        SaveFileDialog1.Filter = "Excel CSV file (*.csv)|*.csv"
        SaveFileDialog1.FileName = ""
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                CSVWrite = My.Computer.FileSystem.OpenTextFileWriter(SaveFileDialog1.FileName, False)

                ' The header and each row add their optional columns in the same order: Velocity,
                ' Temperature, Events, Voltages. Changing one order without the other misaligns
                ' the file.
                LineItem = "Time,Altitude,Pressure"
                If VelCheckBox.Checked Then LineItem &= ",Velocity"
                If TempCheckBox.Checked Then
                    LineItem &= ",Temperature"
                End If
                If EventCheckBox.Checked Then LineItem &= ",Events"
                If VoltCheckBox.Checked Then LineItem &= ",Voltages"
                CSVWrite.WriteLine(LineItem)

                'create line for each altitude data point
                ElapsedTime = 0
                ' The Altitude series drives the row count. Every other column is read by the same
                ' PointIndex, or by PointIndex / 20.
                For PointIndex = 0 To ChartControl2.Series("Altitude").Points.Count - 1
                    'create line for each altitude data point
                    LineItem = Format(ElapsedTime, "0.00") & "," & ChartControl2.Series("Altitude").Points(PointIndex).Values(0).ToString
                    ' Pressure comes from FlightMillibarList at the same index as the altitude
                    ' point, so that list must hold at least as many entries as the Altitude
                    ' series.
                    LineItem &= "," & Format(FlightMillibarList(PointIndex), "0.00")
                    ' Velocity is indexed one-to-one with Altitude. If the Velocity series is
                    ' shorter, the lookup throws, the outer Catch shows the error, and the export
                    ' stops at that row.
                    If VelCheckBox.Checked Then LineItem &= "," & ChartControl2.Series("Velocity").Points(PointIndex).Values(0).ToString
                    If TempCheckBox.Checked Then
                        LineItem &= ","
                        Try
                            ' Temperature has one point per 20 altitude points. For example,
                            ' PointIndex 45 gives Int(2.25) = 2. A missing point leaves an empty
                            ' cell, because the inner Catch swallows the error.
                            LineItem &= ChartControl2.Series("Temperature").Points(CInt(Int(PointIndex / 20))).Values(0).ToString
                        Catch
                        End Try
                    End If
                    If EventCheckBox.Checked Then
                        ' The tests run in order Drogue, Main, Aux. If two event indices are
                        ' equal, only the first match is written for that row.
                        If PointIndex = FlightDrogueIndex Then
                            LineItem &= ", Drogue"
                        ElseIf PointIndex = FlightMainIndex Then
                            LineItem &= ", Main"
                        ElseIf PointIndex = FlightAuxIndex Then
                            LineItem &= ", Aux"
                        Else
                            LineItem &= ", -"
                        End If
                    End If
                    If VoltCheckBox.Checked Then
                        LineItem &= ","
                        Try
                            ' Voltage uses the same divide-by-20 index as Temperature. A missing
                            ' point also leaves an empty cell.
                            LineItem &= ChartControl2.Series("Voltage").Points(CInt(Int(PointIndex / 20))).Values(0).ToString
                        Catch
                        End Try
                    End If

                    CSVWrite.WriteLine(LineItem)
                    ' Each row is 0.05 s after the previous one, so rows 0, 1 and 2 are stamped
                    ' 0.00, 0.05 and 0.10.
                    ElapsedTime += 0.05
                Next PointIndex
            Catch ex As Exception
                ErrorDialog(ex.ToString)
            Finally
                ' A failure part way still writes the rows built so far and frees the file.
                If CSVWrite IsNot Nothing Then CSVWrite.Close()
            End Try
        End If
    End Sub

    Private Sub AnalyzeButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnalyzeButton7.Click
        ' ShowDialog is modal, so this handler returns only when the log manager closes.
        FlightLogManagerForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Resets CommSupport to no connection and the Initialized mode. The status timer then
    ''' re-enables the buttons that require ConnectStatus None.
    ''' </summary>
    Private Sub AnalyzeButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnalyzeButton8.Click
        CommSupport.ConnectStatus = ConnectStatii.None
        CommSupport.CommMode = CommModes.Initialized
    End Sub

    Private Sub AnalyzeButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnalyzeButton9.Click
        ' Print preview scales the chart to fit the page. Without the printing library, only the
        ' error dialog is shown.
        If ChartControl2.IsPrintingAvailable = True Then
            ChartControl2.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
            ChartControl2.ShowPrintPreview()
        Else
            ErrorDialog("DevExpress.XtraPrinting DLL is not found")
        End If
    End Sub

    ''' <summary>
    ''' Fills InspectionForm's grid with the same columns and values as the CSV export, then shows
    ''' it modally.
    ''' </summary>
    Private Sub AnalyzeButton10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnalyzeButton10.Click
        Dim ElapsedTime As Single
        Dim PointIndex As Integer

        ' Rows are cleared and ColumnCount is reset to 3, so columns added by a previous run with
        ' other checkboxes ticked are dropped before this run adds its own.
        InspectionForm.DataGridView1.Rows.Clear()

        InspectionForm.DataGridView1.ColumnCount = 3
        InspectionForm.DataGridView1.Columns(0).Name = "Time"
        InspectionForm.DataGridView1.Columns(1).Name = "Altitude"
        InspectionForm.DataGridView1.Columns(2).Name = "Pressure"

        If VelCheckBox.Checked Then
            InspectionForm.DataGridView1.ColumnCount += 1
            InspectionForm.DataGridView1.Columns(InspectionForm.DataGridView1.ColumnCount - 1).Name = "Velocity"
        End If
        If TempCheckBox.Checked Then
            InspectionForm.DataGridView1.ColumnCount += 1
            InspectionForm.DataGridView1.Columns(InspectionForm.DataGridView1.ColumnCount - 1).Name = "Temperature"
        End If
        If EventCheckBox.Checked Then
            InspectionForm.DataGridView1.ColumnCount += 1
            InspectionForm.DataGridView1.Columns(InspectionForm.DataGridView1.ColumnCount - 1).Name = "Events"
        End If
        If VoltCheckBox.Checked Then
            InspectionForm.DataGridView1.ColumnCount += 1
            InspectionForm.DataGridView1.Columns(InspectionForm.DataGridView1.ColumnCount - 1).Name = "Voltages"
        End If

        'create line for each altitude data point
        ElapsedTime = 0
        For PointIndex = 0 To ChartControl2.Series("Altitude").Points.Count - 1
            'create line for each altitude data point
            Dim RowString(2) As String
            RowString(0) = Format(ElapsedTime, "0.00")
            RowString(1) = ChartControl2.Series("Altitude").Points(PointIndex).Values(0).ToString
            RowString(2) = Format(FlightMillibarList(PointIndex), "0.00")
            If VelCheckBox.Checked Then
                Array.Resize(RowString, RowString.Length + 1)
                RowString(RowString.Length - 1) = ChartControl2.Series("Velocity").Points(PointIndex).Values(0).ToString
            End If
            If TempCheckBox.Checked Then
                Array.Resize(RowString, RowString.Length + 1)
                Try
                    ' If this lookup fails, the resized slot stays Nothing and the grid shows an
                    ' empty cell.
                    RowString(RowString.Length - 1) = ChartControl2.Series("Temperature").Points(CInt(Int(PointIndex / 20))).Values(0).ToString
                Catch
                End Try
            End If
            If EventCheckBox.Checked Then
                Array.Resize(RowString, RowString.Length + 1)
                If PointIndex = FlightDrogueIndex Then
                    RowString(RowString.Length - 1) = "Drogue"
                ElseIf PointIndex = FlightMainIndex Then
                    RowString(RowString.Length - 1) = "Main"
                ElseIf PointIndex = FlightAuxIndex Then
                    RowString(RowString.Length - 1) = "Aux"
                Else
                    RowString(RowString.Length - 1) = "-"
                End If
            End If
            If VoltCheckBox.Checked Then
                Array.Resize(RowString, RowString.Length + 1)
                Try
                    RowString(RowString.Length - 1) = ChartControl2.Series("Voltage").Points(CInt(Int(PointIndex / 20))).Values(0).ToString
                Catch
                End Try
            End If

            ' Rows.Add takes the array as its cell values, so its length must equal the grid's
            ' ColumnCount.
            InspectionForm.DataGridView1.Rows.Add(RowString)
            ElapsedTime += 0.05
        Next PointIndex
        ' Shown modally after every row is added, so the grid is complete before the user sees it.
        InspectionForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebuilds the graph from the current upload list with ClearGraph(False). The page-change
    ''' handler also calls this through PerformClick.
    ''' </summary>
    Private Sub RePlotButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RePlotButton.Click
        If SystemRunning Then Cursor = Cursors.WaitCursor
        ClearGraph(False)
        DisableGraphControls()
        ProcessUploadList()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The same SeriesTemp object is added and removed, so showing the temperature again reuses its
    ''' points without reprocessing.
    ''' </summary>
    Private Sub TempCheckBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TempCheckBox.Click
        If TempCheckBox.Checked Then
            ShowTemperatureAxis()
            ChartControl2.Series.Add(SeriesTemp)
        Else
            HideTemperatureAxis()
            ChartControl2.Series.Remove(SeriesTemp)
        End If
    End Sub

    Private Sub VoltCheckBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VoltCheckBox.Click
        If VoltCheckBox.Checked Then
            ShowVoltageAxis()
            ChartControl2.Series.Add(SeriesVolt)
        Else
            HideVoltageAxis()
            ChartControl2.Series.Remove(SeriesVolt)
        End If
    End Sub

    Private Sub EventCheckBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EventCheckBox.Click

        If EventCheckBox.Checked Then
            ' A line is shown or hidden only when its event time is greater than 0. Lines for
            ' events with no recorded time stay as they are.
            If tDROGUE > 0 Then
                DrogueLine.Visible = True
            End If
            If tMAIN > 0 Then
                MainLine.Visible = True
            End If
            If tAUX > 0 Then
                AuxLine.Visible = True
            End If
        Else
            If tDROGUE > 0 Then
                DrogueLine.Visible = False
            End If
            If tMAIN > 0 Then
                MainLine.Visible = False
            End If
            If tAUX > 0 Then
                AuxLine.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles velocity display together with its axis and the smoothing checkbox. Smoothing can be
    ''' used only while velocity is shown.
    ''' </summary>
    Private Sub VelCheckBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VelCheckBox.Click
        If VelCheckBox.Checked Then
            ShowVelocityAxis()
            ChartControl2.Series.Add(SeriesVel)
            VelSmoothCheckBox.Enabled = True
        Else
            ' Setting Checked in code does not raise Click, so VelSmoothCheckBox_Click will not
            ' run. The velocity indicator is removed here before its series leaves the chart.
            If VelSmoothCheckBox.Checked Then
                VelSmoothCheckBox.Checked = False
                Dim VelocitySeries As Series = ChartControl2.Series("Velocity")
                CType(VelocitySeries.View, SwiftPlotSeriesView).Indicators.RemoveAt(0)
            End If
            VelSmoothCheckBox.Enabled = False

            HideVelocityAxis()
            ChartControl2.Series.Remove(SeriesVel)
        End If

    End Sub

    ''' <summary>
    ''' Adds a moving-average indicator to the Altitude view: simple when the SMA setting is True,
    ''' triangular otherwise. Its width comes from SmoothPoints.
    ''' </summary>
    Private Sub AltSmoothCheckBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AltSmoothCheckBox.Click
        If AltSmoothCheckBox.Checked Then
            If My.Settings.SMA Then
                Dim SimpleAverage As New SimpleMovingAverage
                SimpleAverage.PointsCount = My.Settings.SmoothPoints
                CType(ChartControl2.Series("Altitude").View, SwiftPlotSeriesView).Indicators.Add(SimpleAverage)
                SimpleAverage.LineStyle.Thickness = 2
                SimpleAverage.Color = Color.DarkBlue
            Else
                Dim TriangularAverage As New TriangularMovingAverage
                TriangularAverage.PointsCount = My.Settings.SmoothPoints
                CType(ChartControl2.Series("Altitude").View, SwiftPlotSeriesView).Indicators.Add(TriangularAverage)
                TriangularAverage.LineStyle.Thickness = 2
                TriangularAverage.Color = Color.DarkBlue
            End If
        Else
            ' Removal takes index 0, which relies on this indicator being the only one on the
            ' Altitude view.
            CType(ChartControl2.Series("Altitude").View, SwiftPlotSeriesView).Indicators.RemoveAt(0)
        End If
    End Sub

    Private Sub VelSmoothCheckBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VelSmoothCheckBox.Click
        ' The Try swallows failures, such as RemoveAt(0) when the velocity view has no indicator
        ' to remove.
        Try
            If VelSmoothCheckBox.Checked Then
                If My.Settings.SMA Then
                    Dim SimpleAverage As New SimpleMovingAverage
                    SimpleAverage.PointsCount = My.Settings.SmoothPoints
                    CType(ChartControl2.Series("Velocity").View, SwiftPlotSeriesView).Indicators.Add(SimpleAverage)
                    SimpleAverage.LineStyle.Thickness = 2
                    SimpleAverage.Color = Color.DarkGreen
                Else
                    Dim TriangularAverage As New TriangularMovingAverage
                    TriangularAverage.PointsCount = My.Settings.SmoothPoints
                    CType(ChartControl2.Series("Velocity").View, SwiftPlotSeriesView).Indicators.Add(TriangularAverage)
                    TriangularAverage.LineStyle.Thickness = 2
                    TriangularAverage.Color = Color.DarkGreen
                End If
            Else
                CType(ChartControl2.Series("Velocity").View, SwiftPlotSeriesView).Indicators.RemoveAt(0)
            End If
        Catch
        End Try
    End Sub

    Private Sub ZoomInButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZoomInButton.Click
        ' Focus goes to the chart first, so the sent key combination reaches it and not the
        ' button.
        ChartControl2.Focus()
        SendKeys.Send("^{+}")
    End Sub

    Private Sub ZoomOutButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZoomOutButton.Click
        ChartControl2.Focus()
        SendKeys.Send("^-")
    End Sub

    Private Sub NotesButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotesButton.Click
        ' Centres the notes form over the main form. For example, with this form at Left 100 and
        ' Width 800 and the notes form Width 300, Left = 250 + 100 = 350.
        FlightNotesForm.Left = CInt((Me.Width() - FlightNotesForm.Width()) / 2 + Me.Left)
        FlightNotesForm.Top = CInt((Me.Height() - FlightNotesForm.Height()) / 2 + Me.Top)
        FlightNotesForm.Show()
    End Sub

    ''' <summary>
    ''' No Handles clause is used here. CursorBox_CheckedChanged attaches and detaches this handler,
    ''' so the cursor readouts update only while that box is checked.
    ''' </summary>
    Private Sub ChartControl2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim MainDiagram As DevExpress.XtraCharts.SwiftPlotDiagram = CType(ChartControl2.Diagram, DevExpress.XtraCharts.SwiftPlotDiagram)
        Dim MousePos As Point = New Point(e.X, e.Y)
        Dim DiagramPos As DiagramCoordinates = MainDiagram.PointToDiagram(MousePos)

        ' A point outside the diagram area clears every readout and hides the cursor line.
        If DiagramPos Is Nothing OrElse DiagramPos.IsEmpty = True Then
            AltCV.Text = Nothing
            VelCV.Text = Nothing
            TempCV.Text = Nothing
            VoltCV.Text = Nothing
            CursorLine.Visible = False
        Else
            ' Only the constant line at index 0 is moved, and MainForm_Load adds CursorLine to
            ' that collection.
            UpdateCursorLine(MainDiagram.AxisX.ConstantLines(0), DiagramPos.NumericalArgument)

            CursorLine.Visible = True
            AltCV.Text = Format(GetSeriesValue(ChartControl2.Series("Altitude"), DiagramPos.NumericalArgument), "0.0")
            ' Each optional readout is filled only while its series is shown, so the Series lookup
            ' by name finds it.
            If VelCheckBox.Checked = True Then VelCV.Text = Format(GetSeriesValue(ChartControl2.Series("Velocity"), DiagramPos.NumericalArgument), "0.0")
            If TempCheckBox.Checked = True Then TempCV.Text = Format(GetSeriesValue(ChartControl2.Series("Temperature"), DiagramPos.NumericalArgument), "0.00")
            If VoltCheckBox.Checked = True Then VoltCV.Text = Format(GetSeriesValue(ChartControl2.Series("Voltage"), DiagramPos.NumericalArgument), "0.00")
        End If
    End Sub

    ''' <summary>
    ''' Snaps the cursor line down to a 0.05 step. For example, 3.27 × 10 = 32.7 truncates to 32,
    ''' and the remainder 0.7 is at least 0.5, giving 32.5, so the line sits at 3.25 titled "03.25".
    ''' </summary>
    Private Sub UpdateCursorLine(ByVal constantLine As ConstantLine, ByVal value As Double)
        Dim newValue As Double

        constantLine.Visible = True
        newValue = Math.Truncate(value * 10)
        If (value * 10 - (newValue)) >= 0.5 Then newValue += 0.5
        constantLine.AxisValue = newValue / 10
        constantLine.Title.Text = Format((newValue / 10), "00.00")
    End Sub

    ''' <summary>
    ''' Interpolates the series value at an X argument. An exact point match returns that point's
    ''' value. Otherwise the value between neighbours is linear: points (1.00, 100) and (1.05, 110)
    ''' at 1.02 give a fraction of 0.4, so 104.
    ''' </summary>
    Private Function GetSeriesValue(ByVal series As Series, ByVal argument As Double) As Double
        Dim Fraction As Double
        Dim PointIndex As Integer

        ' The loop stops at Count - 2 so that PointIndex + 1 is always valid. With fewer than two
        ' points it does not run.
        For PointIndex = 0 To series.Points.Count - 2
            If series.Points(PointIndex).NumericalArgument = argument Then Return series.Points(PointIndex).Values(0)

            If series.Points(PointIndex).NumericalArgument < argument Then
                If series.Points(PointIndex + 1).NumericalArgument > argument Then
                    Fraction = (argument - series.Points(PointIndex).NumericalArgument) / (series.Points(PointIndex + 1).NumericalArgument - series.Points(PointIndex).NumericalArgument)
                    Return (series.Points(PointIndex + 1).Values(0) - series.Points(PointIndex).Values(0)) * Fraction + series.Points(PointIndex).Values(0)
                End If
            End If
        Next PointIndex
        ' An argument before the first point, at or past the last one, or on an empty series gives
        ' NaN. The caller formats that into the readout.
        Return Double.NaN
    End Function

    ''' <summary>
    ''' CheckedChanged fires only when the state actually changes, so the MouseMove handler is
    ''' attached once per check and detached once per uncheck.
    ''' </summary>
    Private Sub CursorBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CursorBox.CheckedChanged
        If CursorBox.Checked = True Then
            AddHandler ChartControl2.MouseMove, AddressOf ChartControl2_MouseMove
        Else
            RemoveHandler ChartControl2.MouseMove, AddressOf ChartControl2_MouseMove
            ' Unchecking hides the cursor line and clears the readouts, because no more MouseMove
            ' updates will arrive to do it.
            CursorLine.Visible = False
            AltCV.Text = Nothing
            VelCV.Text = Nothing
            TempCV.Text = Nothing
            VoltCV.Text = Nothing
        End If
    End Sub

    Private Sub ButtonSimPlot_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSimPlot.Click
        If SystemRunning Then Cursor = Cursors.WaitCursor
        ' Redraws the simulation profile from the current builder controls, with a wait cursor
        ' once the system is running.
        SimSupport.PlotSimulationData()
        Cursor = Cursors.Default
    End Sub

    Private Sub ElevationTrackBar_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ElevationTrackBar.ValueChanged
        ElevationLabel.Text = CStr(ElevationTrackBar.Value)
    End Sub

    Private Sub BurntimeTrackBar_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BurntimeTrackBar.ValueChanged
        ' The burn time trackbar counts tenths, so a value of 25 shows as 2.5.
        BurntimeLabel.Text = CStr(BurntimeTrackBar.Value / 10)
    End Sub

    Private Sub VelocityTrackBar_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VelocityTrackBar.ValueChanged
        VelocityLabel.Text = CStr(VelocityTrackBar.Value)
    End Sub

    Private Sub DescentTrackBar_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescentTrackBar.ValueChanged
        DescentLabel.Text = CStr(DescentTrackBar.Value)
    End Sub

    Private Sub SimButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimButton1.Click
        ' The sim connection is requested first and the profile plotted before the connect form
        ' appears. The status timer hides that form once ConnectStatus becomes SimConnect.
        CommSupport.StartSimConnect()

        SimSupport.PlotSimulationData()

        SimConnectForm.Left = CInt((Me.Width() - SimConnectForm.Width()) / 2 + Me.Left)
        SimConnectForm.Top = CInt((Me.Height() - SimConnectForm.Height()) / 2 + Me.Top)
        SimConnectForm.Show()
        SimConnectForm.BringToFront()
    End Sub

    Private Sub SimButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimButton2.Click
        ' Sets the sim state to SimActive. The status timer reads ConnectStatus and updates the
        ' buttons.
        CommSupport.ConnectStatus = ConnectStatii.SimActive
    End Sub

    Private Sub SimButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimButton3.Click
        CommSupport.ConnectStatus = ConnectStatii.None
        CommSupport.CommMode = CommModes.Initialized
        ' With SimDataIndex back at 0, the status timer shows zero time, the trackbar elevation
        ' and zero velocity.
        SimSupport.SimDataIndex = 0
    End Sub

    Private Sub SettingsButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SettingsButton1.Click
        CommSupport.StartHostConnect()
    End Sub

    ''' <summary>
    ''' Reads the unit's settings through the host request handshake. The event is reset before the
    ''' request is posted, and WaitOne blocks the UI thread until the request completes.
    ''' </summary>
    Private Sub SettingsButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SettingsButton2.Click

        If CommSupport.CommMode = CommModes.HostMode Then

            CommSupport.HostRequestCompletionEvent.Reset()
            CommSupport.HostRequest = CommSupport.HostRequestModes.SettingsRead
            CommSupport.HostRequestCompletionEvent.WaitOne()

            ' A read counts as good only if host mode survived the wait and exactly 16 settings
            ' arrived. Otherwise the list is cleared, and the timer then disables the settings
            ' groups.
            If CommSupport.CommMode = CommModes.HostMode And CommSupport.SettingsList.Count = 16 Then
                MapSettingsToControls(True)
            Else
                ErrorDialog("Settings Read Fault / Retry Read Request")
                CommSupport.SettingsList.Clear()
            End If
        End If

    End Sub

    Private Sub SettingsButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SettingsButton3.Click
        ' Control values are copied into the settings list before validation and before the write
        ' request, so the unit receives what the controls show.
        MapControlsToSettings()
        If SettingsValidation() Then
            If ConfirmDialog("Confirm Settings Download and Write Operation to RRC3 unit") Then
                If CommSupport.CommMode = CommModes.HostMode Then
                    'upload settings from host and write to flash memory on RRC3
                    CommSupport.HostRequestCompletionEvent.Reset()
                    CommSupport.HostRequest = CommSupport.HostRequestModes.SettingsWrite
                    CommSupport.HostRequestCompletionEvent.WaitOne()
                    ' Success is reported only if the connection is still in host mode after the
                    ' blocking wait.
                    If CommSupport.CommMode = CommModes.HostMode Then InfoDialog("Settings Write to RRC3 Successful")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the settings list as a binary .rsf file. Controls are copied into the list after the
    ''' user picks a file, and then the list is serialized.
    ''' </summary>
    Private Sub SettingsButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SettingsButton4.Click
        If SettingsValidation() Then
            SaveFileDialog1.InitialDirectory = My.Settings.StoragePath
            SaveFileDialog1.Title = "Save RRC3 Settings File"
            SaveFileDialog1.DefaultExt = ".rsf"
            SaveFileDialog1.Filter = "RRC3 Settings File (*.rsf)|*.rsf"
            SaveFileDialog1.FileName = ""
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Try
                    MapControlsToSettings()
                    Dim BinaryWrite As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    ' FileShare.None blocks other opens of the file while it is being written.
                    ' FileMode.Create overwrites an existing file.
                    Dim FileWrite As System.IO.Stream = New System.IO.FileStream(SaveFileDialog1.FileName, IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.None)
                    BinaryWrite.Serialize(FileWrite, CommSupport.SettingsList)
                    FileWrite.Close()
                    SetFileNameLabel.Text = IO.Path.GetFileName(SaveFileDialog1.FileName)
                Catch ex As Exception
                    ErrorDialog(ex.ToString)
                End Try

            End If
        End If
    End Sub


#End Region

End Class
