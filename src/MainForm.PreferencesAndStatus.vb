' Handles the preferences page, the status bar, the shared message boxes, form load and close, and
' a periodic timer that keeps the form's controls in step with the communication state. Preference
' handlers write each change straight into My.Settings and save it, and several set
' GraphUpdateReqd so the graph is replotted the next time its page is shown. UpdatePreferencesPage
' copies the settings back into the controls with LoadingSettings raised, and the up-down handlers
' ignore changes while that flag is set or before SystemRunning is set at the end of form load.
' StatusUpdateTimer_Tick reads CommMode, ConnectStatus, CommThreadError and the data lists on each
' tick to refresh the status bar and to enable or disable buttons and groups.
Imports System.Net
Imports System.IO
Imports System.Media

Imports DevExpress.XtraEditors.Controls


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Misc Page Handlers "

    Private Sub VersionCheckButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersionCheckButton.Click


        Try


            ' Fetches the published release notes as plain text, sending the current Windows
            ' user's default credentials.
            Dim Request As WebRequest = WebRequest.Create("http://www.launchvendor.example/app/download/942830904/mDACS_Release_Notes.txt")
            Request.Credentials = CredentialCache.DefaultCredentials

                    
            Dim Response As HttpWebResponse = Request.GetResponse()
            Dim ResponseStream As Stream = Response.GetResponseStream()
            Dim Reader As New StreamReader(ResponseStream)
            Dim ReleaseNotes As String = Reader.ReadToEnd()

            ' This is a plain substring test: the software counts as current whenever its version
            ' string appears anywhere in the notes, even inside an older entry.
            If ReleaseNotes.Contains(mDACS_Version) Then
                InfoDialog("Your mDACS Application Software is up to date" + vbCr + "Current Version = " + mDACS_Version + vbCr + vbCr + ReleaseNotes)
            Else
                InfoDialog("A New mDACS Application Update is available" + vbCr + "Current Version = " + mDACS_Version + vbCr + vbCr + ReleaseNotes + vbCr + vbCr + "Visit www.launchvendor.example to download this new version")
            End If


            ' Readers and streams are closed innermost first, ending with the response.
            Reader.Close()
            ResponseStream.Close()
            Response.Close()

        Catch
            ' Any exception from the request, the read or the dialogs above ends up here, and the
            ' exception details are not shown.
            ErrorDialog("No response or unable to connect to Launch Vendor web server")
        End Try

    End Sub

    Private Sub FolderButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FolderButton.Click

        'set descript
        FolderBrowserDialog.Description = "Please Select a Folder to Save/Load RRC3 Data Files"
        ' The chosen path is shown and saved at once, so later data file loads and saves start
        ' from it.
        FolderBrowserDialog.ShowNewFolderButton = True

        ' A cancelled dialog keeps the folder already chosen.
        If FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

            DataPathLabel.Text = FolderBrowserDialog.SelectedPath
            My.Settings.StoragePath = FolderBrowserDialog.SelectedPath

            My.Settings.Save()

        End If

    End Sub
   
    ''' <summary>
    ''' One handler serves all eight unit radio buttons; every flag is rewritten from the buttons'
    ''' current Checked states, so it does not matter which button raised the click.
    ''' </summary>
    Private Sub UnitsButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CelsiusButton.Click, FahrenheitButton.Click, MetersButton.Click, FeetButton.Click, VelMPHButton.Click, VelMPSButton.Click, VelFPSButton.Click, VelKPHButton.Click

        My.Settings.Feet = FeetButton.Checked
        My.Settings.Meters = MetersButton.Checked

        My.Settings.Fahrenheit = FahrenheitButton.Checked
        My.Settings.Celsius = CelsiusButton.Checked

        My.Settings.MPH = VelMPHButton.Checked
        My.Settings.MPS = VelMPSButton.Checked
        My.Settings.FPS = VelFPSButton.Checked
        My.Settings.KPH = VelKPHButton.Checked

        My.Settings.Save()

        ' Unit changes alter the plotted values, so the graph is marked for a replot on its next
        ' showing.
        GraphUpdateReqd = True

    End Sub

   
    Private Sub PointsUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PointsUpDown.ValueChanged

        ' Skips saving while UpdatePreferencesPage is filling the controls and during form load,
        ' before SystemRunning is set; otherwise loading would write the same values straight
        ' back.
        If Not LoadingSettings And SystemRunning Then

            My.Settings.SmoothPoints = PointsUpDown.Value
            My.Settings.Save()

        End If
    End Sub

    Private Sub RHUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RHUpDown.ValueChanged

        If Not LoadingSettings And SystemRunning Then

            My.Settings.RH = RHUpDown.Value
            My.Settings.Save()

            GraphUpdateReqd = True

        End If

    End Sub

    ''' <summary>
    ''' Smoothing choice is saved but does not mark the graph for a replot.
    ''' </summary>
    Private Sub SmoothButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SMAButton.Click, TMAButton.Click

        My.Settings.SMA = SMAButton.Checked
        My.Settings.TMA = TMAButton.Checked

        My.Settings.Save()

    End Sub

   
    Private Sub ColorDialogButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorDialogButton.Click

        ' The dialog opens at the saved color; Cancel leaves the setting untouched, and
        ' UpdatePreferencesPage repaints ColorLabel with the new one.
        Dim myDialog As New ColorDialog()
        myDialog.Color = My.Settings.Highlight

        If myDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

            My.Settings.Highlight = myDialog.Color
            My.Settings.Save()

            UpdatePreferencesPage()

        End If

    End Sub

    Private Sub FontButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontButton.Click

        Dim myDialog As New FontDialog()

        ' Same pattern as the color: start from the saved font, keep it on Cancel, refresh the
        ' font and size labels on OK.
        myDialog.Font = My.Settings.FontSet

        If myDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

            My.Settings.FontSet = myDialog.Font
            My.Settings.Save()

            UpdatePreferencesPage()

        End If

    End Sub

    ''' <summary>
    ''' Unlike the up-down handlers this one has no LoadingSettings test, so it also runs when
    ''' UpdatePreferencesPage changes the box; the timer shows or hides the auxiliary and OCS groups
    ''' from this box.
    ''' </summary>
    Private Sub AuxCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuxCheckBox.CheckedChanged

        My.Settings.ShowAuxiliary = AuxCheckBox.Checked
        My.Settings.Save()
        UpdatePreferencesPage()

    End Sub

    ''' <summary>
    ''' The timer shows or hides CommGroup from this box.
    ''' </summary>
    Private Sub TelemCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TelemCheckBox.CheckedChanged

        My.Settings.ShowTelemetry = TelemCheckBox.Checked
        My.Settings.Save()
        UpdatePreferencesPage()

    End Sub

    Private Sub LaunchTempUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaunchTempUpDown.ValueChanged

        If Not LoadingSettings And SystemRunning Then

            ' Keeps Floor Temp at or above Apogee Temp: with Apogee at 20 and Floor lowered to 10,
            ' the error shows and Floor is set back to 20.
            If LaunchTempUpDown.Value < ApogeeTempUpDown.Value Then

                ErrorDialog("Floor Temp must be greater than or equal to Apogee Temp")
                ' Setting Value here raises this handler again; on that pass the values are equal,
                ' so it saves and returns before the outer pass saves the same value.
                LaunchTempUpDown.Value = ApogeeTempUpDown.Value

            End If

            My.Settings.LaunchTemp = LaunchTempUpDown.Value
            My.Settings.Save()
               
            UpdatePreferencesPage()
            GraphUpdateReqd = True

        End If

    End Sub

    Private Sub ApogeeTempUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApogeeTempUpDown.ValueChanged

        If Not LoadingSettings And SystemRunning Then

            ' Mirror of the Floor Temp rule: with Floor at 15 and Apogee raised to 25, Apogee is
            ' pulled back down to 15.
            If ApogeeTempUpDown.Value > LaunchTempUpDown.Value Then

                ErrorDialog("Apogee Temp must be less than or equal to Floor Temp")
                ApogeeTempUpDown.Value = LaunchTempUpDown.Value

            End If

            My.Settings.ApogeeTemp = ApogeeTempUpDown.Value
            My.Settings.Save()

            UpdatePreferencesPage()
            GraphUpdateReqd = True

        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both buttons when one is picked, so this may run twice per choice;
    ''' each pass writes both flags from the buttons. The timer enables the RH and temperature
    ''' inputs only while GeoButton is checked.
    ''' </summary>
    Private Sub AltitudeModelChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeoButton.CheckedChanged, AtmosphereButton.CheckedChanged

        My.Settings.Atmosphere = AtmosphereButton.Checked
        My.Settings.Geopotential = GeoButton.Checked

        My.Settings.Save()
        UpdatePreferencesPage()
        GraphUpdateReqd = True

    End Sub

#End Region

#Region "1.44 Changes"

#Region "Dialog Box Handlers"

    ''' <summary>
    ''' Error box with a beep, used by the handlers here for failed checks and connection errors.
    ''' </summary>
    Public Sub ErrorDialog(ByVal Message As String)

        SystemSounds.Beep.Play()
        MessageBox.Show(Message, "mDACS Error Message")


    End Sub

    Public Sub InfoDialog(ByVal Message As String)

        SystemSounds.Asterisk.Play()
        MessageBox.Show(Message, "mDACS System Message")

    End Sub

    ''' <summary>
    ''' Returns True only for OK; Cancel or closing the box gives False.
    ''' </summary>
    Public Function ConfirmDialog(ByVal ConfirmMessage As String) As Boolean

        SystemSounds.Exclamation.Play()
        Dim Result As DialogResult = MessageBox.Show(ConfirmMessage, "mDACS System Confirmation", MessageBoxButtons.OKCancel)
        Return Result = DialogResult.OK

    End Function

#End Region

#Region "Status Bar"

    ''' <summary>
    ''' Rebuilds every status bar cell from the saved port name, CommPort, CommMode, ConnectStatus
    ''' and FirmwareVersion; the timer calls it once CommMode is past Uninitialized.
    ''' </summary>
    Public Sub UpdateStatusBar()

        Dim PortFound As Boolean = False

        'Port Status Glyph
        If My.Settings.PortName <> Nothing Then

            ' The saved port counts as present only if its name is among the serial ports the
            ' machine reports now.
            For Each port As String In My.Computer.Ports.SerialPortNames
                If port = My.Settings.PortName Then
                    PortFound = True
                End If
            Next

            ' Check glyph means the port exists and is open, the information glyph means it is
            ' named but missing or closed, and the forbidden glyph means no port is saved.
            If PortFound AndAlso CommPort.IsOpen Then
                CommStatusGlyph.Glyph = My.Resources.check
            Else
                CommStatusGlyph.Glyph = My.Resources.information
            End If

        Else
            CommStatusGlyph.Glyph = My.Resources.forbidden
        End If
        CommStatusGlyph.Refresh()

        'Port Name
        If My.Settings.PortName = Nothing Then
            CommPortLabel.Caption = "N/A"
        Else
            CommPortLabel.Caption = My.Settings.PortName
        End If

        'Communication Mode
        Select Case CommMode
            Case CommModes.Uninitialized
                CommStatusLabel.Caption = "  None  "
            Case CommModes.Initialized
                CommStatusLabel.Caption = "  Idle  "
            Case CommModes.SimMode
                CommStatusLabel.Caption = "  Sim  "
            Case CommModes.HostMode
                CommStatusLabel.Caption = "  Host  "
            Case CommModes.ErrorMode
                CommStatusLabel.Caption = "  Error  "
        End Select
        CommStatusLabel.Refresh()

        'Connection Mode
        Select Case ConnectStatus
            Case ConnectStatii.None
                ConnectStatusLabel.Caption = "  Inactive  "
            Case ConnectStatii.ConnectInit
                ' ConnectCount is shown divided by five with one decimal: a count of 7 shows as
                ' "Connecting 1.4".
                ConnectStatusLabel.Caption = "  Connecting " + Format(ConnectCount * 2 / 10, "0.0") + "  "
            Case ConnectStatii.Connecting
                ConnectStatusLabel.Caption = "  Connecting " + Format(ConnectCount * 2 / 10, "0.0") + "  "
            Case ConnectStatii.SimStandby
                ConnectStatusLabel.Caption = "  Standby  "
            Case ConnectStatii.SimActive
                ConnectStatusLabel.Caption = "  Active  "
            Case ConnectStatii.ConnectFail
                ConnectStatusLabel.Caption = "  Failed  "
            ' Every status not listed above, such as HostConnect or SimConnect, shows as
            ' connected.
            Case Else
                ConnectStatusLabel.Caption = "  Connected  "
        End Select
        ConnectStatusLabel.Refresh()

        'Firmware Version
        If FirmwareVersion = 0 Then
            FirmwareStatusLabel.Caption = "  N/A  "
        Else
            ' FirmwareVersion holds major times 100 plus minor: 123 gives Int(1.23) = 1 and 123
            ' Mod 100 = 23, shown as "v1.23".
            FirmwareStatusLabel.Caption = "  v" + Int(FirmwareVersion / 100).ToString() + "." + (FirmwareVersion Mod 100).ToString() + "   "
        End If
        FirmwareStatusLabel.Refresh()

    End Sub

    ''' <summary>
    ''' Adds the status bar items once, in left-to-right order; UpdateStatusBar only changes
    ''' captions and glyphs of items added here, so this must run first.
    ''' </summary>
    Public Sub InitStatusBar()

        SpaceLabel.Caption = " "
        StatusBar.AddItem(SpaceLabel)

        VersionLabel.Caption = " mDACS " + mDACS_Revision + " "
        VersionLabel.Border = BorderStyles.HotFlat
        StatusBar.AddItem(VersionLabel)

        StatusLabel1.Caption = "    Port Status"
        StatusBar.AddItem(StatusLabel1)

        CommStatusGlyph.Border = BorderStyles.HotFlat
        StatusBar.AddItem(CommStatusGlyph)

        CommPortLabel.Border = BorderStyles.HotFlat
        If My.Settings.PortName = Nothing Then
            CommPortLabel.Caption = "N/A"
        Else
            CommPortLabel.Caption = My.Settings.PortName
        End If
        StatusBar.AddItem(CommPortLabel)

        StatusLabel2.Caption = "    Communication Mode"
        StatusBar.AddItem(StatusLabel2)

        CommStatusLabel.Border = BorderStyles.HotFlat
        StatusBar.AddItem(CommStatusLabel)

        StatusLabel3.Caption = "    Connection Mode"
        StatusBar.AddItem(StatusLabel3)

        ConnectStatusLabel.Border = BorderStyles.HotFlat
        StatusBar.AddItem(ConnectStatusLabel)

        StatusLabel4.Caption = "    Firmware Version"
        StatusBar.AddItem(StatusLabel4)

        FirmwareStatusLabel.Border = BorderStyles.HotFlat
        StatusBar.AddItem(FirmwareStatusLabel)

    End Sub

#End Region

#Region "Preferences Page"

    ''' <summary>
    ''' Copies every saved preference into its control; the handlers above call it to refresh labels
    ''' after a change.
    ''' </summary>
    Public Sub UpdatePreferencesPage()

        ' Raised so the up-down handlers that test it skip saving and validation while values are
        ' being loaded.
        LoadingSettings = True

        FeetButton.Checked = My.Settings.Feet
        MetersButton.Checked = My.Settings.Meters

        FahrenheitButton.Checked = My.Settings.Fahrenheit
        CelsiusButton.Checked = My.Settings.Celsius

        RHUpDown.Value = My.Settings.RH

        DataPathLabel.Text = My.Settings.StoragePath

        PointsUpDown.Value = My.Settings.SmoothPoints
        SMAButton.Checked = My.Settings.SMA
        TMAButton.Checked = My.Settings.TMA

        ColorLabel.BackColor = My.Settings.Highlight

        FontLabel.Text = String.Format("Font: {0}", My.Settings.FontSet.Name)
        FontLabel.Font = My.Settings.FontSet
        SizeLabel.Text = String.Format("Size: {0}", My.Settings.FontSet.Size.ToString())

        VelFPSButton.Checked = My.Settings.FPS
        VelMPSButton.Checked = My.Settings.MPS
        VelMPHButton.Checked = My.Settings.MPH
        VelKPHButton.Checked = My.Settings.KPH

        TelemCheckBox.Checked = My.Settings.ShowTelemetry
        AuxCheckBox.Checked = My.Settings.ShowAuxiliary

        ' With LoadingSettings raised the temperature rule is not checked, so the order of these
        ' two lines does not matter.
        ApogeeTempUpDown.Value = My.Settings.ApogeeTemp
        LaunchTempUpDown.Value = My.Settings.LaunchTemp

        GeoButton.Checked = My.Settings.Geopotential
        AtmosphereButton.Checked = My.Settings.Atmosphere

        LoadingSettings = False

    End Sub

#End Region

#Region "Form Load"

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Restore Form Geometry
        Height = My.Settings.FormHeight
        ' Restores the window geometry saved by MainForm_ResizeEnd.
        Width = My.Settings.FormWidth
        Top = My.Settings.FormTop
        Left = My.Settings.FormLeft

        'Initialize UI Components
        XtraTabControl.SelectedTabPageIndex = 0
        ' Runs before SystemRunning is set, so the guarded up-down handlers do not save or
        ' validate the loaded values.
        UpdatePreferencesPage()
        OCSPictureBox.Visible = False
        ' Calls the sim plot button handler directly with this form as sender.
        ButtonSimPlot_Click(Me, e)

        ' Items must exist before UpdateStatusBar sets their captions.
        InitStatusBar()
        UpdateStatusBar()
        DisableGraphControls()

        'Setup Cursor Line
        CType(ChartControl2.Diagram, DevExpress.XtraCharts.SwiftPlotDiagram).AxisX.ConstantLines.Add(CursorLine)
        ' CursorLine is attached to the X axis of the second chart and kept hidden.
        CursorLine.Visible = False
       
        'Start Running
        SystemRunning = True

        'Start the Communication Thread
        LaunchCommThread()

        'Set port parameters
        InitializeComm()

    End Sub

    Private Sub MainForm_ResizeEnd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

        'Save Form Geometry
        My.Settings.FormHeight = Me.Height
        My.Settings.FormWidth = Me.Width
        My.Settings.FormTop = Me.Top
        My.Settings.FormLeft = Me.Left

    End Sub

#End Region

#Region "Form Closing"

    Private Sub MainForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Cleared before the event is set, so anything woken by the event already sees
        ' SystemRunning as False.
        SystemRunning = False

        ' Wakes whatever waits on CommThreadSignalEvent so it can observe the shutdown.
        CommThreadSignalEvent.Set()

        Application.Exit()

    End Sub

#End Region

#Region "GUI Timer Hander"

    Private Sub StatusUpdateTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusUpdateTimer.Tick

    
        ' Nothing is refreshed until form load has set SystemRunning; the status bar itself is
        ' refreshed only once CommMode is past Uninitialized.
        If SystemRunning Then

            'Update the Status Bar
            If CommMode > CommModes.Uninitialized Then UpdateStatusBar()

            'Update the COMM Port Combo Box List if necessary
            If PortComboBox.Items.Count <> My.Computer.Ports.SerialPortNames.Count Then

                ' The port list is rebuilt only when the number of system ports differs from the
                ' number of items in the combo box.
                PortComboBox.Items.Clear()
                For Each port In My.Computer.Ports.SerialPortNames
                    PortComboBox.Items.Add(port)
                Next

            End If


            'Check for Thread Errors and display them
            If Not String.IsNullOrEmpty(CommThreadError) Then
                ' An error text containing "Comm Monitor" first completes any pending host request
                ' and deactivates communication, then every error is shown in CommErrorForm.
                If CommThreadError.Length > 0 Then

                    'Check for COMM port disconnected
                    If CommThreadError.Contains("Comm Monitor") Then

                        CompleteHostRequest()
                        DeactivateComm()

                    End If

                    SystemSounds.Beep.Play()

                    ' Centers the error form over this form: with a width of 800, an error form
                    ' width of 300 and Left at 100, it sits at 250 + 100 = 350.
                    CommErrorForm.Left = (Me.Width - CommErrorForm.Width) / 2 + Me.Left
                    CommErrorForm.Top = (Me.Height - CommErrorForm.Height) / 2 + Me.Top
                    CommErrorForm.ErrorLabel.Text = CommThreadError
                    CommErrorForm.Show()

                    ' Cleared after showing so each error text is displayed on one tick only.
                    CommThreadError = Nothing


                End If
            End If

            'Give the User Feedback based on the Status
            If ConnectStatus = ConnectStatii.None Then
                ' Button 1 is usable only while nothing is connected.
                AnalyzeButton1.Enabled = True
            Else
                AnalyzeButton1.Enabled = False
            End If

            'These are always enabled if you have DL Data
            AnalyzeButton6.Enabled = DataUploadList.Count > 0
            ' These three depend only on uploaded data being present, whatever the connection
            ' state.
            AnalyzeButton9.Enabled = DataUploadList.Count > 0
            AnalyzeButton10.Enabled = DataUploadList.Count > 0

            ' Buttons 2, 3, 7 and 8 need a host connection, and button 4 also needs uploaded data.
            If ConnectStatus = ConnectStatii.HostConnect Then
                AnalyzeButton2.Enabled = True
                AnalyzeButton3.Enabled = True
                AnalyzeButton4.Enabled = DataUploadList.Count > 0
                AnalyzeButton7.Enabled = True
                AnalyzeButton8.Enabled = True
            Else
                AnalyzeButton2.Enabled = False
                AnalyzeButton3.Enabled = False
                AnalyzeButton7.Enabled = False
                AnalyzeButton8.Enabled = False
                ' Without a host connection, button 4 stays available only while NoteUpdates is
                ' set.
                If NoteUpdates Then
                    AnalyzeButton4.Enabled = True
                Else
                    AnalyzeButton4.Enabled = False
                End If

            End If

            ' The notes button caption and icon follow whether the flight notes box holds any
            ' text.
            If FlightNotesForm.TextBox1.Text = Nothing Then
                NotesButton.Text = "Add Flight Notes"
                NotesButton.Image = Nothing
            Else
                NotesButton.Text = "Show Flight Notes"
                NotesButton.Image = My.Resources.edit
            End If


            ' The POST check box is copied into SimPOST on each tick.
            SimPOST = POSTCheckBox.Checked

            'Sim Mode Updating Data Points
            If SimDataIndex > 0 Then

                'Update the Delta_T Cell with the Sim Time


                DigitalGauge1.Text = (SimDataIndex / 20).ToString("0000.00")

                ' Shows the sim time as SimDataIndex divided by 20: index 50 shows 0002.50. Past
                ' the last sim point, or at index 0, altitude falls back to the elevation track
                ' bar and velocity to zero.
                If SimDataIndex < (SimDataElevationList.Count - 1) Then

                    'Update the Altitude from the Sim Data
                    DigitalGauge2.Text = Int(SimDataElevationList(SimDataIndex) + ElevationTrackBar.Value)

                    'Update Velocity Cell
                    DigitalGauge3.Text = Int(SimDataVelocityList(SimDataIndex))

                Else

                    'Update the Altitude from the Sim Data
                    DigitalGauge2.Text = ElevationTrackBar.Value

                    'Update Velocity Cell
                    DigitalGauge3.Text = 0

                End If

            Else

                'Update the Delta_T Cell with the Delay Time
                DigitalGauge1.Text = ("0.00")

                'Update the Altitude from the Elevation Trackbar
                DigitalGauge2.Text = ElevationTrackBar.Value

                ' Velocity shows zero while no sim data is being stepped through.
                DigitalGauge3.Text = 0

            End If


            'Enable/Disable Sim Mode Start Button based on Sim Mode Connection Status
            If ConnectStatus = ConnectStatii.None Then
                ' The sim start button works only while nothing is connected.
                SimButton1.Enabled = True
            Else
                SimButton1.Enabled = False
            End If

            'Enable/Disable Sim Mode Pause Button based on Sim Mode Connection Status
            If ConnectStatus = ConnectStatii.SimConnect Then
                ' Once the sim connection is up, the sim connect form is hidden.
                SimButton2.Enabled = True
                If SimConnectForm.Visible Then SimConnectForm.Hide()
            Else
                SimButton2.Enabled = False
            End If

            'Enable/Disable Sim Mode Waveform Builder based on Sim Mode Connection Status
            If ConnectStatus = ConnectStatii.SimStandby Or ConnectStatus = ConnectStatii.SimConnect Or ConnectStatus = ConnectStatii.SimActive Then
                ' The waveform builder is locked while any sim status is active, and button 3 is
                ' enabled only then.
                DisableSimBuilderControls()
                SimButton3.Enabled = True
            Else
                EnableSimBuilderControls()
                SimButton3.Enabled = False
            End If

            'Disable Communication Page on Running RRC3
            If ConnectStatus = ConnectStatii.None Then
                ' The communication settings button is locked while any connection is active.
                SettingsButton1.Enabled = True
            Else
                SettingsButton1.Enabled = False
            End If

            'Enable the data settings buttons above when the Data exists
            SettingsButton6.Enabled = SettingsList.Count > 0
            ' Buttons 6, 4 and 8 need loaded settings, and button 3 also needs a host connection.
            SettingsButton4.Enabled = SettingsList.Count > 0
            SettingsButton8.Enabled = SettingsList.Count > 0

            If ConnectStatus = ConnectStatii.HostConnect Then
                SettingsButton2.Enabled = True
                SettingsButton3.Enabled = SettingsList.Count > 0
                SettingsButton7.Enabled = True
            Else
                SettingsButton2.Enabled = False
                SettingsButton3.Enabled = False
                SettingsButton7.Enabled = False
            End If

            'Disable settings Group Controls if no data is available
            ElevationGroupBox.Enabled = (SettingsList.Count > 0)
            ' All settings groups are enabled only when SettingsList holds data.
            MiscGroup.Enabled = (SettingsList.Count > 0)
            DeploymentGroup.Enabled = (SettingsList.Count > 0)
            AudioGroup.Enabled = (SettingsList.Count > 0)
            UnitsGroup.Enabled = (SettingsList.Count > 0)
            NameGroup.Enabled = (SettingsList.Count > 0)

            CommGroup.Enabled = (SettingsList.Count > 0)
            AuxGroup.Enabled = (SettingsList.Count > 0)
            OCSGroup.Enabled = (SettingsList.Count > 0)

            ' Visibility of the telemetry, auxiliary and OCS groups follows the preference check
            ' boxes.
            CommGroup.Visible = TelemCheckBox.Checked
            AuxGroup.Visible = AuxCheckBox.Checked
            OCSGroup.Visible = AuxCheckBox.Checked

            'Enable/Disable Diag Buttons based on COMM Connect Status
            If ConnectStatus = ConnectStatii.None Then
                ' Diag button 1 works only while nothing is connected.
                DiagButton1.Enabled = True
            Else
                DiagButton1.Enabled = False
            End If


            'Enable/Disable Diag Buttons based on COMM Connect Status

            If ConnectStatus = ConnectStatii.HostConnect Then
                ' With a host connection, buttons 5 and 2 are locked while the diagnostic loop
                ' runs, while buttons 4 and 3 stay usable.
                DiagButton5.Enabled = Not DiagLoopMode
                DiagButton4.Enabled = True
                DiagButton2.Enabled = Not DiagLoopMode
                DiagButton3.Enabled = True

                DiagControlsEnabled()
            Else
                DiagControlsDisabled()
                DiagButton5.Enabled = False
                DiagButton4.Enabled = False
                DiagButton2.Enabled = False
                DiagButton3.Enabled = False
            End If

            'Detect DiagLoop Mode Scan every 5 Loops
            If DiagLoopMode Then

                ' In loop mode the output controls are locked, and DiagInputRequest is sent on
                ' every fifth tick, after which the counter restarts at zero.
                DisableOutputControls()

                'Increment the LoopCounter
                DiagLoopCounter += 1

                'Check for Scan Time
                If DiagLoopCounter = 5 Then

                    DiagInputRequest()
                    DiagLoopCounter = 0

                End If

            Else

                ' Leaving loop mode resets the counter, so a new loop waits five ticks before its
                ' first request.
                DiagLoopCounter = 0

                EnableOutputControls()

            End If


            'If you change to Analysis Graph Page while in Diag Loop mode then abort command
            If DiagLoopMode And Not XtraTabControl.SelectedTabPage.Name = "DiagnosticToolsPage" Then DiagLoopMode = False

            ' Loop mode is dropped when another tab is selected; the RH and temperature inputs are
            ' enabled only while GeoButton is checked.
            RHUpDown.Enabled = GeoButton.Checked
            RHLabel.Enabled = GeoButton.Checked

            LaunchTempUpDown.Enabled = GeoButton.Checked
            LaunchTempLabel.Enabled = GeoButton.Checked

            ApogeeTempUpDown.Enabled = GeoButton.Checked
            ApogeeTempLabel.Enabled = GeoButton.Checked

        End If

    End Sub

#End Region

#Region "Form Page Change Handler"

    Private Sub XtraTabControl_SelectedPageChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles XtraTabControl.SelectedPageChanging

        ' Shows the wait cursor while the page switches; SelectedPageChanged puts the default
        ' cursor back.
        If SystemRunning Then Cursor = Cursors.WaitCursor
       
    End Sub

    Private Sub XtraTabControl_SelectedPageChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl.SelectedPageChanged
    

            ' Replots only when the first page is shown, a preference has set GraphUpdateReqd and
            ' uploaded data exists; clearing the flag stops repeated visits from replotting again.
            If (GraphUpdateReqd And XtraTabControl.SelectedTabPageIndex = 0 And DataUploadList.Count > 0) Then
                RePlotButton.PerformClick()
                GraphUpdateReqd = False
            End If

            Cursor = Cursors.Default

    End Sub

#End Region

#End Region

End Class
