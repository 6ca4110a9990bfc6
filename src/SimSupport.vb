Option Explicit On

Imports DevExpress.XtraCharts

''' <summary>
''' Holds the simulated flight. The chart builders fill the two lists at 20 samples per second, and
''' CalcSimData steps through them one sample per call using SimDataIndex.
''' </summary>
Module SimSupport

    ''' <summary>
    ''' list of elevation values used for simulation
    ''' </summary>
    ''' <remarks></remarks>
    Public SimDataElevationList As New List(Of Single)

    ''' <summary>
    ''' list of velocity values used for simulation
    ''' </summary>
    ''' <remarks></remarks>
    Public SimDataVelocityList As New List(Of Single)

    ''' <summary>
    ''' current index into the simulation data values
    ''' </summary>
    ''' <remarks></remarks>
    Public SimDataIndex As Long

    ''' <summary>
    ''' launch pressure in hPa used for simulation
    ''' </summary>
    ''' <remarks></remarks>
    Public SimLaunchPressure As Single

    ''' <summary>
    ''' plot the calculation simulation data
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub PlotSimulationData()
        Dim SimDataChartControl As ChartControl
        Dim SimTitle As ChartTitle
        Dim SimDiagram2D As XYDiagram

        'remove any existing controls
        If My.Forms.MainForm.SimulatorGraphPanel.HasChildren = True Then
            ' Disposing each chart also takes it off the panel.
            For Each OldChart As Control In My.Forms.MainForm.SimulatorGraphPanel.Controls.Cast(Of Control).ToArray()
                OldChart.Dispose()
            Next
        End If

        'create and and customize the device system data chart control
        SimDataChartControl = New ChartControl
        ' Both series are added before the diagram is read below, because the chart only creates
        ' its XY diagram once it holds a series.
        Dim AltitudeSeries As New Series("Altitude", ViewType.Line)
        SimDataChartControl.Series.Add(AltitudeSeries)
        Dim VelocitySeries As New Series("Velocity", ViewType.Line)
        SimDataChartControl.Series.Add(VelocitySeries)
        ' Altitude must be built first. The velocity builder pads its list until its count matches
        ' the elevation list, so building velocity first would compare against a stale or empty
        ' list.
        AltitudeSeries.DataSource = CreateChartAltitudeData()
        VelocitySeries.DataSource = CreateChartVelocityData()

        'line1 series
        With VelocitySeries
            .ArgumentScaleType = ScaleType.Numerical
            ' These member names must match the column names of the tables the builders create.
            .ArgumentDataMember = "Argument"
            .ValueScaleType = ScaleType.Numerical
            .ValueDataMembers.AddRange(New String() {"Value"})
            .Label.Visible = False
            CType(.View, LineSeriesView).LineMarkerOptions.Visible = False
        End With

        'line2 series
        With AltitudeSeries
            .ArgumentScaleType = ScaleType.Numerical
            .ArgumentDataMember = "Argument"
            .ValueScaleType = ScaleType.Numerical
            .ValueDataMembers.AddRange(New String() {"Value"})
            .Label.Visible = False
            CType(.View, LineSeriesView).LineMarkerOptions.Visible = False
        End With

        SimTitle = New ChartTitle
        SimTitle.Text = "Simulation Flight Profile"
        SimTitle.Alignment = StringAlignment.Center
        SimTitle.Dock = ChartTitleDockStyle.Top
        SimTitle.Antialiasing = True
        SimTitle.Font = New Font("Tahoma", 14.0!, FontStyle.Bold)
        SimTitle.TextColor = Color.DarkSlateGray
        SimTitle.Indent = 10
        SimDataChartControl.Titles.Add(SimTitle)

        'configure X-axis
        SimDiagram2D = CType(SimDataChartControl.Diagram, XYDiagram)
        SimDiagram2D.AxisX.Title.Visible = True
        SimDiagram2D.AxisX.Title.Alignment = StringAlignment.Center
        SimDiagram2D.AxisX.Title.Text = "Flight Time (sec)"
        SimDiagram2D.AxisX.Title.TextColor = Color.DarkSlateGray
        SimDiagram2D.AxisX.Title.Antialiasing = True
        SimDiagram2D.AxisX.Title.Font = New Font("Tahoma", 12.0!, FontStyle.Regular)

        'configure Y-axis
        SimDiagram2D.AxisY.Title.Visible = True
        SimDiagram2D.AxisY.Title.Alignment = StringAlignment.Center
        ' Both curves share one numeric axis, so feet and feet per second are drawn on the same
        ' scale.
        SimDiagram2D.AxisY.Title.Text = "AGL Altitude (ft) / Velocity (fps)"
        SimDiagram2D.AxisY.Title.TextColor = Color.DarkSlateGray
        SimDiagram2D.AxisY.Title.Antialiasing = True
        SimDiagram2D.AxisY.Title.Font = New Font("Tahoma", 12.0!, FontStyle.Regular)

        'add the new control to the panel
        SimDataChartControl.Dock = DockStyle.Fill
        My.Forms.MainForm.SimulatorGraphPanel.Controls.Add(SimDataChartControl)

    End Sub

    ''' <summary>
    ''' create the simulation data for the velocity chart control
    ''' </summary>
    ''' <returns>
    ''' data structure with the simulation data
    ''' </returns>
    ''' <remarks></remarks>
    Public Function CreateChartVelocityData() As DataTable
        Dim newTable As DataTable
        Dim newRow As DataRow
        ' 0.05 s per step gives 20 samples per second, which matches the divide by 20 in the
        ' altitude builder.
        Const ITER As Double = 0.05
        Dim Sim_Time As Single
        Dim Sim_Velocity As Single

        newTable = New DataTable("Table1")

        'empty the velocity list before each simulation
        SimDataVelocityList.Clear()

        'set table structure
        newTable.Columns.Add("Argument", GetType(Single))
        ' The chart column is Integer, while the velocity list keeps the full Single value.
        newTable.Columns.Add("Value", GetType(Integer))

        'initialize all variables
        newRow = Nothing

        'loop from 0 to max flight time in increments of 1/20 sec
        For Sim_Time = 0.0 To My.Forms.MainForm.BurntimeTrackBar.Value / 10 Step ITER

            'initialize the new data table row
            newRow = newTable.NewRow

            'set the new data table row values
            newRow("Argument") = Sim_Time
            ' Spreads the peak velocity evenly over the burn. The burn trackbar is in tenths of a
            ' second, so a value of 20 means 2 s, or 40 steps. With a peak of 400 fps, each step
            ' adds 10 fps and the burn ends near 400 fps. This must stay identical to the altitude
            ' builder so both lists have the same burn and coast lengths.
            Sim_Velocity += My.Forms.MainForm.VelocityTrackBar.Value / (My.Forms.MainForm.BurntimeTrackBar.Value / 10 * 20)
            newRow("Value") = Sim_Velocity

            'add the row to the simulation data table
            newTable.Rows.Add(newRow)

            'add the velocity to the simulation list
            SimDataVelocityList.Add(Sim_Velocity)

        Next

        'continue until velocity is zero
        While Sim_Velocity > 0.0

            'initialize the new data table row
            newRow = newTable.NewRow

            'set the new data table row values
            Sim_Time += ITER
            newRow("Argument") = Sim_Time
            ' Losing 1.61 fps per 0.05 s step is a deceleration of 32.2 ft/s², which is gravity.
            Sim_Velocity -= 1.61
            newRow("Value") = Sim_Velocity

            'add the row to the simulation data table
            newTable.Rows.Add(newRow)

            'add the velocity to the simulation list
            SimDataVelocityList.Add(Sim_Velocity)

        End While

        'continue until descent threshold
        While Sim_Velocity > (-My.Forms.MainForm.DescentTrackBar.Value)

            'initialize the new data table row
            newRow = newTable.NewRow

            'set the new data table row values
            Sim_Time += ITER
            newRow("Argument") = Sim_Time
            ' The rocket keeps falling freely until its speed reaches the chosen descent rate.
            Sim_Velocity -= 1.61
            newRow("Value") = Sim_Velocity

            'add the row to the simulation data table
            newTable.Rows.Add(newRow)

            'add the velocity to the simulation list
            SimDataVelocityList.Add(Sim_Velocity)

        End While

        'continue at a constant descent rate until the velocity
        'data list is one short of the elevation data list, whose
        'final ground value is already added
        While SimDataVelocityList.Count < SimDataElevationList.Count - 1

            'initialize the new data table row
            newRow = newTable.NewRow

            'set the new data table row values
            Sim_Time += ITER
            newRow("Argument") = Sim_Time
            ' Holds the descent rate constant. This loop adds nothing if the velocity list is
            ' already that long.
            Sim_Velocity = -(My.Forms.MainForm.DescentTrackBar.Value)
            newRow("Value") = Sim_Velocity

            'add the row to the simulation data table
            newTable.Rows.Add(newRow)

            'add the velocity to the simulation list
            SimDataVelocityList.Add(Sim_Velocity)

        End While

        'finally, both elevation and velocity lists should be
        'the same length. add one final value which is the ground
        'level AGL values for both elevation and velocity
        SimDataVelocityList.Add(0)

        'return the finished data table
        Return newTable

    End Function

    ''' <summary>
    ''' create the simulation data for the altitude chart control
    ''' </summary>
    ''' <returns>
    ''' data structure with the simulation data
    ''' </returns>
    ''' <remarks></remarks>
    Public Function CreateChartAltitudeData() As DataTable
        Dim newTable As DataTable
        Dim newRow As DataRow
        Dim Sim_Altitude As Single
        Const ITER As Double = 0.05
        Dim Sim_Time As Single
        Dim Sim_Velocity As Single

        newTable = New DataTable("Table2")

        'empty the elevation list before each simulation
        SimDataElevationList.Clear()

        'set table structure
        newTable.Columns.Add("Argument", GetType(Single))
        newTable.Columns.Add("Value", GetType(Integer))

        'initialize all variables
        newRow = Nothing

        'loop from 0 to max flight time in increments of 1/20 sec
        For Sim_Time = 0.0 To My.Forms.MainForm.BurntimeTrackBar.Value / 10 Step ITER

            'initialize the new data table row
            newRow = newTable.NewRow

            'set the new data table row values
            newRow("Argument") = Sim_Time
            Sim_Velocity += My.Forms.MainForm.VelocityTrackBar.Value / (My.Forms.MainForm.BurntimeTrackBar.Value / 10 * 20)
            ' Integrates velocity over one 0.05 s step, so 200 fps adds 10 ft.
            Sim_Altitude += Sim_Velocity / 20
            newRow("Value") = Sim_Altitude

            'add the row to the simulation data table
            newTable.Rows.Add(newRow)

            'add the elevation to the simulation list
            SimDataElevationList.Add(Sim_Altitude)

        Next

        'data array
        While Sim_Velocity > 0

            'initialize the new data table row
            newRow = newTable.NewRow

            'set the new data table row values
            Sim_Time += ITER
            newRow("Argument") = Sim_Time
            Sim_Velocity -= 1.61
            Sim_Altitude += Sim_Velocity / 20
            newRow("Value") = Sim_Altitude

            'add the row to the simulation data table
            newTable.Rows.Add(newRow)

            'add the elevation to the simulation list
            SimDataElevationList.Add(Sim_Altitude)

        End While

        'descent array
        While Sim_Altitude > 0

            'initialize the new data table row
            newRow = newTable.NewRow

            'set the new data table row values
            Sim_Time += ITER
            newRow("Argument") = Sim_Time
            Sim_Velocity -= 1.61
            ' Gravity speeds up the fall only until the descent rate is reached; after that the
            ' fall is steady.
            If Sim_Velocity < (-My.Forms.MainForm.DescentTrackBar.Value) Then
                Sim_Velocity = -My.Forms.MainForm.DescentTrackBar.Value
            End If
            ' The loop ends on the first sample at or below zero, which may be slightly negative.
            ' The ground value 0 is appended after it.
            Sim_Altitude += Sim_Velocity / 20
            newRow("Value") = Sim_Altitude

            'add the row to the simulation data table
            newTable.Rows.Add(newRow)

            'add the elevation to the simulation list
            SimDataElevationList.Add(Sim_Altitude)

        End While

        'finally, both elevation and velocity lists should be
        'the same length. add one final value which is the ground
        'level AGL values for both elevation and velocity
        SimDataElevationList.Add(0)

        'return the finished data table
        Return newTable

    End Function

    ''' <summary>
    ''' Returns the simulated barometric reading for the current sample. The list holds altitudes
    ''' above the launch site, so the launch elevation is added to each one. Before launch, the
    ''' reading is the launch elevation and the index is held at 0. The elevation list must already
    ''' be built, because indexing an empty list throws.
    ''' </summary>
    Public Function CalcSimData(Launched As Boolean) As Integer
        Dim Elevation As Single
        ' Called on the comm monitor thread, where My.Forms would give a second, unshown MainForm.
        Dim Main As MainForm = Application.OpenForms.OfType(Of MainForm)().First()

        'check to see if a launch has been initiated
        If Launched = True Then

            'launch has been initiated

            'get the elevation
            Elevation = (SimDataElevationList(CInt(SimDataIndex)) + Main.ElevationTrackBar.Value)

            'check index
            If SimDataIndex < (SimDataElevationList.Count - 1) Then

                'increment index for next iteration
                SimDataIndex += 1

            Else

                'condition easing to rest
                Elevation = Main.ElevationTrackBar.Value
                ' Reading the last sample ends the simulated flight. The link status and comm mode
                ' are reset, and the index returns to 0 so the next launch replays from the start.
                ConnectStatus = ConnectStatii.None
                CommMode = CommModes.Initialized
                SimDataIndex = 0

            End If

        Else

            'not yet launched
            Elevation = Main.ElevationTrackBar.Value
            SimDataIndex = 0

        End If

        'convert the elevation to pressure
        Dim Pressure As Single = CSng(29.921 * (((288 - (0.0065 * Elevation * 0.3048)) / 288) ^ 5.2561) * 33.8639)

        'return the launch pressure as an integer value
        If Pressure >= 300.0 Then
            ' Uses the standard atmosphere: 29.921 inHg at sea level, 288 K, a lapse rate of
            ' 0.0065 K/m, 0.3048 to convert feet to metres, and 33.8639 to convert inHg to hPa. At
            ' elevation 0 this gives about 1013.24 hPa, which is returned as 10132 in tenths of
            ' hPa.
            Return CInt(Math.Round(Pressure * 10))
        Else
            ' Below 300 hPa the value is in hundredths of hPa and negated, so the sign shows the
            ' scale. For example, 250.5 hPa returns -25050.
            Return CInt(Math.Round(Pressure * -100))
        End If

    End Function

    ''' <summary>
    ''' The builder and monitor panels are always switched together, so only one of them is enabled
    ''' at a time.
    ''' </summary>
    Public Sub DisableSimBuilderControls()

        'disable all simulator builder form controls
        My.Forms.MainForm.SimBuilderPanel.Enabled = False

        'enable all simulator monitor form controls
        My.Forms.MainForm.SimMonitorPanel.Enabled = True

    End Sub

    Public Sub EnableSimBuilderControls()

        'enable all simulator builder form controls
        My.Forms.MainForm.SimBuilderPanel.Enabled = True

        'disable all simulator monitor form controls
        My.Forms.MainForm.SimMonitorPanel.Enabled = False

    End Sub

End Module
