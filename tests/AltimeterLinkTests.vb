Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports mDACS.CommSupport

''' <summary>Runs stubs/Altimeter/run.sh in its own process group on a scratch copy of its sample data for one test class.</summary>
Public Class AltimeterStandIn
    Implements IDisposable

    ''' <summary>
    ''' Device path handed to run.sh through PORT; Connect picks the same entry in the port combo
    ''' box, and the first status bar value must show it once connected.
    ''' </summary>
    Public Const Port As String = "/dev/ttyUSB9"
    ''' <summary>
    ''' Scratch copy of the sample data, rebuilt by each constructor; the log sits beside it as Data
    ''' plus ".log", which is where Log and the wait for "ready" look.
    ''' </summary>
    Public ReadOnly Data As String = Path.Combine(Path.GetTempPath(), "alt-test-data")
    Private ReadOnly Sample As String
    Private ReadOnly Runner As Process

    Public Sub New()
        Dim Root = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        Sample = Path.Combine(Root, "stubs", "Altimeter", "data")
        If Directory.Exists(Data) Then Directory.Delete(Data, True)
        ' Removing the old log matters: a log left by an earlier run already holds "ready" and
        ' would end the start-up wait before the altimeter is up.
        File.Delete(Data & ".log")
        Directory.CreateDirectory(Data)
        For Each Name In Directory.GetFiles(Sample)
            File.Copy(Name, Path.Combine(Data, Path.GetFileName(Name)))
        Next
        ' setsid makes bash the leader of a new process group, so the group id equals Runner.Id;
        ' Signal relies on that to reach every process the script starts.
        Dim Start As New ProcessStartInfo("setsid", $"bash ""{Root}/stubs/Altimeter/run.sh"" -i -l ""{Data}.log"" ""{Data}""") With {.UseShellExecute = False}
        Start.EnvironmentVariables("PORT") = Port
        Start.EnvironmentVariables("DEVICE") = "/tmp/alt-test"
        Runner = Process.Start(Start)
        ' File.Exists is tested first because Log opens the file and would throw while it is
        ' missing; the constructor returns only after "ready" is logged.
        WaitUntil(Function() File.Exists(Data & ".log") AndAlso Log().Contains("ready"), 180)
    End Sub

    Public Function Log() As String
        ' FileShare.ReadWrite lets the log be read while the running scripts keep it open for
        ' writing. Each call returns the whole log, so tests keep an earlier length and look only
        ' at the text after it.
        Using Reader As New StreamReader(New FileStream(Data & ".log", FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            Return Reader.ReadToEnd()
        End Using
    End Function

    ''' <summary>Leaves exactly these flight files, each a copy of the sample of that name or else of flight01.txt.</summary>
    Public Sub Store(ParamArray Flights As String())
        ' Every flight file goes first, so flights left by an earlier test cannot remain beside
        ' the requested ones.
        For Each Name In Directory.GetFiles(Data, "flight*")
            File.Delete(Name)
        Next
        For Each Name In Flights
            ' A name with no sample of its own gets the contents of flight01.txt under that name.
            File.Copy(Path.Combine(Sample, If(File.Exists(Path.Combine(Sample, Name)), Name, "flight01.txt")), Path.Combine(Data, Name))
        Next
    End Sub

    ''' <summary>Sends a signal (STOP, CONT, TERM) to run.sh, the pty relay and the altimeter.</summary>
    Public Sub Signal(Name As String)
        ' The minus before the id makes kill address the whole process group; WaitForExit returns
        ' once kill itself has ended.
        Process.Start("bash", $"-c ""kill -{Name} -- -{Runner.Id}""").WaitForExit()
    End Sub

    ''' <summary>
    ''' CONT goes before TERM so a group left stopped by a test can act on the termination; the wait
    ''' for the runner is capped at ten seconds.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The main window is shared with other test classes: leave it with no port and no firmware shown, as it starts.
        Ui(Sub()
               If Not String.IsNullOrEmpty(mDACS.My.Settings.PortName) Then DeactivateComm()
               FirmwareVersion = 0
               MainWindow().UpdateStatusBar()
               MainWindow().XtraTabControl.SelectedTabPageIndex = 0
           End Sub)
        Signal("CONT")
        Signal("TERM")
        Runner.WaitForExit(10000)
    End Sub

End Class

''' <summary>
''' xUnit builds one AltimeterStandIn for all tests of this class and disposes it after the last, so
''' the tests share one altimeter and its files, and each connecting test disconnects before it
''' ends.
''' </summary>
Public Class AltimeterLinkTests
    Implements IClassFixture(Of AltimeterStandIn)

    Private ReadOnly Altimeter As AltimeterStandIn
    Private ReadOnly Form As mDACS.MainForm = MainWindow()

    Public Sub New(StandIn As AltimeterStandIn)
        Altimeter = StandIn
    End Sub

    ''' <summary>
    ''' Values sit at even indexes from 4: port at 4, communication mode at 6, connection mode at 8,
    ''' firmware at 10.
    ''' </summary>
    Private Function Captions() As String()
        Return Ui(Function() Form.StatusBar.ItemLinks.Select(Function(Item) Item.Caption.Trim()).ToArray())
    End Function

    ''' <summary>Chooses the stand-in's port on the preferences page if none is open, then connects from the page.</summary>
    Private Sub Connect(Page As Integer, ConnectButton As Button)
        ' Selecting is needed only when no port name is saved, as after the port is cleared on
        ' page 4.
        If String.IsNullOrEmpty(mDACS.My.Settings.PortName) Then
            ' The wait lasts until the combo box lists the device, since selecting an entry it
            ' does not hold would leave the selection unset.
            WaitUntil(Function() Ui(Function() Form.PortComboBox.Items.Contains(AltimeterStandIn.Port)))
            Ui(Sub()
                   Form.PortComboBox.SelectedItem = AltimeterStandIn.Port
                   ' Calling the protected OnDropDownClosed through reflection raises
                   ' DropDownClosed as if the user had closed the list, which setting SelectedItem
                   ' does not do.
                   GetType(ComboBox).GetMethod("OnDropDownClosed", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form.PortComboBox, {EventArgs.Empty})
               End Sub)
        End If
        Ui(Sub() Form.XtraTabControl.SelectedTabPageIndex = Page)
        Ui(Sub() ConnectButton.PerformClick())
        ' The status timer disables the connect button in the same pass that enables the page's host buttons.
        WaitUntil(Function() Captions()(8) = "Connected" AndAlso Not Ui(Function() ConnectButton.Enabled))
    End Sub

    Private Sub Disconnect(DisconnectButton As Button)
        Ui(Sub() DisconnectButton.PerformClick())
        ' The communication mode must be back at Idle and the connection at Inactive before the
        ' next test connects.
        WaitUntil(Function() Captions()(6) = "Idle" AndAlso Captions()(8) = "Inactive")
    End Sub

    ''' <summary>Clicks a button that opens a modal dialog of type T, runs Steps on that dialog and answers the message boxes they open.</summary>
    Private Function InDialog(Of T As Form)(Opener As Button, Steps As Action(Of T)) As List(Of String)
        ' BeginInvoke rather than a blocking call: the click shows a modal dialog, whose handler
        ' does not return until the dialog closes, so waiting here would stall the test.
        Dim Click = Form.BeginInvoke(Sub() Opener.PerformClick())
        Dim Dialog As T = Nothing
        WaitUntil(Function()
                      Dialog = Ui(Function() Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(Open) Open.Visible))
                      Return Dialog IsNot Nothing
                  End Function)
        Dim Messages = Answering(Sub() Steps(Dialog))
        ' EndInvoke waits for the click handler to finish, which happens once the dialog has
        ' closed, and rethrows any exception the handler raised.
        Form.EndInvoke(Click)
        Return Messages
    End Function

    <Fact>
    Public Sub ConnectShowsHostConnectedAndFirmwareOnlyWithAPort()
        ' Page 4 holds the clear button; clearing the saved port first makes AnalyzeButton1 report
        ' that no port is active, and makes Connect choose the port again.
        Ui(Sub() Form.XtraTabControl.SelectedTabPageIndex = 4)
        If Not String.IsNullOrEmpty(mDACS.My.Settings.PortName) Then Ui(Sub() Form.PortClearButton.PerformClick())
        Ui(Sub() Form.XtraTabControl.SelectedTabPageIndex = 0)
        Assert.Contains("No Comm Port Active", String.Join("", Answering(Sub() Form.AnalyzeButton1.PerformClick())))

        Connect(0, Form.AnalyzeButton1)
        ' Even indexes from 4 give port, mode, connection and firmware; the firmware 151 in the
        ' log shows as v1.51.
        Assert.Equal({AltimeterStandIn.Port, "Host", "Connected", "v1.51"}, Captions().Where(Function(c, i) i >= 4 AndAlso i Mod 2 = 0))
        Assert.Contains("! host connect, firmware 151", Altimeter.Log())
        Disconnect(Form.AnalyzeButton8)
    End Sub

    <Fact>
    Public Sub UploadReadsTheSegmentTableAndGraphsTheNewestFlight()
        Altimeter.Store("flight01.txt", "flight02.txt")
        Connect(0, Form.AnalyzeButton1)
        ' The manager's action button runs the upload; the assertions below run after the dialog
        ' has closed.
        InDialog(Of mDACS.FlightDataManagerForm)(Form.AnalyzeButton2, Sub(Manager) Manager.ActionButton.PerformClick())

        ' Entry 2 of the segment table is &HFFFF and entry 1 equals the item count of
        ' flight02.txt, the newest file stored.
        Assert.Equal(&HFFFF, ActiveFlightDataSegment(2))
        ' Items are the first space-separated field of each line that is neither blank nor
        ' starting with #, read as Short.
        Dim Items = File.ReadAllLines(Path.Combine(Altimeter.Data, "flight02.txt")).Where(Function(Line) Line <> "" AndAlso Not Line.StartsWith("#")).Select(Function(Line) CShort(Line.Split(" "c)(0)))
        Assert.Equal(Items.Count, ActiveFlightDataSegment(1))
        Assert.Equal(Items, DataUploadList)
        Assert.NotEqual("", Ui(Function() Form.PeakLabel.Text))
        Disconnect(Form.AnalyzeButton8)
    End Sub

    <Fact>
    Public Sub DeleteOneThenDeleteAllEmptiesAllSixteenSlots()
        ' flight16.txt is included so the delete-all reaches the last slot, logged as slot 15.
        Altimeter.Store("flight01.txt", "flight02.txt", "flight16.txt")
        Connect(0, Form.AnalyzeButton1)
        Dim Manager As mDACS.FlightDataManagerForm = Nothing
        Dim Messages = InDialog(Of mDACS.FlightDataManagerForm)(Form.AnalyzeButton3,
            Sub(Dialog)
                Manager = Dialog
                Dialog.RadioButton1.PerformClick()
                Dialog.ActionButton.PerformClick()
                ' These file checks run inside Steps, between the single delete and the
                ' delete-all, while the dialog is still open.
                Assert.False(File.Exists(Path.Combine(Altimeter.Data, "flight01.txt")))
                Assert.True(File.Exists(Path.Combine(Altimeter.Data, "flight02.txt")))
                Dialog.DeleteAllButton.PerformClick()
            End Sub)

        Assert.Contains(Messages, Function(m) m.EndsWith("Confirm Flight Data Delete"))
        Assert.Contains(Messages, Function(m) m.EndsWith("Confirm All Flights Data Delete"))
        Assert.Empty(Directory.GetFiles(Altimeter.Data, "flight*"))
        Assert.Contains("E slot 15: erased flight16.txt", Altimeter.Log())
        Assert.All(ActiveFlightDataSegment, Sub(Segment) Assert.Equal(&HFFFF, Segment))
        Assert.Equal("No Active Flight Data", Ui(Function() Manager.InfoLabel.Text))
        Disconnect(Form.AnalyzeButton8)
    End Sub

    <Fact>
    Public Sub SettingsWrittenAreReadBack()
        ' Page 3 is the settings page; Write stays disabled until a read has loaded the settings.
        Connect(3, Form.SettingsButton1)
        Assert.Contains(Answering(Sub() Form.SettingsButton2.PerformClick()), Function(m) m.EndsWith("Settings Read from RRC3 Successful"))
        Ui(Sub() Form.ArmAdjust.Value = 20)
        ' The status timer enables Write once settings are loaded.
        WaitUntil(Function() Ui(Function() Form.SettingsButton3.Enabled))
        Assert.Contains(Answering(Sub() Form.SettingsButton3.PerformClick()), Function(m) m.EndsWith("Settings Write to RRC3 Successful"))
        Assert.Contains("W wrote 16 settings", Altimeter.Log())
        ' Line index 2 of settings.txt holds the arm value, so the 20 written from the form must
        ' open that line.
        Assert.StartsWith("20 ", File.ReadAllLines(Path.Combine(Altimeter.Data, "settings.txt"))(2))

        ' Changing the field to 12 and reading again must bring back 20, showing the read replaces
        ' the form's value.
        Ui(Sub() Form.ArmAdjust.Value = 12)
        Answering(Sub() Form.SettingsButton2.PerformClick())
        Assert.Equal(20D, Ui(Function() Form.ArmAdjust.Value))

        ' Defaults leave the event and comparator boxes blank: their -1 goes out as 65535 and comes back as -1.
        Ui(Sub() Form.SettingsButton8.PerformClick())
        Assert.Contains(Answering(Sub() Form.SettingsButton3.PerformClick()), Function(m) m.EndsWith("Settings Write to RRC3 Successful"))
        Assert.Contains(Answering(Sub() Form.SettingsButton2.PerformClick()), Function(m) m.EndsWith("Settings Read from RRC3 Successful"))
        Assert.Equal({-1, -1}, Ui(Function() {Form.EventComboBox.SelectedIndex, Form.CompComboBox.SelectedIndex}))
        Disconnect(Form.SettingsButton7)
    End Sub

    <Fact>
    Public Sub DiagnosticsShowTheSensorsFireOutputsAndReadTheBatch()
        ' Page 2 holds the diagnostics; DiagButton3 fills the gauges and labels checked next.
        Connect(2, Form.DiagButton1)
        Ui(Sub() Form.DiagButton3.PerformClick())
        Assert.Equal({"YES", "9.14", "1013.2", "ON", "OFF"}, Ui(Function() {Form.DrogueGauge.Text, Form.BattLabel.Text, Form.MillLabel.Text, Form.DIP1Gauge.Text, Form.DIP2Gauge.Text}))
        Assert.Equal(231, DiagTempData)

        ' The aux output fires after its confirmation is answered; the log then shows output 2.
        Assert.Contains(Answering(Sub() Form.AuxButton.PerformClick()), Function(m) m.Contains("Confirm Aux Output Activation"))
        Assert.Contains("A fire output 2 (aux)", Altimeter.Log())
        Assert.Contains(Answering(Sub() Form.DiagButton5.PerformClick()), Function(m) m.EndsWith("Manufacturing Batch Date = 2015/6/12"))
        Disconnect(Form.DiagButton4)
    End Sub

    <Fact>
    Public Sub SilentAltimeterEndsTheRequestWithTheFailMessageAndFreesThePort()
        Connect(2, Form.DiagButton1)
        ' Later searches look only at log text past this length, so replies from earlier tests are
        ' ignored.
        Dim LogBefore = Altimeter.Log().Length
        ' STOP freezes run.sh and every process in its group, so the next request gets no answer.
        Altimeter.Signal("STOP")
        ' Finally sends CONT even when an assertion fails; otherwise the altimeter would stay
        ' frozen for the rest of the class.
        Try
            Ui(Sub() Form.DiagButton3.PerformClick())
            WaitUntil(Function() Ui(Function() mDACS.My.MyProject.Forms.CommErrorForm.Visible))
            ' The monitor thread's next pass may still meet the port as it is closed: wait that out here,
            ' or its error would end the next test's connection.
            Thread.Sleep(3000)
            Assert.Contains("Comm Monitor", Ui(Function() mDACS.My.MyProject.Forms.CommErrorForm.ErrorLabel.Text))
            ' After the failure the request mode is back at Idle, and indexes 4, 6 and 8 show no
            ' port, no mode and no connection.
            Assert.Equal(HostRequestModes.Idle, HostRequest)
            Assert.Equal({"N/A", "None", "Inactive"}, Captions().Skip(4).Where(Function(c, i) i Mod 2 = 0).Take(3))
            Assert.True(Ui(Function() Form.PortComboBox.Enabled))
            Ui(Sub() mDACS.My.MyProject.Forms.CommErrorForm.CommErrorFormCloseButton.PerformClick())
        Finally
            Altimeter.Signal("CONT")
        End Try
        ' The request that failed was sent once, not again: the altimeter, let go, answers it once.
        WaitUntil(Function() Altimeter.Log().Substring(LogBefore).Contains("V0 = "))
        ' The extra second gives a repeated request time to reach the log before the lines are
        ' counted.
        Thread.Sleep(1000)
        Assert.Single(Altimeter.Log().Substring(LogBefore).Split(ChrW(10)).Where(Function(Line) Line.Contains("V0 = ")))
    End Sub

End Class
