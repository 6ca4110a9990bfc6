' Loads and previews RRC3 settings in a Windows Forms editor. One handler reads a saved settings
' file into SettingsList through a restricted BinaryFormatter, then refreshes the editor controls
' from it. Another copies the controls into SettingsList and renders its entries as a readable
' listing in a DevExpress print preview. The remaining handlers reset the controls to defaults,
' clear the connection state and open the legend selection form. The three legend-sheet routines
' print fixed reference text that describes the meaning and range of each setting code.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Control reaches deserialization only when the user confirms a file in the dialog. On
    ''' success, SettingsList is replaced, the file name label is updated and the controls are
    ''' refreshed. On failure the error is reported and nothing else changes.
    ''' </summary>
    Private Sub SettingsButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsButton5.Click

        ' Load a mDACS RRC3 Saved Setup File to the Settings Editor

        OpenFileDialog1.InitialDirectory = My.Settings.StoragePath
        OpenFileDialog1.Title = "Load RRC3 Settings File"
        OpenFileDialog1.Filter = "RRC3 Settings File (*.rsf)|*.rsf"
        ' Clearing FileName keeps the dialog from proposing the name of the previously opened
        ' file.
        OpenFileDialog1.FileName = ""

        ' Cancelling the dialog skips the whole load, so SettingsList, the label and the controls
        ' keep their current values.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' Declare a new binary formatter and a filestream
                Dim binaryFormatter As New BinaryFormatter()
                ' The binder is consulted for each type name found in the stream before any object
                ' is created, so a file holding any other type fails here instead of producing
                ' objects.
                binaryFormatter.Binder = New SettingsListBinder()
                ' FileShare.None blocks other processes from opening the file while it is being
                ' read.
                Using stream As Stream = New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read, FileShare.None)

                    ' Deserialize RRC3 setup list from the file stream
                    SettingsList = binaryFormatter.Deserialize(stream)

                    ' Close the file stream, also when Deserialize throws
                End Using

                ' Update the GUI to reflect deserialized settings data
                SetFileNameLabel.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName)

                ' This runs only after Deserialize has returned and SettingsList has been
                ' assigned. If any earlier step throws, the controls and the label still show the
                ' previous settings.
                MapSettingsToControls(False)

            Catch ex As Exception

                ' This catches everything from the dialog file access, the binder's rejection and
                ' the deserialization itself. ex.ToString includes the exception type and stack
                ' trace along with the message.
                ErrorDialog(ex.ToString)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Narrows BinaryFormatter to the integer list and integer array types named below. The
    ''' assemblyName argument is never examined, so only the type name decides acceptance.
    ''' </summary>
    Private Class SettingsListBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        ' Accept only the types that make up a settings list

        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            ' A serialized generic list of Int32 carries a full type name that begins with this
            ' text followed by assembly details. A prefix match therefore accepts it whatever
            ' version or culture text comes after.
            If typeName.StartsWith("System.Collections.Generic.List`1[[System.Int32,") Then
                Return GetType(List(Of Integer))
            End If
            ' A List(Of Integer) stores its elements in an internal Int32 array, so the stream
            ' also names this array type and it must be admitted.
            If typeName = "System.Int32[]" Then
                Return GetType(Integer())
            End If
            ' Any other type name ends deserialization with this exception, which the load
            ' handler's Catch block reports.
            Throw New System.Runtime.Serialization.SerializationException("Unexpected type in settings file: " + typeName)
        End Function

    End Class

    ''' <summary>
    ''' Nothing is printed unless SettingsValidation returns True. The listing is built as plain
    ''' text in a private RichTextBox that is wrapped in a print link and previewed. Each block
    ''' below decodes one SettingsList index into a heading and a human-readable value.
    ''' </summary>
    Private Sub SettingsButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsButton6.Click

        ' Print RRC3 Settings Profile

        If SettingsValidation() = True Then

            ' This runs before any SettingsList entry is read below, so the listing shows whatever
            ' it leaves in the list rather than the values last loaded from a file.
            MapControlsToSettings()

            ' A new link and text box are created for every print, so earlier previews do not
            ' contribute text to this one.
            Dim PrivateLink As New DevExpress.XtraPrintingLinks.RichTextBoxLink
            Dim PrivateRTB As New RichTextBox

            PrivateRTB.Font = My.Settings.FontSet

            PrivateRTB.AppendText("________________________________________________________" + vbCrLf + vbCrLf)
            PrivateRTB.AppendText("mDACS / RRC3 Settings Manager Listing" + vbCrLf + vbCrLf)
            PrivateRTB.AppendText("Filename: " + SetFileNameLabel.Text + vbCrLf)
            PrivateRTB.AppendText("Printed On: " + Now.ToLongDateString + " " + Now.ToLongTimeString + vbCrLf)
            PrivateRTB.AppendText("________________________________________________________" + vbCrLf + vbCrLf)

            ' Each heading gets the highlight background by setting SelectionBackColor just before
            ' its text is appended.
            PrivateRTB.SelectionBackColor = My.Settings.Highlight
            PrivateRTB.AppendText(" Arming Elevation " + vbCrLf)
            ' Index 0 is stored in tens of feet. For example, 30 prints as "30 (300 feet)".
            PrivateRTB.AppendText(SettingsList(0).ToString + " (" + (SettingsList(0) * 10).ToString + " feet)" + vbCrLf + vbCrLf)

            PrivateRTB.SelectionBackColor = My.Settings.Highlight
            PrivateRTB.AppendText(" Main Deployment Elevation " + vbCrLf)
            ' Index 1 is stored in hundreds of feet. For example, 5 prints as "5 (500 feet)".
            PrivateRTB.AppendText(SettingsList(1).ToString + " (" + (SettingsList(1) * 100).ToString + " feet)" + vbCrLf + vbCrLf)

            PrivateRTB.SelectionBackColor = My.Settings.Highlight
            PrivateRTB.AppendText(" Deployment Mode " + vbCrLf)
            ' Only modes 1 to 3 produce a line. Any other value leaves the heading followed by a
            ' blank line.
            Select Case SettingsList(2)
                Case 1
                    PrivateRTB.AppendText("=1 (Dual Deploy Primary / Drogue @ Apogee / Main @ Elevation)" + vbCrLf)
                Case 2
                    PrivateRTB.AppendText("=2 (Dual Deploy Backup / Drogue @ Apogee +1 sec. / Main @ Elevation)" + vbCrLf)
                Case 3
                    PrivateRTB.AppendText("=3 (Apogee Only Deploy / Drogue @ Apogee / Main @ Apogee +1 sec.)" + vbCrLf)
            End Select
            PrivateRTB.AppendText(vbCrLf)

            PrivateRTB.SelectionBackColor = My.Settings.Highlight
            ' Index 3 is a bit mask, and each bit below is tested on its own, so several lines can
            ' print. For example, 3 prints the +1 and +2 lines, and 0 prints none.
            PrivateRTB.AppendText(" Audio Options " + vbCrLf)

            ' Output Audio Option Settings

            If (SettingsList(3) And &H1) Then
                PrivateRTB.AppendText("+1 (Pre-Launch Battery Voltage)" + vbCrLf)
            End If

            If (SettingsList(3) And &H2) Then
                PrivateRTB.AppendText("+2 (Pre-Launch Deployment Operations)" + vbCrLf)
            End If

            If (SettingsList(3) And &H4) Then
                PrivateRTB.AppendText("+4 (Pad Power Saver Mode)" + vbCrLf)
            End If

            If (SettingsList(3) And &H8) Then
                PrivateRTB.AppendText("+8 (Post-Flight Peak Velocity)" + vbCrLf)
            End If

            If (SettingsList(3) And &H10) Then
                PrivateRTB.AppendText("+16 (Post-Flight Time to Apogee)" + vbCrLf)
            End If

            ' Bit &H20 (32) marks that no audio options are chosen. A stored value of 32 prints
            ' only this line.
            If (SettingsList(3) And &H20) Then
                PrivateRTB.AppendText("No Options Selected" + vbCrLf)
            End If

            PrivateRTB.AppendText(vbCrLf)

            PrivateRTB.SelectionBackColor = My.Settings.Highlight
            ' Index 4 holds two independent bits, and each bit always prints exactly one of its
            ' two lines. For example, 3 gives Imperial and Per Hour, and 0 gives Metric and Per
            ' Second.
            PrivateRTB.AppendText(" Post Flight Audio Units " + vbCrLf)

            ' Output Audio Units

            If (SettingsList(4) And &H1) Then
                PrivateRTB.AppendText("+1 (Imperial Units)" + vbCrLf)
            Else
                PrivateRTB.AppendText("(Metric Units)" + vbCrLf)
            End If

            If (SettingsList(4) And &H2) Then
                PrivateRTB.AppendText("+2 (Per Hour Velocity Units)" + vbCrLf)
            Else
                PrivateRTB.AppendText("(Per Second Velocity Units)" + vbCrLf)
            End If

            PrivateRTB.AppendText(vbCrLf)

            PrivateRTB.SelectionBackColor = My.Settings.Highlight
            PrivateRTB.AppendText(" Low Voltage Lockout Level " + vbCrLf)
            ' Values below 3 mean the lockout is off. The legend sheet's default of 2 therefore
            ' prints "Disabled", and 3 or more prints as volts.
            If SettingsList(5) < 3 Then
                PrivateRTB.AppendText("Disabled" + vbCrLf + vbCrLf)
            Else
                PrivateRTB.AppendText(SettingsList(5).ToString + " (Volts)" + vbCrLf + vbCrLf)
            End If

            PrivateRTB.SelectionBackColor = My.Settings.Highlight
            PrivateRTB.AppendText(" Piezo Audio Tone " + vbCrLf)
            ' The tone is 6250 divided by half the setting, rounded to whole hertz. A setting of
            ' 12 gives 6250 / 6 = 1041.67, which prints as 1042 Hz, and a setting of 2 gives 6250
            ' Hz.
            PrivateRTB.AppendText(SettingsList(6).ToString + " (" + (Math.Round(6250 / (SettingsList(6) / 2))).ToString + " Hz)" + vbCrLf + vbCrLf)

            PrivateRTB.SelectionBackColor = My.Settings.Highlight
            PrivateRTB.AppendText(" Drogue Delay " + vbCrLf)
            PrivateRTB.AppendText(SettingsList(7).ToString + " (sec)" + vbCrLf + vbCrLf)

            ' Aux Control Listings

            PrivateRTB.SelectionBackColor = My.Settings.Highlight
            PrivateRTB.AppendText(" Aux Output Controls " + vbCrLf)

            ' An output control sequence of 0 disables the aux function, and indexes 9 to 13 are
            ' then not printed at all.
            If SettingsList(8) = 0 Then
                PrivateRTB.AppendText("0 (Disabled)" + vbCrLf)
            Else
                Select Case SettingsList(8)
                    Case 1
                        PrivateRTB.AppendText("Output Control Sequence = 1 (LED Sync)" + vbCrLf)
                    Case 2
                        PrivateRTB.AppendText("Output Control Sequence = 2 (Event Only)" + vbCrLf)
                    Case 3
                        PrivateRTB.AppendText("Output Control Sequence = 3 (Event -> Timer)" + vbCrLf)
                    Case 4
                        PrivateRTB.AppendText("Output Control Sequence = 4 (Event -> Loop Comparator)" + vbCrLf)
                    Case 5
                        PrivateRTB.AppendText("Output Control Sequence = 5 (Event -> Timer -> Loop Comparator)" + vbCrLf)
                    Case 6
                        PrivateRTB.AppendText("Output Control Sequence = 6 (Event -> Loop Comparator -> Timer)" + vbCrLf)
                    Case 7
                        PrivateRTB.AppendText("Output Control Sequence = 7 (Event -> 1-Shot Comparator)" + vbCrLf)
                    Case 8
                        PrivateRTB.AppendText("Output Control Sequence = 8 (Event -> Timer -> 1-Shot Comparator)" + vbCrLf)
                    Case 9
                        PrivateRTB.AppendText("Output Control Sequence = 9 (Event -> 1-Shot Comparator -> Timer)" + vbCrLf)
                End Select

                ' The trigger event (index 9) is listed for every nonzero sequence, including 1. A
                ' value outside 1 to 4 prints nothing.
                Select Case SettingsList(9)
                    Case 1
                        PrivateRTB.AppendText("Event Trigger = 1 (Launch)" + vbCrLf)
                    Case 2
                        PrivateRTB.AppendText("Event Trigger = 2 (Drogue Deploy)" + vbCrLf)
                    Case 3
                        PrivateRTB.AppendText("Event Trigger = 3 (Main Deploy)" + vbCrLf)
                    Case 4
                        PrivateRTB.AppendText("Event Trigger = 4 (Landing)" + vbCrLf)
                End Select

                ' The timer line prints for sequences 3, 5, 6, 8 and 9, which are the ones whose
                ' description includes a Timer step. Index 11 is in tenths of a second, so 25
                ' prints as "2.5 sec".
                If SettingsList(8) = 3 Or (SettingsList(8) > 4 And SettingsList(8) <> 7) Then
                    PrivateRTB.AppendText("Aux Timer = " + SettingsList(11).ToString + " (" + (SettingsList(11) * 0.1).ToString + " sec)" + vbCrLf)
                End If

                ' Sequences 4 to 9 all include a comparator step, so the operation (index 12) and
                ' its value (index 13) are listed only for them.
                If SettingsList(8) >= 4 Then

                    Select Case SettingsList(12)
                        Case 1
                            PrivateRTB.AppendText("Comparator Operation = 1 (Altitude <= ACV * 100)" + vbCrLf)
                        Case 2
                            PrivateRTB.AppendText("Comparator Operation = 2 (Altitude >= ACV * 100)" + vbCrLf)
                        Case 3
                            PrivateRTB.AppendText("Comparator Operation = 3 (Velocity <= ACV * 100" + vbCrLf)
                        Case 4
                            PrivateRTB.AppendText("Comparator Operation = 4 (Velocity >= ACV * 100" + vbCrLf)
                    End Select

                    ' Operations 3 and 4 compare velocity, so their value is shown in fps. Every
                    ' other value, including 0 or an unlisted one, falls to the feet branch. An
                    ' ACV of 5 prints as 500.
                    If SettingsList(12) > 2 Then
                        PrivateRTB.AppendText("Aux Comparator Value = " + SettingsList(13).ToString + " (" + (SettingsList(13) * 100).ToString + " fps)" + vbCrLf)
                    Else
                        PrivateRTB.AppendText("Aux Comparator Value = " + SettingsList(13).ToString + " (" + (SettingsList(13) * 100).ToString + " feet)" + vbCrLf)
                    End If

                End If

                ' The output control value (index 10) is skipped for sequence 1, which has no
                ' event-driven output.
                If SettingsList(8) > 1 Then
                    Select Case SettingsList(10)
                        Case 0
                            PrivateRTB.AppendText("Output Control Value = 0 (Latching Operation)" + vbCrLf)
                        Case 1
                            PrivateRTB.AppendText("Output Control Value = 1 (1-Shot Operation)" + vbCrLf)
                        Case Else
                            ' Values of 2 and above mean repeat, with an interval of the value
                            ' minus one. For example, 3 prints "Repeat Operation / 2 sec".
                            PrivateRTB.AppendText("Output Control Value = " + SettingsList(10).ToString + " (Repeat Operation / " + (SettingsList(10) - 1).ToString + " sec)" + vbCrLf)
                    End Select
                End If

            End If

            PrivateRTB.AppendText(vbCrLf)

            PrivateRTB.SelectionBackColor = My.Settings.Highlight
            PrivateRTB.AppendText(" Flight Data Comms " + vbCrLf)

            ' Index 14 of 0 disables flight data comms, and the item mask at index 15 is then not
            ' listed.
            If SettingsList(14) = 0 Then
                PrivateRTB.AppendText("0 (Disabled)" + vbCrLf + vbCrLf)
            Else

                Select Case SettingsList(14)
                    Case 1
                        PrivateRTB.AppendText("Data Controls = 1 (After Power Up @ 0.5 sec)" + vbCrLf)
                    Case 2
                        PrivateRTB.AppendText("Data Controls = 2 (After Power Up @ 1.0 sec)" + vbCrLf)
                    Case 3
                        PrivateRTB.AppendText("Data Controls = 3 (After Launch @ 0.5 sec)" + vbCrLf)
                    Case 4
                        PrivateRTB.AppendText("Data Controls = 4 (After Launch @ 1.0 sec)" + vbCrLf)
                End Select

                ' Index 15 is a bit mask of the five data items. For example, 5 (1 + 4) prints the
                ' Timestamp and Velocity lines.
                If (SettingsList(15) And &H1) Then
                    PrivateRTB.AppendText("+1 (Timestamp Data Item)" + vbCrLf)
                End If
                If (SettingsList(15) And &H2) Then
                    PrivateRTB.AppendText("+2 (AGL Elevation Data Item)" + vbCrLf)
                End If
                If (SettingsList(15) And &H4) Then
                    PrivateRTB.AppendText("+4 (Velocity Data Item)" + vbCrLf)
                End If
                If (SettingsList(15) And &H8) Then
                    PrivateRTB.AppendText("+8 (Temperature Data Item)" + vbCrLf)
                End If
                If (SettingsList(15) And &H10) Then
                    PrivateRTB.AppendText("+16 (Event Data Item)" + vbCrLf)
                End If

            End If

            PrivateRTB.AppendText(vbCrLf)

            PrivateRTB.AppendText("________________________________________________________" + vbCrLf + vbCrLf)

            ' The text box is attached only after all text is appended, and the link is registered
            ' with PrintingSystem1 before its preview dialog opens.
            PrivateLink.RichTextBox = PrivateRTB
            PrintingSystem1.Links.Add(PrivateLink)
            PrivateLink.ShowPreviewDialog()

        End If

    End Sub

    ''' <summary>
    ''' Only the two connection state fields are changed here. No control value and no SettingsList
    ''' entry is touched.
    ''' </summary>
    Private Sub SettingsButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsButton7.Click

        ' Change the default settings so the programmer doesn't expect a response
        ' from the RRC3 after a power up; allow the programmer to change settings

        ConnectStatus = ConnectStatii.None
        CommMode = CommModes.Initialized

    End Sub

    Private Sub SettingsButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsButton8.Click

        ' Reset mDACS Program Control Field to Default Values

        ArmAdjust.Value = 30
        ' These defaults match the ones printed on the basic legend sheet: arming 30, main 5, mode
        ' 1, low voltage 2 (disabled), piezo 12 and drogue delay 1.
        MainAdjust.Value = 5
        DMode1Button.Checked = True
        VoltBox.Checked = False
        DeployBox.Checked = False
        SaverBox.Checked = False
        MaxVelBox.Checked = False
        TimeBox.Checked = False
        EnglishBox.Checked = True
        PerHourBox.Checked = False
        LVAdjust.Value = 2
        PiezoAdjust.Value = 12
        DrogueDelayAdjust.Value = 1
        OCSComboBox.SelectedIndex = 0
        ' A SelectedIndex of -1 clears the combo box, so no trigger event and no comparator
        ' operation are selected after a reset.
        EventComboBox.SelectedIndex = -1
        OCVAdjust.Value = 0
        ATIAdjust.Value = 0
        CompComboBox.SelectedIndex = -1
        ACVAdjust.Value = 0
        NoCommButton.Checked = True
        TimestampBox.Checked = False
        AltBox.Checked = False
        VelBox.Checked = False
        EventBox.Checked = False

    End Sub

    ''' <summary>
    ''' The legend form is centered over this form by offsetting half the size difference from this
    ''' form's position. For example, widths of 800 and 300 place it 250 pixels right of Left. Show
    ''' is modeless, so the main form stays usable while it is open.
    ''' </summary>
    Private Sub SettingsButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsButton9.Click

        ' Show the Legensd Selection Form

        LegendPrinterForm.Left = (Me.Width - LegendPrinterForm.Width) / 2 + Me.Left
        LegendPrinterForm.Top = (Me.Height - LegendPrinterForm.Height) / 2 + Me.Top
        LegendPrinterForm.Show()

    End Sub

    ' Print Functions

    Sub PrintBasicLegendSheet()

        ' Prepare and print a Basic Settings Legend Sheet

        Dim PrivateLink As New DevExpress.XtraPrintingLinks.RichTextBoxLink
        ' All three legend sheets follow the same pattern as the settings listing: append fixed
        ' text to a private RichTextBox, attach it to a new link, register the link and open a
        ' preview. Unlike the listing, they read no settings.
        Dim PrivateRTB As New Windows.Forms.RichTextBox

        PrivateRTB.Font = My.Settings.FontSet

        PrivateRTB.AppendText("________________________________________________________" + vbCrLf + vbCrLf)
        PrivateRTB.AppendText(" RRC3 BASIC SETTINGS LEGEND SHEET" + vbCrLf)
        PrivateRTB.AppendText(" mDACS / Settings Manager" + vbCrLf)
        PrivateRTB.AppendText("________________________________________________________" + vbCrLf + vbCrLf)

        PrivateRTB.SelectionBackColor = My.Settings.Highlight
        PrivateRTB.AppendText(" Arming Altitude " + vbCrLf)
        PrivateRTB.AppendText("Setting Value x 10'" + vbCrLf)
        ' The range and default are printed text only. This routine does not enforce any limit.
        PrivateRTB.AppendText("Range: 10 to 30 / Default: 30" + vbCrLf + vbCrLf)

        PrivateRTB.SelectionBackColor = My.Settings.Highlight
        PrivateRTB.AppendText(" Main Deployment Altitude " + vbCrLf)
        PrivateRTB.AppendText("Setting Value x 100'" + vbCrLf)
        PrivateRTB.AppendText("Range: 3 to 30 / Default: 5" + vbCrLf + vbCrLf)

        PrivateRTB.SelectionBackColor = My.Settings.Highlight
        PrivateRTB.AppendText(" Deployment Mode " + vbCrLf)
        PrivateRTB.AppendText("=1 (Dual Deploy Primary / Drogue @ Apogee / Main @ Altitude)" + vbCrLf)
        PrivateRTB.AppendText("=2 (Dual Deploy Backup / Drogue @ Apogee +1 sec. / Main @ Altitude)" + vbCrLf)
        PrivateRTB.AppendText("=3 (Apogee Only Deploy / Drogue @ Apogee / Main @ Apogee +1 sec.)" + vbCrLf)
        PrivateRTB.AppendText("Range: 1 to 3 / Default: 1" + vbCrLf + vbCrLf)

        PrivateRTB.SelectionBackColor = My.Settings.Highlight
        PrivateRTB.AppendText(" Audio Options " + vbCrLf)
        PrivateRTB.AppendText("+1 (Pre-Launch Battery Voltage)" + vbCrLf)
        PrivateRTB.AppendText("+2 (Pre-Launch Deployment Operations)" + vbCrLf)
        PrivateRTB.AppendText("+4 (Pad Power Saver Mode)" + vbCrLf)
        PrivateRTB.AppendText("+8 (Post-Flight Peak Velocity)" + vbCrLf)
        PrivateRTB.AppendText("+16 (Post-Flight Time to Apogee)" + vbCrLf)
        ' The value is the sum of the chosen option bits, decoded the same way as index 3 in the
        ' settings listing. 32 is the &H20 bit that prints "No Options Selected" there.
        PrivateRTB.AppendText("Range: 1 to 32 / 32 = All Options Off / Default: 32" + vbCrLf + vbCrLf)

        PrivateRTB.SelectionBackColor = My.Settings.Highlight
        ' These four codes are combinations of the two unit bits decoded from index 4. For
        ' example, 3 = 1 + 2 is Imperial per hour (MPH), and 4 sets neither bit, which gives
        ' metric per second.
        PrivateRTB.AppendText(" Audio/LCD/Telemetry Audio Units " + vbCrLf)
        PrivateRTB.AppendText("=1 (Imperial Units / Velocity in fps)" + vbCrLf)
        PrivateRTB.AppendText("=2 (Metric Units) / Velocity in  KPH)" + vbCrLf)
        PrivateRTB.AppendText("=3 (Imperial Units / Velocity in MPH)" + vbCrLf)
        PrivateRTB.AppendText("=4 (Metric Units) / Velocity in mps)" + vbCrLf)
        PrivateRTB.AppendText("Range: 1 to 4 / Default 1" + vbCrLf + vbCrLf)

        PrivateRTB.SelectionBackColor = My.Settings.Highlight
        PrivateRTB.AppendText(" Low Voltage Lockout Level " + vbCrLf)
        ' This is consistent with the listing, where any value below 3 prints "Disabled".
        PrivateRTB.AppendText("Range: 2 to 9 / 2 = Disabled / Default: 2" + vbCrLf + vbCrLf)

        PrivateRTB.SelectionBackColor = My.Settings.Highlight
        PrivateRTB.AppendText(" Piezo Audio Tone " + vbCrLf)
        ' These limits come from the listing's formula 6250 / (setting / 2): setting 2 gives 6250
        ' Hz and setting 12 gives about 1042 Hz.
        PrivateRTB.AppendText("Tone = 6250Hz to 1040Hz" + vbCrLf)
        PrivateRTB.AppendText("Range: 2 to 12 / Default: 12" + vbCrLf + vbCrLf)

        PrivateRTB.SelectionBackColor = My.Settings.Highlight
        PrivateRTB.AppendText(" Drogue Delay " + vbCrLf)
        PrivateRTB.AppendText("Setting Value in seconds" + vbCrLf)
        PrivateRTB.AppendText("Range: 1 to 99 / Default: 1" + vbCrLf + vbCrLf)

        PrivateRTB.AppendText("________________________________________________________" + vbCrLf)

        PrivateLink.RichTextBox = PrivateRTB
        PrintingSystem1.Links.Add(PrivateLink)
        PrivateLink.ShowPreviewDialog()

    End Sub

    ''' <summary>
    ''' Describes the same codes that the listing decodes from indexes 14 and 15, plus the serial
    ''' format and the layout of each telemetry record.
    ''' </summary>
    Sub PrintTelemetryLegendSheet()

        ' Prepare and print a Telemtry Settings Legend Sheet

        Dim PrivateLink As New DevExpress.XtraPrintingLinks.RichTextBoxLink
        Dim PrivateRTB As New Windows.Forms.RichTextBox

        PrivateRTB.Font = My.Settings.FontSet

        PrivateRTB.AppendText("________________________________________________________" + vbCrLf + vbCrLf)
        PrivateRTB.AppendText(" RRC3 TELEMETRY SETTINGS LEGEND SHEET" + vbCrLf)
        PrivateRTB.AppendText(" mDACS / Settings Manager" + vbCrLf)
        PrivateRTB.AppendText("________________________________________________________" + vbCrLf + vbCrLf)

        PrivateRTB.SelectionBackColor = My.Settings.Highlight
        PrivateRTB.AppendText(" Flight Data Controls " + vbCrLf)
        PrivateRTB.AppendText("=0 (Telemetry Disabled)" + vbCrLf)
        PrivateRTB.AppendText("=1 (Telemetry After Power Up @ 0.5 sec. intervals)" + vbCrLf)
        PrivateRTB.AppendText("=2 (Telemetry After Power Up @ 1.0 sec. intervals)" + vbCrLf)
        PrivateRTB.AppendText("=3 (Telemetry After Launch @ 0.5 sec. intervals)" + vbCrLf)
        PrivateRTB.AppendText("=4 (Telemetry After Launch @ 1.0 sec. intervals)" + vbCrLf)
        ' These codes match the index 14 cases in the listing, where 0 suppresses the item list.
        PrivateRTB.AppendText("Range: 0 to 4" + vbCrLf + vbCrLf)

        PrivateRTB.SelectionBackColor = My.Settings.Highlight
        PrivateRTB.AppendText(" Flight Data Items " + vbCrLf)
        PrivateRTB.AppendText("+1 (Timestamp Data Item)" + vbCrLf)
        PrivateRTB.AppendText("+2 (AGL Elevation Data Item)" + vbCrLf)
        PrivateRTB.AppendText("+4 (Velocity Data Item)" + vbCrLf)
        PrivateRTB.AppendText("+8 (Temperature Data Item)" + vbCrLf)
        PrivateRTB.AppendText("+16 (Event Data Item)" + vbCrLf)
        ' 31 is the sum of all five item bits (1 + 2 + 4 + 8 + 16), so every combination of at
        ' least one item falls within this range.
        PrivateRTB.AppendText("Range: 1 to 31" + vbCrLf + vbCrLf)

        PrivateRTB.SelectionBackColor = My.Settings.Highlight
        PrivateRTB.AppendText(" Comm Port Settings " + vbCrLf)
        PrivateRTB.AppendText("9600 BPS Ansynchronous" + vbCrLf)
        PrivateRTB.AppendText("8 Data bits" + vbCrLf)
        PrivateRTB.AppendText("1 Stop bit" + vbCrLf)
        PrivateRTB.AppendText("No Parity bit" + vbCrLf + vbCrLf)

        PrivateRTB.SelectionBackColor = My.Settings.Highlight
        PrivateRTB.AppendText(" Telemetry Stream Format " + vbCrLf)
        PrivateRTB.AppendText("Dedicated Item Order / <CR> terminated" + vbCrLf)
        PrivateRTB.AppendText("1st. Timestamp (XXXX.X) / Seconds" + vbCrLf)
        PrivateRTB.AppendText("2nd. AGL Altitude (+/-XXXXXX) / Feet or Meters" + vbCrLf)
        PrivateRTB.AppendText("3rd. Velocity (+/-XXXX) / Feet or Meters" + vbCrLf)
        PrivateRTB.AppendText("4th. Temperature (+/-XXX) / Fahrenheit or Celsius" + vbCrLf)
        PrivateRTB.AppendText("5th. Events (--- No Events Active)" + vbCrLf)
        PrivateRTB.AppendText("D = Drogue Active / d = Drogue Completed" + vbCrLf)
        PrivateRTB.AppendText("M = Main Active / m = Main Completed" + vbCrLf)
        PrivateRTB.AppendText("A = Aux Active / a = Aux Completed" + vbCrLf)
        PrivateRTB.AppendText(vbCrLf)

        PrivateRTB.AppendText("________________________________________________________" + vbCrLf)

        PrivateLink.RichTextBox = PrivateRTB
        PrintingSystem1.Links.Add(PrivateLink)
        PrivateLink.ShowPreviewDialog()

    End Sub

    ''' <summary>
    ''' Describes the codes that the listing decodes from indexes 8 to 13 in its aux output section.
    ''' </summary>
    Sub PrintAuxLegendSheet()

        ' Prepare and print an Auxiliary Controls Settings Legend Sheet

        Dim PrivateLink As New DevExpress.XtraPrintingLinks.RichTextBoxLink
        Dim PrivateRTB As New Windows.Forms.RichTextBox

        PrivateRTB.Font = My.Settings.FontSet

        PrivateRTB.AppendText("________________________________________________________" + vbCrLf + vbCrLf)
        PrivateRTB.AppendText(" RRC3 AUXILIARY CONTROLS SETTINGS LEGEND SHEET" + vbCrLf)
        PrivateRTB.AppendText(" mDACS / Settings Manager" + vbCrLf)
        PrivateRTB.AppendText("________________________________________________________" + vbCrLf + vbCrLf)

        PrivateRTB.SelectionBackColor = My.Settings.Highlight
        PrivateRTB.AppendText(" Auxiliary OCS / Output Control Sequence " + vbCrLf)
        PrivateRTB.AppendText("=0 (All Auxiliary Functions Disabled)" + vbCrLf)
        PrivateRTB.AppendText("=1 (Output Control Sequence = LED Sync)" + vbCrLf)
        PrivateRTB.AppendText("=2 (Output Control Sequence = Event Only)" + vbCrLf)
        PrivateRTB.AppendText("=3 (Output Control Sequence = Event -> Timer)" + vbCrLf)
        PrivateRTB.AppendText("=4 (Output Control Sequence = Event -> Loop Comparator)" + vbCrLf)
        PrivateRTB.AppendText("=5 (Ouput Control Sequence = Event -> Timer -> Loop Comparator)" + vbCrLf)
        PrivateRTB.AppendText("=6 (Ouput Control Sequence = Event -> Loop Comparator -> Timer)" + vbCrLf)
        PrivateRTB.AppendText("=7 (Output Control Sequence = Event -> 1-Shot Comparator)" + vbCrLf)
        PrivateRTB.AppendText("=8 (Ouput Control Sequence = Event -> Timer -> 1-Shot Comparator)" + vbCrLf)
        PrivateRTB.AppendText("=9 (Ouput Control Sequence = Event -> 1-Shot Comparator -> Timer)" + vbCrLf)
        PrivateRTB.AppendText("Range: 0 to 9" + vbCrLf + vbCrLf)

        PrivateRTB.SelectionBackColor = My.Settings.Highlight
        PrivateRTB.AppendText(" Auxiliary Trigger Event " + vbCrLf)
        PrivateRTB.AppendText("=0 (No Trigger Event)" + vbCrLf)
        PrivateRTB.AppendText("=1 (Trigger Event = Launch)" + vbCrLf)
        PrivateRTB.AppendText("=2 (Trigger Event = Drogue Deploy)" + vbCrLf)
        PrivateRTB.AppendText("=3 (Trigger Event = Main Deploy)" + vbCrLf)
        PrivateRTB.AppendText("=4 (Trigger Event = Landing)" + vbCrLf)
        PrivateRTB.AppendText("Range: 0 to 4" + vbCrLf + vbCrLf)

        PrivateRTB.SelectionBackColor = My.Settings.Highlight
        PrivateRTB.AppendText(" Auxiliary Output Operation " + vbCrLf)
        PrivateRTB.AppendText("=0 (Output is Latched Operation)" + vbCrLf)
        PrivateRTB.AppendText("=1 (Output is One Shot Operation)" + vbCrLf)
        PrivateRTB.AppendText("=2 (Output is Repeat Operation / Repeat @ 1 second Interval)" + vbCrLf)
        ' This matches the listing's decoding. For example, a stored 5 repeats every 4 seconds.
        PrivateRTB.AppendText(">2 (Output is Repeat Operation / Repeat @ X Interval (seconds) = Value - 1)" + vbCrLf)
        PrivateRTB.AppendText("Range: 0 to 999" + vbCrLf + vbCrLf)

        PrivateRTB.SelectionBackColor = My.Settings.Highlight
        PrivateRTB.AppendText(" Auxiliary Timer Setting " + vbCrLf)
        ' The setting counts tenths of a second, so the top value of 999 is 99.9 seconds, as in
        ' the listing's multiplication by 0.1.
        PrivateRTB.AppendText("Setting = 0 to 99.9 seconds" + vbCrLf)
        PrivateRTB.AppendText("Range: 0 to 999" + vbCrLf + vbCrLf)

        PrivateRTB.SelectionBackColor = My.Settings.Highlight
        PrivateRTB.AppendText(" Auxiliary Comparator Operation " + vbCrLf)
        PrivateRTB.AppendText("=0 (All Comparator Functions Disabled)" + vbCrLf)
        PrivateRTB.AppendText("=1 (Comparator Operation = AGL Altitude <= Auxiliary Comparator Value (ACV))" + vbCrLf)
        PrivateRTB.AppendText("=2 (Comparator Operation = AGL Altitude >= Auxiliary Comparator Value (ACV))" + vbCrLf)
        PrivateRTB.AppendText("=3 (Comparator Operation = Velocity <= Auxiliary Comparator Value (ACV))" + vbCrLf)
        PrivateRTB.AppendText("=4 (Comparator Operation = Velocity >= Auxiliary Comparator Value (ACV))" + vbCrLf)
        PrivateRTB.AppendText(vbCrLf)

        PrivateRTB.SelectionBackColor = My.Settings.Highlight
        PrivateRTB.AppendText(" Auxiliary ACV / Aux Comparator Value " + vbCrLf)
        ' Both comparator kinds scale the setting by 100, as the listing does when it prints the
        ' ACV in feet or fps according to the operation.
        PrivateRTB.AppendText("AGL Altitude Comparator / Altitude = Setting x 100 feet / Range 0 to 999)" + vbCrLf)
        PrivateRTB.AppendText("Velocity Comparator / Velocity = Setting x 100 fps / Range -10 to 999)" + vbCrLf)
        PrivateRTB.AppendText(vbCrLf)

        PrivateRTB.AppendText("________________________________________________________" + vbCrLf)

        PrivateLink.RichTextBox = PrivateRTB
        PrintingSystem1.Links.Add(PrivateLink)
        PrivateLink.ShowPreviewDialog()

    End Sub

End Class
