Imports DevExpress.XtraCharts
Imports mDACS

''' <summary>
''' These tests share the main window and My.Settings, so a setting one test changes stays in force
''' for the next.
''' </summary>
Public Class AnalysisPageTests

    ''' <summary>Loads a flight as AnalyzeButton5 does once the file is read.</summary>
    Private Shared Function LoadFlight(items As List(Of Short)) As MainForm
        Dim Form As MainForm = MainWindow()
        ' Feet on and Meters off fix the unit that the label texts in the tests assume.
        mDACS.My.Settings.Feet = True
        mDACS.My.Settings.Meters = False
        ' The order follows the upload path: the list is set first, the graph cleared and its
        ' controls disabled, then ProcessUploadList works through the items.
        Ui(Sub()
               CommSupport.DataUploadList = items
               AnalysisSupport.ClearGraph(True)
               AnalysisSupport.DisableGraphControls()
               AnalysisSupport.ProcessUploadList()
           End Sub)
        Return Form
    End Function

    <Fact>
    Public Sub DecodedFlightFillsProfileAndGraph()
        Dim Items = SampleFlight("flight01.txt")
        Dim Form = LoadFlight(Items)
        Ui(Sub()
               ' The lowest pressure, 995.1 mbar, is 497.7 ft above the 1013.2 mbar pad.
               Assert.Equal("498", Form.PeakLabel.Text)
               Assert.Equal("5.50", Form.PadLabel.Text)
               Assert.Equal("6.1", Form.AscentLabel.Text)
               Assert.Equal("N/A", Form.MainRateLabel.Text)
               ' Items after the first three that lie in 3000..12000 count as pressures; Altitude
               ' and Velocity get one point per pressure, Temperature one per 20, so 250 pressures
               ' would give 12 temperature points.
               Dim Pressures = Items.Skip(3).Count(Function(Item) Item >= 3000 AndAlso Item <= 12000)
               Assert.Equal(Pressures, Form.ChartControl2.Series("Altitude").Points.Count)
               Assert.Equal(Pressures, Form.ChartControl2.Series("Velocity").Points.Count)
               Assert.Equal(Pressures \ 20, Form.ChartControl2.Series("Temperature").Points.Count)
               Dim Markers = CType(Form.ChartControl2.Diagram, SwiftPlotDiagram).AxisX.ConstantLines
               Assert.Contains(Form.DrogueLine, Markers)
               Assert.Contains(Form.MainLine, Markers)
               Assert.Equal("Flight Data", Form.ChartControl2.Titles(0).Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub GradientModelPeaksBetweenTheLaunchAndApogeeTemperatures()
        ' 20 C at launch and 10 C at apogee put the peak between the altitudes of the lowest pressure at
        ' 10 C and at 20 C, with the drogue event marking apogee or, without it, the lowest pressure.
        mDACS.My.Settings.Geopotential = True : mDACS.My.Settings.Atmosphere = False
        mDACS.My.Settings.LaunchTemp = 20 : mDACS.My.Settings.ApogeeTemp = 10
        Try
            Dim Flight = SampleFlight("flight01.txt")
            ' The second pass uses the same flight with every 31000 item removed.
            For Each Items In {Flight, Flight.Where(Function(Item) Item <> 31000).ToList()}
                LoadFlight(Items)
                Dim Lowest = AnalysisSupport.FlightMillibarList.Min()
                ' InRange takes its low bound first, so the altitude at 10 C is expected to be the
                ' lower of the two.
                Assert.InRange(AnalysisSupport.eAP, AnalysisSupport.CalcAltitudeAGL(Lowest, 10), AnalysisSupport.CalcAltitudeAGL(Lowest, 20))
            Next
        Finally
            mDACS.My.Settings.Geopotential = False : mDACS.My.Settings.Atmosphere = True
            mDACS.My.Settings.LaunchTemp = 15 : mDACS.My.Settings.ApogeeTemp = 15
        End Try
    End Sub

    <Fact>
    Public Sub FlightRecordKeepsItemsAndNotes()
        Dim Record As New AnalysisSupport.FlightRecord With {.FlightData = SampleFlight("flight02.txt"), .Notes = "Windy, 2 launches"}
        Dim Formatter As New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        ' The flight file load reads with this binder.
        Dim Loading = FileFormatter("FlightRecordBinder")
        Using Stream As New IO.MemoryStream()
            Formatter.Serialize(Stream, Record)
            Stream.Position = 0
            Dim Loaded = CType(Loading.Deserialize(Stream), AnalysisSupport.FlightRecord)
            Assert.Equal(Record.FlightData, Loaded.FlightData)
            Assert.Equal("Windy, 2 launches", Loaded.Notes)
        End Using
        Using Stream As New IO.MemoryStream()
            ' Any other type must be refused, with an exception message that names it, here a List
            ' of String.
            Formatter.Serialize(Stream, New List(Of String) From {"9951"})
            Stream.Position = 0
            Dim Refused = Assert.Throws(Of Runtime.Serialization.SerializationException)(Function() Loading.Deserialize(Stream))
            Assert.StartsWith("Unexpected type in flight file: System.Collections.Generic.List`1[[System.String", Refused.Message)
        End Using
    End Sub

    <Fact>
    Public Sub GraphBoxesRemoveAndAddTheirSeriesAxesAndMarkers()
        Dim Form = LoadFlight(SampleFlight("flight01.txt"))
        Ui(Sub()
               Dim Diagram = CType(Form.ChartControl2.Diagram, SwiftPlotDiagram)
               Assert.Equal(3, Diagram.SecondaryAxesY.Count)
               ' Unchecking the velocity, temperature and voltage boxes removes their series and
               ' all three secondary axes; the event box hides the markers.
               For Each Box In {Form.VelCheckBox, Form.TempCheckBox, Form.VoltCheckBox}
                   Click(Box)
               Next
               Click(Form.EventCheckBox)
               Assert.Equal({"Altitude"}, Form.ChartControl2.Series.Select(Function(Each1) Each1.Name))
               Assert.Equal(0, Diagram.SecondaryAxesY.Count)
               Assert.False(Form.DrogueLine.Visible)
               ' Checking all four again must restore four series, three axes and the drogue
               ' marker.
               For Each Box In {Form.VelCheckBox, Form.TempCheckBox, Form.VoltCheckBox, Form.EventCheckBox}
                   Click(Box)
               Next
               Assert.Equal(4, Form.ChartControl2.Series.Count)
               Assert.Equal(3, Diagram.SecondaryAxesY.Count)
               Assert.True(Form.DrogueLine.Visible)
               ' A replot checks Events and Velocity again and shows the markers and Smooth Velocity that they hid.
               Click(Form.EventCheckBox)
               Click(Form.VelCheckBox)
               Click(Form.RePlotButton)
               Assert.True(Form.DrogueLine.Visible)
               Assert.True(Form.VelSmoothCheckBox.Enabled)
           End Sub)
    End Sub

    <Fact>
    Public Sub SmoothingAddsTheChosenMovingAverage()
        Dim Form = LoadFlight(SampleFlight("flight01.txt"))
        mDACS.My.Settings.SmoothPoints = 4
        Ui(Sub()
               Dim Altitude = Form.ChartControl2.Series("Altitude")
               Dim Values = Altitude.Points.Select(Function(P) P.Values(0)).ToList()
               mDACS.My.Settings.SMA = True
               Click(Form.AltSmoothCheckBox)
               Dim Simple = Altitude.View.Indicators(0).Points
               Assert.IsType(Of SimpleMovingAverage)(Altitude.View.Indicators(0))
               ' With 4 points the simple average has Count - 3 points, and point 40 is the mean
               ' of values 40 to 43.
               Assert.Equal(Values.Count - 3, Simple.Count)
               Assert.Equal(Values.Skip(40).Take(4).Average(), Simple(40).Values(0), 3)
               Click(Form.AltSmoothCheckBox)
               Assert.Empty(Altitude.View.Indicators)

               mDACS.My.Settings.SMA = False
               Click(Form.AltSmoothCheckBox)
               Dim Triangular = Altitude.View.Indicators(0).Points
               Assert.IsType(Of TriangularMovingAverage)(Altitude.View.Indicators(0))
               ' The triangular average equals a simple average of the simple averages: its point
               ' 40 is the mean of simple points 40 to 43.
               Assert.Equal(Simple.Skip(40).Take(4).Average(Function(P) P.Values(0)), Triangular(40).Values(0), 3)
               Click(Form.AltSmoothCheckBox)
           End Sub)
        ' SMA goes back to True for later tests; each indicator was already removed by its second
        ' click.
        mDACS.My.Settings.SMA = True
    End Sub

    <Fact>
    Public Sub FlightWithoutPressureItemsShowsTheError()
        Dim Form As MainForm = MainWindow()
        ' None of the four items lies in 3000..12000, so the flight has no pressure item to graph.
        CommSupport.DataUploadList = New List(Of Short) From {28235, 32470, 330, 28231}
        Dim Messages = Answering(Sub() AnalysisSupport.ProcessUploadList())
        Assert.Single(Messages)
        Assert.Contains("Unable to graph or process this flight", Messages(0))
        ' The chart title still reads Flight Data after the refusal.
        Assert.Equal("Flight Data", Ui(Function() Form.ChartControl2.Titles(0).Text))
    End Sub

End Class
