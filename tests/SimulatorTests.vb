Imports mDACS

''' <summary>
''' xUnit builds one AltimeterStandIn for this class and hands it to the constructor, so every test
''' here talks to the same altimeter.
''' </summary>
Public Class SimulatorTests
    Implements IClassFixture(Of AltimeterStandIn)

    Private ReadOnly Altimeter As AltimeterStandIn

    Public Sub New(StandIn As AltimeterStandIn)
        Altimeter = StandIn
    End Sub

    <Fact>
    Public Sub PlotFollowsTrackBarsAndEndsAtGroundWithEqualLists()
        Dim Form = MainWindow()
        Ui(Sub()
               Form.XtraTabControl.SelectedTabPage = Form.FlightSimulatorPage
               ' A value of 15 is shown as "1.5", in tenths.
               Form.BurntimeTrackBar.Value = 15
               Form.VelocityTrackBar.Value = 400
               Form.ButtonSimPlot.PerformClick()
               Assert.Equal("1.5", Form.BurntimeLabel.Text)
               ' The plotted peak must land between 400 and 420 when the velocity bar is set to
               ' 400.
               Assert.InRange(SimDataVelocityList.Max(), 400.0F, 420.0F)
               Assert.Equal(SimDataElevationList.Count, SimDataVelocityList.Count)
               Assert.Equal(0.0F, SimDataElevationList.Last())
               Assert.Equal(0.0F, SimDataVelocityList.Last())
               ' The panel must hold exactly one chart, whose two series have as many points as
               ' each other.
               Dim Chart = Form.SimulatorGraphPanel.Controls.OfType(Of DevExpress.XtraCharts.ChartControl)().Single()
               Assert.Equal(Chart.Series("Altitude").Points.Count, Chart.Series("Velocity").Points.Count)
           End Sub)
    End Sub

    <Fact>
    Public Sub CalcSimDataEncodesPressureAroundThreeHundredMbarAndEndsFlight()
        Dim Form = MainWindow()
        ' The pad elevation is set on the window's thread, which owns the track bar.
        Ui(Sub() Form.ElevationTrackBar.Value = 2000)
        SimDataElevationList.Clear()
        SimDataElevationList.AddRange({0.0F, 28000.0F, 28100.0F, 0.0F})
        ' CalcSimData walks the list only in SimMode; the final zero ends the flight and resets
        ' the mode and index.
        CommMode = CommModes.SimMode
        ' Called off the window's thread, as the monitor thread does: the pad is the shown window's.
        ' 30000 ft is 300.66 mbar (tenths); 30100 ft is 299.30 mbar (negative hundredths).
        Assert.Equal({9421, 9421, 3007, -29930, 9421}, {CalcSimData(False), CalcSimData(True), CalcSimData(True), CalcSimData(True), CalcSimData(True)})
        Assert.Equal(CommModes.Initialized, CommMode)
        Assert.Equal(0L, SimDataIndex)
        CommMode = CommModes.Uninitialized
        ' The mode is reset and the status bar redrawn on the window's thread, so later tests
        ' start uninitialized.
        Ui(AddressOf Form.UpdateStatusBar)
    End Sub

    <Fact>
    Public Sub SimulatorConnectReachesSimConnectThenSimActive()
        Dim Form = MainWindow()
        Try
            Ui(Sub()
                   Form.XtraTabControl.SelectedTabPage = Form.FlightSimulatorPage
                   ' The port is the altimeter fixture's, and InitializeComm runs on the window's
                   ' thread because it updates controls.
                   mDACS.My.Settings.PortName = AltimeterStandIn.Port
                   InitializeComm()
                   Form.POSTCheckBox.Checked = True
               End Sub)
            WaitUntil(Function() SimPOST)
            Ui(Sub() Form.SimButton1.PerformClick())
            Assert.True(Ui(Function() mDACS.My.MyProject.Forms.SimConnectForm.Visible))
            ' The connect form goes once the altimeter has asked for a sample.
            WaitUntil(Function() ConnectStatus = ConnectStatii.SimConnect AndAlso Ui(Function() Not mDACS.My.MyProject.Forms.SimConnectForm.Visible))
            Assert.Contains("& simulator connect with POST", Altimeter.Log())
            WaitUntil(Function() Ui(Function() Form.SimButton2.Enabled))
            Ui(Sub() Form.SimButton2.PerformClick())
            Assert.Equal(ConnectStatii.SimActive, ConnectStatus)
            ' The wait holds until more than ten samples have gone out and the gauge shows a
            ' non-zero reading.
            WaitUntil(Function() SimDataIndex > 10 AndAlso Ui(Function() Form.DigitalGauge1.Text <> "0.00"))
            Ui(Sub() Form.SimButton3.PerformClick())
            Assert.Equal(ConnectStatii.None, ConnectStatus)
            WaitUntil(Function() Altimeter.Log().Contains("simulation ended"))
        Finally
            ' DeactivateComm always runs so that the port is released for other tests.
            Ui(AddressOf DeactivateComm)
        End Try
    End Sub

End Class
