Imports System.Diagnostics
Imports System.IO

Public Class PreferencesTests

    ''' <summary>
    ''' The same window instance every test class gets, since MainWindow starts it once and then
    ''' returns the cached one; state set here carries over into other tests.
    ''' </summary>
    Private ReadOnly Form As mDACS.MainForm = MainWindow()

    <Fact>
    Public Sub PreferencesSurviveARestartAndTheGraphReplotsInMetres()
        Dim Flight = SampleFlight("flight01.txt")
        Dim PeakFeet As Double = 0
        ' Answering runs the block on the window's thread and collects a message per modal dialog,
        ' so an empty result means no dialog opened during the load and unit switch.
        Dim Messages = Answering(Sub()
                                     mDACS.CommSupport.DataUploadList = Flight
                                     Form.XtraTabControl.SelectedTabPageIndex = 0
                                     mDACS.AnalysisSupport.ProcessUploadList()
                                     ' The peak is read while the graph is still in feet, so the
                                     ' later check can compare it with the metric replot.
                                     PeakFeet = mDACS.SeriesAlt.Points.Max(Function(Point) Point.Values(0))
                                     ' Page 4 holds the unit and average buttons; returning to
                                     ' page 0 shows the graph again after the switch.
                                     Form.XtraTabControl.SelectedTabPageIndex = 4
                                     Form.MetersButton.PerformClick()
                                     Form.TMAButton.PerformClick()
                                     Form.XtraTabControl.SelectedTabPageIndex = 0
                                 End Sub)
        Try
            Assert.Empty(Messages)
            Assert.Equal("Alt.(m)", mDACS.SeriesAlt.LegendText)
            ' Dividing by 3.28084 ft per metre turns a peak of 3280.84 ft into 1000 m; the match
            ' is to 3 decimal places.
            Assert.Equal(PeakFeet / 3.28084, mDACS.SeriesAlt.Points.Max(Function(Point) Point.Values(0)), 3)
            ' A restart reads the settings file afresh: every preference, chosen or left at its default, comes back.
            Dim Restarted As New mDACS.My.MySettings()
            Assert.True(Restarted.Meters And Restarted.TMA)
            For Each Setting As Configuration.SettingsProperty In mDACS.My.Settings.Properties
                ' If(...,"") turns an unset value into an empty string on both sides, so a setting
                ' missing from both instances still counts as equal.
                Assert.Equal(If(mDACS.My.Settings(Setting.Name), ""), If(Restarted(Setting.Name), ""))
            Next
            ' A cancelled folder choice keeps the data folder.
            mDACS.My.Settings.StoragePath = Path.GetTempPath()
            ' Click goes through OnClick as a user's click would, and Cancel is the answer given
            ' to the folder dialog it opens.
            Answering(Sub() Click(Form.FolderButton), DialogResult.Cancel)
            Assert.Equal(Path.GetTempPath(), mDACS.My.Settings.StoragePath)
        Finally
            ' Puts the window back to feet and SMA, so later tests on the shared window and its
            ' saved settings do not start in metres.
            Ui(Sub()
                   Form.FeetButton.PerformClick()
                   Form.SMAButton.PerformClick()
               End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub UpdateCheckComparesTheReleaseNotesWithItsVersion()
        Dim Notes = Path.GetTempFileName()
        ' The output is redirected so that the server's first line can be read for its address.
        Dim Server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ReleaseNotes.exe") & """ """ & Notes & """") With
                                   {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            ' Mono reads http_proxy once per process into WebRequest.DefaultWebProxy; GetSystemWebProxy reads it now.
            Environment.SetEnvironmentVariable("http_proxy", "http://" & Server.StandardOutput.ReadLine().Split(" "c).Last())
            Net.WebRequest.DefaultWebProxy = Net.WebRequest.GetSystemWebProxy()
            ' Returns the first dialog message up to its first vbCr, or an empty string if no
            ' dialog opened.
            Dim Check = Function() String.Join("|", Answering(Sub()
                                                                  Form.XtraTabControl.SelectedTabPageIndex = 4
                                                                  Form.VersionCheckButton.PerformClick()
                                                              End Sub)).Split({vbCr}, StringSplitOptions.None)(0)
            ' A notes file whose second line is the program's own version string makes it report
            ' that it is up to date.
            File.WriteAllText(Notes, "Release notes" & vbLf & mDACS.MainForm.mDACS_Version & vbLf)
            Assert.Equal("mDACS System Message: Your mDACS Application Software is up to date", Check())
            File.WriteAllText(Notes, "Release notes" & vbLf & "mDACS Version v1.56" & vbLf)
            Assert.Equal("mDACS System Message: A New mDACS Application Update is available", Check())
            ' With the server stopped, the same check falls back to the connection error message.
            Server.Kill()
            Server.WaitForExit()
            Assert.Equal("mDACS Error Message: No response or unable to connect to Launch Vendor web server", Check())
        Finally
            ' Kill runs only when the process is still alive, because the normal path has already
            ' stopped it.
            If Not Server.HasExited Then Server.Kill()
            File.Delete(Notes)
        End Try
    End Sub

End Class
