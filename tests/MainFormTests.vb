''' <summary>
''' Checks the main window once loaded: the eleven status bar captions, with the version and each
''' value at its idle text, a single simulation chart in the simulator panel with over 100 altitude
''' points, and the cursor line as the first, hidden constant line on the flight chart's X axis.
''' </summary>
Public Class MainFormTests

    <Fact>
    Public Sub LoadFillsStatusBarSimulationChartAndCursorLine()
        Dim Form As mDACS.MainForm = MainWindow()
        Ui(Sub()
               Dim Captions = Form.StatusBar.ItemLinks.Select(Function(Item) Item.Caption.Trim()).ToList()
               Assert.Equal({"", "mDACS v1.55", "Port Status", "", "N/A", "Communication Mode", "None", "Connection Mode", "Inactive", "Firmware Version", "N/A"}, Captions)

               Dim SimChart = Form.SimulatorGraphPanel.Controls.OfType(Of DevExpress.XtraCharts.ChartControl)().Single()
               Assert.Equal("Simulation Flight Profile", SimChart.Titles(0).Text)
               Assert.True(SimChart.Series("Altitude").Points.Count > 100)

               Dim Diagram = CType(Form.ChartControl2.Diagram, DevExpress.XtraCharts.SwiftPlotDiagram)
               Assert.Same(Form.CursorLine, Diagram.AxisX.ConstantLines(0))
               Assert.False(Form.CursorLine.Visible)
           End Sub)
    End Sub

End Class
