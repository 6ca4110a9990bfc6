Imports System.IO
Imports System.Threading
Imports mDACS

Public Class SimulatorTests

    <Fact>
    Public Sub PlotFollowsTrackBarsAndEndsAtGroundWithEqualLists()
        Dim Form = MainWindow()
        Ui(Sub()
               Form.XtraTabControl.SelectedTabPage = Form.FlightSimulatorPage
               Form.BurntimeTrackBar.Value = 15
               Form.VelocityTrackBar.Value = 400
               Form.ButtonSimPlot.PerformClick()
               Assert.Equal("1.5", Form.BurntimeLabel.Text)
               Assert.InRange(SimDataVelocityList.Max(), 400.0F, 420.0F)
               Assert.Equal(SimDataElevationList.Count, SimDataVelocityList.Count)
               Assert.Equal(0.0F, SimDataElevationList.Last())
               Assert.Equal(0.0F, SimDataVelocityList.Last())
               Dim Chart = Form.SimulatorGraphPanel.Controls.OfType(Of DevExpress.XtraCharts.ChartControl)().Single()
               Assert.Equal(Chart.Series("Altitude").Points.Count, Chart.Series("Velocity").Points.Count)
           End Sub)
    End Sub

    <Fact>
    Public Sub CalcSimDataEncodesPressureAroundThreeHundredMbarAndEndsFlight()
        Dim Form = MainWindow()
        Ui(Sub() Form.ElevationTrackBar.Value = 2000)
        SimDataElevationList.Clear()
        SimDataElevationList.AddRange({0.0F, 28000.0F, 28100.0F, 0.0F})
        CommMode = CommModes.SimMode
        ' Called off the window's thread, as the monitor thread does: the pad is the shown window's.
        ' 30000 ft is 300.66 mbar (tenths); 30100 ft is 299.30 mbar (negative hundredths).
        Assert.Equal({9421, 9421, 3007, -29930, 9421}, {CalcSimData(False), CalcSimData(True), CalcSimData(True), CalcSimData(True), CalcSimData(True)})
        Assert.Equal(CommModes.Initialized, CommMode)
        Assert.Equal(0L, SimDataIndex)
        CommMode = CommModes.Uninitialized
        Ui(AddressOf Form.UpdateStatusBar)
    End Sub

    <Fact>
    Public Sub SimulatorConnectReachesSimConnectThenSimActive()
        Const Port = "/dev/ttyUSB8"
        Dim Form = MainWindow()
        Dim Log = Path.GetTempFileName()
        Dim Stub = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/Altimeter/")
        Dim Start As New ProcessStartInfo("bash", Stub & "run.sh -i -l " & Log & " " & Stub & "data") With {.UseShellExecute = False}
        Start.EnvironmentVariables("PORT") = Port
        Start.EnvironmentVariables("DEVICE") = "/tmp/alt-simtest"
        Dim Altimeter = Process.Start(Start)
        Try
            WaitFor(Function() File.ReadAllText(Log).Contains("ready"), 120)
            Ui(Sub()
                   Form.XtraTabControl.SelectedTabPage = Form.FlightSimulatorPage
                   mDACS.My.Settings.PortName = Port
                   InitializeComm()
                   Form.POSTCheckBox.Checked = True
               End Sub)
            WaitFor(Function() SimPOST)
            Ui(Sub() Form.SimButton1.PerformClick())
            Assert.True(Ui(Function() mDACS.My.MyProject.Forms.SimConnectForm.Visible))
            ' The connect form goes once the altimeter has asked for a sample.
            WaitFor(Function() ConnectStatus = ConnectStatii.SimConnect AndAlso Ui(Function() Not mDACS.My.MyProject.Forms.SimConnectForm.Visible))
            Assert.Contains("& simulator connect with POST", File.ReadAllText(Log))
            WaitFor(Function() Ui(Function() Form.SimButton2.Enabled))
            Ui(Sub() Form.SimButton2.PerformClick())
            Assert.Equal(ConnectStatii.SimActive, ConnectStatus)
            WaitFor(Function() SimDataIndex > 10 AndAlso Ui(Function() Form.DigitalGauge1.Text <> "0.00"))
            Ui(Sub() Form.SimButton3.PerformClick())
            Assert.Equal(ConnectStatii.None, ConnectStatus)
            WaitFor(Function() File.ReadAllText(Log).Contains("simulation ended"))
        Finally
            Ui(AddressOf DeactivateComm)
            Process.Start("kill", CStr(Altimeter.Id)).WaitForExit()
            Altimeter.WaitForExit(5000)
            File.Delete(Log)
        End Try
    End Sub

    Private Shared Sub WaitFor(Condition As Func(Of Boolean), Optional Seconds As Integer = 20)
        Dim Limit = DateTime.Now.AddSeconds(Seconds)
        While Not Condition()
            Assert.True(DateTime.Now < Limit, "timed out")
            Thread.Sleep(50)
        End While
    End Sub

End Class
