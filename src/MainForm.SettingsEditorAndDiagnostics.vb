' Builds the RRC3 settings and diagnostics side of the main form: a printable DIP switch and POST
' code legend, the settings page logic, the diagnostics page, and preference defaults. Device
' settings live in the shared SettingsList. Slots 0 to 15 are filled from controls by
' MapControlsToSettings and pushed back to controls by MapSettingsToControls, and several slots
' are bitmasks built from checkboxes. Diagnostic actions all follow one handshake: reset
' HostRequestCompletionEvent, post a HostRequest code, block until the event is signalled, then
' re-check CommMode before using results. DiagsInputUpdate turns the Diag* readings into gauge and
' label text.
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Core.Model


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


#Region " Log File Print Module "

    ''' <summary>
    ''' Builds the legend in a throwaway RichTextBox and prints it through a RichTextBoxLink, so
    ''' nothing on the visible form changes. The font matches the log plot screen, and each section
    ''' heading is preceded by setting the user's highlight colour.
    ''' </summary>
    Public Sub PrintDIPLegendSheet()
        Dim LogLink As RichTextBoxLink = New RichTextBoxLink()
        Dim TempRich As RichTextBox = New RichTextBox()

        ' make sure the legend font is the same as the log plot data screen
        TempRich.Font = My.Settings.FontSet
        TempRich.AppendText("________________________________________________________" & vbCrLf & vbCrLf)
        TempRich.AppendText(" RRC3 DIP SWITCH / POST CODE LEGEND SHEET" & vbCrLf)
        TempRich.AppendText(" mDACS / Settings Manager" & vbCrLf)
        TempRich.AppendText("________________________________________________________" & vbCrLf & vbCrLf)


        ' base settings
        TempRich.SelectionBackColor = My.Settings.Highlight
        TempRich.AppendText(" DIP SWITCH 4 OFF / BASE SETTINGS " & vbCrLf)
        TempRich.AppendText(vbCrLf)
        TempRich.AppendText("123 - SWITCH#" & vbCrLf)
        TempRich.AppendText("000 - Arming Elevation (ft) / Setting x 10 / Range: 10 to 30" & vbCrLf)
        TempRich.AppendText("X00 - Main Deployment Elevation (ft) / Setting x 100 / Range: 3 to 30" & vbCrLf)
        TempRich.AppendText("0X0 - Deployment Mode / 1 = Dual Deploy Primary / 2 = Dual Deploy Backup / 3 = Apogee Only" & vbCrLf)
        TempRich.AppendText("XX0 - Audio Options / See Options Summary  / Range: 1 to 32" & vbCrLf)
        TempRich.AppendText("00X - Audio/LCD/Telemetry Units / See Units Summary / Range: 1 to 4" & vbCrLf)
        TempRich.AppendText("X0X - Low Voltage Lockout Alarm / 2 = Disable / 3 to 9 = Low Voltage Alarm" & vbCrLf)
        TempRich.AppendText("0XX - Piezo Tone / 6.25KHz to 1.04KHz / Range: 2 to 12" & vbCrLf)
        TempRich.AppendText("XXX - Drogue Delay (sec) / Range: 1 to 30" & vbCrLf)
        TempRich.AppendText(vbCrLf)

        ' flight log and diagnostics data
        TempRich.SelectionBackColor = My.Settings.Highlight
        TempRich.AppendText(" DIP SWITCH 4 ON / FLIGHT LOG and DIAGNOSTICS " & vbCrLf)
        TempRich.AppendText(vbCrLf)
        TempRich.AppendText("123 - SWITCH#" & vbCrLf)
        TempRich.AppendText("000 - Peak AGL Altitude (ft / meters)" & vbCrLf)
        TempRich.AppendText("X00 - Peak Velocity (fps / mps / MPH / KPH)" & vbCrLf)
        TempRich.AppendText("0X0 - Time to Apogee (sec)" & vbCrLf)
        TempRich.AppendText("XX0 - Total Descent Time (sec)" & vbCrLf)
        TempRich.AppendText("00X - Average Drogue Descent Rate (fps / mps)" & vbCrLf)
        TempRich.AppendText("X0X - Average Main Descent Rate (fps / mps)" & vbCrLf)
        TempRich.AppendText("0XX - Diagnostic / Baro Millibars and Temperature (deg F / deg C) / Firmware Version" & vbCrLf)
        TempRich.AppendText("XXX - Diagnostic / Continuity Inputs and All Outputs Test" & vbCrLf)
        TempRich.AppendText("________________________________________________________" & vbCrLf)
        TempRich.AppendText(vbCrLf)

        ' audio options legend
        TempRich.SelectionBackColor = My.Settings.Highlight
        TempRich.AppendText(" Audio Options " & vbCrLf)
        TempRich.AppendText("+1 (Pre-Launch Battery Voltage)" & vbCrLf)
        TempRich.AppendText("+2 (Pre-Launch Deployment Operations)" & vbCrLf)
        TempRich.AppendText("+4 (Pad Power Saver Mode)" & vbCrLf)
        TempRich.AppendText("+8 (Post-Flight Peak Velocity)" & vbCrLf)
        TempRich.AppendText("+16 (Post-Flight Time to Apogee)" & vbCrLf)
        TempRich.AppendText("Range: 1 to 32 / 32 = All Options Off" & vbCrLf)
        TempRich.AppendText(vbCrLf)

        ' audio units sumamry
        TempRich.SelectionBackColor = My.Settings.Highlight
        TempRich.AppendText(" Audio/LCD/Telemetry Units " & vbCrLf)
        TempRich.AppendText("=1 (Imperial Units / Velocity in fps)" & vbCrLf)
        TempRich.AppendText("=2 (Metric Units) / Velocity in  KPH)" & vbCrLf)
        TempRich.AppendText("=3 (Imperial Units / Velocity in MPH)" & vbCrLf)
        TempRich.AppendText("=4 (Metric Units) / Velocity in mps)" & vbCrLf)
        TempRich.AppendText("Range: 1 to 4 / Default 1" & vbCrLf)
        TempRich.AppendText(vbCrLf)

        ' POST faults summary
        TempRich.SelectionBackColor = My.Settings.Highlight
        TempRich.AppendText("POST (Power On Self Test) Fault Codes " & vbCrLf)
        TempRich.AppendText("1 - SETTINGS DEFAULT / User performed factory settings default opreation" & vbCrLf)
        TempRich.AppendText("2 - LCD PANEL FAULT / LCD attached and DIP SWITCH is ON" & vbCrLf)
        TempRich.AppendText("3 - BARO SENSOR PROM FAULT / No reply from MS5607 Prom Read Command" & vbCrLf)
        TempRich.AppendText("4 - BARO SENSOR CRC FAULT / CRC mismatch from MS5607 Prom Read                   " & vbCrLf)
        TempRich.AppendText("5 - BARO SENSOR PRESSURE FAULT / 10 mbar < Pressure Result > 1200mbar" & vbCrLf)
        TempRich.AppendText("6 - BARO SENSOR TEMPERATURE_FAULT / -40 degC < Temperature Result > 85 degC" & vbCrLf)
        TempRich.AppendText("7 - LOW BATTERY VOLTAGE FAULT / Battery level <= Low Voltage lockout level" & vbCrLf)
        TempRich.AppendText("8 - AMBIENT BARO FAULT / Pre-arming baro conditions unstable" & vbCrLf)


        ' create the blog printing sourced from the text control 
        LogLink.RichTextBox = TempRich
        ' The link is attached to the form's PrintingSystem1 before the preview is requested; each
        ' call adds another link to that collection.
        PrintingSystem1.Links.Add(LogLink)

        ' send to destinatio
        LogLink.ShowPreviewDialog()


    End Sub

#End Region


#Region " Preferences Routines "

    Private Sub NoCommButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoCommButton.CheckedChanged

        ' Telemetry item checkboxes only matter when a comm transmit mode is chosen, so they are
        ' greyed out for "no comm". SettingsValidation skips its at-least-one-item check in that
        ' same case.
        If NoCommButton.Checked Then
            TimestampBox.Enabled = False
            AltBox.Enabled = False
            VelBox.Enabled = False
            TempBox.Enabled = False
            EventBox.Enabled = False
            ItemsLabel.Enabled = False
        Else
            TimestampBox.Enabled = True
            AltBox.Enabled = True
            VelBox.Enabled = True
            TempBox.Enabled = True
            EventBox.Enabled = True
            ItemsLabel.Enabled = True
        End If

    End Sub

    Private Sub OCSComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OCSComboBox.SelectedIndexChanged

        ' Picks the output diagram for each OCS mode. Indices 4/7, 5/8 and 6/9 share an image.
        ' Index 0 hides the picture. Index 1 also clears every dependent aux control: the trigger
        ' event and comparator selections become -1 and the numeric adjusts become 0, so stale
        ' values are not saved with that mode.
        Select Case OCSComboBox.SelectedIndex
            Case 0
                OCSPictureBox.Visible = False
            Case 1
                OCSPictureBox.Visible = True
                OCSPictureBox.BackgroundImage = My.Resources.LED
                EventComboBox.SelectedIndex = -1
                OCVAdjust.Value = 0
                ATIAdjust.Value = 0
                CompComboBox.SelectedIndex = -1
                ACVAdjust.Value = 0

            Case 2
                OCSPictureBox.Visible = True
                OCSPictureBox.BackgroundImage = My.Resources.EO
            Case 3
                OCSPictureBox.Visible = True
                OCSPictureBox.BackgroundImage = My.Resources.ETO
            Case 4
                OCSPictureBox.Visible = True
                OCSPictureBox.BackgroundImage = My.Resources.ECO
            Case 5
                OCSPictureBox.Visible = True
                OCSPictureBox.BackgroundImage = My.Resources.ETCO
            Case 6
                OCSPictureBox.Visible = True
                OCSPictureBox.BackgroundImage = My.Resources.ECTO
            Case 7
                OCSPictureBox.Visible = True
                OCSPictureBox.BackgroundImage = My.Resources.ECO
            Case 8
                OCSPictureBox.Visible = True
                OCSPictureBox.BackgroundImage = My.Resources.ETCO
            Case 9
                OCSPictureBox.Visible = True
                OCSPictureBox.BackgroundImage = My.Resources.ECTO
        End Select

        ' The enable state is refreshed after the index changes. That includes the index-1 reset
        ' path, which only clears the dependent controls.
        OCSControlsEnable()

    End Sub

    Private Sub OCSControlsEnable()


        ' Indices 2 and up use a trigger event and output operation. Indices 0 and 1 disable them.
        If OCSComboBox.SelectedIndex > 1 Then
            TrigLabel.Enabled = True
            EventComboBox.Enabled = True
            OutputLabel.Enabled = True
            OCVAdjust.Enabled = True
            OutOpsLabel.Enabled = True
            OutOps.Enabled = True
            ' Calls the value-changed handler directly so the OutOps text matches the current
            ' OCVAdjust value as soon as the controls become enabled, even if the value has not
            ' changed.
            OCVAdjust_ValueChanged(Me, EventArgs.Empty)

        Else
            TrigLabel.Enabled = False
            EventComboBox.Enabled = False
            OutputLabel.Enabled = False
            OCVAdjust.Enabled = False
            OutOpsLabel.Enabled = False
            OutOps.Enabled = False

        End If

        ' VB evaluates And before Or, so this reads "index = 3, or (index >= 5 and index <> 7)".
        ' That enables the timer interval for indices 3, 5, 6, 8 and 9. SettingsValidation uses
        ' the same set when it checks the interval.
        If (OCSComboBox.SelectedIndex = 3 Or OCSComboBox.SelectedIndex >= 5 And OCSComboBox.SelectedIndex <> 7) Then
            ATILabel.Enabled = True
            ATIAdjust.Enabled = True
        Else
            ATILabel.Enabled = False
            ATIAdjust.Enabled = False
        End If

        ' The comparator operation and compare value apply to OCS index 4 and above.
        If OCSComboBox.SelectedIndex >= 4 Then
            CompLabel.Enabled = True
            CompComboBox.Enabled = True
            ACVLabel.Enabled = True
            ACVAdjust.Enabled = True
        Else
            CompLabel.Enabled = False
            CompComboBox.Enabled = False
            ACVLabel.Enabled = False
            ACVAdjust.Enabled = False
        End If

    End Sub

    Private Sub OCVAdjust_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OCVAdjust.ValueChanged

        ' Encodes the output operation in one number. 0 means latching and 1 means a single shot.
        ' Any larger value repeats with an interval of value minus 1 seconds, so a value of 4
        ' shows "Repeat / 3 Sec".
        Select Case OCVAdjust.Value
            Case 0
                OutOps.Text = "Latching"
            Case 1
                OutOps.Text = "1-Shot"
            Case Else
                OutOps.Text = "Repeat / " & (OCVAdjust.Value - 1).ToString & " Sec"

        End Select

    End Sub

    ' UI load routine for settings data
    Private Sub MapSettingsToControls(ByVal ShowSuccessMessage As Boolean)

        ' Slot order below must match MapControlsToSettings. Any exception raised while assigning
        ' an out-of-range value to a control lands in the Catch.
        Try
            ' SettingsList parameter mapping routine
            'FFFF = # items for factory default
            'Page1 #1	Arming Elevation
            'Page1 #2	Main Deploy Elevation
            'Page1 #3	Deployment Mode
            'Page1 #4	Sound Mode
            'Page1 #5	English / Metric Units
            'Page1 #6	Low Volt Lockout
            'Page1 #7	Piezo Tone
            'Page1 #8	Drogue Delay
            'Page2 #9	OCS Mode
            'Page2 #10	Trigger Event
            'Page2 #11	Output Operation
            'Page2 #12	Auxiliary Timer Interval
            'Page2 #13	Comparator Operation
            'Page2 #14	Comparator Compare Values
            'Page3 #15	Comm Transmit Mode
            'Page3 #16	Flight Data Type Transmit
            ArmAdjust.Value = SettingsList(0)
            MainAdjust.Value = SettingsList(1)
            ' A deployment mode outside 1 to 3 leaves the radio buttons as they were.
            Select Case SettingsList(2)
                Case 1 : DMode1Button.Checked = True
                Case 2 : DMode2Button.Checked = True
                Case 3 : DMode3Button.Checked = True
            End Select
            ' Slot 3 is a bitmask, and a nonzero And result converts to True. A value of 5 checks
            ' the voltage and power saver boxes. The "all off" value 32 has none of the low five
            ' bits set, so it checks nothing.
            VoltBox.Checked = SettingsList(3) And 1
            DeployBox.Checked = SettingsList(3) And 2
            SaverBox.Checked = SettingsList(3) And 4
            MaxVelBox.Checked = SettingsList(3) And 8
            TimeBox.Checked = SettingsList(3) And 16
            ' Slot 4 uses bit 1 for English units and bit 2 for per-hour velocity. The value 4,
            ' written when neither box is checked, clears both.
            EnglishBox.Checked = SettingsList(4) And 1
            PerHourBox.Checked = SettingsList(4) And 2
            LVAdjust.Value = SettingsList(5)
            PiezoAdjust.Value = SettingsList(6)
            DrogueDelayAdjust.Value = SettingsList(7)
            ' The OCS mode must be applied before slots 9 to 13. Changing the index fires
            ' OCSComboBox_SelectedIndexChanged, which for index 1 zeroes the dependent controls.
            ' Loading them afterwards keeps the stored values instead of the reset ones.
            OCSComboBox.SelectedIndex = SettingsList(8)
            EventComboBox.SelectedIndex = SettingsList(9)
            ' Assigning this value fires OCVAdjust_ValueChanged, which rewrites the OutOps
            ' description.
            OCVAdjust.Value = SettingsList(10)
            ' The timer interval is stored in tenths of a second. A stored 25 shows as 2.5 in the
            ' control.
            ATIAdjust.Value = SettingsList(11) * 0.1
            CompComboBox.SelectedIndex = SettingsList(12)
            ACVAdjust.Value = SettingsList(13)
            ' A comm mode value outside 0 to 4 leaves the radio buttons unchanged.
            Select Case SettingsList(14)
                Case 0 : NoCommButton.Checked = True
                Case 1 : Power05Button.Checked = True
                Case 2 : Power1Button.Checked = True
                Case 3 : Launch05Button.Checked = True
                Case 4 : Launch1Button.Checked = True
            End Select
            ' Slot 15 is the telemetry item bitmask. Bits 1, 2, 4, 8 and 16 map to timestamp,
            ' altitude, velocity, temperature and event.
            TimestampBox.Checked = SettingsList(15) And 1
            AltBox.Checked = SettingsList(15) And 2
            VelBox.Checked = SettingsList(15) And 4
            TempBox.Checked = SettingsList(15) And 8
            EventBox.Checked = SettingsList(15) And 16

            ' notify of completion
            If ShowSuccessMessage Then
                ' The success message is optional, so callers that reload silently can pass False.
                InfoDialog("Settings Read from RRC3 Successful")
            End If

        Catch ex As Exception

            ' The list is emptied after a failed mapping, so a partially applied read is not kept
            ' as the current settings.
            ErrorDialog("Settings Read Range Fault / Retry Read Request")
            SettingsList.Clear()

        End Try

    End Sub

    ' Controls dialog for saving new settings to mDACS
    Private Sub MapControlsToSettings()

        ' Writes by index into the same sixteen slots that MapSettingsToControls reads, using the
        ' inverse encoding for each one.
        SettingsList(0) = ArmAdjust.Value
        SettingsList(1) = MainAdjust.Value

        ' If neither the mode 1 nor the mode 2 button is checked, the mode falls through to 3
        ' (apogee only).
        If DMode1Button.Checked Then
            SettingsList(2) = 1
        ElseIf DMode2Button.Checked Then
            SettingsList(2) = 2
        Else
            SettingsList(2) = 3
        End If

        ' Builds the audio options mask by adding bit values. Voltage plus power saver gives 1 + 4
        ' = 5. If no box is checked the sum is 0, which is replaced by 32, the legend's "all
        ' options off" code.
        SettingsList(3) = 0
        If VoltBox.Checked Then SettingsList(3) += 1
        If DeployBox.Checked Then SettingsList(3) += 2
        If SaverBox.Checked Then SettingsList(3) += 4
        If MaxVelBox.Checked Then SettingsList(3) += 8
        If TimeBox.Checked Then SettingsList(3) += 16
        If SettingsList(3) = 0 Then SettingsList(3) = 32

        ' English gives 1 and per-hour gives 2, so the possible sums are 1, 2 or 3. A zero sum is
        ' stored as 4.
        SettingsList(4) = 0
        If EnglishBox.Checked Then SettingsList(4) += 1
        If PerHourBox.Checked Then SettingsList(4) += 2
        If SettingsList(4) = 0 Then SettingsList(4) = 4

        SettingsList(5) = LVAdjust.Value
        SettingsList(6) = PiezoAdjust.Value
        SettingsList(7) = DrogueDelayAdjust.Value
        SettingsList(8) = OCSComboBox.SelectedIndex
        SettingsList(9) = EventComboBox.SelectedIndex
        SettingsList(10) = OCVAdjust.Value
        ' Converts seconds back to tenths for storage, the inverse of the read mapping. For
        ' example, 2.5 / 0.1 gives about 25.
        SettingsList(11) = ATIAdjust.Value / 0.1
        SettingsList(12) = CompComboBox.SelectedIndex
        SettingsList(13) = ACVAdjust.Value

        ' If no comm radio button is checked, slot 14 keeps whatever value it already held.
        If NoCommButton.Checked Then
            SettingsList(14) = 0
        ElseIf Power05Button.Checked Then
            SettingsList(14) = 1
        ElseIf Power1Button.Checked Then
            SettingsList(14) = 2
        ElseIf Launch05Button.Checked Then
            SettingsList(14) = 3
        ElseIf Launch1Button.Checked Then
            SettingsList(14) = 4
        End If

        ' Same bit layout as the read side: timestamp 1, altitude 2, velocity 4, temperature 8,
        ' event 16.
        SettingsList(15) = 0
        If TimestampBox.Checked Then SettingsList(15) += 1
        If AltBox.Checked Then SettingsList(15) += 2
        If VelBox.Checked Then SettingsList(15) += 4
        If TempBox.Checked Then SettingsList(15) += 8
        If EventBox.Checked Then SettingsList(15) += 16

    End Sub

    ''' <summary>
    ''' Returns False if any check fails. The telemetry check shows its own dialog. The aux output
    ''' checks are collected into one errorReport, so a user can see up to two dialogs from one
    ''' call.
    ''' </summary>
    Private Function SettingsValidation() As Boolean

        Dim errorReport As String

        SettingsValidation = True

        ' make sure at least one telemetry data type has been selected
        If (NoCommButton.Checked = False And TimestampBox.Checked = False And AltBox.Checked = False And VelBox.Checked = False And EventBox.Checked = False And TempBox.Checked = False) Then
            ErrorDialog("Flight Comms Enabled with No Data Selected" & vbCr + "Select at least 1 Comm Data Item")
            SettingsValidation = False
        End If

        'reset error report
        errorReport = ""

        ' make sure aux trigger event is selected if OCS move is selected
        If OCSComboBox.SelectedIndex > 1 Then
            ' A selected index of 0 counts as undefined, the same as no selection (-1).
            If EventComboBox.SelectedIndex <= 0 Then errorReport &= "Aux Trigger Event Undefinded" & vbCr
        End If

        ' Make sure OCS interval is set if timer or comparator mode selected
        If ((OCSComboBox.SelectedIndex) = 3 Or (OCSComboBox.SelectedIndex >= 5 And OCSComboBox.SelectedIndex <> 7)) Then
            ' Uses the same OCS index set (3, 5, 6, 8, 9) that OCSControlsEnable uses to enable
            ' the timer interval.
            If ATIAdjust.Value = 0 Then errorReport &= "Timer Interval Not Set" & vbCr
        End If

        ' Make sure comparator event and compare value is selected
        If OCSComboBox.SelectedIndex >= 4 Then
            ' A comparator index of 0 is treated as undefined, like the trigger event above.
            If CompComboBox.SelectedIndex <= 0 Then errorReport &= "Aux Comparator Operation Undefined" & vbCr
            ' A zero compare value is always rejected. A negative value is rejected only for
            ' comparator operations 1 and 2, which the messages treat as AGL comparisons.
            If ACVAdjust.Value = 0 Then
                errorReport &= "Aux Comparator Value Not Set" & vbCr
            Else
                ' check for ACV being negative when in compare AGL mode
                If ((CompComboBox.SelectedIndex = 1 Or CompComboBox.SelectedIndex = 2) And ACVAdjust.Value < 0) Then errorReport &= "Aux Comparator AGL Value cannot be negative" & vbCr
            End If
        End If

        ' Only the aux output problems are reported here. The telemetry error was already shown on
        ' its own.
        If errorReport <> "" Then
            ErrorDialog(errorReport)
            SettingsValidation = False
        End If

    End Function

#End Region

#Region " Diagnostic Routine "

    Private Sub DiagButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiagButton1.Click
        ' Starts the host connection that the diagnostic host requests require. Every request
        ' below first checks that CommMode is HostMode.
        StartHostConnect()
    End Sub

    Private Sub DiagButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiagButton2.Click

        ' enable continuous loop mode
        DiagLoopMode = True

    End Sub

    Private Sub DiagButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiagButton3.Click

        ' take us out of the continuous loop
        DiagLoopMode = False

        ' request a flight diagnostic update
        DiagInputRequest()

    End Sub

    Private Sub DiagButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiagButton4.Click

        ' force user off of this page
        DiagLoopMode = False
        ' Dropping CommMode out of HostMode makes every host request guard on this page fail, so
        ' no further diagnostic requests are issued.
        ConnectStatus = ConnectStatii.None
        CommMode = CommModes.Initialized

    End Sub

    Private Sub DiagButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiagButton5.Click

        ' ensure we are out of the DiagLoop mode for the Host Request
        DiagLoopMode = False

        ' read the firmware date of manufacture for this RRC3
        If CommMode = CommModes.HostMode Then
            ' Activate host request task
            HostRequestCompletionEvent.Reset()
            ' The event is reset before the request code is posted, and WaitOne then blocks this
            ' UI thread until the handler signals completion. Posting first could let a stale
            ' signal release the wait early.
            HostRequest = HostRequestModes.BatchNumberRead
            HostRequestCompletionEvent.WaitOne()

            ' check for exit host request from comm error 
            If CommMode = CommModes.HostMode Then
                ' Unpacks a 16-bit value into three fields. Bits 15 to 12 plus 13 follow the
                ' literal "20", bits 11 to 8 form the second field, and the low byte forms the
                ' third.
                Me.InfoDialog("Manufacturing Batch Date = 20" & (((DiagBatchNumber And &HF000) >> 12) + 13) & "/" & ((DiagBatchNumber And &HF00) >> 8) & "/" & (DiagBatchNumber And &HFF))
            End If

        End If
    End Sub

    Private Sub DrogueButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrogueButton.Click

        ' make sure this is really what the user wants to do
        If ConfirmDialog("Confirm Drogue Output Activation" & vbCr + "Validate the Output is SAFE for Operation") Then

            ' ensure comms link is valid
            If CommMode = CommModes.HostMode Then
                ' activate drogue output
                HostRequestCompletionEvent.Reset()
                ' Same reset, post, wait handshake as the other host requests. Afterwards the
                ' diagnostic inputs are refreshed so continuity and voltage show the state after
                ' firing.
                HostRequest = HostRequestModes.DiagsDrogue
                HostRequestCompletionEvent.WaitOne()

                ' process diags form inputs after complete
                If CommMode = CommModes.HostMode Then DiagsInputUpdate()

            End If
        End If

    End Sub

    Private Sub MainButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainButton.Click

        ' make sure this is really what the user wants to do
        If ConfirmDialog("Confirm Main Output Activation" & vbCr + "Validate the Output is SAFE for Operation") Then

            ' ensure comms link is valid
            If CommMode = CommModes.HostMode Then
                ' activate main output
                HostRequestCompletionEvent.Reset()
                ' Same handshake as the drogue output, but posts the main output request code.
                HostRequest = HostRequestModes.DiagsMain
                HostRequestCompletionEvent.WaitOne()

                ' process diags form inputs after complete
                If CommMode = CommModes.HostMode Then DiagsInputUpdate()

            End If
        End If

    End Sub

    Private Sub AuxButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuxButton.Click

        ' make sure this is really what the user wants to do
        If ConfirmDialog("Confirm Aux Output Activation" & vbCr + "Validate the Output is SAFE for Operation") Then

            ' ensure comms link is valid
            If CommMode = CommModes.HostMode Then
                ' activate aux output
                HostRequestCompletionEvent.Reset()
                ' Same handshake as the drogue output, but posts the aux output request code.
                HostRequest = HostRequestModes.DiagsAux
                HostRequestCompletionEvent.WaitOne()

                ' process diags form inputs after complete
                If CommMode = CommModes.HostMode Then DiagsInputUpdate()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Shared one-shot read of the diagnostic inputs. The display is updated only if the link is
    ''' still in host mode after the wait.
    ''' </summary>
    Private Sub DiagInputRequest()

        ' ensure comms link is valid
        If CommMode = CommModes.HostMode Then
            ' request the diagnostic inputs
            HostRequestCompletionEvent.Reset()
            ' Posted after the reset so the following WaitOne returns only once this request is
            ' handled.
            HostRequest = HostRequestModes.DiagsInput
            HostRequestCompletionEvent.WaitOne()

            ' process diags form inputs after complete
            If CommMode = CommModes.HostMode Then DiagsInputUpdate()

        End If

    End Sub

    Private Sub DisableOutputControls()

        ' Disables the three manual output fire buttons together.
        DrogueButton.Enabled = False
        MainButton.Enabled = False
        AuxButton.Enabled = False

    End Sub

    Private Sub EnableOutputControls()

        DrogueButton.Enabled = True
        MainButton.Enabled = True
        AuxButton.Enabled = True

    End Sub

    Private Sub DiagControlsDisabled()
        ' disable all group box controls for the diag panel
        ContinuityGroup.Enabled = False
        TempGroup.Enabled = False
        VoltageGroup.Enabled = False
        BaroGroup.Enabled = False
        UserGroup.Enabled = False
        OutputGroup.Enabled = False
    End Sub

    Private Sub DiagControlsEnabled()
        ' enable all group box controls for the diag panel
        ContinuityGroup.Enabled = True
        TempGroup.Enabled = True
        VoltageGroup.Enabled = True
        BaroGroup.Enabled = True
        UserGroup.Enabled = True
        OutputGroup.Enabled = True
    End Sub


    ' ##############################################################################

    Private Sub DiagsInputUpdate()

        ' Update drogue status
        If DiagVoltageData(0) > 0.5 Then
            ' A continuity reading above 0.5 shows as YES. A reading of exactly 0.5 or below shows
            ' NO.
            DrogueGauge.Text = "YES"
        Else
            DrogueGauge.Text = "NO"
        End If

        ' Update main status
        If DiagVoltageData(1) > 0.5 Then
            MainGauge.Text = "YES"
        Else
            MainGauge.Text = "NO"
        End If

        ' Update voltage status
        CType(CType(VoltGauge.BackgroundLayers(0), ArcScaleBackgroundLayer).ArcScale, IScale).Value = DiagVoltageData(2)
        ' The battery voltage drives both the arc gauge and a two-decimal label.
        BattLabel.Text = Format(DiagVoltageData(2), "0.00")

        ' Update baro reading
        MillLabel.Text = CStr(DiagBaroData / 10)
        CType(CType(BaroGauge.BackgroundLayers(0), ArcScaleBackgroundLayer).ArcScale, IScale).Value = CSng(DiagBaroData / 10)
        PSIGauge.Text = Format(((DiagBaroData / 10) * 0.0145037738), "0.000")

        ' update temp reading
        CType(CType(TempGauge.BackgroundLayers(0), LinearScaleBackgroundLayer).LinearScale, IScale).Value = CSng(DiagTempData / 10)

        ' check to see if we want C or F displays only
        If My.Settings.Celsius Then
            CurrTempLabel.Text = Format((DiagTempData / 10), "0.00") & " C"
        Else
            ' Fahrenheit conversion of the same reading. A raw 235 is 23.5 C, and 23.5 * 9 / 5 +
            ' 32 gives 74.30 F.
            CurrTempLabel.Text = Format(((DiagTempData / 10) * 9 / 5 + 32), "0.00") & " F"
        End If

        ' Update user input
        If (DiagUserData And 1) Then
            ' A set bit in DiagUserData is shown as OFF, and a clear bit as ON. Bits 1, 2, 4 and 8
            ' are DIP switches 1 to 4, and bit 16 is the program input.
            DIP1Gauge.Text = "OFF"
        Else
            DIP1Gauge.Text = "ON"
        End If
        If (DiagUserData And 2) Then
            DIP2Gauge.Text = "OFF"
        Else
            DIP2Gauge.Text = "ON"
        End If
        If (DiagUserData And 4) Then
            DIP3Gauge.Text = "OFF"
        Else
            DIP3Gauge.Text = "ON"
        End If
        If (DiagUserData And 8) Then
            DIP4Gauge.Text = "OFF"
        Else
            DIP4Gauge.Text = "ON"
        End If
        If (DiagUserData And 16) Then
            ProgGauge.Text = "OFF"
        Else
            ProgGauge.Text = "ON"
        End If
        If (DiagUserData And 32) Then
            ' Bit 32 follows the same inverted sense, but as NO/YES: a set bit shows NO.
            AuxGauge.Text = "NO"
        Else
            AuxGauge.Text = "YES"
        End If

    End Sub

#End Region

#Region " Preferences / Communication Clear Routine "

    ' Comm Port Management Callitsions
    Private Sub PortComboBox_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortComboBox.DropDownClosed
        ' The chosen port is saved to settings before comms are reinitialized, so InitializeComm
        ' sees the new name.
        My.Settings.PortName = PortComboBox.SelectedItem
        InitializeComm()

    End Sub

    Private Sub PortClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortClearButton.Click

        ' Shuts the comm link down without changing the saved port name.
        DeactivateComm()

    End Sub

    Private Sub PrefDefaultButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrefDefaultButton.Click

        If ConfirmDialog("Confirm Preferences Default for mDACS System") Then
            ' Comms are shut down before any preference is reset. LoadingSettings is raised before
            ' the settings and page are rewritten.
            DeactivateComm()
            LoadingSettings = True

            ' Default to a form size of 1024 x 768
            Me.Height = 768
            ' The window and its saved geometry are both set to 1024 x 768 at the top left, so the
            ' next launch restores the same size.
            Me.Width = 1024
            Me.Top = 0
            Me.Left = 0
            My.Settings.FormHeight = 768
            My.Settings.FormWidth = 1024
            My.Settings.FormTop = 0
            My.Settings.FormLeft = 0

            ' default to Fahrenheit temp units
            My.Settings.Fahrenheit = True
            ' Each unit group is written as a set of flags, with exactly one true per group:
            ' Fahrenheit, feet and fps.
            My.Settings.Celsius = False

            ' default to Feet units for all log screen displays
            My.Settings.Feet = True
            My.Settings.Meters = False

            ' default to fps for all log screen displays
            My.Settings.FPS = True
            My.Settings.MPS = False
            My.Settings.MPH = False
            My.Settings.KPH = False

            ' default smoothing to RH of 20
            My.Settings.RH = 20
            ' default smoothing to SMA
            My.Settings.SMA = True
            ' Simple moving average is selected with 10 points, and the TMA flag is cleared so
            ' only one smoothing mode is active.
            My.Settings.TMA = False
            ' default SMA smoothing to 10
            My.Settings.SmoothPoints = 10

            ' default to Arial 10 font 
            My.Settings.FontSet = New Font("Arial", 10.0!)
            ' default highlight color to yellow
            My.Settings.Highlight = Color.Yellow
            ' default storage path
            My.Settings.StoragePath = ""
            ' Runs after every default is written, so the preferences page is rebuilt from the new
            ' values.
            UpdatePreferencesPage()

        End If

    End Sub

#End Region

End Class
