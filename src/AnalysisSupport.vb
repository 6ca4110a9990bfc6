''' <summary>
''' Turns an uploaded list of altimeter data items into flight graphs and a summary profile.
''' ProcessUploadList sorts each item by its value range into pressure, temperature, event and
''' voltage lists. It then calls GenerateGraphDataTables, GenerateAnalysisGraph and
''' GenerateAnalysisProfile in that order. GenerateGraphDataTables converts each 20 Hz pressure
''' sample to an altitude above the pad, filters a velocity from successive altitudes, and fills
''' four two-column DataTables that the chart series bind to. The module-level fields carry state
''' between these steps: ground reference values, event sample indices, peak altitude and velocity,
''' and the event times that ShowEventMarkers draws. ClearGraph and the Show/Hide axis routines
''' reset and rearrange the chart on MainForm.
''' </summary>
Module AnalysisSupport

    ''' <summary>
    ''' Serializable holder pairing a list of raw 16-bit flight items with free-text notes.
    ''' </summary>
    <Serializable()>
    Public Class FlightRecord
        Public FlightData As System.Collections.Generic.List(Of Int16)
        Public Notes As String
    End Class


    ''' <summary>
    ''' Event codes as produced by (item - 28000) / 1000 in ProcessUploadList: 29000 gives 1, 30000
    ''' gives 2 and 31000 gives 3.
    ''' </summary>
    Const AuxEvent = 1
    Const MainEvent = 2
    Const DrogueEvent = 3

    ''' <summary>
    ''' Each index points into FlightMillibarList at the first pressure sample after the event, or
    ''' is -1 when the event is absent. Flight100Index marks the first post-main sample at or below
    ''' 100 ft.
    ''' </summary>
    Public FlightAuxIndex As Integer
    Public FlightDrogueIndex As Integer
    Public FlightMainIndex As Integer
    Public Flight100Index As Integer
    ''' <summary>
    ''' Ground reference values. eGL is the pad altitude from CalcAltitudeAGL, which is subtracted
    ''' from later altitudes and is 0 in geopotential mode. pGL is the first pressure sample, and
    ''' tvGL is its virtual temperature in kelvin.
    ''' </summary>
    Public eGL As Single
    Public pGL As Single
    Public tvGL As Single
    Public eAP As Single
    ''' <summary>
    ''' vPeak is the peak velocity before drogue, and eAP is the peak altitude in feet.
    ''' </summary>
    Public vPeak As Single
    ''' <summary>
    ''' Lowest 1 Hz temperature in Celsius; it starts at 999 so the first real reading replaces it.
    ''' </summary>
    Public tLow As Single
    Public dpRate As Single
    Public mpRate As Single
    ''' <summary>
    ''' Current and previous sample altitude in feet, the pair that CalcVelocity differentiates.
    ''' </summary>
    Public AltitudeAGL As Single
    Public PreviousAltitudeAGL As Single
    ''' <summary>
    ''' These hold values taken from the first three upload items.
    ''' </summary>
    Public PadTime As Single
    Public PowerUpTemp As Single
    Public PowerUpVoltage As Single
    ''' <summary>
    ''' Altitude in feet and time in seconds at each event sample, or -1 until that sample is
    ''' reached.
    ''' </summary>
    Public eDROGUE As Single
    Public eMAIN As Single
    Public tDROGUE As Single
    Public tMAIN As Single
    Public tAUX As Single

    ''' <summary>
    ''' Decoded upload data: 20 Hz pressures in millibars, event codes, temperatures in Celsius and
    ''' voltages in volts.
    ''' </summary>
    Public FlightMillibarList As New System.Collections.Generic.List(Of Single)
    Public FlightEventList As New System.Collections.Generic.List(Of Integer)
    Public FlightTemperatureList As New System.Collections.Generic.List(Of Single)
    Public FlightVoltageList As New System.Collections.Generic.List(Of Single)

    ''' <summary>
    ''' Velocity filter history. Slots 0 to 20 hold the last 21 per-sample slopes, with the newest
    ''' in slot 0.
    ''' </summary>
    Dim DisplacementVelocityFIFO(21) As Integer
    ''' <summary>
    ''' Sum of those slots, rebuilt from zero on every CalcVelocity call.
    ''' </summary>
    Dim KernelSum As Integer = 0

    ''' <summary>
    ''' Chart data sources, each given Single Argument (time in seconds) and Value columns by
    ''' InitDataTable.
    ''' </summary>
    Public ElevationDataTable As New System.Data.DataTable
    Public TemperatureDataTable As New System.Data.DataTable
    Public VelocityDataTable As New System.Data.DataTable
    Public VoltageDataTable As New System.Data.DataTable

    ''' <summary>
    ''' Series reused on every load: ClearGraph removes them from the chart and
    ''' GenerateAnalysisGraph adds them back.
    ''' </summary>
    Public SeriesAlt As New DevExpress.XtraCharts.Series("Altitude", DevExpress.XtraCharts.ViewType.SwiftPlot)
    Public SeriesTemp As New DevExpress.XtraCharts.Series("Temperature", DevExpress.XtraCharts.ViewType.SwiftPlot)
    Public SeriesVel As New DevExpress.XtraCharts.Series("Velocity", DevExpress.XtraCharts.ViewType.SwiftPlot)
    Public SeriesVolt As New DevExpress.XtraCharts.Series("Voltage", DevExpress.XtraCharts.ViewType.SwiftPlot)

    ''' <summary>
    ''' Secondary Y axes for the optional series, reused across loads.
    ''' </summary>
    Dim myVoltAxis As New DevExpress.XtraCharts.SwiftPlotDiagramSecondaryAxisY("Volt Axis")
    Dim myVelAxis As New DevExpress.XtraCharts.SwiftPlotDiagramSecondaryAxisY("Vel Axis")
    Dim myTempAxis As New DevExpress.XtraCharts.SwiftPlotDiagramSecondaryAxisY("Temp Axis")

    '-------------------------------------------------------------------------------
    ' This function returns the saturation vapor pressure (mb) given a temperature
    ' (Celsius).
    '-------------------------------------------------------------------------------
    Private Function SaturationVaporPressure(t As Single) As Single
        ' At t = 0 the exponent is 0, so the result is 6.1121 mb; the value rises steeply with
        ' temperature.
        SaturationVaporPressure = 6.1121 * Math.Exp((17.502 * t) / (240.97 + t))
    End Function

    '-------------------------------------------------------------------------------
    ' This function returns the virtual temperature in degrees Kelvin, given a
    ' pressure (mb) and a temperature (Celsius).
    '-------------------------------------------------------------------------------
    Function VirtualTemp(p As Single, t As Single) As Single
        Dim e As Single
        ' The p > 0 test keeps the humidity term from dividing by zero, falling back to the plain
        ' temperature in kelvin. My.Settings.RH is a percentage, hence the division by 100.
        If p > 0 Then
            e = SaturationVaporPressure(t)
            VirtualTemp = (t + 273.15) * (1.0 + 0.37821 * (My.Settings.RH * e / (100.0 * p)))
        Else
            VirtualTemp = t + 273.15
        End If
    End Function

    Function CalcAltitudeAGL(pAGL As Single, Optional tAGL As Single = 0) As Single
        ' Both branches return feet. The geopotential branch reads pGL and tvGL, which
        ' GenerateGraphDataTables sets before any call, and uses the mean of ground and sample
        ' virtual temperatures. At pAGL = pGL the log is 0, so the pad reads 0 ft. An omitted tAGL
        ' means 0 °C.
        If My.Settings.Geopotential = True Then
            Dim tvAGL
            tvAGL = VirtualTemp(pAGL, tAGL)
            ' Log ratio times mean temperature yields metres; 3.2808399 turns them into feet.
            CalcAltitudeAGL = 29.2894 * Math.Log(pGL / pAGL) * ((tvGL + tvAGL) / 2) * 3.2808399
        Else
            ' Standard-atmosphere altitude in feet minus eGL; tAGL is ignored here. eGL must be 0
            ' when the pad altitude itself is computed, so GenerateGraphDataTables zeroes it
            ' first.
            CalcAltitudeAGL = (1.0 - (pAGL / 1013.25) ^ 0.190284) * 145366.45 - eGL
        End If
    End Function


    '*********************************************************************************
    Private Function CalcVelocity() As Single
        'Calculate Velocity using FIR Digital Differentiator calculation
        'Low-pass filtered 21-tap FIR (about 1 second worth of data)
        KernelSum = 0
        ' Moves slots 19 to 0 up into 20 to 1 while summing them. This frees slot 0 for the newest
        ' value and drops the old slot 20; slot 21 is never touched.
        For i = 20 To 1 Step -1
            DisplacementVelocityFIFO(i) = DisplacementVelocityFIFO(i - 1) 'Shift FIFO
            KernelSum = KernelSum + DisplacementVelocityFIFO(i)
        Next

        ' The altitude change over one 0.05 s sample times 20 gives feet per second, so a 2 ft
        ' rise per sample stores 40. The FIFO holds Integers, so the value is rounded when stored.
        DisplacementVelocityFIFO(0) = (AltitudeAGL - PreviousAltitudeAGL) * 20.0     'Differentiation at current sample & times sampling freq

        KernelSum = KernelSum + DisplacementVelocityFIFO(0)

        ' Mean of the 21 slots. After clearing, a single 40 reads 40/21 ≈ 1.9, and the output only
        ' reaches 40 after 21 equal samples, so it lags the raw rate.
        CalcVelocity = KernelSum / (20 + 1)

    End Function
    '*********************************************************************************
    Private Function VoltageConversion(ByVal RawVoltage As Integer) As Single

        'Receive a voltage in A-to-D converter counts
        'Return calculated voltage
        Return RawVoltage / 51.42
    End Function
    '*********************************************************************************
    Private Sub InitDataTable(ByRef Table As System.Data.DataTable)
        ' Both rows and columns are cleared so a reused table restarts with exactly two Single
        ' columns. Their names must match the data members set in InitLineDataSeries.
        Table.Clear()
        Table.Columns.Clear()
        Table.Columns.Add("Argument",
                          GetType(Single)) ' TIME
        Table.Columns.Add("Value",
                      GetType(Single)) ' VALUE
    End Sub
    '*********************************************************************************
    Private Sub InitLineDataSeries(ByRef DataSeries As DevExpress.XtraCharts.Series)

        With DataSeries
            ' Binds the series to the table columns by name: time on X, the converted reading on
            ' Y.
            .ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Numerical
            .ArgumentDataMember = "Argument"
            .ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical
            .ValueDataMembers.AddRange(New String() {"Value"})
        End With

    End Sub
    '*********************************************************************************
    Private Sub InitPointDataSeries(ByRef DataSeries As DevExpress.XtraCharts.Series)

        With DataSeries
            ' Same numeric bindings as InitLineDataSeries.
            .ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Numerical
            .ArgumentDataMember = "Argument"
            .ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical
            .ValueDataMembers.AddRange(New String() {"Value"})
        End With

    End Sub
    '*********************************************************************************
    Public Function ProcessTemp(DataItem As Integer) As Single
        ' Items 27000 to 27999 are negative tenths counted up from 27000, so 27015 gives -1.5 °C.
        ' Anything else is tenths above 28000, so 28225 gives 22.5 °C. The first upload item
        ' reaches here without the range check used later.
        If DataItem >= 27000 And DataItem <= 27999 Then
            ProcessTemp = (DataItem - 27000) * -0.1
        Else
            ProcessTemp = (DataItem - 28000) * 0.1
        End If
    End Function
    '*********************************************************************************
    Public Sub ProcessUploadList()

        Dim ItemIndex As Integer, DataItem As Integer, PressureSampleCount As Integer
        Dim EventCode As Integer

        Try
            ' Every output of a previous load is reset. An index of -1 means the event was not
            ' seen.
            PressureSampleCount = 0
            EventCode = 0  'N/A
            FlightAuxIndex = -1
            FlightDrogueIndex = -1
            FlightMainIndex = -1
            Flight100Index = -1
            tLow = 999.0
            PadTime = 0

            FlightMillibarList.Clear()
            FlightEventList.Clear()
            FlightTemperatureList.Clear()
            FlightVoltageList.Clear()

            ' The first three items are fixed header values read by position. From index 3 on,
            ' each item is classed only by its numeric range, so the order of the ElseIf tests
            ' decides which list claims it.
            For ItemIndex = 0 To DataUploadList.Count - 1

                DataItem = DataUploadList.Item(ItemIndex)
                If ItemIndex = 0 Then
                    PowerUpTemp = ProcessTemp(DataItem)
                ElseIf ItemIndex = 1 Then
                    ' The voltage item carries a 32000 offset, so 32450 gives 450 / 51.42 ≈ 8.75
                    ' V.
                    PowerUpVoltage = VoltageConversion(DataItem - 32000)
                ElseIf ItemIndex = 2 Then
                    PadTime = DataItem  'in seconds
                ElseIf DataItem = -1 Then

                ElseIf (DataItem >= &HBB8 And DataItem <= &H2EE0) Then     'DATA~ item 3000...12000 => (3000...12000) * 10 = 30000...120000
                    ' Positive pressure items are tenths of a millibar, so 10132 gives 1013.2 mb.
                    FlightMillibarList.Add(DataItem / 10.0)  'convert to real number by dividing by 10
                    PressureSampleCount = PressureSampleCount + 1     'count altitude samples (every-other sample)
                ElseIf (DataItem < 0) Then      '(-133) ... (-4687)
                    ' Negative items are hundredths of a millibar with the sign flipped, so -4687
                    ' gives 46.87 mb. The value -1 never gets here because the earlier test
                    ' catches it.
                    FlightMillibarList.Add(DataItem * -0.01)
                    PressureSampleCount = PressureSampleCount + 1     'count altitude samples (every-other sample)
                ElseIf (DataItem >= &H6978 And DataItem <= &H7147) Then      'TEMP~  item 27000...28999 => temperature in deg C
                    FlightTemperatureList.Add(ProcessTemp(DataItem))
                ElseIf (DataItem >= &H7148 And DataItem <= &H7918) Then     'EVENT~ item 29000...31000 => (item - 28000) / 1000 => event type
                    ' EventCode is an Integer, so the quotient is rounded: 29400 gives 1.4, which
                    ' becomes 1.
                    EventCode = (DataItem - 28000) / 1000.0
                    FlightEventList.Add(EventCode)
                    Select Case (EventCode)
                        Case DrogueEvent
                            ' PressureSampleCount is the count of pressure samples so far, so the
                            ' stored index is that of the next pressure sample. A repeated event
                            ' overwrites its earlier index.
                            FlightDrogueIndex = PressureSampleCount
                        Case MainEvent
                            FlightMainIndex = PressureSampleCount
                        Case AuxEvent
                            FlightAuxIndex = PressureSampleCount
                    End Select
                ElseIf (DataItem >= 32000 And DataItem <= 32767) Then     'Vxxxx (batt+5v) item 32000...32767 => voltage
                    ' Same offset and scale as the power-up voltage.
                    FlightVoltageList.Add(VoltageConversion(DataItem - 32000))
                Else
                    'invalid item--value not understood by transmitter
                End If

            Next

            ' This order is required: building the tables fills eAP, vPeak, the event altitudes
            ' and times, Flight100Index and tLow, which the graph and profile then read.
            GenerateGraphDataTables()
            GenerateAnalysisGraph()
            GenerateAnalysisProfile()


        Catch exc As Exception
            ' Any exception from decoding or the three calls lands here. For example, an upload
            ' with no pressure items fails at FlightMillibarList(0), and empty temperature or
            ' voltage lists fail when indexed.
            MainForm.ErrorDialog("Flight Data Read or Conversion Exception" & vbCr & "Unable to graph or process this flight")
            MainForm.ChartControl2.Series.Add(SeriesAlt)
            MainForm.ChartControl2.Legend.Visible = False
            MainForm.ChartControl2.Titles(0).Text = "Flight Data"
        End Try

    End Sub
    '*********************************************************************************
    Public Sub GenerateGraphDataTables()

        Dim TempReal As Single
        Dim VelReal As Single
        Dim Time As Single = 0.0
        Dim i As Integer

        Dim MyRow As System.Data.DataRow
        Dim ApogeeEstimate As Single
        Dim dav As Single  'degrees celcius/meter
        Dim dT As Single ' temperature range (c)

        ' Clears the first 20 FIFO slots before the new flight is filtered.
        Array.Clear(DisplacementVelocityFIFO, 0, 20)

        AltitudeAGL = 0.0
        vPeak = 0.0
        dpRate = 0.0
        mpRate = 0.0
        eAP = 0.0
        ' -1 marks an event altitude or time not yet reached; ShowEventMarkers draws only positive
        ' times.
        eDROGUE = -1.0
        eMAIN = -1.0
        tDROGUE = -1.0
        tMAIN = -1.0
        tAUX = -1.0

        InitDataTable(ElevationDataTable)
        InitDataTable(TemperatureDataTable)
        InitDataTable(VelocityDataTable)
        InitDataTable(VoltageDataTable)

        'Note: This treats the launch pad as the geopotential reference level (GL)
        'presuming sensors are calibrated at GL0
        pGL = FlightMillibarList(0) 'Atmospheric pressure at geopotential level
        ' tvGL must be set before any CalcAltitudeAGL call, since its geopotential branch reads
        ' it.
        tvGL = VirtualTemp(pGL, My.Settings.LaunchTemp) 'Virtual Temperature at geopotential level

        If FlightDrogueIndex = -1 Then
            ' With no drogue event, the lowest pressure sample stands in for apogee. This estimate
            ' only feeds dav.
            ApogeeEstimate = CalcAltitudeAGL(FlightMillibarList.Min(), My.Settings.ApogeeTemp)
        Else
            ' Pressure at the drogue sample, paired with the apogee temperature, gives the apogee
            ' height in feet.
            ApogeeEstimate = CalcAltitudeAGL(FlightMillibarList.Item(FlightDrogueIndex), My.Settings.ApogeeTemp)
        End If

        'Get dav estimate (used by the gradient temperature model)
        dT = My.Settings.LaunchTemp - My.Settings.ApogeeTemp
        ' dav is in degrees per foot, since CalcAltitudeAGL returns feet. A LaunchTemp of 20, an
        ' ApogeeTemp of 10 and an estimate of 1000 ft give 0.01.
        dav = dT / ApogeeEstimate

        eGL = 0.0  'reset ground level (presumed 0 altitude AGL)
        ' With eGL zeroed, the standard branch returns the pad's full pressure altitude, which
        ' becomes the offset for every later sample. The geopotential branch gives 0 here.
        eGL = CalcAltitudeAGL(pGL)    'Ground Level in feet, AGL=0.0


        For i = 0 To FlightMillibarList.Count - 1

            ' Every 20th sample, one per whole second after 0, adds a temperature row using list
            ' entry i/20. When the list runs short, its last entry is repeated. For example, i =
            ' 40 gives a row near 2.0 s using entry 2.
            If i > 0 And i Mod 20 = 0 Then
                'Temperature values at the 1Hz rate
                MyRow = TemperatureDataTable.NewRow()
                MyRow.Item("Argument") = Time    'This is the Time value
                If (i / 20.0) < FlightTemperatureList.Count Then
                    TempReal = FlightTemperatureList(Int(i / 20.0))
                Else
                    TempReal = FlightTemperatureList(FlightTemperatureList.Count - 1)
                End If
                ' tLow is tracked in Celsius, only from these 1 Hz rows, before any Fahrenheit
                ' conversion.
                If TempReal < tLow Then
                    tLow = TempReal  'Update Low Temp
                End If
                If My.Settings.Celsius Then
                    MyRow.Item("Value") = TempReal  'convert temp data to real
                Else
                    MyRow.Item("Value") = ((TempReal * 9) / 5) + 32
                End If
                TemperatureDataTable.Rows.Add(MyRow) 'Add the row to the Temperature DataTable
            End If

            ' This must be saved before AltitudeAGL is overwritten, because CalcVelocity
            ' differentiates the two.
            PreviousAltitudeAGL = AltitudeAGL   'Save for velocity calc

            If i <= FlightMillibarList.Count - 1 Then
                'Non-integer times are the (20Hz) Altitude values
                MyRow = ElevationDataTable.NewRow()
                MyRow.Item("Argument") = Time    'This is the Time value

                If My.Settings.Atmosphere Then
                    AltitudeAGL = CalcAltitudeAGL(FlightMillibarList(i))    'Calculate Altitude from Millibars (MSL)
                Else
                    ' The gradient temperature uses AltitudeAGL from the previous sample, since it
                    ' is not yet updated. With dav 0.01, a previous 500 ft and a LaunchTemp of 20,
                    ' it gives 15 °C. The other branch passes no temperature, so 0 °C is used.
                    AltitudeAGL = CalcAltitudeAGL(FlightMillibarList(i), (My.Settings.LaunchTemp - (AltitudeAGL * dav)))    'Calculate Altitude from Millibars (MSL), Gradient Temperature Model
                End If

                ' AltitudeAGL stays in feet for every other calculation; only the table value is
                ' converted.
                If My.Settings.Feet Then
                    MyRow.Item("Value") = AltitudeAGL
                Else
                    MyRow.Item("Value") = AltitudeAGL / 3.28084
                End If
                ElevationDataTable.Rows.Add(MyRow) 'Add the row to the Altitude DataTable

            End If

            ' This runs before eDROGUE is set below, so eAP is the highest altitude up to and
            ' including the drogue sample. Without a drogue it is the flight maximum.
            If eDROGUE = -1.0 AndAlso AltitudeAGL > eAP Then
                eAP = AltitudeAGL 'handle case where Apogee < Drogue Ejection point
                'If no drogue was ejected, then eAP should be the highest point
            End If

            'Processing the velocity data here (once per loop) so it saves
            'putting in a separate function
            MyRow = VelocityDataTable.NewRow()
            MyRow.Item("Argument") = Time    'This is the Time value
            ' Each branch calls CalcVelocity exactly once, which matters because each call shifts
            ' the FIFO. The raw value is feet per second; the factors turn it into m/s, km/h or
            ' mph.
            If My.Settings.FPS Then
                VelReal = CalcVelocity()  'Calculate current velocity
            Else
                If My.Settings.MPS Then
                    VelReal = CalcVelocity() / 3.28084 'Calculate current velocity, convert to MPS
                Else
                    If My.Settings.KPH Then
                        VelReal = CalcVelocity() * 1.09728 'Calculate current velocity, convert to KPH
                    Else
                        VelReal = CalcVelocity() * 0.681818181818182 'Calculate current velocity, convert to MPH
                    End If
                End If
            End If

            MyRow.Item("Value") = VelReal
            VelocityDataTable.Rows.Add(MyRow)

            ' Only samples before the drogue index count, so with no drogue (index -1) vPeak stays
            ' 0.
            If VelReal > vPeak And i < FlightDrogueIndex Then vPeak = VelReal

            'Keep Track of Cursor Points
            If i = FlightDrogueIndex Then
                ' The ElseIf chain records at most one event per sample, taking drogue, then main,
                ' then aux when indices coincide.
                eDROGUE = AltitudeAGL
                tDROGUE = Time
            ElseIf i = FlightMainIndex Then
                eMAIN = AltitudeAGL
                tMAIN = Time
            ElseIf i = FlightAuxIndex Then
                tAUX = Time
            End If

            ' Without a main event (index -1), sample 0 at altitude 0 matches, so Flight100Index
            ' becomes 0 and the profile shows N/A. This index is reset only in ProcessUploadList.
            If Flight100Index = -1 AndAlso i > FlightMainIndex AndAlso AltitudeAGL <= 100.0 Then  '100ft
                Flight100Index = i
            End If

            ' Voltage rows use the same per-second indexing and last-entry fallback as
            ' temperature.
            If i > 0 And i Mod 20 = 0 Then
                'Voltage values at the 1Hz rate
                MyRow = VoltageDataTable.NewRow()
                MyRow.Item("Argument") = Time    'This is the Time value
                If (i / 20.0) < FlightVoltageList.Count Then
                    MyRow.Item("Value") = FlightVoltageList(Int(i / 20.0))
                Else
                    MyRow.Item("Value") = FlightVoltageList(FlightVoltageList.Count - 1)
                End If
                VoltageDataTable.Rows.Add(MyRow) 'Add the row to the Voltage DataTable
            End If

            ' Time is built by repeated addition, so at sample i it is about i × 0.05 s.
            Time = Time + 0.05

        Next
    End Sub

    'Note: this procedure is used for the initial load (display) of data after
    'loading a flight.

    Public Sub GenerateAnalysisGraph()

        Dim myDiagram As DevExpress.XtraCharts.SwiftPlotDiagram

        ' The altitude and velocity legend units mirror the setting tests that chose the converted
        ' values in GenerateGraphDataTables.
        If My.Settings.Feet = True Then
            SeriesAlt.LegendText = "Alt.(ft)"
        Else
            SeriesAlt.LegendText = "Alt.(m)"
        End If

        If My.Settings.FPS = True Then
            SeriesVel.LegendText = "Vel.(fps)"
        Else
            If My.Settings.MPS = True Then
                SeriesVel.LegendText = "Vel.(mps)"
            Else
                If My.Settings.KPH = True Then
                    SeriesVel.LegendText = "Vel.(KPH)"
                Else
                    SeriesVel.LegendText = "Vel.(MPH)"
                End If
            End If
        End If

        If My.Settings.Fahrenheit = True Then
            SeriesTemp.LegendText = "Temp.(F)"
        Else
            SeriesTemp.LegendText = "Temp.(C)"
        End If

        ' Altitude always uses the primary Y axis. Each other series gets its own secondary axis
        ' only when its check box is on.
        MainForm.ChartControl2.Series.Add(SeriesAlt)
        SeriesAlt.DataSource = ElevationDataTable
        InitLineDataSeries(SeriesAlt)
        SeriesAlt.View.Color = Color.DeepSkyBlue
        CType(MainForm.ChartControl2.Diagram, DevExpress.XtraCharts.SwiftPlotDiagram).AxisY.Color = Color.DeepSkyBlue

        If MainForm.VelCheckBox.Checked Then
            MainForm.ChartControl2.Series.Add(SeriesVel)
            SeriesVel.DataSource = VelocityDataTable
            InitLineDataSeries(SeriesVel)
            ' The axis object is shared across loads; ClearGraph empties the diagram's secondary
            ' axes so it can be added again.
            ShowVelocityAxis()
            SeriesVel.View.Color = Color.LimeGreen
            myVelAxis.Color = Color.LimeGreen
            myVelAxis.Range.Auto = True
        End If

        If MainForm.TempCheckBox.Checked Then
            MainForm.ChartControl2.Series.Add(SeriesTemp)
            SeriesTemp.DataSource = TemperatureDataTable
            InitLineDataSeries(SeriesTemp)
            ShowTemperatureAxis()
            SeriesTemp.View.Color = Color.Red
            myTempAxis.Color = Color.Red
            myTempAxis.Range.Auto = True
        End If

        If MainForm.VoltCheckBox.Checked Then
            MainForm.ChartControl2.Series.Add(SeriesVolt)
            SeriesVolt.DataSource = VoltageDataTable
            InitLineDataSeries(SeriesVolt)
            ShowVoltageAxis()
            SeriesVolt.View.Color = Color.DarkViolet
            myVoltAxis.Color = Color.DarkViolet
            myVoltAxis.Range.Auto = True
        End If

        If MainForm.EventCheckBox.Checked Then
            ' Markers use tDROGUE, tMAIN and tAUX, so the data tables must already be built.
            ShowEventMarkers()
        End If

        ' Auto ranges make the axes fit the new flight's data.
        myDiagram = MainForm.ChartControl2.Diagram
        myDiagram.AxisX.Range.Auto = True
        myDiagram.AxisY.Range.Auto = True
        myDiagram.AxisX.Range.ScrollingRange.Auto = True
        myDiagram.AxisY.Range.ScrollingRange.Auto = True

        MainForm.ChartControl2.Titles(0).Text = "Flight Data"

        ' Reloads the bound tables into the chart before the graph controls are enabled.
        MainForm.ChartControl2.RefreshData()

        EnableGraphControls()

    End Sub
    '*********************************************************************************

    Private Sub GenerateAnalysisProfile()
        'Update Data Analysis Profile
        If FlightDrogueIndex > 0 Then
            ' Seconds from the drogue sample to the last sample at 20 samples per second: 2400
            ' samples with drogue at 400 give 100.00. An index of 0 counts as no drogue.
            MainForm.DescentTimeLabel.Text = Format((FlightMillibarList.Count - FlightDrogueIndex) / 20.0, "0.00")
        Else
            MainForm.DescentTimeLabel.Text = "?"
        End If

        ' eAP is always in feet, while vPeak is already in the chosen velocity unit.
        MainForm.PeakLabel.Text = Math.Round(eAP).ToString
        MainForm.VelLabel.Text = Math.Round(vPeak).ToString
        ' PadTime is in seconds and shown in minutes, so 900 gives 15.00.
        MainForm.PadLabel.Text = Format(PadTime / 60, "0.00")
        MainForm.AscentLabel.Text = If(FlightDrogueIndex > 0, (FlightDrogueIndex / 20.0).ToString, "?")
        MainForm.PUVoltLabel.Text = Format(PowerUpVoltage, "0.00")
        ' Entry 0 is the first in-flight reading; an empty list throws into ProcessUploadList's
        ' Catch.
        MainForm.LVoltLabel.Text = Format(FlightVoltageList(0), "0.00")

        If FlightDrogueIndex > 0 And FlightMainIndex > 0 Then
            ' Drogue descent rate in feet per second. eDROGUE 3000, eMAIN 700 and indices 400 and
            ' 1320 give 2300 / 46 = 50.
            MainForm.DrogRateLabel.Text = Math.Round((eDROGUE - eMAIN) / ((FlightMainIndex - FlightDrogueIndex) / 20.0)).ToString
        Else
            MainForm.DrogRateLabel.Text = "N/A"
        End If

        If FlightMainIndex > 0 And Flight100Index > 0 Then
            ' The 100 matches the 100 ft threshold that set Flight100Index, giving the main
            ' descent rate in feet per second.
            MainForm.MainRateLabel.Text = Math.Round((eMAIN - 100) / ((Flight100Index - FlightMainIndex) / 20.0)).ToString
        Else
            MainForm.MainRateLabel.Text = "N/A"
        End If

        ' Stored temperatures are Celsius; they are converted only when Fahrenheit is set.
        If My.Settings.Fahrenheit = True Then
            MainForm.PUTempLabel.Text = Format(((PowerUpTemp * 9) / 5) + 32, "0.0")
            MainForm.LTempLabel.Text = Format(((FlightTemperatureList(0) * 9) / 5) + 32, "0.0")
            MainForm.LoTempLabel.Text = Format(((tLow * 9) / 5) + 32, "0.0")
        Else
            MainForm.PUTempLabel.Text = PowerUpTemp.ToString
            MainForm.LTempLabel.Text = FlightTemperatureList(0).ToString
            MainForm.LoTempLabel.Text = tLow.ToString
        End If

    End Sub

    ''' <summary>
    ''' Each marker is a constant line on the time axis at the event time in seconds. An event at
    ''' time 0 or unset (-1) is skipped. ClearGraph is the only routine here that removes these
    ''' lines.
    ''' </summary>
    Public Sub ShowEventMarkers()
        'Add each of these lines only if they need to be displayed
        If tDROGUE > 0.0 Then
            CType(MainForm.ChartControl2.Diagram, DevExpress.XtraCharts.SwiftPlotDiagram).AxisX.ConstantLines.Add(MainForm.DrogueLine)
            MainForm.DrogueLine.Visible = True
            MainForm.DrogueLine.AxisValue = tDROGUE
            MainForm.DrogueLine.Color = Color.DarkBlue
            MainForm.DrogueLine.Title.Alignment = DevExpress.XtraCharts.ConstantLineTitleAlignment.Far
            MainForm.DrogueLine.ShowInLegend = False
        End If

        If tMAIN > 0.0 Then
            CType(MainForm.ChartControl2.Diagram, DevExpress.XtraCharts.SwiftPlotDiagram).AxisX.ConstantLines.Add(MainForm.MainLine)
            MainForm.MainLine.Visible = True
            MainForm.MainLine.AxisValue = tMAIN
            MainForm.MainLine.Color = Color.DarkRed
            MainForm.MainLine.Title.Alignment = DevExpress.XtraCharts.ConstantLineTitleAlignment.Far
            MainForm.MainLine.ShowInLegend = False
        End If

        If tAUX > 0.0 Then
            CType(MainForm.ChartControl2.Diagram, DevExpress.XtraCharts.SwiftPlotDiagram).AxisX.ConstantLines.Add(MainForm.AuxLine)
            MainForm.AuxLine.Visible = True
            MainForm.AuxLine.AxisValue = tAUX
            MainForm.AuxLine.Color = Color.DarkOrange
            MainForm.AuxLine.Title.Alignment = DevExpress.XtraCharts.ConstantLineTitleAlignment.Far
            MainForm.AuxLine.ShowInLegend = False
        End If
    End Sub

    '*********************************************************************************
    Public Sub ClearGraph(ByVal NewFileLabel As Boolean)
        ' Emptying ConstantLines drops the previous flight's event markers; the cursor line is
        ' then put back hidden.
        CType(MainForm.ChartControl2.Diagram, DevExpress.XtraCharts.SwiftPlotDiagram).AxisX.ConstantLines.Clear()
        CType(MainForm.ChartControl2.Diagram, DevExpress.XtraCharts.SwiftPlotDiagram).AxisX.ConstantLines.Add(MainForm.CursorLine)
        MainForm.CursorLine.Visible = False

        ' Removing every secondary axis lets GenerateAnalysisGraph add the shared axis objects
        ' again.
        CType(MainForm.ChartControl2.Diagram, DevExpress.XtraCharts.SwiftPlotDiagram).SecondaryAxesY.Clear()

        ' Setting the title and refreshing makes the message show while loading runs.
        MainForm.ChartControl2.Titles(0).Text = "Loading & Processing Data / Stand By..."
        MainForm.ChartControl2.Series.Clear()
        MainForm.ChartControl2.Refresh()

        ' All series boxes are checked so the next GenerateAnalysisGraph plots every series.
        MainForm.EventCheckBox.Checked = True
        MainForm.VelCheckBox.Checked = True
        MainForm.VelSmoothCheckBox.Enabled = True
        MainForm.VoltCheckBox.Checked = True
        MainForm.TempCheckBox.Checked = True

        MainForm.DescentTimeLabel.Text = ""
        MainForm.PeakLabel.Text = ""
        MainForm.VelLabel.Text = ""
        MainForm.PadLabel.Text = ""
        MainForm.AscentLabel.Text = ""
        MainForm.PUVoltLabel.Text = ""
        MainForm.LVoltLabel.Text = ""
        MainForm.PUTempLabel.Text = ""
        MainForm.LTempLabel.Text = ""
        MainForm.LoTempLabel.Text = ""
        MainForm.DrogRateLabel.Text = ""
        MainForm.MainRateLabel.Text = ""

        ' NewFileLabel decides whether the file name label is cleared too.
        If NewFileLabel Then MainForm.FlightFileLabel.Text = ""

        MainForm.ProfilePanel.Refresh()
    End Sub

    '*********************************************************************************
    Sub EnableGraphControls()
        ' Counterpart of DisableGraphControls; GenerateAnalysisGraph calls it once a flight is
        ' drawn.
        MainForm.RePlotButton.Enabled = True
        MainForm.GraphControlPanel.Enabled = True
        MainForm.ProfilePanel.Enabled = True
        MainForm.CursorPanel.Enabled = True
        MainForm.ChartControl2.Enabled = True
    End Sub
    '*********************************************************************************
    Sub DisableGraphControls()
        MainForm.RePlotButton.Enabled = False
        MainForm.GraphControlPanel.Enabled = False
        MainForm.ProfilePanel.Enabled = False
        MainForm.CursorPanel.Enabled = False
        MainForm.ChartControl2.Enabled = False
    End Sub
    '*********************************************************************************
    Sub RemoveGraphAxes()
        ' Removes the three secondary axes from the diagram; the shown code leaves the series on
        ' the chart.
        HideTemperatureAxis()
        HideVelocityAxis()
        HideVoltageAxis()
    End Sub
    '*********************************************************************************
    Sub ShowTemperatureAxis()
        ' Adds the shared axis to the diagram and points the temperature view at it. The cast
        ' holds because SeriesTemp was created as a SwiftPlot series.
        CType(MainForm.ChartControl2.Diagram, DevExpress.XtraCharts.SwiftPlotDiagram).SecondaryAxesY.Add(myTempAxis)
        CType(SeriesTemp.View, DevExpress.XtraCharts.SwiftPlotSeriesView).AxisY = myTempAxis
    End Sub
    '*********************************************************************************
    Sub ShowVelocityAxis()
        CType(MainForm.ChartControl2.Diagram, DevExpress.XtraCharts.SwiftPlotDiagram).SecondaryAxesY.Add(myVelAxis)
        CType(SeriesVel.View, DevExpress.XtraCharts.SwiftPlotSeriesView).AxisY = myVelAxis
    End Sub
    '*********************************************************************************
    Sub ShowVoltageAxis()
        CType(MainForm.ChartControl2.Diagram, DevExpress.XtraCharts.SwiftPlotDiagram).SecondaryAxesY.Add(myVoltAxis)
        CType(SeriesVolt.View, DevExpress.XtraCharts.SwiftPlotSeriesView).AxisY = myVoltAxis
    End Sub
    '*********************************************************************************
    Sub HideTemperatureAxis()
        ' Only removes the axis from the diagram; the series view keeps its AxisY reference.
        CType(MainForm.ChartControl2.Diagram, DevExpress.XtraCharts.SwiftPlotDiagram).SecondaryAxesY.Remove(myTempAxis)
    End Sub
    '*********************************************************************************
    Sub HideVelocityAxis()
        CType(MainForm.ChartControl2.Diagram, DevExpress.XtraCharts.SwiftPlotDiagram).SecondaryAxesY.Remove(myVelAxis)
    End Sub
    '*********************************************************************************
    Sub HideVoltageAxis()
        CType(MainForm.ChartControl2.Diagram, DevExpress.XtraCharts.SwiftPlotDiagram).SecondaryAxesY.Remove(myVoltAxis)
    End Sub
    '*********************************************************************************
End Module
