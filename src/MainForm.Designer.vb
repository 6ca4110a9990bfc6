Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents XtraTabControl As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents FlightAnalysisPage As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents FlightSimulatorPage As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents DiagnosticToolsPage As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SystemPreferences As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents AnalysisButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents SimulatorButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents DiagnosticButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents SimulatorGraphPanel As System.Windows.Forms.Panel
    Friend WithEvents SimulatorToolPanel As System.Windows.Forms.Panel
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents SimButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PortComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SimBuilderPanel As System.Windows.Forms.Panel
    Friend WithEvents SimToolLabel2 As System.Windows.Forms.Label
    Friend WithEvents DescentLabel As System.Windows.Forms.Label
    Friend WithEvents VelocityLabel As System.Windows.Forms.Label
    Friend WithEvents BurntimeLabel As System.Windows.Forms.Label
    Friend WithEvents TrackBarLabel3 As System.Windows.Forms.Label
    Friend WithEvents TrackBarLabel2 As System.Windows.Forms.Label
    Friend WithEvents TrackBarLabel1 As System.Windows.Forms.Label
    Friend WithEvents DescentTrackBar As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents VelocityTrackBar As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents BurntimeTrackBar As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents ButtonSimPlot As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimMonitorPanel As System.Windows.Forms.Panel
    Friend WithEvents SimToolLabel1 As System.Windows.Forms.Label
    Friend WithEvents GaugeLabel3 As System.Windows.Forms.Label
    Friend WithEvents GaugeLabel2 As System.Windows.Forms.Label
    Friend WithEvents GaugeLabel1 As System.Windows.Forms.Label
    Friend WithEvents CommGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ActivePortLabel As System.Windows.Forms.Label
    Friend WithEvents PortClearButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PrefDefaultButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ElevationLabel As System.Windows.Forms.Label
    Friend WithEvents TrackBarLabel0 As System.Windows.Forms.Label
    Friend WithEvents ElevationTrackBar As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents StatusUpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents StatusBar As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents GaugeControl1 As DevExpress.XtraGauges.Win.GaugeControl
    Friend WithEvents DigitalGauge1 As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
    Private WithEvents DigitalBackgroundLayerComponent1 As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
    Friend WithEvents GaugeControl3 As DevExpress.XtraGauges.Win.GaugeControl
    Friend WithEvents DigitalGauge3 As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
    Private WithEvents DigitalBackgroundLayerComponent3 As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
    Friend WithEvents GaugeControl2 As DevExpress.XtraGauges.Win.GaugeControl
    Friend WithEvents DigitalGauge2 As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
    Private WithEvents DigitalBackgroundLayerComponent2 As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
    Friend WithEvents SimButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AnalyzeButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AnalyzeButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AnalyzeButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AnalyzeButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AnalyzeButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AnalyzeButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents POSTCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AnalyzeButton8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents AnalysisToolPanel As System.Windows.Forms.Panel
    Friend WithEvents GraphControlPanel As System.Windows.Forms.Panel
    Friend WithEvents TempCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ChartControl2 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents GraphDataLabel As System.Windows.Forms.Label
    Friend WithEvents VelCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents VoltCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents EventCheckBox As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SwiftPlotDiagram1 As DevExpress.XtraCharts.SwiftPlotDiagram = New DevExpress.XtraCharts.SwiftPlotDiagram()
        Dim ChartTitle1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Me.components = New System.ComponentModel.Container()
        Me.XtraTabControl = New DevExpress.XtraTab.XtraTabControl()
        Me.FlightAnalysisPage = New DevExpress.XtraTab.XtraTabPage()
        Me.FlightSimulatorPage = New DevExpress.XtraTab.XtraTabPage()
        Me.DiagnosticToolsPage = New DevExpress.XtraTab.XtraTabPage()
        Me.SetpointManagerPage = New DevExpress.XtraTab.XtraTabPage()
        Me.SystemPreferences = New DevExpress.XtraTab.XtraTabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ChartControl2 = New DevExpress.XtraCharts.ChartControl()
        Me.AnalysisToolPanel = New System.Windows.Forms.Panel()
        Me.AnalysisButtonPanel = New System.Windows.Forms.Panel()
        Me.AnalyzeButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.AnalyzeButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.AnalyzeButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.AnalyzeButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.AnalyzeButton8 = New DevExpress.XtraEditors.SimpleButton()
        Me.AnalyzeButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.AnalyzeButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.AnalyzeButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.AnalyzeButton9 = New DevExpress.XtraEditors.SimpleButton()
        Me.AnalyzeButton10 = New DevExpress.XtraEditors.SimpleButton()
        Me.NotesButton = New DevExpress.XtraEditors.SimpleButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ProfilePanel = New System.Windows.Forms.Panel()
        Me.GraphControlPanel = New System.Windows.Forms.Panel()
        Me.CursorPanel = New System.Windows.Forms.Panel()
        Me.FlightProfilerLabel = New System.Windows.Forms.Label()
        Me.ProfileLabel1 = New System.Windows.Forms.Label()
        Me.PadLabel = New System.Windows.Forms.Label()
        Me.ProfileLabel2 = New System.Windows.Forms.Label()
        Me.AscentLabel = New System.Windows.Forms.Label()
        Me.ProfileLabel3 = New System.Windows.Forms.Label()
        Me.PeakLabel = New System.Windows.Forms.Label()
        Me.ProfileLabel4 = New System.Windows.Forms.Label()
        Me.VelLabel = New System.Windows.Forms.Label()
        Me.ProfileLabel5 = New System.Windows.Forms.Label()
        Me.DescentTimeLabel = New System.Windows.Forms.Label()
        Me.ProfileLabel6 = New System.Windows.Forms.Label()
        Me.DrogRateLabel = New System.Windows.Forms.Label()
        Me.ProfileLabel7 = New System.Windows.Forms.Label()
        Me.MainRateLabel = New System.Windows.Forms.Label()
        Me.ProfileLabel8 = New System.Windows.Forms.Label()
        Me.PUVoltLabel = New System.Windows.Forms.Label()
        Me.ProfileLabel10 = New System.Windows.Forms.Label()
        Me.LVoltLabel = New System.Windows.Forms.Label()
        Me.ProfileLabel11 = New System.Windows.Forms.Label()
        Me.PUTempLabel = New System.Windows.Forms.Label()
        Me.ProfileLabel14 = New System.Windows.Forms.Label()
        Me.LTempLabel = New System.Windows.Forms.Label()
        Me.ProfileLabel15 = New System.Windows.Forms.Label()
        Me.LoTempLabel = New System.Windows.Forms.Label()
        Me.ProfileLabel13 = New System.Windows.Forms.Label()
        Me.FlightFileLabel = New System.Windows.Forms.Label()
        Me.GraphDataLabel = New System.Windows.Forms.Label()
        Me.VelCheckBox = New System.Windows.Forms.CheckBox()
        Me.TempCheckBox = New System.Windows.Forms.CheckBox()
        Me.VoltCheckBox = New System.Windows.Forms.CheckBox()
        Me.EventCheckBox = New System.Windows.Forms.CheckBox()
        Me.AltSmoothCheckBox = New System.Windows.Forms.CheckBox()
        Me.VelSmoothCheckBox = New System.Windows.Forms.CheckBox()
        Me.RePlotButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ZoomInButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ZoomOutButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CursorLabel = New System.Windows.Forms.Label()
        Me.CursorBox = New System.Windows.Forms.CheckBox()
        Me.LabelAlt = New System.Windows.Forms.Label()
        Me.AltCV = New System.Windows.Forms.Label()
        Me.LabelVel = New System.Windows.Forms.Label()
        Me.VelCV = New System.Windows.Forms.Label()
        Me.LabelTemp = New System.Windows.Forms.Label()
        Me.TempCV = New System.Windows.Forms.Label()
        Me.LabelVolt = New System.Windows.Forms.Label()
        Me.VoltCV = New System.Windows.Forms.Label()
        Me.SimulatorGraphPanel = New System.Windows.Forms.Panel()
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl()
        Me.SimulatorToolPanel = New System.Windows.Forms.Panel()
        Me.SimulatorButtonPanel = New System.Windows.Forms.Panel()
        Me.SimButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.POSTCheckBox = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SimBuilderPanel = New System.Windows.Forms.Panel()
        Me.SimMonitorPanel = New System.Windows.Forms.Panel()
        Me.SimToolLabel2 = New System.Windows.Forms.Label()
        Me.TrackBarLabel0 = New System.Windows.Forms.Label()
        Me.ElevationLabel = New System.Windows.Forms.Label()
        Me.ElevationTrackBar = New DevExpress.XtraEditors.TrackBarControl()
        Me.TrackBarLabel1 = New System.Windows.Forms.Label()
        Me.BurntimeLabel = New System.Windows.Forms.Label()
        Me.BurntimeTrackBar = New DevExpress.XtraEditors.TrackBarControl()
        Me.TrackBarLabel2 = New System.Windows.Forms.Label()
        Me.VelocityLabel = New System.Windows.Forms.Label()
        Me.VelocityTrackBar = New DevExpress.XtraEditors.TrackBarControl()
        Me.TrackBarLabel3 = New System.Windows.Forms.Label()
        Me.DescentLabel = New System.Windows.Forms.Label()
        Me.DescentTrackBar = New DevExpress.XtraEditors.TrackBarControl()
        Me.ButtonSimPlot = New DevExpress.XtraEditors.SimpleButton()
        Me.SimToolLabel1 = New System.Windows.Forms.Label()
        Me.GaugeLabel1 = New System.Windows.Forms.Label()
        Me.GaugeControl1 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.DigitalGauge1 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge()
        Me.DigitalBackgroundLayerComponent1 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent()
        Me.GaugeLabel2 = New System.Windows.Forms.Label()
        Me.GaugeControl2 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.DigitalGauge2 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge()
        Me.DigitalBackgroundLayerComponent2 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent()
        Me.GaugeLabel3 = New System.Windows.Forms.Label()
        Me.GaugeControl3 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.DigitalGauge3 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge()
        Me.DigitalBackgroundLayerComponent3 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent()
        Me.DiagnosticButtonPanel = New System.Windows.Forms.Panel()
        Me.DiagButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.DiagButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.DiagButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.DiagButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.DiagButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.ContinuityGroup = New System.Windows.Forms.GroupBox()
        Me.VoltageGroup = New System.Windows.Forms.GroupBox()
        Me.BaroGroup = New System.Windows.Forms.GroupBox()
        Me.TempGroup = New System.Windows.Forms.GroupBox()
        Me.UserGroup = New System.Windows.Forms.GroupBox()
        Me.OutputGroup = New System.Windows.Forms.GroupBox()
        Me.ContLabel = New System.Windows.Forms.Label()
        Me.DrogueLabel = New System.Windows.Forms.Label()
        Me.Gauge1 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.DrogueGauge = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge()
        Me.DigitalBackgroundLayerComponent4 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent()
        Me.MainLabel = New System.Windows.Forms.Label()
        Me.Gauge2 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.MainGauge = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge()
        Me.DigitalBackgroundLayerComponent5 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent()
        Me.AuxLabel = New System.Windows.Forms.Label()
        Me.GaugeControl5 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.AuxGauge = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge()
        Me.DigitalBackgroundLayerComponent7 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent()
        Me.PowerLabel = New System.Windows.Forms.Label()
        Me.Gauge4 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.VoltGauge = New DevExpress.XtraGauges.Win.Gauges.Circular.CircularGauge()
        Me.ArcScaleBackgroundLayerComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent()
        Me.ArcScaleComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent()
        Me.ArcScaleNeedleComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent()
        Me.ArcScaleSpindleCapComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleSpindleCapComponent()
        Me.BatteryLabel = New System.Windows.Forms.Label()
        Me.BattLabel = New System.Windows.Forms.Label()
        Me.Gauge5 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.BaroGauge = New DevExpress.XtraGauges.Win.Gauges.Circular.CircularGauge()
        Me.ArcScaleBackgroundLayerComponent2 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent()
        Me.ArcScaleComponent2 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent()
        Me.ArcScaleNeedleComponent2 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent()
        Me.ArcScaleSpindleCapComponent2 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleSpindleCapComponent()
        Me.MbarLabel = New System.Windows.Forms.Label()
        Me.MillLabel = New System.Windows.Forms.Label()
        Me.PSILabel = New System.Windows.Forms.Label()
        Me.Gauge6 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.PSIGauge = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge()
        Me.DigitalBackgroundLayerComponent6 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent()
        Me.GaugeControl4 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.TempGauge = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearGauge()
        Me.LinearScaleBackgroundLayerComponent1 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleBackgroundLayerComponent()
        Me.LinearScaleComponent1 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleComponent()
        Me.LinearScaleComponent2 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleComponent()
        Me.LinearScaleLevelComponent1 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleLevelComponent()
        Me.DegLabel = New System.Windows.Forms.Label()
        Me.CurrTempLabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Gauge11 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.DIP1Gauge = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge()
        Me.DigitalBackgroundLayerComponent11 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Gauge10 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.DIP2Gauge = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge()
        Me.DigitalBackgroundLayerComponent10 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Gauge9 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.DIP3Gauge = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge()
        Me.DigitalBackgroundLayerComponent9 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Gauge8 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.DIP4Gauge = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge()
        Me.DigitalBackgroundLayerComponent8 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent()
        Me.ButtonLabel = New System.Windows.Forms.Label()
        Me.Gauge12 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.ProgGauge = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge()
        Me.DigitalBackgroundLayerComponent12 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent()
        Me.OutputPanel = New System.Windows.Forms.Panel()
        Me.CautionLabel = New System.Windows.Forms.Label()
        Me.DrogueButton = New DevExpress.XtraEditors.SimpleButton()
        Me.MainButton = New DevExpress.XtraEditors.SimpleButton()
        Me.AuxButton = New DevExpress.XtraEditors.SimpleButton()
        Me.SetpointButtonPanel = New System.Windows.Forms.Panel()
        Me.SettingsButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SettingsButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SettingsButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.SettingsButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.SettingsButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.SettingsButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.SettingsButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.SettingsButton8 = New DevExpress.XtraEditors.SimpleButton()
        Me.SettingsButton9 = New DevExpress.XtraEditors.SimpleButton()
        Me.ElevationGroupBox = New System.Windows.Forms.GroupBox()
        Me.DeploymentGroup = New System.Windows.Forms.GroupBox()
        Me.MiscGroup = New System.Windows.Forms.GroupBox()
        Me.NameGroup = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.AudioGroup = New System.Windows.Forms.GroupBox()
        Me.UnitsGroup = New System.Windows.Forms.GroupBox()
        Me.CommGroup = New System.Windows.Forms.GroupBox()
        Me.AuxGroup = New System.Windows.Forms.GroupBox()
        Me.OCSGroup = New System.Windows.Forms.GroupBox()
        Me.ArmingLabel = New System.Windows.Forms.Label()
        Me.ArmAdjust = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.MainDeplyLabel = New System.Windows.Forms.Label()
        Me.MainAdjust = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DMode1Button = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DMode2Button = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DMode3Button = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LVLabel = New System.Windows.Forms.Label()
        Me.LVAdjust = New System.Windows.Forms.NumericUpDown()
        Me.PiezoLabel = New System.Windows.Forms.Label()
        Me.PiezoAdjust = New System.Windows.Forms.NumericUpDown()
        Me.DrogueDelayLabel = New System.Windows.Forms.Label()
        Me.DrogueDelayAdjust = New System.Windows.Forms.NumericUpDown()
        Me.SetFileNameLabel = New System.Windows.Forms.Label()
        Me.LegendLabel = New System.Windows.Forms.Label()
        Me.VoltBox = New System.Windows.Forms.CheckBox()
        Me.DeployBox = New System.Windows.Forms.CheckBox()
        Me.SaverBox = New System.Windows.Forms.CheckBox()
        Me.MaxVelBox = New System.Windows.Forms.CheckBox()
        Me.TimeBox = New System.Windows.Forms.CheckBox()
        Me.EnglishBox = New System.Windows.Forms.CheckBox()
        Me.PerHourBox = New System.Windows.Forms.CheckBox()
        Me.ControlsLabel = New System.Windows.Forms.Label()
        Me.NoCommButton = New System.Windows.Forms.RadioButton()
        Me.Power05Button = New System.Windows.Forms.RadioButton()
        Me.Power1Button = New System.Windows.Forms.RadioButton()
        Me.Launch05Button = New System.Windows.Forms.RadioButton()
        Me.Launch1Button = New System.Windows.Forms.RadioButton()
        Me.ItemsLabel = New System.Windows.Forms.Label()
        Me.TimestampBox = New System.Windows.Forms.CheckBox()
        Me.AltBox = New System.Windows.Forms.CheckBox()
        Me.VelBox = New System.Windows.Forms.CheckBox()
        Me.TempBox = New System.Windows.Forms.CheckBox()
        Me.EventBox = New System.Windows.Forms.CheckBox()
        Me.OCSLabel = New System.Windows.Forms.Label()
        Me.OCSComboBox = New System.Windows.Forms.ComboBox()
        Me.TrigLabel = New System.Windows.Forms.Label()
        Me.EventComboBox = New System.Windows.Forms.ComboBox()
        Me.OutputLabel = New System.Windows.Forms.Label()
        Me.OCVAdjust = New System.Windows.Forms.NumericUpDown()
        Me.OutOpsLabel = New System.Windows.Forms.Label()
        Me.OutOps = New System.Windows.Forms.Label()
        Me.ATILabel = New System.Windows.Forms.Label()
        Me.ATIAdjust = New System.Windows.Forms.NumericUpDown()
        Me.CompLabel = New System.Windows.Forms.Label()
        Me.CompComboBox = New System.Windows.Forms.ComboBox()
        Me.ACVLabel = New System.Windows.Forms.Label()
        Me.ACVAdjust = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.OCSPictureBox = New System.Windows.Forms.PictureBox()
        Me.CommGroupBox = New System.Windows.Forms.GroupBox()
        Me.AltUnitsGroupBox = New System.Windows.Forms.GroupBox()
        Me.TempUnitsGroupBox = New System.Windows.Forms.GroupBox()
        Me.VelocityUnitsGroup = New System.Windows.Forms.GroupBox()
        Me.RHGroupBox = New System.Windows.Forms.GroupBox()
        Me.SmoothingGroupBox = New System.Windows.Forms.GroupBox()
        Me.FilePathGroupBox = New System.Windows.Forms.GroupBox()
        Me.SettingsGroup = New System.Windows.Forms.GroupBox()
        Me.AuxCheckBox = New System.Windows.Forms.CheckBox()
        Me.TelemCheckBox = New System.Windows.Forms.CheckBox()
        Me.PrefDefaultButton = New DevExpress.XtraEditors.SimpleButton()
        Me.VersionCheckButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ActivePortLabel = New System.Windows.Forms.Label()
        Me.PortComboBox = New System.Windows.Forms.ComboBox()
        Me.PortClearButton = New DevExpress.XtraEditors.SimpleButton()
        Me.FeetButton = New System.Windows.Forms.RadioButton()
        Me.MetersButton = New System.Windows.Forms.RadioButton()
        Me.FahrenheitButton = New System.Windows.Forms.RadioButton()
        Me.CelsiusButton = New System.Windows.Forms.RadioButton()
        Me.VelFPSButton = New System.Windows.Forms.RadioButton()
        Me.VelMPSButton = New System.Windows.Forms.RadioButton()
        Me.VelMPHButton = New System.Windows.Forms.RadioButton()
        Me.VelKPHButton = New System.Windows.Forms.RadioButton()
        Me.AtmosphereButton = New System.Windows.Forms.RadioButton()
        Me.GeoButton = New System.Windows.Forms.RadioButton()
        Me.RHLabel = New System.Windows.Forms.Label()
        Me.RHUpDown = New System.Windows.Forms.NumericUpDown()
        Me.LaunchTempLabel = New System.Windows.Forms.Label()
        Me.LaunchTempUpDown = New System.Windows.Forms.NumericUpDown()
        Me.ApogeeTempLabel = New System.Windows.Forms.Label()
        Me.ApogeeTempUpDown = New System.Windows.Forms.NumericUpDown()
        Me.SMAButton = New System.Windows.Forms.RadioButton()
        Me.TMAButton = New System.Windows.Forms.RadioButton()
        Me.PointsLabel = New System.Windows.Forms.Label()
        Me.PointsUpDown = New System.Windows.Forms.NumericUpDown()
        Me.FolderButton = New DevExpress.XtraEditors.SimpleButton()
        Me.DataPathLabel = New System.Windows.Forms.Label()
        Me.FontPanel = New System.Windows.Forms.Panel()
        Me.FontLabel = New System.Windows.Forms.Label()
        Me.SizeLabel = New System.Windows.Forms.Label()
        Me.FontButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ColorLabel = New System.Windows.Forms.Label()
        Me.ColorDialogButton = New DevExpress.XtraEditors.SimpleButton()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.StatusUpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.StatusBar = New DevExpress.XtraBars.Bar()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.XtraTabControl.SuspendLayout()
        Me.FlightAnalysisPage.SuspendLayout()
        Me.FlightSimulatorPage.SuspendLayout()
        Me.DiagnosticToolsPage.SuspendLayout()
        Me.SetpointManagerPage.SuspendLayout()
        Me.SystemPreferences.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.AnalysisToolPanel.SuspendLayout()
        Me.AnalysisButtonPanel.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ProfilePanel.SuspendLayout()
        Me.GraphControlPanel.SuspendLayout()
        Me.CursorPanel.SuspendLayout()
        Me.SimulatorGraphPanel.SuspendLayout()
        Me.SimulatorToolPanel.SuspendLayout()
        Me.SimulatorButtonPanel.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SimBuilderPanel.SuspendLayout()
        Me.SimMonitorPanel.SuspendLayout()
        CType(Me.ElevationTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BurntimeTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VelocityTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescentTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DiagnosticButtonPanel.SuspendLayout()
        Me.ContinuityGroup.SuspendLayout()
        Me.VoltageGroup.SuspendLayout()
        Me.BaroGroup.SuspendLayout()
        Me.TempGroup.SuspendLayout()
        Me.UserGroup.SuspendLayout()
        Me.OutputGroup.SuspendLayout()
        Me.OutputPanel.SuspendLayout()
        Me.SetpointButtonPanel.SuspendLayout()
        Me.ElevationGroupBox.SuspendLayout()
        Me.DeploymentGroup.SuspendLayout()
        Me.MiscGroup.SuspendLayout()
        Me.NameGroup.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.AudioGroup.SuspendLayout()
        Me.UnitsGroup.SuspendLayout()
        Me.CommGroup.SuspendLayout()
        Me.AuxGroup.SuspendLayout()
        Me.OCSGroup.SuspendLayout()
        CType(Me.ArmAdjust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainAdjust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LVAdjust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PiezoAdjust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DrogueDelayAdjust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OCVAdjust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ATIAdjust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ACVAdjust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OCSPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CommGroupBox.SuspendLayout()
        Me.AltUnitsGroupBox.SuspendLayout()
        Me.TempUnitsGroupBox.SuspendLayout()
        Me.VelocityUnitsGroup.SuspendLayout()
        Me.RHGroupBox.SuspendLayout()
        Me.SmoothingGroupBox.SuspendLayout()
        Me.FilePathGroupBox.SuspendLayout()
        Me.SettingsGroup.SuspendLayout()
        CType(Me.RHUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LaunchTempUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApogeeTempUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PointsUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FontPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'XtraTabControl
        '
        Me.XtraTabControl.Controls.Add(Me.FlightAnalysisPage)
        Me.XtraTabControl.Controls.Add(Me.FlightSimulatorPage)
        Me.XtraTabControl.Controls.Add(Me.DiagnosticToolsPage)
        Me.XtraTabControl.Controls.Add(Me.SetpointManagerPage)
        Me.XtraTabControl.Controls.Add(Me.SystemPreferences)
        Me.XtraTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl.Name = "XtraTabControl"
        Me.XtraTabControl.SelectedTabPage = Me.FlightAnalysisPage
        Me.XtraTabControl.Size = New System.Drawing.Size(1016, 710)
        Me.XtraTabControl.TabIndex = 0
        Me.XtraTabControl.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.FlightAnalysisPage, Me.FlightSimulatorPage, Me.DiagnosticToolsPage, Me.SetpointManagerPage, Me.SystemPreferences})
        '
        'FlightAnalysisPage
        '
        Me.FlightAnalysisPage.Controls.Add(Me.Panel1)
        Me.FlightAnalysisPage.Controls.Add(Me.AnalysisToolPanel)
        Me.FlightAnalysisPage.Controls.Add(Me.AnalysisButtonPanel)
        Me.FlightAnalysisPage.Name = "FlightAnalysisPage"
        Me.FlightAnalysisPage.Size = New System.Drawing.Size(1010, 684)
        Me.FlightAnalysisPage.Text = "Flight Analysis"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ChartControl2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(620, 684)
        Me.Panel1.TabIndex = 0
        '
        'ChartControl2
        '
        SwiftPlotDiagram1.AxisX.Title.Text = "Flight Time (sec)"
        SwiftPlotDiagram1.AxisX.Title.Visible = True
        SwiftPlotDiagram1.AxisY.Title.Text = "Altitude"
        SwiftPlotDiagram1.AxisY.Title.Visible = True
        Me.ChartControl2.Diagram = SwiftPlotDiagram1
        Me.ChartControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl2.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl2.Name = "ChartControl2"
        Me.ChartControl2.Size = New System.Drawing.Size(620, 684)
        Me.ChartControl2.TabIndex = 0
        ChartTitle1.Text = "Flight Data"
        Me.ChartControl2.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1})
        '
        'AnalysisToolPanel
        '
        Me.AnalysisToolPanel.Controls.Add(Me.ProfilePanel)
        Me.AnalysisToolPanel.Controls.Add(Me.GraphControlPanel)
        Me.AnalysisToolPanel.Controls.Add(Me.CursorPanel)
        Me.AnalysisToolPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.AnalysisToolPanel.Location = New System.Drawing.Point(770, 0)
        Me.AnalysisToolPanel.Name = "AnalysisToolPanel"
        Me.AnalysisToolPanel.Size = New System.Drawing.Size(240, 684)
        Me.AnalysisToolPanel.TabIndex = 1
        '
        'ProfilePanel
        '
        Me.ProfilePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfilePanel.Controls.Add(Me.FlightProfilerLabel)
        Me.ProfilePanel.Controls.Add(Me.ProfileLabel1)
        Me.ProfilePanel.Controls.Add(Me.PadLabel)
        Me.ProfilePanel.Controls.Add(Me.ProfileLabel2)
        Me.ProfilePanel.Controls.Add(Me.AscentLabel)
        Me.ProfilePanel.Controls.Add(Me.ProfileLabel3)
        Me.ProfilePanel.Controls.Add(Me.PeakLabel)
        Me.ProfilePanel.Controls.Add(Me.ProfileLabel4)
        Me.ProfilePanel.Controls.Add(Me.VelLabel)
        Me.ProfilePanel.Controls.Add(Me.ProfileLabel5)
        Me.ProfilePanel.Controls.Add(Me.DescentTimeLabel)
        Me.ProfilePanel.Controls.Add(Me.ProfileLabel6)
        Me.ProfilePanel.Controls.Add(Me.DrogRateLabel)
        Me.ProfilePanel.Controls.Add(Me.ProfileLabel7)
        Me.ProfilePanel.Controls.Add(Me.MainRateLabel)
        Me.ProfilePanel.Controls.Add(Me.ProfileLabel8)
        Me.ProfilePanel.Controls.Add(Me.PUVoltLabel)
        Me.ProfilePanel.Controls.Add(Me.ProfileLabel10)
        Me.ProfilePanel.Controls.Add(Me.LVoltLabel)
        Me.ProfilePanel.Controls.Add(Me.ProfileLabel11)
        Me.ProfilePanel.Controls.Add(Me.PUTempLabel)
        Me.ProfilePanel.Controls.Add(Me.ProfileLabel14)
        Me.ProfilePanel.Controls.Add(Me.LTempLabel)
        Me.ProfilePanel.Controls.Add(Me.ProfileLabel15)
        Me.ProfilePanel.Controls.Add(Me.LoTempLabel)
        Me.ProfilePanel.Controls.Add(Me.ProfileLabel13)
        Me.ProfilePanel.Controls.Add(Me.FlightFileLabel)
        Me.ProfilePanel.Location = New System.Drawing.Point(5, 5)
        Me.ProfilePanel.Name = "ProfilePanel"
        Me.ProfilePanel.Size = New System.Drawing.Size(230, 298)
        Me.ProfilePanel.TabIndex = 0
        '
        'FlightProfilerLabel
        '
        Me.FlightProfilerLabel.AutoSize = True
        Me.FlightProfilerLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlightProfilerLabel.Location = New System.Drawing.Point(4, 4)
        Me.FlightProfilerLabel.Name = "FlightProfilerLabel"
        Me.FlightProfilerLabel.Size = New System.Drawing.Size(100, 16)
        Me.FlightProfilerLabel.TabIndex = 0
        Me.FlightProfilerLabel.Text = "Flight Profile"
        '
        'ProfileLabel1
        '
        Me.ProfileLabel1.AutoSize = True
        Me.ProfileLabel1.Location = New System.Drawing.Point(4, 28)
        Me.ProfileLabel1.Name = "ProfileLabel1"
        Me.ProfileLabel1.Size = New System.Drawing.Size(97, 13)
        Me.ProfileLabel1.TabIndex = 1
        Me.ProfileLabel1.Text = "Pad Time (min):"
        '
        'PadLabel
        '
        Me.PadLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PadLabel.Location = New System.Drawing.Point(150, 26)
        Me.PadLabel.Name = "PadLabel"
        Me.PadLabel.Size = New System.Drawing.Size(72, 18)
        Me.PadLabel.TabIndex = 2
        Me.PadLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProfileLabel2
        '
        Me.ProfileLabel2.AutoSize = True
        Me.ProfileLabel2.Location = New System.Drawing.Point(4, 47)
        Me.ProfileLabel2.Name = "ProfileLabel2"
        Me.ProfileLabel2.Size = New System.Drawing.Size(134, 13)
        Me.ProfileLabel2.TabIndex = 3
        Me.ProfileLabel2.Text = "Time to Apogee (sec):"
        '
        'AscentLabel
        '
        Me.AscentLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AscentLabel.Location = New System.Drawing.Point(150, 45)
        Me.AscentLabel.Name = "AscentLabel"
        Me.AscentLabel.Size = New System.Drawing.Size(72, 18)
        Me.AscentLabel.TabIndex = 4
        Me.AscentLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProfileLabel3
        '
        Me.ProfileLabel3.AutoSize = True
        Me.ProfileLabel3.Location = New System.Drawing.Point(4, 66)
        Me.ProfileLabel3.Name = "ProfileLabel3"
        Me.ProfileLabel3.Size = New System.Drawing.Size(90, 13)
        Me.ProfileLabel3.TabIndex = 5
        Me.ProfileLabel3.Text = "Peak Altitude:"
        '
        'PeakLabel
        '
        Me.PeakLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PeakLabel.Location = New System.Drawing.Point(150, 64)
        Me.PeakLabel.Name = "PeakLabel"
        Me.PeakLabel.Size = New System.Drawing.Size(72, 18)
        Me.PeakLabel.TabIndex = 6
        Me.PeakLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProfileLabel4
        '
        Me.ProfileLabel4.AutoSize = True
        Me.ProfileLabel4.Location = New System.Drawing.Point(4, 85)
        Me.ProfileLabel4.Name = "ProfileLabel4"
        Me.ProfileLabel4.Size = New System.Drawing.Size(90, 13)
        Me.ProfileLabel4.TabIndex = 7
        Me.ProfileLabel4.Text = "Peak Velocity:"
        '
        'VelLabel
        '
        Me.VelLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VelLabel.Location = New System.Drawing.Point(150, 83)
        Me.VelLabel.Name = "VelLabel"
        Me.VelLabel.Size = New System.Drawing.Size(72, 18)
        Me.VelLabel.TabIndex = 8
        Me.VelLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProfileLabel5
        '
        Me.ProfileLabel5.AutoSize = True
        Me.ProfileLabel5.Location = New System.Drawing.Point(4, 104)
        Me.ProfileLabel5.Name = "ProfileLabel5"
        Me.ProfileLabel5.Size = New System.Drawing.Size(121, 13)
        Me.ProfileLabel5.TabIndex = 9
        Me.ProfileLabel5.Text = "Descent Time (sec):"
        '
        'DescentTimeLabel
        '
        Me.DescentTimeLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DescentTimeLabel.Location = New System.Drawing.Point(150, 102)
        Me.DescentTimeLabel.Name = "DescentTimeLabel"
        Me.DescentTimeLabel.Size = New System.Drawing.Size(72, 18)
        Me.DescentTimeLabel.TabIndex = 10
        Me.DescentTimeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProfileLabel6
        '
        Me.ProfileLabel6.AutoSize = True
        Me.ProfileLabel6.Location = New System.Drawing.Point(4, 123)
        Me.ProfileLabel6.Name = "ProfileLabel6"
        Me.ProfileLabel6.Size = New System.Drawing.Size(128, 13)
        Me.ProfileLabel6.TabIndex = 11
        Me.ProfileLabel6.Text = "Drogue Descent Rate:"
        '
        'DrogRateLabel
        '
        Me.DrogRateLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DrogRateLabel.Location = New System.Drawing.Point(150, 121)
        Me.DrogRateLabel.Name = "DrogRateLabel"
        Me.DrogRateLabel.Size = New System.Drawing.Size(72, 18)
        Me.DrogRateLabel.TabIndex = 12
        Me.DrogRateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProfileLabel7
        '
        Me.ProfileLabel7.AutoSize = True
        Me.ProfileLabel7.Location = New System.Drawing.Point(4, 142)
        Me.ProfileLabel7.Name = "ProfileLabel7"
        Me.ProfileLabel7.Size = New System.Drawing.Size(115, 13)
        Me.ProfileLabel7.TabIndex = 13
        Me.ProfileLabel7.Text = "Main Descent Rate:"
        '
        'MainRateLabel
        '
        Me.MainRateLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MainRateLabel.Location = New System.Drawing.Point(150, 140)
        Me.MainRateLabel.Name = "MainRateLabel"
        Me.MainRateLabel.Size = New System.Drawing.Size(72, 18)
        Me.MainRateLabel.TabIndex = 14
        Me.MainRateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProfileLabel8
        '
        Me.ProfileLabel8.AutoSize = True
        Me.ProfileLabel8.Location = New System.Drawing.Point(4, 161)
        Me.ProfileLabel8.Name = "ProfileLabel8"
        Me.ProfileLabel8.Size = New System.Drawing.Size(134, 13)
        Me.ProfileLabel8.TabIndex = 15
        Me.ProfileLabel8.Text = "Power Up Voltage (V):"
        '
        'PUVoltLabel
        '
        Me.PUVoltLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PUVoltLabel.Location = New System.Drawing.Point(150, 159)
        Me.PUVoltLabel.Name = "PUVoltLabel"
        Me.PUVoltLabel.Size = New System.Drawing.Size(72, 18)
        Me.PUVoltLabel.TabIndex = 16
        Me.PUVoltLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProfileLabel10
        '
        Me.ProfileLabel10.AutoSize = True
        Me.ProfileLabel10.Location = New System.Drawing.Point(4, 180)
        Me.ProfileLabel10.Name = "ProfileLabel10"
        Me.ProfileLabel10.Size = New System.Drawing.Size(121, 13)
        Me.ProfileLabel10.TabIndex = 17
        Me.ProfileLabel10.Text = "Launch Voltage (V):"
        '
        'LVoltLabel
        '
        Me.LVoltLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVoltLabel.Location = New System.Drawing.Point(150, 178)
        Me.LVoltLabel.Name = "LVoltLabel"
        Me.LVoltLabel.Size = New System.Drawing.Size(72, 18)
        Me.LVoltLabel.TabIndex = 18
        Me.LVoltLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProfileLabel11
        '
        Me.ProfileLabel11.AutoSize = True
        Me.ProfileLabel11.Location = New System.Drawing.Point(4, 199)
        Me.ProfileLabel11.Name = "ProfileLabel11"
        Me.ProfileLabel11.Size = New System.Drawing.Size(90, 13)
        Me.ProfileLabel11.TabIndex = 19
        Me.ProfileLabel11.Text = "Power Up Temp:"
        '
        'PUTempLabel
        '
        Me.PUTempLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PUTempLabel.Location = New System.Drawing.Point(150, 197)
        Me.PUTempLabel.Name = "PUTempLabel"
        Me.PUTempLabel.Size = New System.Drawing.Size(72, 18)
        Me.PUTempLabel.TabIndex = 20
        Me.PUTempLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProfileLabel14
        '
        Me.ProfileLabel14.AutoSize = True
        Me.ProfileLabel14.Location = New System.Drawing.Point(4, 218)
        Me.ProfileLabel14.Name = "ProfileLabel14"
        Me.ProfileLabel14.Size = New System.Drawing.Size(78, 13)
        Me.ProfileLabel14.TabIndex = 21
        Me.ProfileLabel14.Text = "Launch Temp:"
        '
        'LTempLabel
        '
        Me.LTempLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LTempLabel.Location = New System.Drawing.Point(150, 216)
        Me.LTempLabel.Name = "LTempLabel"
        Me.LTempLabel.Size = New System.Drawing.Size(72, 18)
        Me.LTempLabel.TabIndex = 22
        Me.LTempLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProfileLabel15
        '
        Me.ProfileLabel15.AutoSize = True
        Me.ProfileLabel15.Location = New System.Drawing.Point(4, 237)
        Me.ProfileLabel15.Name = "ProfileLabel15"
        Me.ProfileLabel15.Size = New System.Drawing.Size(78, 13)
        Me.ProfileLabel15.TabIndex = 23
        Me.ProfileLabel15.Text = "Lowest Temp:"
        '
        'LoTempLabel
        '
        Me.LoTempLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LoTempLabel.Location = New System.Drawing.Point(150, 235)
        Me.LoTempLabel.Name = "LoTempLabel"
        Me.LoTempLabel.Size = New System.Drawing.Size(72, 18)
        Me.LoTempLabel.TabIndex = 24
        Me.LoTempLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProfileLabel13
        '
        Me.ProfileLabel13.AutoSize = True
        Me.ProfileLabel13.Location = New System.Drawing.Point(4, 256)
        Me.ProfileLabel13.Name = "ProfileLabel13"
        Me.ProfileLabel13.Size = New System.Drawing.Size(78, 13)
        Me.ProfileLabel13.TabIndex = 25
        Me.ProfileLabel13.Text = "Flight File:"
        '
        'FlightFileLabel
        '
        Me.FlightFileLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlightFileLabel.Location = New System.Drawing.Point(4, 272)
        Me.FlightFileLabel.Name = "FlightFileLabel"
        Me.FlightFileLabel.Size = New System.Drawing.Size(218, 18)
        Me.FlightFileLabel.TabIndex = 26
        Me.FlightFileLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GraphControlPanel
        '
        Me.GraphControlPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GraphControlPanel.Controls.Add(Me.GraphDataLabel)
        Me.GraphControlPanel.Controls.Add(Me.VelCheckBox)
        Me.GraphControlPanel.Controls.Add(Me.TempCheckBox)
        Me.GraphControlPanel.Controls.Add(Me.VoltCheckBox)
        Me.GraphControlPanel.Controls.Add(Me.EventCheckBox)
        Me.GraphControlPanel.Controls.Add(Me.AltSmoothCheckBox)
        Me.GraphControlPanel.Controls.Add(Me.VelSmoothCheckBox)
        Me.GraphControlPanel.Controls.Add(Me.RePlotButton)
        Me.GraphControlPanel.Controls.Add(Me.ZoomInButton)
        Me.GraphControlPanel.Controls.Add(Me.ZoomOutButton)
        Me.GraphControlPanel.Location = New System.Drawing.Point(5, 308)
        Me.GraphControlPanel.Name = "GraphControlPanel"
        Me.GraphControlPanel.Size = New System.Drawing.Size(230, 226)
        Me.GraphControlPanel.TabIndex = 1
        '
        'GraphDataLabel
        '
        Me.GraphDataLabel.AutoSize = True
        Me.GraphDataLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GraphDataLabel.Location = New System.Drawing.Point(4, 4)
        Me.GraphDataLabel.Name = "GraphDataLabel"
        Me.GraphDataLabel.Size = New System.Drawing.Size(90, 16)
        Me.GraphDataLabel.TabIndex = 0
        Me.GraphDataLabel.Text = "Graph Data"
        '
        'VelCheckBox
        '
        Me.VelCheckBox.AutoSize = True
        Me.VelCheckBox.Checked = True
        Me.VelCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VelCheckBox.Location = New System.Drawing.Point(10, 26)
        Me.VelCheckBox.Name = "VelCheckBox"
        Me.VelCheckBox.Size = New System.Drawing.Size(73, 17)
        Me.VelCheckBox.TabIndex = 1
        Me.VelCheckBox.Text = "Velocity"
        '
        'TempCheckBox
        '
        Me.TempCheckBox.AutoSize = True
        Me.TempCheckBox.Checked = True
        Me.TempCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TempCheckBox.Location = New System.Drawing.Point(10, 47)
        Me.TempCheckBox.Name = "TempCheckBox"
        Me.TempCheckBox.Size = New System.Drawing.Size(92, 17)
        Me.TempCheckBox.TabIndex = 2
        Me.TempCheckBox.Text = "Temperature"
        '
        'VoltCheckBox
        '
        Me.VoltCheckBox.AutoSize = True
        Me.VoltCheckBox.Checked = True
        Me.VoltCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VoltCheckBox.Location = New System.Drawing.Point(10, 68)
        Me.VoltCheckBox.Name = "VoltCheckBox"
        Me.VoltCheckBox.Size = New System.Drawing.Size(67, 17)
        Me.VoltCheckBox.TabIndex = 3
        Me.VoltCheckBox.Text = "Voltage"
        '
        'EventCheckBox
        '
        Me.EventCheckBox.AutoSize = True
        Me.EventCheckBox.Checked = True
        Me.EventCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EventCheckBox.Location = New System.Drawing.Point(10, 89)
        Me.EventCheckBox.Name = "EventCheckBox"
        Me.EventCheckBox.Size = New System.Drawing.Size(129, 17)
        Me.EventCheckBox.TabIndex = 4
        Me.EventCheckBox.Text = "Deployment Events"
        '
        'AltSmoothCheckBox
        '
        Me.AltSmoothCheckBox.AutoSize = True
        Me.AltSmoothCheckBox.Location = New System.Drawing.Point(10, 110)
        Me.AltSmoothCheckBox.Name = "AltSmoothCheckBox"
        Me.AltSmoothCheckBox.Size = New System.Drawing.Size(117, 17)
        Me.AltSmoothCheckBox.TabIndex = 5
        Me.AltSmoothCheckBox.Text = "Smooth Altitude"
        '
        'VelSmoothCheckBox
        '
        Me.VelSmoothCheckBox.AutoSize = True
        Me.VelSmoothCheckBox.Location = New System.Drawing.Point(10, 131)
        Me.VelSmoothCheckBox.Name = "VelSmoothCheckBox"
        Me.VelSmoothCheckBox.Size = New System.Drawing.Size(117, 17)
        Me.VelSmoothCheckBox.TabIndex = 6
        Me.VelSmoothCheckBox.Text = "Smooth Velocity"
        '
        'RePlotButton
        '
        Me.RePlotButton.Location = New System.Drawing.Point(10, 156)
        Me.RePlotButton.Name = "RePlotButton"
        Me.RePlotButton.Size = New System.Drawing.Size(208, 28)
        Me.RePlotButton.TabIndex = 7
        Me.RePlotButton.Text = "Replot Graph"
        '
        'ZoomInButton
        '
        Me.ZoomInButton.Location = New System.Drawing.Point(10, 190)
        Me.ZoomInButton.Name = "ZoomInButton"
        Me.ZoomInButton.Size = New System.Drawing.Size(101, 28)
        Me.ZoomInButton.TabIndex = 8
        Me.ZoomInButton.Text = "Zoom In"
        '
        'ZoomOutButton
        '
        Me.ZoomOutButton.Location = New System.Drawing.Point(117, 190)
        Me.ZoomOutButton.Name = "ZoomOutButton"
        Me.ZoomOutButton.Size = New System.Drawing.Size(101, 28)
        Me.ZoomOutButton.TabIndex = 9
        Me.ZoomOutButton.Text = "Zoom Out"
        '
        'CursorPanel
        '
        Me.CursorPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CursorPanel.Controls.Add(Me.CursorLabel)
        Me.CursorPanel.Controls.Add(Me.CursorBox)
        Me.CursorPanel.Controls.Add(Me.LabelAlt)
        Me.CursorPanel.Controls.Add(Me.AltCV)
        Me.CursorPanel.Controls.Add(Me.LabelVel)
        Me.CursorPanel.Controls.Add(Me.VelCV)
        Me.CursorPanel.Controls.Add(Me.LabelTemp)
        Me.CursorPanel.Controls.Add(Me.TempCV)
        Me.CursorPanel.Controls.Add(Me.LabelVolt)
        Me.CursorPanel.Controls.Add(Me.VoltCV)
        Me.CursorPanel.Location = New System.Drawing.Point(5, 539)
        Me.CursorPanel.Name = "CursorPanel"
        Me.CursorPanel.Size = New System.Drawing.Size(230, 134)
        Me.CursorPanel.TabIndex = 2
        '
        'CursorLabel
        '
        Me.CursorLabel.AutoSize = True
        Me.CursorLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CursorLabel.Location = New System.Drawing.Point(4, 4)
        Me.CursorLabel.Name = "CursorLabel"
        Me.CursorLabel.Size = New System.Drawing.Size(100, 16)
        Me.CursorLabel.TabIndex = 0
        Me.CursorLabel.Text = "Graph Cursor"
        '
        'CursorBox
        '
        Me.CursorBox.AutoSize = True
        Me.CursorBox.Location = New System.Drawing.Point(10, 24)
        Me.CursorBox.Name = "CursorBox"
        Me.CursorBox.Size = New System.Drawing.Size(154, 17)
        Me.CursorBox.TabIndex = 1
        Me.CursorBox.Text = "Show values at cursor"
        '
        'LabelAlt
        '
        Me.LabelAlt.AutoSize = True
        Me.LabelAlt.Location = New System.Drawing.Point(10, 48)
        Me.LabelAlt.Name = "LabelAlt"
        Me.LabelAlt.Size = New System.Drawing.Size(59, 13)
        Me.LabelAlt.TabIndex = 2
        Me.LabelAlt.Text = "Altitude:"
        '
        'AltCV
        '
        Me.AltCV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AltCV.Location = New System.Drawing.Point(150, 46)
        Me.AltCV.Name = "AltCV"
        Me.AltCV.Size = New System.Drawing.Size(72, 18)
        Me.AltCV.TabIndex = 3
        Me.AltCV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelVel
        '
        Me.LabelVel.AutoSize = True
        Me.LabelVel.Location = New System.Drawing.Point(10, 68)
        Me.LabelVel.Name = "LabelVel"
        Me.LabelVel.Size = New System.Drawing.Size(59, 13)
        Me.LabelVel.TabIndex = 4
        Me.LabelVel.Text = "Velocity:"
        '
        'VelCV
        '
        Me.VelCV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VelCV.Location = New System.Drawing.Point(150, 66)
        Me.VelCV.Name = "VelCV"
        Me.VelCV.Size = New System.Drawing.Size(72, 18)
        Me.VelCV.TabIndex = 5
        Me.VelCV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelTemp
        '
        Me.LabelTemp.AutoSize = True
        Me.LabelTemp.Location = New System.Drawing.Point(10, 88)
        Me.LabelTemp.Name = "LabelTemp"
        Me.LabelTemp.Size = New System.Drawing.Size(78, 13)
        Me.LabelTemp.TabIndex = 6
        Me.LabelTemp.Text = "Temperature:"
        '
        'TempCV
        '
        Me.TempCV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TempCV.Location = New System.Drawing.Point(150, 86)
        Me.TempCV.Name = "TempCV"
        Me.TempCV.Size = New System.Drawing.Size(72, 18)
        Me.TempCV.TabIndex = 7
        Me.TempCV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelVolt
        '
        Me.LabelVolt.AutoSize = True
        Me.LabelVolt.Location = New System.Drawing.Point(10, 108)
        Me.LabelVolt.Name = "LabelVolt"
        Me.LabelVolt.Size = New System.Drawing.Size(53, 13)
        Me.LabelVolt.TabIndex = 8
        Me.LabelVolt.Text = "Voltage:"
        '
        'VoltCV
        '
        Me.VoltCV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VoltCV.Location = New System.Drawing.Point(150, 106)
        Me.VoltCV.Name = "VoltCV"
        Me.VoltCV.Size = New System.Drawing.Size(72, 18)
        Me.VoltCV.TabIndex = 9
        Me.VoltCV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AnalysisButtonPanel
        '
        Me.AnalysisButtonPanel.Controls.Add(Me.AnalyzeButton1)
        Me.AnalysisButtonPanel.Controls.Add(Me.AnalyzeButton2)
        Me.AnalysisButtonPanel.Controls.Add(Me.AnalyzeButton3)
        Me.AnalysisButtonPanel.Controls.Add(Me.AnalyzeButton7)
        Me.AnalysisButtonPanel.Controls.Add(Me.AnalyzeButton8)
        Me.AnalysisButtonPanel.Controls.Add(Me.AnalyzeButton5)
        Me.AnalysisButtonPanel.Controls.Add(Me.AnalyzeButton4)
        Me.AnalysisButtonPanel.Controls.Add(Me.AnalyzeButton6)
        Me.AnalysisButtonPanel.Controls.Add(Me.AnalyzeButton9)
        Me.AnalysisButtonPanel.Controls.Add(Me.AnalyzeButton10)
        Me.AnalysisButtonPanel.Controls.Add(Me.NotesButton)
        Me.AnalysisButtonPanel.Controls.Add(Me.PictureBox2)
        Me.AnalysisButtonPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.AnalysisButtonPanel.Location = New System.Drawing.Point(0, 0)
        Me.AnalysisButtonPanel.Name = "AnalysisButtonPanel"
        Me.AnalysisButtonPanel.Size = New System.Drawing.Size(150, 684)
        Me.AnalysisButtonPanel.TabIndex = 2
        '
        'AnalyzeButton1
        '
        Me.AnalyzeButton1.Location = New System.Drawing.Point(10, 10)
        Me.AnalyzeButton1.Name = "AnalyzeButton1"
        Me.AnalyzeButton1.Size = New System.Drawing.Size(130, 32)
        Me.AnalyzeButton1.TabIndex = 0
        Me.AnalyzeButton1.Text = "Connect"
        '
        'AnalyzeButton2
        '
        Me.AnalyzeButton2.Location = New System.Drawing.Point(10, 50)
        Me.AnalyzeButton2.Name = "AnalyzeButton2"
        Me.AnalyzeButton2.Size = New System.Drawing.Size(130, 32)
        Me.AnalyzeButton2.TabIndex = 1
        Me.AnalyzeButton2.Text = "Upload Flight"
        '
        'AnalyzeButton3
        '
        Me.AnalyzeButton3.Location = New System.Drawing.Point(10, 90)
        Me.AnalyzeButton3.Name = "AnalyzeButton3"
        Me.AnalyzeButton3.Size = New System.Drawing.Size(130, 32)
        Me.AnalyzeButton3.TabIndex = 2
        Me.AnalyzeButton3.Text = "Delete Flights"
        '
        'AnalyzeButton7
        '
        Me.AnalyzeButton7.Location = New System.Drawing.Point(10, 130)
        Me.AnalyzeButton7.Name = "AnalyzeButton7"
        Me.AnalyzeButton7.Size = New System.Drawing.Size(130, 32)
        Me.AnalyzeButton7.TabIndex = 3
        Me.AnalyzeButton7.Text = "Flight Log"
        '
        'AnalyzeButton8
        '
        Me.AnalyzeButton8.Location = New System.Drawing.Point(10, 170)
        Me.AnalyzeButton8.Name = "AnalyzeButton8"
        Me.AnalyzeButton8.Size = New System.Drawing.Size(130, 32)
        Me.AnalyzeButton8.TabIndex = 4
        Me.AnalyzeButton8.Text = "Disconnect"
        '
        'AnalyzeButton5
        '
        Me.AnalyzeButton5.Location = New System.Drawing.Point(10, 226)
        Me.AnalyzeButton5.Name = "AnalyzeButton5"
        Me.AnalyzeButton5.Size = New System.Drawing.Size(130, 32)
        Me.AnalyzeButton5.TabIndex = 5
        Me.AnalyzeButton5.Text = "Open Flight File"
        '
        'AnalyzeButton4
        '
        Me.AnalyzeButton4.Location = New System.Drawing.Point(10, 266)
        Me.AnalyzeButton4.Name = "AnalyzeButton4"
        Me.AnalyzeButton4.Size = New System.Drawing.Size(130, 32)
        Me.AnalyzeButton4.TabIndex = 6
        Me.AnalyzeButton4.Text = "Save Flight File"
        '
        'AnalyzeButton6
        '
        Me.AnalyzeButton6.Location = New System.Drawing.Point(10, 306)
        Me.AnalyzeButton6.Name = "AnalyzeButton6"
        Me.AnalyzeButton6.Size = New System.Drawing.Size(130, 32)
        Me.AnalyzeButton6.TabIndex = 7
        Me.AnalyzeButton6.Text = "Export to CSV"
        '
        'AnalyzeButton9
        '
        Me.AnalyzeButton9.Location = New System.Drawing.Point(10, 346)
        Me.AnalyzeButton9.Name = "AnalyzeButton9"
        Me.AnalyzeButton9.Size = New System.Drawing.Size(130, 32)
        Me.AnalyzeButton9.TabIndex = 8
        Me.AnalyzeButton9.Text = "Print Graph"
        '
        'AnalyzeButton10
        '
        Me.AnalyzeButton10.Location = New System.Drawing.Point(10, 386)
        Me.AnalyzeButton10.Name = "AnalyzeButton10"
        Me.AnalyzeButton10.Size = New System.Drawing.Size(130, 32)
        Me.AnalyzeButton10.TabIndex = 9
        Me.AnalyzeButton10.Text = "Inspect Data"
        '
        'NotesButton
        '
        Me.NotesButton.Location = New System.Drawing.Point(10, 426)
        Me.NotesButton.Name = "NotesButton"
        Me.NotesButton.Size = New System.Drawing.Size(130, 32)
        Me.NotesButton.TabIndex = 10
        Me.NotesButton.Text = "Add Flight Notes"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(10, 476)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(130, 100)
        Me.PictureBox2.TabIndex = 11
        Me.PictureBox2.TabStop = False
        '
        'FlightSimulatorPage
        '
        Me.FlightSimulatorPage.Controls.Add(Me.SimulatorGraphPanel)
        Me.FlightSimulatorPage.Controls.Add(Me.SimulatorToolPanel)
        Me.FlightSimulatorPage.Controls.Add(Me.SimulatorButtonPanel)
        Me.FlightSimulatorPage.Name = "FlightSimulatorPage"
        Me.FlightSimulatorPage.Size = New System.Drawing.Size(1010, 684)
        Me.FlightSimulatorPage.Text = "Flight Simulator"
        '
        'SimulatorGraphPanel
        '
        Me.SimulatorGraphPanel.Controls.Add(Me.ChartControl1)
        Me.SimulatorGraphPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SimulatorGraphPanel.Location = New System.Drawing.Point(0, 0)
        Me.SimulatorGraphPanel.Name = "SimulatorGraphPanel"
        Me.SimulatorGraphPanel.Size = New System.Drawing.Size(610, 684)
        Me.SimulatorGraphPanel.TabIndex = 0
        '
        'ChartControl1
        '
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.Size = New System.Drawing.Size(610, 684)
        Me.ChartControl1.TabIndex = 0
        '
        'SimulatorToolPanel
        '
        Me.SimulatorToolPanel.Controls.Add(Me.SimBuilderPanel)
        Me.SimulatorToolPanel.Controls.Add(Me.SimMonitorPanel)
        Me.SimulatorToolPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.SimulatorToolPanel.Location = New System.Drawing.Point(760, 0)
        Me.SimulatorToolPanel.Name = "SimulatorToolPanel"
        Me.SimulatorToolPanel.Size = New System.Drawing.Size(250, 684)
        Me.SimulatorToolPanel.TabIndex = 1
        '
        'SimBuilderPanel
        '
        Me.SimBuilderPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SimBuilderPanel.Controls.Add(Me.SimToolLabel2)
        Me.SimBuilderPanel.Controls.Add(Me.TrackBarLabel0)
        Me.SimBuilderPanel.Controls.Add(Me.ElevationLabel)
        Me.SimBuilderPanel.Controls.Add(Me.ElevationTrackBar)
        Me.SimBuilderPanel.Controls.Add(Me.TrackBarLabel1)
        Me.SimBuilderPanel.Controls.Add(Me.BurntimeLabel)
        Me.SimBuilderPanel.Controls.Add(Me.BurntimeTrackBar)
        Me.SimBuilderPanel.Controls.Add(Me.TrackBarLabel2)
        Me.SimBuilderPanel.Controls.Add(Me.VelocityLabel)
        Me.SimBuilderPanel.Controls.Add(Me.VelocityTrackBar)
        Me.SimBuilderPanel.Controls.Add(Me.TrackBarLabel3)
        Me.SimBuilderPanel.Controls.Add(Me.DescentLabel)
        Me.SimBuilderPanel.Controls.Add(Me.DescentTrackBar)
        Me.SimBuilderPanel.Controls.Add(Me.ButtonSimPlot)
        Me.SimBuilderPanel.Location = New System.Drawing.Point(5, 5)
        Me.SimBuilderPanel.Name = "SimBuilderPanel"
        Me.SimBuilderPanel.Size = New System.Drawing.Size(240, 352)
        Me.SimBuilderPanel.TabIndex = 0
        '
        'SimToolLabel2
        '
        Me.SimToolLabel2.AutoSize = True
        Me.SimToolLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimToolLabel2.Location = New System.Drawing.Point(4, 4)
        Me.SimToolLabel2.Name = "SimToolLabel2"
        Me.SimToolLabel2.Size = New System.Drawing.Size(170, 16)
        Me.SimToolLabel2.TabIndex = 0
        Me.SimToolLabel2.Text = "Flight Profile Builder"
        '
        'TrackBarLabel0
        '
        Me.TrackBarLabel0.AutoSize = True
        Me.TrackBarLabel0.Location = New System.Drawing.Point(4, 30)
        Me.TrackBarLabel0.Name = "TrackBarLabel0"
        Me.TrackBarLabel0.Size = New System.Drawing.Size(121, 13)
        Me.TrackBarLabel0.TabIndex = 1
        Me.TrackBarLabel0.Text = "Pad Elevation (ft):"
        '
        'ElevationLabel
        '
        Me.ElevationLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ElevationLabel.Location = New System.Drawing.Point(160, 28)
        Me.ElevationLabel.Name = "ElevationLabel"
        Me.ElevationLabel.Size = New System.Drawing.Size(70, 18)
        Me.ElevationLabel.TabIndex = 2
        Me.ElevationLabel.Text = "1000"
        Me.ElevationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ElevationTrackBar
        '
        Me.ElevationTrackBar.Location = New System.Drawing.Point(4, 50)
        Me.ElevationTrackBar.Name = "ElevationTrackBar"
        Me.ElevationTrackBar.Properties.LargeChange = 500
        Me.ElevationTrackBar.Properties.Maximum = 10000
        Me.ElevationTrackBar.Properties.SmallChange = 10
        Me.ElevationTrackBar.Properties.TickFrequency = 1000
        Me.ElevationTrackBar.Size = New System.Drawing.Size(228, 45)
        Me.ElevationTrackBar.TabIndex = 3
        Me.ElevationTrackBar.Value = 1000
        '
        'TrackBarLabel1
        '
        Me.TrackBarLabel1.AutoSize = True
        Me.TrackBarLabel1.Location = New System.Drawing.Point(4, 102)
        Me.TrackBarLabel1.Name = "TrackBarLabel1"
        Me.TrackBarLabel1.Size = New System.Drawing.Size(140, 13)
        Me.TrackBarLabel1.TabIndex = 4
        Me.TrackBarLabel1.Text = "Motor Burn Time (sec):"
        '
        'BurntimeLabel
        '
        Me.BurntimeLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BurntimeLabel.Location = New System.Drawing.Point(160, 100)
        Me.BurntimeLabel.Name = "BurntimeLabel"
        Me.BurntimeLabel.Size = New System.Drawing.Size(70, 18)
        Me.BurntimeLabel.TabIndex = 5
        Me.BurntimeLabel.Text = "2"
        Me.BurntimeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BurntimeTrackBar
        '
        Me.BurntimeTrackBar.Location = New System.Drawing.Point(4, 122)
        Me.BurntimeTrackBar.Name = "BurntimeTrackBar"
        Me.BurntimeTrackBar.Properties.LargeChange = 10
        Me.BurntimeTrackBar.Properties.Maximum = 100
        Me.BurntimeTrackBar.Properties.Minimum = 1
        Me.BurntimeTrackBar.Properties.TickFrequency = 10
        Me.BurntimeTrackBar.Size = New System.Drawing.Size(228, 45)
        Me.BurntimeTrackBar.TabIndex = 6
        Me.BurntimeTrackBar.Value = 20
        '
        'TrackBarLabel2
        '
        Me.TrackBarLabel2.AutoSize = True
        Me.TrackBarLabel2.Location = New System.Drawing.Point(4, 174)
        Me.TrackBarLabel2.Name = "TrackBarLabel2"
        Me.TrackBarLabel2.Size = New System.Drawing.Size(146, 13)
        Me.TrackBarLabel2.TabIndex = 7
        Me.TrackBarLabel2.Text = "Burnout Velocity (fps):"
        '
        'VelocityLabel
        '
        Me.VelocityLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VelocityLabel.Location = New System.Drawing.Point(160, 172)
        Me.VelocityLabel.Name = "VelocityLabel"
        Me.VelocityLabel.Size = New System.Drawing.Size(70, 18)
        Me.VelocityLabel.TabIndex = 8
        Me.VelocityLabel.Text = "500"
        Me.VelocityLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VelocityTrackBar
        '
        Me.VelocityTrackBar.Location = New System.Drawing.Point(4, 194)
        Me.VelocityTrackBar.Name = "VelocityTrackBar"
        Me.VelocityTrackBar.Properties.LargeChange = 100
        Me.VelocityTrackBar.Properties.Maximum = 1500
        Me.VelocityTrackBar.Properties.Minimum = 50
        Me.VelocityTrackBar.Properties.SmallChange = 10
        Me.VelocityTrackBar.Properties.TickFrequency = 100
        Me.VelocityTrackBar.Size = New System.Drawing.Size(228, 45)
        Me.VelocityTrackBar.TabIndex = 9
        Me.VelocityTrackBar.Value = 500
        '
        'TrackBarLabel3
        '
        Me.TrackBarLabel3.AutoSize = True
        Me.TrackBarLabel3.Location = New System.Drawing.Point(4, 246)
        Me.TrackBarLabel3.Name = "TrackBarLabel3"
        Me.TrackBarLabel3.Size = New System.Drawing.Size(121, 13)
        Me.TrackBarLabel3.TabIndex = 10
        Me.TrackBarLabel3.Text = "Descent Rate (fps):"
        '
        'DescentLabel
        '
        Me.DescentLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DescentLabel.Location = New System.Drawing.Point(160, 244)
        Me.DescentLabel.Name = "DescentLabel"
        Me.DescentLabel.Size = New System.Drawing.Size(70, 18)
        Me.DescentLabel.TabIndex = 11
        Me.DescentLabel.Text = "20"
        Me.DescentLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DescentTrackBar
        '
        Me.DescentTrackBar.Location = New System.Drawing.Point(4, 266)
        Me.DescentTrackBar.Name = "DescentTrackBar"
        Me.DescentTrackBar.Properties.LargeChange = 10
        Me.DescentTrackBar.Properties.Maximum = 100
        Me.DescentTrackBar.Properties.Minimum = 5
        Me.DescentTrackBar.Properties.TickFrequency = 10
        Me.DescentTrackBar.Size = New System.Drawing.Size(228, 45)
        Me.DescentTrackBar.TabIndex = 12
        Me.DescentTrackBar.Value = 20
        '
        'ButtonSimPlot
        '
        Me.ButtonSimPlot.Location = New System.Drawing.Point(4, 320)
        Me.ButtonSimPlot.Name = "ButtonSimPlot"
        Me.ButtonSimPlot.Size = New System.Drawing.Size(228, 30)
        Me.ButtonSimPlot.TabIndex = 13
        Me.ButtonSimPlot.Text = "Plot Simulation"
        '
        'SimMonitorPanel
        '
        Me.SimMonitorPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SimMonitorPanel.Controls.Add(Me.SimToolLabel1)
        Me.SimMonitorPanel.Controls.Add(Me.GaugeLabel1)
        Me.SimMonitorPanel.Controls.Add(Me.GaugeControl1)
        Me.SimMonitorPanel.Controls.Add(Me.GaugeLabel2)
        Me.SimMonitorPanel.Controls.Add(Me.GaugeControl2)
        Me.SimMonitorPanel.Controls.Add(Me.GaugeLabel3)
        Me.SimMonitorPanel.Controls.Add(Me.GaugeControl3)
        Me.SimMonitorPanel.Location = New System.Drawing.Point(5, 362)
        Me.SimMonitorPanel.Name = "SimMonitorPanel"
        Me.SimMonitorPanel.Size = New System.Drawing.Size(240, 262)
        Me.SimMonitorPanel.TabIndex = 1
        '
        'SimToolLabel1
        '
        Me.SimToolLabel1.AutoSize = True
        Me.SimToolLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimToolLabel1.Location = New System.Drawing.Point(4, 4)
        Me.SimToolLabel1.Name = "SimToolLabel1"
        Me.SimToolLabel1.Size = New System.Drawing.Size(120, 16)
        Me.SimToolLabel1.TabIndex = 0
        Me.SimToolLabel1.Text = "Flight Monitor"
        '
        'GaugeLabel1
        '
        Me.GaugeLabel1.AutoSize = True
        Me.GaugeLabel1.Location = New System.Drawing.Point(4, 26)
        Me.GaugeLabel1.Name = "GaugeLabel1"
        Me.GaugeLabel1.Size = New System.Drawing.Size(109, 13)
        Me.GaugeLabel1.TabIndex = 1
        Me.GaugeLabel1.Text = "Flight Time (sec)"
        '
        'GaugeControl1
        '
        Me.GaugeControl1.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.DigitalGauge1})
        Me.GaugeControl1.Location = New System.Drawing.Point(4, 42)
        Me.GaugeControl1.Name = "GaugeControl1"
        Me.GaugeControl1.Size = New System.Drawing.Size(228, 58)
        Me.GaugeControl1.TabIndex = 2
        '
        'DigitalGauge1
        '
        Me.DigitalGauge1.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent1})
        Me.DigitalGauge1.Bounds = New System.Drawing.Rectangle(2, 2, 224, 54)
        Me.DigitalGauge1.DigitCount = 7
        Me.DigitalGauge1.Name = "DigitalGauge1"
        Me.DigitalGauge1.Text = "0.00"
        '
        'DigitalBackgroundLayerComponent1
        '
        Me.DigitalBackgroundLayerComponent1.Name = "DigitalBackgroundLayerComponent1"
        '
        'GaugeLabel2
        '
        Me.GaugeLabel2.AutoSize = True
        Me.GaugeLabel2.Location = New System.Drawing.Point(4, 104)
        Me.GaugeLabel2.Name = "GaugeLabel2"
        Me.GaugeLabel2.Size = New System.Drawing.Size(84, 13)
        Me.GaugeLabel2.TabIndex = 3
        Me.GaugeLabel2.Text = "Altitude (ft)"
        '
        'GaugeControl2
        '
        Me.GaugeControl2.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.DigitalGauge2})
        Me.GaugeControl2.Location = New System.Drawing.Point(4, 120)
        Me.GaugeControl2.Name = "GaugeControl2"
        Me.GaugeControl2.Size = New System.Drawing.Size(228, 58)
        Me.GaugeControl2.TabIndex = 4
        '
        'DigitalGauge2
        '
        Me.DigitalGauge2.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent2})
        Me.DigitalGauge2.Bounds = New System.Drawing.Rectangle(2, 2, 224, 54)
        Me.DigitalGauge2.DigitCount = 6
        Me.DigitalGauge2.Name = "DigitalGauge2"
        Me.DigitalGauge2.Text = "1000"
        '
        'DigitalBackgroundLayerComponent2
        '
        Me.DigitalBackgroundLayerComponent2.Name = "DigitalBackgroundLayerComponent2"
        '
        'GaugeLabel3
        '
        Me.GaugeLabel3.AutoSize = True
        Me.GaugeLabel3.Location = New System.Drawing.Point(4, 182)
        Me.GaugeLabel3.Name = "GaugeLabel3"
        Me.GaugeLabel3.Size = New System.Drawing.Size(90, 13)
        Me.GaugeLabel3.TabIndex = 5
        Me.GaugeLabel3.Text = "Velocity (fps)"
        '
        'GaugeControl3
        '
        Me.GaugeControl3.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.DigitalGauge3})
        Me.GaugeControl3.Location = New System.Drawing.Point(4, 198)
        Me.GaugeControl3.Name = "GaugeControl3"
        Me.GaugeControl3.Size = New System.Drawing.Size(228, 58)
        Me.GaugeControl3.TabIndex = 6
        '
        'DigitalGauge3
        '
        Me.DigitalGauge3.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent3})
        Me.DigitalGauge3.Bounds = New System.Drawing.Rectangle(2, 2, 224, 54)
        Me.DigitalGauge3.DigitCount = 6
        Me.DigitalGauge3.Name = "DigitalGauge3"
        Me.DigitalGauge3.Text = "0"
        '
        'DigitalBackgroundLayerComponent3
        '
        Me.DigitalBackgroundLayerComponent3.Name = "DigitalBackgroundLayerComponent3"
        '
        'SimulatorButtonPanel
        '
        Me.SimulatorButtonPanel.Controls.Add(Me.SimButton1)
        Me.SimulatorButtonPanel.Controls.Add(Me.SimButton2)
        Me.SimulatorButtonPanel.Controls.Add(Me.SimButton3)
        Me.SimulatorButtonPanel.Controls.Add(Me.POSTCheckBox)
        Me.SimulatorButtonPanel.Controls.Add(Me.PictureBox1)
        Me.SimulatorButtonPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.SimulatorButtonPanel.Location = New System.Drawing.Point(0, 0)
        Me.SimulatorButtonPanel.Name = "SimulatorButtonPanel"
        Me.SimulatorButtonPanel.Size = New System.Drawing.Size(150, 684)
        Me.SimulatorButtonPanel.TabIndex = 2
        '
        'SimButton1
        '
        Me.SimButton1.Location = New System.Drawing.Point(10, 10)
        Me.SimButton1.Name = "SimButton1"
        Me.SimButton1.Size = New System.Drawing.Size(130, 32)
        Me.SimButton1.TabIndex = 0
        Me.SimButton1.Text = "Start Simulator"
        '
        'SimButton2
        '
        Me.SimButton2.Location = New System.Drawing.Point(10, 50)
        Me.SimButton2.Name = "SimButton2"
        Me.SimButton2.Size = New System.Drawing.Size(130, 32)
        Me.SimButton2.TabIndex = 1
        Me.SimButton2.Text = "Launch Flight"
        '
        'SimButton3
        '
        Me.SimButton3.Location = New System.Drawing.Point(10, 90)
        Me.SimButton3.Name = "SimButton3"
        Me.SimButton3.Size = New System.Drawing.Size(130, 32)
        Me.SimButton3.TabIndex = 2
        Me.SimButton3.Text = "Stop Simulator"
        '
        'POSTCheckBox
        '
        Me.POSTCheckBox.AutoSize = True
        Me.POSTCheckBox.Location = New System.Drawing.Point(12, 134)
        Me.POSTCheckBox.Name = "POSTCheckBox"
        Me.POSTCheckBox.Size = New System.Drawing.Size(135, 17)
        Me.POSTCheckBox.TabIndex = 3
        Me.POSTCheckBox.Text = "Power On Self Test"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(10, 170)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(130, 100)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'DiagnosticToolsPage
        '
        Me.DiagnosticToolsPage.Controls.Add(Me.DiagnosticButtonPanel)
        Me.DiagnosticToolsPage.Controls.Add(Me.ContinuityGroup)
        Me.DiagnosticToolsPage.Controls.Add(Me.VoltageGroup)
        Me.DiagnosticToolsPage.Controls.Add(Me.BaroGroup)
        Me.DiagnosticToolsPage.Controls.Add(Me.TempGroup)
        Me.DiagnosticToolsPage.Controls.Add(Me.UserGroup)
        Me.DiagnosticToolsPage.Controls.Add(Me.OutputGroup)
        Me.DiagnosticToolsPage.Name = "DiagnosticToolsPage"
        Me.DiagnosticToolsPage.Size = New System.Drawing.Size(1010, 684)
        Me.DiagnosticToolsPage.Text = "Diagnostics"
        '
        'DiagnosticButtonPanel
        '
        Me.DiagnosticButtonPanel.Controls.Add(Me.DiagButton1)
        Me.DiagnosticButtonPanel.Controls.Add(Me.DiagButton2)
        Me.DiagnosticButtonPanel.Controls.Add(Me.DiagButton3)
        Me.DiagnosticButtonPanel.Controls.Add(Me.DiagButton5)
        Me.DiagnosticButtonPanel.Controls.Add(Me.DiagButton4)
        Me.DiagnosticButtonPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.DiagnosticButtonPanel.Location = New System.Drawing.Point(0, 0)
        Me.DiagnosticButtonPanel.Name = "DiagnosticButtonPanel"
        Me.DiagnosticButtonPanel.Size = New System.Drawing.Size(150, 684)
        Me.DiagnosticButtonPanel.TabIndex = 0
        '
        'DiagButton1
        '
        Me.DiagButton1.Location = New System.Drawing.Point(10, 10)
        Me.DiagButton1.Name = "DiagButton1"
        Me.DiagButton1.Size = New System.Drawing.Size(130, 32)
        Me.DiagButton1.TabIndex = 0
        Me.DiagButton1.Text = "Connect"
        '
        'DiagButton2
        '
        Me.DiagButton2.Location = New System.Drawing.Point(10, 50)
        Me.DiagButton2.Name = "DiagButton2"
        Me.DiagButton2.Size = New System.Drawing.Size(130, 32)
        Me.DiagButton2.TabIndex = 1
        Me.DiagButton2.Text = "Continuous Scan"
        '
        'DiagButton3
        '
        Me.DiagButton3.Location = New System.Drawing.Point(10, 90)
        Me.DiagButton3.Name = "DiagButton3"
        Me.DiagButton3.Size = New System.Drawing.Size(130, 32)
        Me.DiagButton3.TabIndex = 2
        Me.DiagButton3.Text = "Single Scan"
        '
        'DiagButton5
        '
        Me.DiagButton5.Location = New System.Drawing.Point(10, 130)
        Me.DiagButton5.Name = "DiagButton5"
        Me.DiagButton5.Size = New System.Drawing.Size(130, 32)
        Me.DiagButton5.TabIndex = 3
        Me.DiagButton5.Text = "Read Batch Date"
        '
        'DiagButton4
        '
        Me.DiagButton4.Location = New System.Drawing.Point(10, 170)
        Me.DiagButton4.Name = "DiagButton4"
        Me.DiagButton4.Size = New System.Drawing.Size(130, 32)
        Me.DiagButton4.TabIndex = 4
        Me.DiagButton4.Text = "Disconnect"
        '
        'ContinuityGroup
        '
        Me.ContinuityGroup.Controls.Add(Me.ContLabel)
        Me.ContinuityGroup.Controls.Add(Me.DrogueLabel)
        Me.ContinuityGroup.Controls.Add(Me.Gauge1)
        Me.ContinuityGroup.Controls.Add(Me.MainLabel)
        Me.ContinuityGroup.Controls.Add(Me.Gauge2)
        Me.ContinuityGroup.Controls.Add(Me.AuxLabel)
        Me.ContinuityGroup.Controls.Add(Me.GaugeControl5)
        Me.ContinuityGroup.Location = New System.Drawing.Point(160, 8)
        Me.ContinuityGroup.Name = "ContinuityGroup"
        Me.ContinuityGroup.Size = New System.Drawing.Size(190, 262)
        Me.ContinuityGroup.TabIndex = 1
        Me.ContinuityGroup.Text = "Continuity"
        '
        'ContLabel
        '
        Me.ContLabel.AutoSize = True
        Me.ContLabel.Location = New System.Drawing.Point(10, 22)
        Me.ContLabel.Name = "ContLabel"
        Me.ContLabel.Size = New System.Drawing.Size(171, 13)
        Me.ContLabel.TabIndex = 0
        Me.ContLabel.Text = "Output continuity detected:"
        '
        'DrogueLabel
        '
        Me.DrogueLabel.AutoSize = True
        Me.DrogueLabel.Location = New System.Drawing.Point(14, 64)
        Me.DrogueLabel.Name = "DrogueLabel"
        Me.DrogueLabel.Size = New System.Drawing.Size(47, 13)
        Me.DrogueLabel.TabIndex = 1
        Me.DrogueLabel.Text = "Drogue:"
        '
        'Gauge1
        '
        Me.Gauge1.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.DrogueGauge})
        Me.Gauge1.Location = New System.Drawing.Point(80, 50)
        Me.Gauge1.Name = "Gauge1"
        Me.Gauge1.Size = New System.Drawing.Size(96, 42)
        Me.Gauge1.TabIndex = 2
        '
        'DrogueGauge
        '
        Me.DrogueGauge.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent4})
        Me.DrogueGauge.Bounds = New System.Drawing.Rectangle(2, 2, 92, 38)
        Me.DrogueGauge.DigitCount = 3
        Me.DrogueGauge.Name = "DrogueGauge"
        Me.DrogueGauge.Text = "NO"
        '
        'DigitalBackgroundLayerComponent4
        '
        Me.DigitalBackgroundLayerComponent4.Name = "DigitalBackgroundLayerComponent4"
        '
        'MainLabel
        '
        Me.MainLabel.AutoSize = True
        Me.MainLabel.Location = New System.Drawing.Point(14, 126)
        Me.MainLabel.Name = "MainLabel"
        Me.MainLabel.Size = New System.Drawing.Size(35, 13)
        Me.MainLabel.TabIndex = 3
        Me.MainLabel.Text = "Main:"
        '
        'Gauge2
        '
        Me.Gauge2.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.MainGauge})
        Me.Gauge2.Location = New System.Drawing.Point(80, 112)
        Me.Gauge2.Name = "Gauge2"
        Me.Gauge2.Size = New System.Drawing.Size(96, 42)
        Me.Gauge2.TabIndex = 4
        '
        'MainGauge
        '
        Me.MainGauge.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent5})
        Me.MainGauge.Bounds = New System.Drawing.Rectangle(2, 2, 92, 38)
        Me.MainGauge.DigitCount = 3
        Me.MainGauge.Name = "MainGauge"
        Me.MainGauge.Text = "NO"
        '
        'DigitalBackgroundLayerComponent5
        '
        Me.DigitalBackgroundLayerComponent5.Name = "DigitalBackgroundLayerComponent5"
        '
        'AuxLabel
        '
        Me.AuxLabel.AutoSize = True
        Me.AuxLabel.Location = New System.Drawing.Point(14, 188)
        Me.AuxLabel.Name = "AuxLabel"
        Me.AuxLabel.Size = New System.Drawing.Size(28, 13)
        Me.AuxLabel.TabIndex = 5
        Me.AuxLabel.Text = "Aux:"
        '
        'GaugeControl5
        '
        Me.GaugeControl5.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.AuxGauge})
        Me.GaugeControl5.Location = New System.Drawing.Point(80, 174)
        Me.GaugeControl5.Name = "GaugeControl5"
        Me.GaugeControl5.Size = New System.Drawing.Size(96, 42)
        Me.GaugeControl5.TabIndex = 6
        '
        'AuxGauge
        '
        Me.AuxGauge.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent7})
        Me.AuxGauge.Bounds = New System.Drawing.Rectangle(2, 2, 92, 38)
        Me.AuxGauge.DigitCount = 3
        Me.AuxGauge.Name = "AuxGauge"
        Me.AuxGauge.Text = "NO"
        '
        'DigitalBackgroundLayerComponent7
        '
        Me.DigitalBackgroundLayerComponent7.Name = "DigitalBackgroundLayerComponent7"
        '
        'VoltageGroup
        '
        Me.VoltageGroup.Controls.Add(Me.PowerLabel)
        Me.VoltageGroup.Controls.Add(Me.Gauge4)
        Me.VoltageGroup.Controls.Add(Me.BatteryLabel)
        Me.VoltageGroup.Controls.Add(Me.BattLabel)
        Me.VoltageGroup.Location = New System.Drawing.Point(358, 8)
        Me.VoltageGroup.Name = "VoltageGroup"
        Me.VoltageGroup.Size = New System.Drawing.Size(200, 262)
        Me.VoltageGroup.TabIndex = 2
        Me.VoltageGroup.Text = "Battery"
        '
        'PowerLabel
        '
        Me.PowerLabel.AutoSize = True
        Me.PowerLabel.Location = New System.Drawing.Point(10, 22)
        Me.PowerLabel.Name = "PowerLabel"
        Me.PowerLabel.Size = New System.Drawing.Size(121, 13)
        Me.PowerLabel.TabIndex = 0
        Me.PowerLabel.Text = "Dial: battery volts"
        '
        'Gauge4
        '
        Me.Gauge4.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.VoltGauge})
        Me.Gauge4.Location = New System.Drawing.Point(10, 40)
        Me.Gauge4.Name = "Gauge4"
        Me.Gauge4.Size = New System.Drawing.Size(180, 180)
        Me.Gauge4.TabIndex = 1
        '
        'VoltGauge
        '
        Me.VoltGauge.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent() {Me.ArcScaleBackgroundLayerComponent1})
        Me.VoltGauge.Bounds = New System.Drawing.Rectangle(0, 0, 180, 180)
        Me.VoltGauge.Name = "VoltGauge"
        Me.VoltGauge.Needles.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent() {Me.ArcScaleNeedleComponent1})
        Me.VoltGauge.Scales.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent() {Me.ArcScaleComponent1})
        Me.VoltGauge.SpindleCaps.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleSpindleCapComponent() {Me.ArcScaleSpindleCapComponent1})
        '
        'ArcScaleBackgroundLayerComponent1
        '
        Me.ArcScaleBackgroundLayerComponent1.ArcScale = Me.ArcScaleComponent1
        Me.ArcScaleBackgroundLayerComponent1.Name = "ArcScaleBackgroundLayerComponent1"
        '
        'ArcScaleComponent1
        '
        Me.ArcScaleComponent1.MajorTickCount = 7
        Me.ArcScaleComponent1.MaxValue = 12!
        Me.ArcScaleComponent1.Name = "ArcScaleComponent1"
        '
        'ArcScaleNeedleComponent1
        '
        Me.ArcScaleNeedleComponent1.ArcScale = Me.ArcScaleComponent1
        Me.ArcScaleNeedleComponent1.Name = "ArcScaleNeedleComponent1"
        '
        'ArcScaleSpindleCapComponent1
        '
        Me.ArcScaleSpindleCapComponent1.ArcScale = Me.ArcScaleComponent1
        Me.ArcScaleSpindleCapComponent1.Name = "ArcScaleSpindleCapComponent1"
        '
        'BatteryLabel
        '
        Me.BatteryLabel.AutoSize = True
        Me.BatteryLabel.Location = New System.Drawing.Point(10, 233)
        Me.BatteryLabel.Name = "BatteryLabel"
        Me.BatteryLabel.Size = New System.Drawing.Size(78, 13)
        Me.BatteryLabel.TabIndex = 2
        Me.BatteryLabel.Text = "Battery (V):"
        '
        'BattLabel
        '
        Me.BattLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BattLabel.Location = New System.Drawing.Point(110, 230)
        Me.BattLabel.Name = "BattLabel"
        Me.BattLabel.Size = New System.Drawing.Size(80, 18)
        Me.BattLabel.TabIndex = 3
        Me.BattLabel.Text = "0.00"
        Me.BattLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BaroGroup
        '
        Me.BaroGroup.Controls.Add(Me.Gauge5)
        Me.BaroGroup.Controls.Add(Me.MbarLabel)
        Me.BaroGroup.Controls.Add(Me.MillLabel)
        Me.BaroGroup.Controls.Add(Me.PSILabel)
        Me.BaroGroup.Controls.Add(Me.Gauge6)
        Me.BaroGroup.Location = New System.Drawing.Point(566, 8)
        Me.BaroGroup.Name = "BaroGroup"
        Me.BaroGroup.Size = New System.Drawing.Size(220, 262)
        Me.BaroGroup.TabIndex = 3
        Me.BaroGroup.Text = "Barometer"
        '
        'Gauge5
        '
        Me.Gauge5.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.BaroGauge})
        Me.Gauge5.Location = New System.Drawing.Point(20, 18)
        Me.Gauge5.Name = "Gauge5"
        Me.Gauge5.Size = New System.Drawing.Size(180, 170)
        Me.Gauge5.TabIndex = 0
        '
        'BaroGauge
        '
        Me.BaroGauge.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent() {Me.ArcScaleBackgroundLayerComponent2})
        Me.BaroGauge.Bounds = New System.Drawing.Rectangle(0, 0, 180, 170)
        Me.BaroGauge.Name = "BaroGauge"
        Me.BaroGauge.Needles.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent() {Me.ArcScaleNeedleComponent2})
        Me.BaroGauge.Scales.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent() {Me.ArcScaleComponent2})
        Me.BaroGauge.SpindleCaps.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleSpindleCapComponent() {Me.ArcScaleSpindleCapComponent2})
        '
        'ArcScaleBackgroundLayerComponent2
        '
        Me.ArcScaleBackgroundLayerComponent2.ArcScale = Me.ArcScaleComponent2
        Me.ArcScaleBackgroundLayerComponent2.Name = "ArcScaleBackgroundLayerComponent2"
        '
        'ArcScaleComponent2
        '
        Me.ArcScaleComponent2.MajorTickCount = 6
        Me.ArcScaleComponent2.MaxValue = 1100!
        Me.ArcScaleComponent2.MinValue = 600!
        Me.ArcScaleComponent2.Name = "ArcScaleComponent2"
        Me.ArcScaleComponent2.Value = 600!
        '
        'ArcScaleNeedleComponent2
        '
        Me.ArcScaleNeedleComponent2.ArcScale = Me.ArcScaleComponent2
        Me.ArcScaleNeedleComponent2.Name = "ArcScaleNeedleComponent2"
        '
        'ArcScaleSpindleCapComponent2
        '
        Me.ArcScaleSpindleCapComponent2.ArcScale = Me.ArcScaleComponent2
        Me.ArcScaleSpindleCapComponent2.Name = "ArcScaleSpindleCapComponent2"
        '
        'MbarLabel
        '
        Me.MbarLabel.AutoSize = True
        Me.MbarLabel.Location = New System.Drawing.Point(10, 199)
        Me.MbarLabel.Name = "MbarLabel"
        Me.MbarLabel.Size = New System.Drawing.Size(103, 13)
        Me.MbarLabel.TabIndex = 1
        Me.MbarLabel.Text = "Pressure (mbar):"
        '
        'MillLabel
        '
        Me.MillLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MillLabel.Location = New System.Drawing.Point(120, 196)
        Me.MillLabel.Name = "MillLabel"
        Me.MillLabel.Size = New System.Drawing.Size(90, 18)
        Me.MillLabel.TabIndex = 2
        Me.MillLabel.Text = "0"
        Me.MillLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PSILabel
        '
        Me.PSILabel.AutoSize = True
        Me.PSILabel.Location = New System.Drawing.Point(10, 233)
        Me.PSILabel.Name = "PSILabel"
        Me.PSILabel.Size = New System.Drawing.Size(97, 13)
        Me.PSILabel.TabIndex = 3
        Me.PSILabel.Text = "Pressure (psi):"
        '
        'Gauge6
        '
        Me.Gauge6.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.PSIGauge})
        Me.Gauge6.Location = New System.Drawing.Point(120, 222)
        Me.Gauge6.Name = "Gauge6"
        Me.Gauge6.Size = New System.Drawing.Size(90, 34)
        Me.Gauge6.TabIndex = 4
        '
        'PSIGauge
        '
        Me.PSIGauge.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent6})
        Me.PSIGauge.Bounds = New System.Drawing.Rectangle(2, 2, 86, 30)
        Me.PSIGauge.DigitCount = 6
        Me.PSIGauge.Name = "PSIGauge"
        Me.PSIGauge.Text = "0.000"
        '
        'DigitalBackgroundLayerComponent6
        '
        Me.DigitalBackgroundLayerComponent6.Name = "DigitalBackgroundLayerComponent6"
        '
        'TempGroup
        '
        Me.TempGroup.Controls.Add(Me.GaugeControl4)
        Me.TempGroup.Controls.Add(Me.DegLabel)
        Me.TempGroup.Controls.Add(Me.CurrTempLabel)
        Me.TempGroup.Location = New System.Drawing.Point(794, 8)
        Me.TempGroup.Name = "TempGroup"
        Me.TempGroup.Size = New System.Drawing.Size(200, 262)
        Me.TempGroup.TabIndex = 4
        Me.TempGroup.Text = "Temperature"
        '
        'GaugeControl4
        '
        Me.GaugeControl4.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.TempGauge})
        Me.GaugeControl4.Location = New System.Drawing.Point(10, 20)
        Me.GaugeControl4.Name = "GaugeControl4"
        Me.GaugeControl4.Size = New System.Drawing.Size(180, 200)
        Me.GaugeControl4.TabIndex = 0
        '
        'TempGauge
        '
        Me.TempGauge.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleBackgroundLayerComponent() {Me.LinearScaleBackgroundLayerComponent1})
        Me.TempGauge.Bounds = New System.Drawing.Rectangle(0, 0, 180, 200)
        Me.TempGauge.Levels.AddRange(New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleLevelComponent() {Me.LinearScaleLevelComponent1})
        Me.TempGauge.Name = "TempGauge"
        Me.TempGauge.Scales.AddRange(New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleComponent() {Me.LinearScaleComponent1, Me.LinearScaleComponent2})
        '
        'LinearScaleBackgroundLayerComponent1
        '
        Me.LinearScaleBackgroundLayerComponent1.LinearScale = Me.LinearScaleComponent1
        Me.LinearScaleBackgroundLayerComponent1.Name = "LinearScaleBackgroundLayerComponent1"
        '
        'LinearScaleComponent1
        '
        Me.LinearScaleComponent1.MaxValue = 60!
        Me.LinearScaleComponent1.MinValue = -20!
        Me.LinearScaleComponent1.Name = "LinearScaleComponent1"
        Me.LinearScaleComponent1.Value = -20!
        '
        'LinearScaleComponent2
        '
        Me.LinearScaleComponent2.MaxValue = 140!
        Me.LinearScaleComponent2.MinValue = -4!
        Me.LinearScaleComponent2.Name = "LinearScaleComponent2"
        Me.LinearScaleComponent2.Value = -4!
        '
        'LinearScaleLevelComponent1
        '
        Me.LinearScaleLevelComponent1.LinearScale = Me.LinearScaleComponent1
        Me.LinearScaleLevelComponent1.Name = "LinearScaleLevelComponent1"
        '
        'DegLabel
        '
        Me.DegLabel.AutoSize = True
        Me.DegLabel.Location = New System.Drawing.Point(10, 233)
        Me.DegLabel.Name = "DegLabel"
        Me.DegLabel.Size = New System.Drawing.Size(78, 13)
        Me.DegLabel.TabIndex = 1
        Me.DegLabel.Text = "Temperature:"
        '
        'CurrTempLabel
        '
        Me.CurrTempLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CurrTempLabel.Location = New System.Drawing.Point(92, 230)
        Me.CurrTempLabel.Name = "CurrTempLabel"
        Me.CurrTempLabel.Size = New System.Drawing.Size(100, 18)
        Me.CurrTempLabel.TabIndex = 2
        Me.CurrTempLabel.Text = "0.00 F"
        Me.CurrTempLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UserGroup
        '
        Me.UserGroup.Controls.Add(Me.Label1)
        Me.UserGroup.Controls.Add(Me.Gauge11)
        Me.UserGroup.Controls.Add(Me.Label2)
        Me.UserGroup.Controls.Add(Me.Gauge10)
        Me.UserGroup.Controls.Add(Me.Label3)
        Me.UserGroup.Controls.Add(Me.Gauge9)
        Me.UserGroup.Controls.Add(Me.Label4)
        Me.UserGroup.Controls.Add(Me.Gauge8)
        Me.UserGroup.Controls.Add(Me.ButtonLabel)
        Me.UserGroup.Controls.Add(Me.Gauge12)
        Me.UserGroup.Location = New System.Drawing.Point(160, 280)
        Me.UserGroup.Name = "UserGroup"
        Me.UserGroup.Size = New System.Drawing.Size(396, 190)
        Me.UserGroup.TabIndex = 5
        Me.UserGroup.Text = "User Inputs"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "DIP Switch 1:"
        '
        'Gauge11
        '
        Me.Gauge11.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.DIP1Gauge})
        Me.Gauge11.Location = New System.Drawing.Point(100, 26)
        Me.Gauge11.Name = "Gauge11"
        Me.Gauge11.Size = New System.Drawing.Size(90, 40)
        Me.Gauge11.TabIndex = 1
        '
        'DIP1Gauge
        '
        Me.DIP1Gauge.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent11})
        Me.DIP1Gauge.Bounds = New System.Drawing.Rectangle(2, 2, 86, 36)
        Me.DIP1Gauge.DigitCount = 3
        Me.DIP1Gauge.Name = "DIP1Gauge"
        Me.DIP1Gauge.Text = "OFF"
        '
        'DigitalBackgroundLayerComponent11
        '
        Me.DigitalBackgroundLayerComponent11.Name = "DigitalBackgroundLayerComponent11"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "DIP Switch 2:"
        '
        'Gauge10
        '
        Me.Gauge10.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.DIP2Gauge})
        Me.Gauge10.Location = New System.Drawing.Point(100, 78)
        Me.Gauge10.Name = "Gauge10"
        Me.Gauge10.Size = New System.Drawing.Size(90, 40)
        Me.Gauge10.TabIndex = 3
        '
        'DIP2Gauge
        '
        Me.DIP2Gauge.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent10})
        Me.DIP2Gauge.Bounds = New System.Drawing.Rectangle(2, 2, 86, 36)
        Me.DIP2Gauge.DigitCount = 3
        Me.DIP2Gauge.Name = "DIP2Gauge"
        Me.DIP2Gauge.Text = "OFF"
        '
        'DigitalBackgroundLayerComponent10
        '
        Me.DigitalBackgroundLayerComponent10.Name = "DigitalBackgroundLayerComponent10"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(206, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "DIP Switch 3:"
        '
        'Gauge9
        '
        Me.Gauge9.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.DIP3Gauge})
        Me.Gauge9.Location = New System.Drawing.Point(296, 26)
        Me.Gauge9.Name = "Gauge9"
        Me.Gauge9.Size = New System.Drawing.Size(90, 40)
        Me.Gauge9.TabIndex = 5
        '
        'DIP3Gauge
        '
        Me.DIP3Gauge.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent9})
        Me.DIP3Gauge.Bounds = New System.Drawing.Rectangle(2, 2, 86, 36)
        Me.DIP3Gauge.DigitCount = 3
        Me.DIP3Gauge.Name = "DIP3Gauge"
        Me.DIP3Gauge.Text = "OFF"
        '
        'DigitalBackgroundLayerComponent9
        '
        Me.DigitalBackgroundLayerComponent9.Name = "DigitalBackgroundLayerComponent9"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(206, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "DIP Switch 4:"
        '
        'Gauge8
        '
        Me.Gauge8.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.DIP4Gauge})
        Me.Gauge8.Location = New System.Drawing.Point(296, 78)
        Me.Gauge8.Name = "Gauge8"
        Me.Gauge8.Size = New System.Drawing.Size(90, 40)
        Me.Gauge8.TabIndex = 7
        '
        'DIP4Gauge
        '
        Me.DIP4Gauge.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent8})
        Me.DIP4Gauge.Bounds = New System.Drawing.Rectangle(2, 2, 86, 36)
        Me.DIP4Gauge.DigitCount = 3
        Me.DIP4Gauge.Name = "DIP4Gauge"
        Me.DIP4Gauge.Text = "OFF"
        '
        'DigitalBackgroundLayerComponent8
        '
        Me.DigitalBackgroundLayerComponent8.Name = "DigitalBackgroundLayerComponent8"
        '
        'ButtonLabel
        '
        Me.ButtonLabel.AutoSize = True
        Me.ButtonLabel.Location = New System.Drawing.Point(10, 144)
        Me.ButtonLabel.Name = "ButtonLabel"
        Me.ButtonLabel.Size = New System.Drawing.Size(97, 13)
        Me.ButtonLabel.TabIndex = 8
        Me.ButtonLabel.Text = "Program Button:"
        '
        'Gauge12
        '
        Me.Gauge12.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.ProgGauge})
        Me.Gauge12.Location = New System.Drawing.Point(100, 130)
        Me.Gauge12.Name = "Gauge12"
        Me.Gauge12.Size = New System.Drawing.Size(90, 40)
        Me.Gauge12.TabIndex = 9
        '
        'ProgGauge
        '
        Me.ProgGauge.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent12})
        Me.ProgGauge.Bounds = New System.Drawing.Rectangle(2, 2, 86, 36)
        Me.ProgGauge.DigitCount = 3
        Me.ProgGauge.Name = "ProgGauge"
        Me.ProgGauge.Text = "OFF"
        '
        'DigitalBackgroundLayerComponent12
        '
        Me.DigitalBackgroundLayerComponent12.Name = "DigitalBackgroundLayerComponent12"
        '
        'OutputGroup
        '
        Me.OutputGroup.Controls.Add(Me.OutputPanel)
        Me.OutputGroup.Location = New System.Drawing.Point(566, 280)
        Me.OutputGroup.Name = "OutputGroup"
        Me.OutputGroup.Size = New System.Drawing.Size(428, 190)
        Me.OutputGroup.TabIndex = 6
        Me.OutputGroup.Text = "Output Tests"
        '
        'OutputPanel
        '
        Me.OutputPanel.Controls.Add(Me.CautionLabel)
        Me.OutputPanel.Controls.Add(Me.DrogueButton)
        Me.OutputPanel.Controls.Add(Me.MainButton)
        Me.OutputPanel.Controls.Add(Me.AuxButton)
        Me.OutputPanel.Location = New System.Drawing.Point(10, 20)
        Me.OutputPanel.Name = "OutputPanel"
        Me.OutputPanel.Size = New System.Drawing.Size(408, 160)
        Me.OutputPanel.TabIndex = 0
        '
        'CautionLabel
        '
        Me.CautionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CautionLabel.ForeColor = System.Drawing.Color.Firebrick
        Me.CautionLabel.Location = New System.Drawing.Point(4, 4)
        Me.CautionLabel.Name = "CautionLabel"
        Me.CautionLabel.Size = New System.Drawing.Size(400, 52)
        Me.CautionLabel.TabIndex = 0
        Me.CautionLabel.Text = "CAUTION: each button fires its output on the altimeter. Make sure no charges or igniters are connected before testing."
        '
        'DrogueButton
        '
        Me.DrogueButton.Location = New System.Drawing.Point(4, 70)
        Me.DrogueButton.Name = "DrogueButton"
        Me.DrogueButton.Size = New System.Drawing.Size(128, 36)
        Me.DrogueButton.TabIndex = 1
        Me.DrogueButton.Text = "Fire Drogue"
        '
        'MainButton
        '
        Me.MainButton.Location = New System.Drawing.Point(140, 70)
        Me.MainButton.Name = "MainButton"
        Me.MainButton.Size = New System.Drawing.Size(128, 36)
        Me.MainButton.TabIndex = 2
        Me.MainButton.Text = "Fire Main"
        '
        'AuxButton
        '
        Me.AuxButton.Location = New System.Drawing.Point(276, 70)
        Me.AuxButton.Name = "AuxButton"
        Me.AuxButton.Size = New System.Drawing.Size(128, 36)
        Me.AuxButton.TabIndex = 3
        Me.AuxButton.Text = "Fire Aux"
        '
        'SetpointManagerPage
        '
        Me.SetpointManagerPage.Controls.Add(Me.SetpointButtonPanel)
        Me.SetpointManagerPage.Controls.Add(Me.ElevationGroupBox)
        Me.SetpointManagerPage.Controls.Add(Me.DeploymentGroup)
        Me.SetpointManagerPage.Controls.Add(Me.MiscGroup)
        Me.SetpointManagerPage.Controls.Add(Me.NameGroup)
        Me.SetpointManagerPage.Controls.Add(Me.Panel2)
        Me.SetpointManagerPage.Controls.Add(Me.AudioGroup)
        Me.SetpointManagerPage.Controls.Add(Me.UnitsGroup)
        Me.SetpointManagerPage.Controls.Add(Me.CommGroup)
        Me.SetpointManagerPage.Controls.Add(Me.AuxGroup)
        Me.SetpointManagerPage.Controls.Add(Me.OCSGroup)
        Me.SetpointManagerPage.Name = "SetpointManagerPage"
        Me.SetpointManagerPage.Size = New System.Drawing.Size(1010, 684)
        Me.SetpointManagerPage.Text = "Settings"
        '
        'SetpointButtonPanel
        '
        Me.SetpointButtonPanel.Controls.Add(Me.SettingsButton1)
        Me.SetpointButtonPanel.Controls.Add(Me.SettingsButton2)
        Me.SetpointButtonPanel.Controls.Add(Me.SettingsButton3)
        Me.SetpointButtonPanel.Controls.Add(Me.SettingsButton7)
        Me.SetpointButtonPanel.Controls.Add(Me.SettingsButton5)
        Me.SetpointButtonPanel.Controls.Add(Me.SettingsButton4)
        Me.SetpointButtonPanel.Controls.Add(Me.SettingsButton6)
        Me.SetpointButtonPanel.Controls.Add(Me.SettingsButton8)
        Me.SetpointButtonPanel.Controls.Add(Me.SettingsButton9)
        Me.SetpointButtonPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.SetpointButtonPanel.Location = New System.Drawing.Point(0, 0)
        Me.SetpointButtonPanel.Name = "SetpointButtonPanel"
        Me.SetpointButtonPanel.Size = New System.Drawing.Size(150, 684)
        Me.SetpointButtonPanel.TabIndex = 0
        '
        'SettingsButton1
        '
        Me.SettingsButton1.Location = New System.Drawing.Point(10, 10)
        Me.SettingsButton1.Name = "SettingsButton1"
        Me.SettingsButton1.Size = New System.Drawing.Size(130, 32)
        Me.SettingsButton1.TabIndex = 0
        Me.SettingsButton1.Text = "Connect"
        '
        'SettingsButton2
        '
        Me.SettingsButton2.Location = New System.Drawing.Point(10, 50)
        Me.SettingsButton2.Name = "SettingsButton2"
        Me.SettingsButton2.Size = New System.Drawing.Size(130, 32)
        Me.SettingsButton2.TabIndex = 1
        Me.SettingsButton2.Text = "Read Settings"
        '
        'SettingsButton3
        '
        Me.SettingsButton3.Location = New System.Drawing.Point(10, 90)
        Me.SettingsButton3.Name = "SettingsButton3"
        Me.SettingsButton3.Size = New System.Drawing.Size(130, 32)
        Me.SettingsButton3.TabIndex = 2
        Me.SettingsButton3.Text = "Write Settings"
        '
        'SettingsButton7
        '
        Me.SettingsButton7.Location = New System.Drawing.Point(10, 130)
        Me.SettingsButton7.Name = "SettingsButton7"
        Me.SettingsButton7.Size = New System.Drawing.Size(130, 32)
        Me.SettingsButton7.TabIndex = 3
        Me.SettingsButton7.Text = "Disconnect"
        '
        'SettingsButton5
        '
        Me.SettingsButton5.Location = New System.Drawing.Point(10, 186)
        Me.SettingsButton5.Name = "SettingsButton5"
        Me.SettingsButton5.Size = New System.Drawing.Size(130, 32)
        Me.SettingsButton5.TabIndex = 4
        Me.SettingsButton5.Text = "Open Settings File"
        '
        'SettingsButton4
        '
        Me.SettingsButton4.Location = New System.Drawing.Point(10, 226)
        Me.SettingsButton4.Name = "SettingsButton4"
        Me.SettingsButton4.Size = New System.Drawing.Size(130, 32)
        Me.SettingsButton4.TabIndex = 5
        Me.SettingsButton4.Text = "Save Settings File"
        '
        'SettingsButton6
        '
        Me.SettingsButton6.Location = New System.Drawing.Point(10, 266)
        Me.SettingsButton6.Name = "SettingsButton6"
        Me.SettingsButton6.Size = New System.Drawing.Size(130, 32)
        Me.SettingsButton6.TabIndex = 6
        Me.SettingsButton6.Text = "Print Settings"
        '
        'SettingsButton8
        '
        Me.SettingsButton8.Location = New System.Drawing.Point(10, 306)
        Me.SettingsButton8.Name = "SettingsButton8"
        Me.SettingsButton8.Size = New System.Drawing.Size(130, 32)
        Me.SettingsButton8.TabIndex = 7
        Me.SettingsButton8.Text = "Reset to Defaults"
        '
        'SettingsButton9
        '
        Me.SettingsButton9.Location = New System.Drawing.Point(10, 346)
        Me.SettingsButton9.Name = "SettingsButton9"
        Me.SettingsButton9.Size = New System.Drawing.Size(130, 32)
        Me.SettingsButton9.TabIndex = 8
        Me.SettingsButton9.Text = "Print Legends"
        '
        'ElevationGroupBox
        '
        Me.ElevationGroupBox.Controls.Add(Me.ArmingLabel)
        Me.ElevationGroupBox.Controls.Add(Me.ArmAdjust)
        Me.ElevationGroupBox.Controls.Add(Me.Label8)
        Me.ElevationGroupBox.Controls.Add(Me.MainDeplyLabel)
        Me.ElevationGroupBox.Controls.Add(Me.MainAdjust)
        Me.ElevationGroupBox.Controls.Add(Me.Label9)
        Me.ElevationGroupBox.Location = New System.Drawing.Point(158, 8)
        Me.ElevationGroupBox.Name = "ElevationGroupBox"
        Me.ElevationGroupBox.Size = New System.Drawing.Size(280, 80)
        Me.ElevationGroupBox.TabIndex = 1
        Me.ElevationGroupBox.Text = "Deployment Altitudes"
        '
        'ArmingLabel
        '
        Me.ArmingLabel.AutoSize = True
        Me.ArmingLabel.Location = New System.Drawing.Point(10, 26)
        Me.ArmingLabel.Name = "ArmingLabel"
        Me.ArmingLabel.Size = New System.Drawing.Size(103, 13)
        Me.ArmingLabel.TabIndex = 0
        Me.ArmingLabel.Text = "Arming Altitude:"
        '
        'ArmAdjust
        '
        Me.ArmAdjust.Location = New System.Drawing.Point(150, 22)
        Me.ArmAdjust.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ArmAdjust.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.ArmAdjust.Name = "ArmAdjust"
        Me.ArmAdjust.Size = New System.Drawing.Size(56, 20)
        Me.ArmAdjust.TabIndex = 1
        Me.ArmAdjust.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(212, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "x 10 ft"
        '
        'MainDeplyLabel
        '
        Me.MainDeplyLabel.AutoSize = True
        Me.MainDeplyLabel.Location = New System.Drawing.Point(10, 54)
        Me.MainDeplyLabel.Name = "MainDeplyLabel"
        Me.MainDeplyLabel.Size = New System.Drawing.Size(134, 13)
        Me.MainDeplyLabel.TabIndex = 3
        Me.MainDeplyLabel.Text = "Main Deploy Altitude:"
        '
        'MainAdjust
        '
        Me.MainAdjust.Location = New System.Drawing.Point(150, 50)
        Me.MainAdjust.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.MainAdjust.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.MainAdjust.Name = "MainAdjust"
        Me.MainAdjust.Size = New System.Drawing.Size(56, 20)
        Me.MainAdjust.TabIndex = 4
        Me.MainAdjust.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(212, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "x 100 ft"
        '
        'DeploymentGroup
        '
        Me.DeploymentGroup.Controls.Add(Me.DMode1Button)
        Me.DeploymentGroup.Controls.Add(Me.Label5)
        Me.DeploymentGroup.Controls.Add(Me.DMode2Button)
        Me.DeploymentGroup.Controls.Add(Me.Label6)
        Me.DeploymentGroup.Controls.Add(Me.DMode3Button)
        Me.DeploymentGroup.Controls.Add(Me.Label7)
        Me.DeploymentGroup.Location = New System.Drawing.Point(158, 94)
        Me.DeploymentGroup.Name = "DeploymentGroup"
        Me.DeploymentGroup.Size = New System.Drawing.Size(280, 150)
        Me.DeploymentGroup.TabIndex = 2
        Me.DeploymentGroup.Text = "Deployment Mode"
        '
        'DMode1Button
        '
        Me.DMode1Button.AutoSize = True
        Me.DMode1Button.Location = New System.Drawing.Point(10, 20)
        Me.DMode1Button.Name = "DMode1Button"
        Me.DMode1Button.Size = New System.Drawing.Size(166, 17)
        Me.DMode1Button.TabIndex = 0
        Me.DMode1Button.Text = "1 - Dual Deploy Primary"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(28, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(208, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Drogue @ apogee / main @ altitude"
        '
        'DMode2Button
        '
        Me.DMode2Button.AutoSize = True
        Me.DMode2Button.Location = New System.Drawing.Point(10, 62)
        Me.DMode2Button.Name = "DMode2Button"
        Me.DMode2Button.Size = New System.Drawing.Size(160, 17)
        Me.DMode2Button.TabIndex = 2
        Me.DMode2Button.Text = "2 - Dual Deploy Backup"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(28, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(252, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Drogue @ apogee +1 sec / main @ altitude"
        '
        'DMode3Button
        '
        Me.DMode3Button.AutoSize = True
        Me.DMode3Button.Location = New System.Drawing.Point(10, 104)
        Me.DMode3Button.Name = "DMode3Button"
        Me.DMode3Button.Size = New System.Drawing.Size(160, 17)
        Me.DMode3Button.TabIndex = 4
        Me.DMode3Button.Text = "3 - Apogee Only Deploy"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(28, 123)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(239, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Drogue @ apogee / main @ apogee +1 sec"
        '
        'MiscGroup
        '
        Me.MiscGroup.Controls.Add(Me.LVLabel)
        Me.MiscGroup.Controls.Add(Me.LVAdjust)
        Me.MiscGroup.Controls.Add(Me.PiezoLabel)
        Me.MiscGroup.Controls.Add(Me.PiezoAdjust)
        Me.MiscGroup.Controls.Add(Me.DrogueDelayLabel)
        Me.MiscGroup.Controls.Add(Me.DrogueDelayAdjust)
        Me.MiscGroup.Location = New System.Drawing.Point(158, 250)
        Me.MiscGroup.Name = "MiscGroup"
        Me.MiscGroup.Size = New System.Drawing.Size(280, 110)
        Me.MiscGroup.TabIndex = 3
        Me.MiscGroup.Text = "Lockout, Tone and Delay"
        '
        'LVLabel
        '
        Me.LVLabel.AutoSize = True
        Me.LVLabel.Location = New System.Drawing.Point(10, 26)
        Me.LVLabel.Name = "LVLabel"
        Me.LVLabel.Size = New System.Drawing.Size(152, 13)
        Me.LVLabel.TabIndex = 0
        Me.LVLabel.Text = "Low Voltage Lockout (V):"
        '
        'LVAdjust
        '
        Me.LVAdjust.Location = New System.Drawing.Point(180, 22)
        Me.LVAdjust.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.LVAdjust.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.LVAdjust.Name = "LVAdjust"
        Me.LVAdjust.Size = New System.Drawing.Size(56, 20)
        Me.LVAdjust.TabIndex = 1
        Me.LVAdjust.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'PiezoLabel
        '
        Me.PiezoLabel.AutoSize = True
        Me.PiezoLabel.Location = New System.Drawing.Point(10, 54)
        Me.PiezoLabel.Name = "PiezoLabel"
        Me.PiezoLabel.Size = New System.Drawing.Size(165, 13)
        Me.PiezoLabel.TabIndex = 2
        Me.PiezoLabel.Text = "Piezo Tone (12500 / n Hz):"
        '
        'PiezoAdjust
        '
        Me.PiezoAdjust.Location = New System.Drawing.Point(180, 50)
        Me.PiezoAdjust.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.PiezoAdjust.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.PiezoAdjust.Name = "PiezoAdjust"
        Me.PiezoAdjust.Size = New System.Drawing.Size(56, 20)
        Me.PiezoAdjust.TabIndex = 3
        Me.PiezoAdjust.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'DrogueDelayLabel
        '
        Me.DrogueDelayLabel.AutoSize = True
        Me.DrogueDelayLabel.Location = New System.Drawing.Point(10, 82)
        Me.DrogueDelayLabel.Name = "DrogueDelayLabel"
        Me.DrogueDelayLabel.Size = New System.Drawing.Size(121, 13)
        Me.DrogueDelayLabel.TabIndex = 4
        Me.DrogueDelayLabel.Text = "Drogue Delay (sec):"
        '
        'DrogueDelayAdjust
        '
        Me.DrogueDelayAdjust.Location = New System.Drawing.Point(180, 78)
        Me.DrogueDelayAdjust.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.DrogueDelayAdjust.Name = "DrogueDelayAdjust"
        Me.DrogueDelayAdjust.Size = New System.Drawing.Size(56, 20)
        Me.DrogueDelayAdjust.TabIndex = 5
        Me.DrogueDelayAdjust.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NameGroup
        '
        Me.NameGroup.Controls.Add(Me.SetFileNameLabel)
        Me.NameGroup.Location = New System.Drawing.Point(158, 366)
        Me.NameGroup.Name = "NameGroup"
        Me.NameGroup.Size = New System.Drawing.Size(280, 50)
        Me.NameGroup.TabIndex = 4
        Me.NameGroup.Text = "Settings File"
        '
        'SetFileNameLabel
        '
        Me.SetFileNameLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SetFileNameLabel.Location = New System.Drawing.Point(10, 22)
        Me.SetFileNameLabel.Name = "SetFileNameLabel"
        Me.SetFileNameLabel.Size = New System.Drawing.Size(260, 18)
        Me.SetFileNameLabel.TabIndex = 0
        Me.SetFileNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.LegendLabel)
        Me.Panel2.Location = New System.Drawing.Point(158, 424)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(280, 60)
        Me.Panel2.TabIndex = 5
        '
        'LegendLabel
        '
        Me.LegendLabel.Location = New System.Drawing.Point(4, 4)
        Me.LegendLabel.Name = "LegendLabel"
        Me.LegendLabel.Size = New System.Drawing.Size(270, 50)
        Me.LegendLabel.TabIndex = 0
        Me.LegendLabel.Text = "Read the settings from the altimeter or open a settings file to edit them. Print Legends explains each value."
        '
        'AudioGroup
        '
        Me.AudioGroup.Controls.Add(Me.VoltBox)
        Me.AudioGroup.Controls.Add(Me.DeployBox)
        Me.AudioGroup.Controls.Add(Me.SaverBox)
        Me.AudioGroup.Controls.Add(Me.MaxVelBox)
        Me.AudioGroup.Controls.Add(Me.TimeBox)
        Me.AudioGroup.Location = New System.Drawing.Point(446, 8)
        Me.AudioGroup.Name = "AudioGroup"
        Me.AudioGroup.Size = New System.Drawing.Size(262, 150)
        Me.AudioGroup.TabIndex = 6
        Me.AudioGroup.Text = "Audio Options"
        '
        'VoltBox
        '
        Me.VoltBox.AutoSize = True
        Me.VoltBox.Location = New System.Drawing.Point(10, 22)
        Me.VoltBox.Name = "VoltBox"
        Me.VoltBox.Size = New System.Drawing.Size(185, 17)
        Me.VoltBox.TabIndex = 0
        Me.VoltBox.Text = "Pre-launch battery voltage"
        '
        'DeployBox
        '
        Me.DeployBox.AutoSize = True
        Me.DeployBox.Location = New System.Drawing.Point(10, 46)
        Me.DeployBox.Name = "DeployBox"
        Me.DeployBox.Size = New System.Drawing.Size(222, 17)
        Me.DeployBox.TabIndex = 1
        Me.DeployBox.Text = "Pre-launch deployment operations"
        '
        'SaverBox
        '
        Me.SaverBox.AutoSize = True
        Me.SaverBox.Location = New System.Drawing.Point(10, 70)
        Me.SaverBox.Name = "SaverBox"
        Me.SaverBox.Size = New System.Drawing.Size(148, 17)
        Me.SaverBox.TabIndex = 2
        Me.SaverBox.Text = "Pad power saver mode"
        '
        'MaxVelBox
        '
        Me.MaxVelBox.AutoSize = True
        Me.MaxVelBox.Location = New System.Drawing.Point(10, 94)
        Me.MaxVelBox.Name = "MaxVelBox"
        Me.MaxVelBox.Size = New System.Drawing.Size(179, 17)
        Me.MaxVelBox.TabIndex = 3
        Me.MaxVelBox.Text = "Post-flight peak velocity"
        '
        'TimeBox
        '
        Me.TimeBox.AutoSize = True
        Me.TimeBox.Location = New System.Drawing.Point(10, 118)
        Me.TimeBox.Name = "TimeBox"
        Me.TimeBox.Size = New System.Drawing.Size(185, 17)
        Me.TimeBox.TabIndex = 4
        Me.TimeBox.Text = "Post-flight time to apogee"
        '
        'UnitsGroup
        '
        Me.UnitsGroup.Controls.Add(Me.EnglishBox)
        Me.UnitsGroup.Controls.Add(Me.PerHourBox)
        Me.UnitsGroup.Location = New System.Drawing.Point(446, 164)
        Me.UnitsGroup.Name = "UnitsGroup"
        Me.UnitsGroup.Size = New System.Drawing.Size(262, 72)
        Me.UnitsGroup.TabIndex = 7
        Me.UnitsGroup.Text = "Audio/LCD/Telemetry Units"
        '
        'EnglishBox
        '
        Me.EnglishBox.AutoSize = True
        Me.EnglishBox.Location = New System.Drawing.Point(10, 22)
        Me.EnglishBox.Name = "EnglishBox"
        Me.EnglishBox.Size = New System.Drawing.Size(203, 17)
        Me.EnglishBox.TabIndex = 0
        Me.EnglishBox.Text = "Imperial units (ft, fps, MPH)"
        '
        'PerHourBox
        '
        Me.PerHourBox.AutoSize = True
        Me.PerHourBox.Location = New System.Drawing.Point(10, 46)
        Me.PerHourBox.Name = "PerHourBox"
        Me.PerHourBox.Size = New System.Drawing.Size(203, 17)
        Me.PerHourBox.TabIndex = 1
        Me.PerHourBox.Text = "Velocity per hour (MPH / KPH)"
        '
        'CommGroup
        '
        Me.CommGroup.Controls.Add(Me.ControlsLabel)
        Me.CommGroup.Controls.Add(Me.NoCommButton)
        Me.CommGroup.Controls.Add(Me.Power05Button)
        Me.CommGroup.Controls.Add(Me.Power1Button)
        Me.CommGroup.Controls.Add(Me.Launch05Button)
        Me.CommGroup.Controls.Add(Me.Launch1Button)
        Me.CommGroup.Controls.Add(Me.ItemsLabel)
        Me.CommGroup.Controls.Add(Me.TimestampBox)
        Me.CommGroup.Controls.Add(Me.AltBox)
        Me.CommGroup.Controls.Add(Me.VelBox)
        Me.CommGroup.Controls.Add(Me.TempBox)
        Me.CommGroup.Controls.Add(Me.EventBox)
        Me.CommGroup.Location = New System.Drawing.Point(446, 242)
        Me.CommGroup.Name = "CommGroup"
        Me.CommGroup.Size = New System.Drawing.Size(262, 236)
        Me.CommGroup.TabIndex = 8
        Me.CommGroup.Text = "Flight Data Comms (Telemetry)"
        '
        'ControlsLabel
        '
        Me.ControlsLabel.AutoSize = True
        Me.ControlsLabel.Location = New System.Drawing.Point(10, 20)
        Me.ControlsLabel.Name = "ControlsLabel"
        Me.ControlsLabel.Size = New System.Drawing.Size(90, 13)
        Me.ControlsLabel.TabIndex = 0
        Me.ControlsLabel.Text = "Data Controls:"
        '
        'NoCommButton
        '
        Me.NoCommButton.AutoSize = True
        Me.NoCommButton.Location = New System.Drawing.Point(20, 38)
        Me.NoCommButton.Name = "NoCommButton"
        Me.NoCommButton.Size = New System.Drawing.Size(73, 17)
        Me.NoCommButton.TabIndex = 1
        Me.NoCommButton.Text = "Disabled"
        '
        'Power05Button
        '
        Me.Power05Button.AutoSize = True
        Me.Power05Button.Location = New System.Drawing.Point(20, 58)
        Me.Power05Button.Name = "Power05Button"
        Me.Power05Button.Size = New System.Drawing.Size(172, 17)
        Me.Power05Button.TabIndex = 2
        Me.Power05Button.Text = "After power up @ 0.5 sec"
        '
        'Power1Button
        '
        Me.Power1Button.AutoSize = True
        Me.Power1Button.Location = New System.Drawing.Point(20, 78)
        Me.Power1Button.Name = "Power1Button"
        Me.Power1Button.Size = New System.Drawing.Size(172, 17)
        Me.Power1Button.TabIndex = 3
        Me.Power1Button.Text = "After power up @ 1.0 sec"
        '
        'Launch05Button
        '
        Me.Launch05Button.AutoSize = True
        Me.Launch05Button.Location = New System.Drawing.Point(20, 98)
        Me.Launch05Button.Name = "Launch05Button"
        Me.Launch05Button.Size = New System.Drawing.Size(160, 17)
        Me.Launch05Button.TabIndex = 4
        Me.Launch05Button.Text = "After launch @ 0.5 sec"
        '
        'Launch1Button
        '
        Me.Launch1Button.AutoSize = True
        Me.Launch1Button.Location = New System.Drawing.Point(20, 118)
        Me.Launch1Button.Name = "Launch1Button"
        Me.Launch1Button.Size = New System.Drawing.Size(160, 17)
        Me.Launch1Button.TabIndex = 5
        Me.Launch1Button.Text = "After launch @ 1.0 sec"
        '
        'ItemsLabel
        '
        Me.ItemsLabel.AutoSize = True
        Me.ItemsLabel.Location = New System.Drawing.Point(10, 144)
        Me.ItemsLabel.Name = "ItemsLabel"
        Me.ItemsLabel.Size = New System.Drawing.Size(72, 13)
        Me.ItemsLabel.TabIndex = 6
        Me.ItemsLabel.Text = "Data Items:"
        '
        'TimestampBox
        '
        Me.TimestampBox.AutoSize = True
        Me.TimestampBox.Location = New System.Drawing.Point(20, 162)
        Me.TimestampBox.Name = "TimestampBox"
        Me.TimestampBox.Size = New System.Drawing.Size(79, 17)
        Me.TimestampBox.TabIndex = 7
        Me.TimestampBox.Text = "Timestamp"
        '
        'AltBox
        '
        Me.AltBox.AutoSize = True
        Me.AltBox.Location = New System.Drawing.Point(20, 184)
        Me.AltBox.Name = "AltBox"
        Me.AltBox.Size = New System.Drawing.Size(98, 17)
        Me.AltBox.TabIndex = 8
        Me.AltBox.Text = "AGL Altitude"
        '
        'VelBox
        '
        Me.VelBox.AutoSize = True
        Me.VelBox.Location = New System.Drawing.Point(20, 206)
        Me.VelBox.Name = "VelBox"
        Me.VelBox.Size = New System.Drawing.Size(73, 17)
        Me.VelBox.TabIndex = 9
        Me.VelBox.Text = "Velocity"
        '
        'TempBox
        '
        Me.TempBox.AutoSize = True
        Me.TempBox.Location = New System.Drawing.Point(140, 162)
        Me.TempBox.Name = "TempBox"
        Me.TempBox.Size = New System.Drawing.Size(92, 17)
        Me.TempBox.TabIndex = 10
        Me.TempBox.Text = "Temperature"
        '
        'EventBox
        '
        Me.EventBox.AutoSize = True
        Me.EventBox.Location = New System.Drawing.Point(140, 184)
        Me.EventBox.Name = "EventBox"
        Me.EventBox.Size = New System.Drawing.Size(61, 17)
        Me.EventBox.TabIndex = 11
        Me.EventBox.Text = "Events"
        '
        'AuxGroup
        '
        Me.AuxGroup.Controls.Add(Me.OCSLabel)
        Me.AuxGroup.Controls.Add(Me.OCSComboBox)
        Me.AuxGroup.Controls.Add(Me.TrigLabel)
        Me.AuxGroup.Controls.Add(Me.EventComboBox)
        Me.AuxGroup.Controls.Add(Me.OutputLabel)
        Me.AuxGroup.Controls.Add(Me.OCVAdjust)
        Me.AuxGroup.Controls.Add(Me.OutOpsLabel)
        Me.AuxGroup.Controls.Add(Me.OutOps)
        Me.AuxGroup.Controls.Add(Me.ATILabel)
        Me.AuxGroup.Controls.Add(Me.ATIAdjust)
        Me.AuxGroup.Controls.Add(Me.CompLabel)
        Me.AuxGroup.Controls.Add(Me.CompComboBox)
        Me.AuxGroup.Controls.Add(Me.ACVLabel)
        Me.AuxGroup.Controls.Add(Me.ACVAdjust)
        Me.AuxGroup.Controls.Add(Me.Label10)
        Me.AuxGroup.Location = New System.Drawing.Point(716, 8)
        Me.AuxGroup.Name = "AuxGroup"
        Me.AuxGroup.Size = New System.Drawing.Size(286, 262)
        Me.AuxGroup.TabIndex = 9
        Me.AuxGroup.Text = "Auxiliary Output"
        '
        'OCSLabel
        '
        Me.OCSLabel.AutoSize = True
        Me.OCSLabel.Location = New System.Drawing.Point(10, 20)
        Me.OCSLabel.Name = "OCSLabel"
        Me.OCSLabel.Size = New System.Drawing.Size(190, 13)
        Me.OCSLabel.TabIndex = 0
        Me.OCSLabel.Text = "Output Control Sequence (OCS):"
        '
        'OCSComboBox
        '
        Me.OCSComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OCSComboBox.FormattingEnabled = True
        Me.OCSComboBox.Items.AddRange(New Object() {"0 - All Auxiliary Functions Disabled", "1 - LED Sync", "2 - Event Only", "3 - Event -> Timer", "4 - Event -> Loop Comparator", "5 - Event -> Timer -> Loop Comparator", "6 - Event -> Loop Comparator -> Timer", "7 - Event -> 1-Shot Comparator", "8 - Event -> Timer -> 1-Shot Comparator", "9 - Event -> 1-Shot Comparator -> Timer"})
        Me.OCSComboBox.Location = New System.Drawing.Point(10, 36)
        Me.OCSComboBox.Name = "OCSComboBox"
        Me.OCSComboBox.Size = New System.Drawing.Size(266, 21)
        Me.OCSComboBox.TabIndex = 1
        '
        'TrigLabel
        '
        Me.TrigLabel.AutoSize = True
        Me.TrigLabel.Location = New System.Drawing.Point(10, 62)
        Me.TrigLabel.Name = "TrigLabel"
        Me.TrigLabel.Size = New System.Drawing.Size(90, 13)
        Me.TrigLabel.TabIndex = 2
        Me.TrigLabel.Text = "Trigger Event:"
        '
        'EventComboBox
        '
        Me.EventComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EventComboBox.FormattingEnabled = True
        Me.EventComboBox.Items.AddRange(New Object() {"0 - No Trigger Event", "1 - Launch", "2 - Drogue Deploy", "3 - Main Deploy", "4 - Landing"})
        Me.EventComboBox.Location = New System.Drawing.Point(10, 78)
        Me.EventComboBox.Name = "EventComboBox"
        Me.EventComboBox.Size = New System.Drawing.Size(266, 21)
        Me.EventComboBox.TabIndex = 3
        '
        'OutputLabel
        '
        Me.OutputLabel.AutoSize = True
        Me.OutputLabel.Location = New System.Drawing.Point(10, 110)
        Me.OutputLabel.Name = "OutputLabel"
        Me.OutputLabel.Size = New System.Drawing.Size(146, 13)
        Me.OutputLabel.TabIndex = 4
        Me.OutputLabel.Text = "Output Operation (OCV):"
        '
        'OCVAdjust
        '
        Me.OCVAdjust.Location = New System.Drawing.Point(180, 106)
        Me.OCVAdjust.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.OCVAdjust.Name = "OCVAdjust"
        Me.OCVAdjust.Size = New System.Drawing.Size(60, 20)
        Me.OCVAdjust.TabIndex = 5
        '
        'OutOpsLabel
        '
        Me.OutOpsLabel.AutoSize = True
        Me.OutOpsLabel.Location = New System.Drawing.Point(10, 134)
        Me.OutOpsLabel.Name = "OutOpsLabel"
        Me.OutOpsLabel.Size = New System.Drawing.Size(66, 13)
        Me.OutOpsLabel.TabIndex = 6
        Me.OutOpsLabel.Text = "Operation:"
        '
        'OutOps
        '
        Me.OutOps.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OutOps.Location = New System.Drawing.Point(120, 132)
        Me.OutOps.Name = "OutOps"
        Me.OutOps.Size = New System.Drawing.Size(156, 18)
        Me.OutOps.TabIndex = 7
        Me.OutOps.Text = "Latching"
        Me.OutOps.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ATILabel
        '
        Me.ATILabel.AutoSize = True
        Me.ATILabel.Location = New System.Drawing.Point(10, 160)
        Me.ATILabel.Name = "ATILabel"
        Me.ATILabel.Size = New System.Drawing.Size(103, 13)
        Me.ATILabel.TabIndex = 8
        Me.ATILabel.Text = "Aux Timer (sec):"
        '
        'ATIAdjust
        '
        Me.ATIAdjust.DecimalPlaces = 1
        Me.ATIAdjust.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ATIAdjust.Location = New System.Drawing.Point(180, 156)
        Me.ATIAdjust.Maximum = New Decimal(New Integer() {999, 0, 0, 65536})
        Me.ATIAdjust.Name = "ATIAdjust"
        Me.ATIAdjust.Size = New System.Drawing.Size(60, 20)
        Me.ATIAdjust.TabIndex = 9
        '
        'CompLabel
        '
        Me.CompLabel.AutoSize = True
        Me.CompLabel.Location = New System.Drawing.Point(10, 184)
        Me.CompLabel.Name = "CompLabel"
        Me.CompLabel.Size = New System.Drawing.Size(134, 13)
        Me.CompLabel.TabIndex = 10
        Me.CompLabel.Text = "Comparator Operation:"
        '
        'CompComboBox
        '
        Me.CompComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CompComboBox.FormattingEnabled = True
        Me.CompComboBox.Items.AddRange(New Object() {"0 - All Comparator Functions Disabled", "1 - AGL Altitude <= ACV", "2 - AGL Altitude >= ACV", "3 - Velocity <= ACV", "4 - Velocity >= ACV"})
        Me.CompComboBox.Location = New System.Drawing.Point(10, 200)
        Me.CompComboBox.Name = "CompComboBox"
        Me.CompComboBox.Size = New System.Drawing.Size(266, 21)
        Me.CompComboBox.TabIndex = 11
        '
        'ACVLabel
        '
        Me.ACVLabel.AutoSize = True
        Me.ACVLabel.Location = New System.Drawing.Point(10, 232)
        Me.ACVLabel.Name = "ACVLabel"
        Me.ACVLabel.Size = New System.Drawing.Size(146, 13)
        Me.ACVLabel.TabIndex = 12
        Me.ACVLabel.Text = "Comparator Value (ACV):"
        '
        'ACVAdjust
        '
        Me.ACVAdjust.Location = New System.Drawing.Point(180, 228)
        Me.ACVAdjust.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.ACVAdjust.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.ACVAdjust.Name = "ACVAdjust"
        Me.ACVAdjust.Size = New System.Drawing.Size(60, 20)
        Me.ACVAdjust.TabIndex = 13
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(244, 232)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "x 100"
        '
        'OCSGroup
        '
        Me.OCSGroup.Controls.Add(Me.OCSPictureBox)
        Me.OCSGroup.Location = New System.Drawing.Point(716, 276)
        Me.OCSGroup.Name = "OCSGroup"
        Me.OCSGroup.Size = New System.Drawing.Size(286, 230)
        Me.OCSGroup.TabIndex = 10
        Me.OCSGroup.Text = "OCS Diagram"
        '
        'OCSPictureBox
        '
        Me.OCSPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.OCSPictureBox.Location = New System.Drawing.Point(10, 20)
        Me.OCSPictureBox.Name = "OCSPictureBox"
        Me.OCSPictureBox.Size = New System.Drawing.Size(266, 200)
        Me.OCSPictureBox.TabIndex = 0
        Me.OCSPictureBox.TabStop = False
        '
        'SystemPreferences
        '
        Me.SystemPreferences.Controls.Add(Me.CommGroupBox)
        Me.SystemPreferences.Controls.Add(Me.AltUnitsGroupBox)
        Me.SystemPreferences.Controls.Add(Me.TempUnitsGroupBox)
        Me.SystemPreferences.Controls.Add(Me.VelocityUnitsGroup)
        Me.SystemPreferences.Controls.Add(Me.RHGroupBox)
        Me.SystemPreferences.Controls.Add(Me.SmoothingGroupBox)
        Me.SystemPreferences.Controls.Add(Me.FilePathGroupBox)
        Me.SystemPreferences.Controls.Add(Me.SettingsGroup)
        Me.SystemPreferences.Controls.Add(Me.AuxCheckBox)
        Me.SystemPreferences.Controls.Add(Me.TelemCheckBox)
        Me.SystemPreferences.Controls.Add(Me.PrefDefaultButton)
        Me.SystemPreferences.Controls.Add(Me.VersionCheckButton)
        Me.SystemPreferences.Name = "SystemPreferences"
        Me.SystemPreferences.Size = New System.Drawing.Size(1010, 684)
        Me.SystemPreferences.Text = "Preferences"
        '
        'CommGroupBox
        '
        Me.CommGroupBox.Controls.Add(Me.ActivePortLabel)
        Me.CommGroupBox.Controls.Add(Me.PortComboBox)
        Me.CommGroupBox.Controls.Add(Me.PortClearButton)
        Me.CommGroupBox.Location = New System.Drawing.Point(10, 8)
        Me.CommGroupBox.Name = "CommGroupBox"
        Me.CommGroupBox.Size = New System.Drawing.Size(280, 92)
        Me.CommGroupBox.TabIndex = 0
        Me.CommGroupBox.Text = "Communication Port"
        '
        'ActivePortLabel
        '
        Me.ActivePortLabel.AutoSize = True
        Me.ActivePortLabel.Location = New System.Drawing.Point(10, 27)
        Me.ActivePortLabel.Name = "ActivePortLabel"
        Me.ActivePortLabel.Size = New System.Drawing.Size(78, 13)
        Me.ActivePortLabel.TabIndex = 0
        Me.ActivePortLabel.Text = "Serial Port:"
        '
        'PortComboBox
        '
        Me.PortComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PortComboBox.FormattingEnabled = True
        Me.PortComboBox.Location = New System.Drawing.Point(100, 23)
        Me.PortComboBox.Name = "PortComboBox"
        Me.PortComboBox.Size = New System.Drawing.Size(170, 21)
        Me.PortComboBox.TabIndex = 1
        '
        'PortClearButton
        '
        Me.PortClearButton.Location = New System.Drawing.Point(100, 54)
        Me.PortClearButton.Name = "PortClearButton"
        Me.PortClearButton.Size = New System.Drawing.Size(170, 28)
        Me.PortClearButton.TabIndex = 2
        Me.PortClearButton.Text = "Close Port"
        '
        'AltUnitsGroupBox
        '
        Me.AltUnitsGroupBox.Controls.Add(Me.FeetButton)
        Me.AltUnitsGroupBox.Controls.Add(Me.MetersButton)
        Me.AltUnitsGroupBox.Location = New System.Drawing.Point(10, 106)
        Me.AltUnitsGroupBox.Name = "AltUnitsGroupBox"
        Me.AltUnitsGroupBox.Size = New System.Drawing.Size(280, 70)
        Me.AltUnitsGroupBox.TabIndex = 1
        Me.AltUnitsGroupBox.Text = "Altitude Units"
        '
        'FeetButton
        '
        Me.FeetButton.AutoSize = True
        Me.FeetButton.Location = New System.Drawing.Point(10, 22)
        Me.FeetButton.Name = "FeetButton"
        Me.FeetButton.Size = New System.Drawing.Size(48, 17)
        Me.FeetButton.TabIndex = 0
        Me.FeetButton.Text = "Feet"
        '
        'MetersButton
        '
        Me.MetersButton.AutoSize = True
        Me.MetersButton.Location = New System.Drawing.Point(10, 44)
        Me.MetersButton.Name = "MetersButton"
        Me.MetersButton.Size = New System.Drawing.Size(61, 17)
        Me.MetersButton.TabIndex = 1
        Me.MetersButton.Text = "Meters"
        '
        'TempUnitsGroupBox
        '
        Me.TempUnitsGroupBox.Controls.Add(Me.FahrenheitButton)
        Me.TempUnitsGroupBox.Controls.Add(Me.CelsiusButton)
        Me.TempUnitsGroupBox.Location = New System.Drawing.Point(10, 182)
        Me.TempUnitsGroupBox.Name = "TempUnitsGroupBox"
        Me.TempUnitsGroupBox.Size = New System.Drawing.Size(280, 70)
        Me.TempUnitsGroupBox.TabIndex = 2
        Me.TempUnitsGroupBox.Text = "Temperature Units"
        '
        'FahrenheitButton
        '
        Me.FahrenheitButton.AutoSize = True
        Me.FahrenheitButton.Location = New System.Drawing.Point(10, 22)
        Me.FahrenheitButton.Name = "FahrenheitButton"
        Me.FahrenheitButton.Size = New System.Drawing.Size(86, 17)
        Me.FahrenheitButton.TabIndex = 0
        Me.FahrenheitButton.Text = "Fahrenheit"
        '
        'CelsiusButton
        '
        Me.CelsiusButton.AutoSize = True
        Me.CelsiusButton.Location = New System.Drawing.Point(10, 44)
        Me.CelsiusButton.Name = "CelsiusButton"
        Me.CelsiusButton.Size = New System.Drawing.Size(67, 17)
        Me.CelsiusButton.TabIndex = 1
        Me.CelsiusButton.Text = "Celsius"
        '
        'VelocityUnitsGroup
        '
        Me.VelocityUnitsGroup.Controls.Add(Me.VelFPSButton)
        Me.VelocityUnitsGroup.Controls.Add(Me.VelMPSButton)
        Me.VelocityUnitsGroup.Controls.Add(Me.VelMPHButton)
        Me.VelocityUnitsGroup.Controls.Add(Me.VelKPHButton)
        Me.VelocityUnitsGroup.Location = New System.Drawing.Point(10, 258)
        Me.VelocityUnitsGroup.Name = "VelocityUnitsGroup"
        Me.VelocityUnitsGroup.Size = New System.Drawing.Size(280, 114)
        Me.VelocityUnitsGroup.TabIndex = 3
        Me.VelocityUnitsGroup.Text = "Velocity Units"
        '
        'VelFPSButton
        '
        Me.VelFPSButton.AutoSize = True
        Me.VelFPSButton.Location = New System.Drawing.Point(10, 22)
        Me.VelFPSButton.Name = "VelFPSButton"
        Me.VelFPSButton.Size = New System.Drawing.Size(154, 17)
        Me.VelFPSButton.TabIndex = 0
        Me.VelFPSButton.Text = "Feet per second (fps)"
        '
        'VelMPSButton
        '
        Me.VelMPSButton.AutoSize = True
        Me.VelMPSButton.Location = New System.Drawing.Point(10, 44)
        Me.VelMPSButton.Name = "VelMPSButton"
        Me.VelMPSButton.Size = New System.Drawing.Size(166, 17)
        Me.VelMPSButton.TabIndex = 1
        Me.VelMPSButton.Text = "Meters per second (mps)"
        '
        'VelMPHButton
        '
        Me.VelMPHButton.AutoSize = True
        Me.VelMPHButton.Location = New System.Drawing.Point(10, 66)
        Me.VelMPHButton.Name = "VelMPHButton"
        Me.VelMPHButton.Size = New System.Drawing.Size(148, 17)
        Me.VelMPHButton.TabIndex = 2
        Me.VelMPHButton.Text = "Miles per hour (MPH)"
        '
        'VelKPHButton
        '
        Me.VelKPHButton.AutoSize = True
        Me.VelKPHButton.Location = New System.Drawing.Point(10, 88)
        Me.VelKPHButton.Name = "VelKPHButton"
        Me.VelKPHButton.Size = New System.Drawing.Size(179, 17)
        Me.VelKPHButton.TabIndex = 3
        Me.VelKPHButton.Text = "Kilometers per hour (KPH)"
        '
        'RHGroupBox
        '
        Me.RHGroupBox.Controls.Add(Me.AtmosphereButton)
        Me.RHGroupBox.Controls.Add(Me.GeoButton)
        Me.RHGroupBox.Controls.Add(Me.RHLabel)
        Me.RHGroupBox.Controls.Add(Me.RHUpDown)
        Me.RHGroupBox.Controls.Add(Me.LaunchTempLabel)
        Me.RHGroupBox.Controls.Add(Me.LaunchTempUpDown)
        Me.RHGroupBox.Controls.Add(Me.ApogeeTempLabel)
        Me.RHGroupBox.Controls.Add(Me.ApogeeTempUpDown)
        Me.RHGroupBox.Location = New System.Drawing.Point(300, 8)
        Me.RHGroupBox.Name = "RHGroupBox"
        Me.RHGroupBox.Size = New System.Drawing.Size(310, 164)
        Me.RHGroupBox.TabIndex = 4
        Me.RHGroupBox.Text = "Altitude Model"
        '
        'AtmosphereButton
        '
        Me.AtmosphereButton.AutoSize = True
        Me.AtmosphereButton.Location = New System.Drawing.Point(10, 22)
        Me.AtmosphereButton.Name = "AtmosphereButton"
        Me.AtmosphereButton.Size = New System.Drawing.Size(141, 17)
        Me.AtmosphereButton.TabIndex = 0
        Me.AtmosphereButton.Text = "Standard atmosphere"
        '
        'GeoButton
        '
        Me.GeoButton.AutoSize = True
        Me.GeoButton.Location = New System.Drawing.Point(10, 44)
        Me.GeoButton.Name = "GeoButton"
        Me.GeoButton.Size = New System.Drawing.Size(309, 17)
        Me.GeoButton.TabIndex = 1
        Me.GeoButton.Text = "Geopotential (humidity and temperatures below)"
        '
        'RHLabel
        '
        Me.RHLabel.AutoSize = True
        Me.RHLabel.Location = New System.Drawing.Point(28, 76)
        Me.RHLabel.Name = "RHLabel"
        Me.RHLabel.Size = New System.Drawing.Size(140, 13)
        Me.RHLabel.TabIndex = 2
        Me.RHLabel.Text = "Relative Humidity (%):"
        '
        'RHUpDown
        '
        Me.RHUpDown.Location = New System.Drawing.Point(230, 72)
        Me.RHUpDown.Name = "RHUpDown"
        Me.RHUpDown.Size = New System.Drawing.Size(64, 20)
        Me.RHUpDown.TabIndex = 3
        '
        'LaunchTempLabel
        '
        Me.LaunchTempLabel.AutoSize = True
        Me.LaunchTempLabel.Location = New System.Drawing.Point(28, 104)
        Me.LaunchTempLabel.Name = "LaunchTempLabel"
        Me.LaunchTempLabel.Size = New System.Drawing.Size(177, 13)
        Me.LaunchTempLabel.TabIndex = 4
        Me.LaunchTempLabel.Text = "Floor (launch) Temp (deg C):"
        '
        'LaunchTempUpDown
        '
        Me.LaunchTempUpDown.Location = New System.Drawing.Point(230, 100)
        Me.LaunchTempUpDown.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.LaunchTempUpDown.Minimum = New Decimal(New Integer() {60, 0, 0, -2147483648})
        Me.LaunchTempUpDown.Name = "LaunchTempUpDown"
        Me.LaunchTempUpDown.Size = New System.Drawing.Size(64, 20)
        Me.LaunchTempUpDown.TabIndex = 5
        '
        'ApogeeTempLabel
        '
        Me.ApogeeTempLabel.AutoSize = True
        Me.ApogeeTempLabel.Location = New System.Drawing.Point(28, 132)
        Me.ApogeeTempLabel.Name = "ApogeeTempLabel"
        Me.ApogeeTempLabel.Size = New System.Drawing.Size(128, 13)
        Me.ApogeeTempLabel.TabIndex = 6
        Me.ApogeeTempLabel.Text = "Apogee Temp (deg C):"
        '
        'ApogeeTempUpDown
        '
        Me.ApogeeTempUpDown.Location = New System.Drawing.Point(230, 128)
        Me.ApogeeTempUpDown.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.ApogeeTempUpDown.Minimum = New Decimal(New Integer() {60, 0, 0, -2147483648})
        Me.ApogeeTempUpDown.Name = "ApogeeTempUpDown"
        Me.ApogeeTempUpDown.Size = New System.Drawing.Size(64, 20)
        Me.ApogeeTempUpDown.TabIndex = 7
        '
        'SmoothingGroupBox
        '
        Me.SmoothingGroupBox.Controls.Add(Me.SMAButton)
        Me.SmoothingGroupBox.Controls.Add(Me.TMAButton)
        Me.SmoothingGroupBox.Controls.Add(Me.PointsLabel)
        Me.SmoothingGroupBox.Controls.Add(Me.PointsUpDown)
        Me.SmoothingGroupBox.Location = New System.Drawing.Point(300, 180)
        Me.SmoothingGroupBox.Name = "SmoothingGroupBox"
        Me.SmoothingGroupBox.Size = New System.Drawing.Size(310, 100)
        Me.SmoothingGroupBox.TabIndex = 5
        Me.SmoothingGroupBox.Text = "Graph Smoothing"
        '
        'SMAButton
        '
        Me.SMAButton.AutoSize = True
        Me.SMAButton.Location = New System.Drawing.Point(10, 22)
        Me.SMAButton.Name = "SMAButton"
        Me.SMAButton.Size = New System.Drawing.Size(154, 17)
        Me.SMAButton.TabIndex = 0
        Me.SMAButton.Text = "Simple moving average"
        '
        'TMAButton
        '
        Me.TMAButton.AutoSize = True
        Me.TMAButton.Location = New System.Drawing.Point(10, 44)
        Me.TMAButton.Name = "TMAButton"
        Me.TMAButton.Size = New System.Drawing.Size(179, 17)
        Me.TMAButton.TabIndex = 1
        Me.TMAButton.Text = "Triangular moving average"
        '
        'PointsLabel
        '
        Me.PointsLabel.AutoSize = True
        Me.PointsLabel.Location = New System.Drawing.Point(10, 74)
        Me.PointsLabel.Name = "PointsLabel"
        Me.PointsLabel.Size = New System.Drawing.Size(103, 13)
        Me.PointsLabel.TabIndex = 2
        Me.PointsLabel.Text = "Points averaged:"
        '
        'PointsUpDown
        '
        Me.PointsUpDown.Location = New System.Drawing.Point(230, 70)
        Me.PointsUpDown.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.PointsUpDown.Name = "PointsUpDown"
        Me.PointsUpDown.Size = New System.Drawing.Size(64, 20)
        Me.PointsUpDown.TabIndex = 3
        Me.PointsUpDown.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'FilePathGroupBox
        '
        Me.FilePathGroupBox.Controls.Add(Me.FolderButton)
        Me.FilePathGroupBox.Controls.Add(Me.DataPathLabel)
        Me.FilePathGroupBox.Location = New System.Drawing.Point(620, 8)
        Me.FilePathGroupBox.Name = "FilePathGroupBox"
        Me.FilePathGroupBox.Size = New System.Drawing.Size(370, 84)
        Me.FilePathGroupBox.TabIndex = 6
        Me.FilePathGroupBox.Text = "Data File Folder"
        '
        'FolderButton
        '
        Me.FolderButton.Location = New System.Drawing.Point(10, 20)
        Me.FolderButton.Name = "FolderButton"
        Me.FolderButton.Size = New System.Drawing.Size(140, 28)
        Me.FolderButton.TabIndex = 0
        Me.FolderButton.Text = "Select Folder"
        '
        'DataPathLabel
        '
        Me.DataPathLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DataPathLabel.Location = New System.Drawing.Point(10, 56)
        Me.DataPathLabel.Name = "DataPathLabel"
        Me.DataPathLabel.Size = New System.Drawing.Size(350, 18)
        Me.DataPathLabel.TabIndex = 1
        Me.DataPathLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SettingsGroup
        '
        Me.SettingsGroup.Controls.Add(Me.FontPanel)
        Me.SettingsGroup.Controls.Add(Me.FontButton)
        Me.SettingsGroup.Controls.Add(Me.ColorLabel)
        Me.SettingsGroup.Controls.Add(Me.ColorDialogButton)
        Me.SettingsGroup.Location = New System.Drawing.Point(620, 98)
        Me.SettingsGroup.Name = "SettingsGroup"
        Me.SettingsGroup.Size = New System.Drawing.Size(370, 132)
        Me.SettingsGroup.TabIndex = 7
        Me.SettingsGroup.Text = "Print Font and Highlight Colour"
        '
        'FontPanel
        '
        Me.FontPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FontPanel.Controls.Add(Me.FontLabel)
        Me.FontPanel.Controls.Add(Me.SizeLabel)
        Me.FontPanel.Location = New System.Drawing.Point(10, 20)
        Me.FontPanel.Name = "FontPanel"
        Me.FontPanel.Size = New System.Drawing.Size(200, 60)
        Me.FontPanel.TabIndex = 0
        '
        'FontLabel
        '
        Me.FontLabel.Location = New System.Drawing.Point(3, 3)
        Me.FontLabel.Name = "FontLabel"
        Me.FontLabel.Size = New System.Drawing.Size(192, 32)
        Me.FontLabel.TabIndex = 0
        Me.FontLabel.Text = "Font: Arial"
        Me.FontLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SizeLabel
        '
        Me.SizeLabel.Location = New System.Drawing.Point(3, 38)
        Me.SizeLabel.Name = "SizeLabel"
        Me.SizeLabel.Size = New System.Drawing.Size(192, 16)
        Me.SizeLabel.TabIndex = 1
        Me.SizeLabel.Text = "Size: 10"
        Me.SizeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FontButton
        '
        Me.FontButton.Location = New System.Drawing.Point(220, 20)
        Me.FontButton.Name = "FontButton"
        Me.FontButton.Size = New System.Drawing.Size(140, 28)
        Me.FontButton.TabIndex = 1
        Me.FontButton.Text = "Select Font"
        '
        'ColorLabel
        '
        Me.ColorLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ColorLabel.Location = New System.Drawing.Point(10, 90)
        Me.ColorLabel.Name = "ColorLabel"
        Me.ColorLabel.Size = New System.Drawing.Size(200, 30)
        Me.ColorLabel.TabIndex = 2
        Me.ColorLabel.Text = "Highlight Colour"
        Me.ColorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ColorDialogButton
        '
        Me.ColorDialogButton.Location = New System.Drawing.Point(220, 90)
        Me.ColorDialogButton.Name = "ColorDialogButton"
        Me.ColorDialogButton.Size = New System.Drawing.Size(140, 28)
        Me.ColorDialogButton.TabIndex = 3
        Me.ColorDialogButton.Text = "Select Colour"
        '
        'AuxCheckBox
        '
        Me.AuxCheckBox.AutoSize = True
        Me.AuxCheckBox.Location = New System.Drawing.Point(624, 242)
        Me.AuxCheckBox.Name = "AuxCheckBox"
        Me.AuxCheckBox.Size = New System.Drawing.Size(210, 17)
        Me.AuxCheckBox.TabIndex = 8
        Me.AuxCheckBox.Text = "Show auxiliary output settings"
        '
        'TelemCheckBox
        '
        Me.TelemCheckBox.AutoSize = True
        Me.TelemCheckBox.Location = New System.Drawing.Point(624, 266)
        Me.TelemCheckBox.Name = "TelemCheckBox"
        Me.TelemCheckBox.Size = New System.Drawing.Size(290, 17)
        Me.TelemCheckBox.TabIndex = 9
        Me.TelemCheckBox.Text = "Show telemetry (flight data comms) settings"
        '
        'PrefDefaultButton
        '
        Me.PrefDefaultButton.Location = New System.Drawing.Point(620, 300)
        Me.PrefDefaultButton.Name = "PrefDefaultButton"
        Me.PrefDefaultButton.Size = New System.Drawing.Size(200, 32)
        Me.PrefDefaultButton.TabIndex = 10
        Me.PrefDefaultButton.Text = "Restore Default Preferences"
        '
        'VersionCheckButton
        '
        Me.VersionCheckButton.Location = New System.Drawing.Point(620, 340)
        Me.VersionCheckButton.Name = "VersionCheckButton"
        Me.VersionCheckButton.Size = New System.Drawing.Size(200, 32)
        Me.VersionCheckButton.TabIndex = 11
        Me.VersionCheckButton.Text = "Check for Updates"
        '
        'StatusUpdateTimer
        '
        Me.StatusUpdateTimer.Enabled = True
        Me.StatusUpdateTimer.Interval = 200
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.StatusBar})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.StatusBar = Me.StatusBar
        '
        'StatusBar
        '
        Me.StatusBar.BarName = "Status bar"
        Me.StatusBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.StatusBar.Text = "Status bar"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Name = "barDockControlTop"
        Me.barDockControlTop.Size = New System.Drawing.Size(1016, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 710)
        Me.barDockControlBottom.Name = "barDockControlBottom"
        Me.barDockControlBottom.Size = New System.Drawing.Size(1016, 24)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Name = "barDockControlLeft"
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 710)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1016, 0)
        Me.barDockControlRight.Name = "barDockControlRight"
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 710)
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.XtraTabControl)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = mDACS_Version
        Me.XtraTabControl.ResumeLayout(False)
        Me.FlightAnalysisPage.ResumeLayout(False)
        Me.FlightSimulatorPage.ResumeLayout(False)
        Me.DiagnosticToolsPage.ResumeLayout(False)
        Me.SetpointManagerPage.ResumeLayout(False)
        Me.SystemPreferences.ResumeLayout(False)
        Me.SystemPreferences.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.AnalysisToolPanel.ResumeLayout(False)
        Me.AnalysisButtonPanel.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ProfilePanel.ResumeLayout(False)
        Me.ProfilePanel.PerformLayout()
        Me.GraphControlPanel.ResumeLayout(False)
        Me.GraphControlPanel.PerformLayout()
        Me.CursorPanel.ResumeLayout(False)
        Me.CursorPanel.PerformLayout()
        Me.SimulatorGraphPanel.ResumeLayout(False)
        Me.SimulatorToolPanel.ResumeLayout(False)
        Me.SimulatorButtonPanel.ResumeLayout(False)
        Me.SimulatorButtonPanel.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SimBuilderPanel.ResumeLayout(False)
        Me.SimBuilderPanel.PerformLayout()
        Me.SimMonitorPanel.ResumeLayout(False)
        Me.SimMonitorPanel.PerformLayout()
        CType(Me.ElevationTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BurntimeTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VelocityTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescentTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DiagnosticButtonPanel.ResumeLayout(False)
        Me.ContinuityGroup.ResumeLayout(False)
        Me.ContinuityGroup.PerformLayout()
        Me.VoltageGroup.ResumeLayout(False)
        Me.VoltageGroup.PerformLayout()
        Me.BaroGroup.ResumeLayout(False)
        Me.BaroGroup.PerformLayout()
        Me.TempGroup.ResumeLayout(False)
        Me.TempGroup.PerformLayout()
        Me.UserGroup.ResumeLayout(False)
        Me.UserGroup.PerformLayout()
        Me.OutputGroup.ResumeLayout(False)
        Me.OutputPanel.ResumeLayout(False)
        Me.SetpointButtonPanel.ResumeLayout(False)
        Me.ElevationGroupBox.ResumeLayout(False)
        Me.ElevationGroupBox.PerformLayout()
        Me.DeploymentGroup.ResumeLayout(False)
        Me.DeploymentGroup.PerformLayout()
        Me.MiscGroup.ResumeLayout(False)
        Me.MiscGroup.PerformLayout()
        Me.NameGroup.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.AudioGroup.ResumeLayout(False)
        Me.AudioGroup.PerformLayout()
        Me.UnitsGroup.ResumeLayout(False)
        Me.UnitsGroup.PerformLayout()
        Me.CommGroup.ResumeLayout(False)
        Me.CommGroup.PerformLayout()
        Me.AuxGroup.ResumeLayout(False)
        Me.AuxGroup.PerformLayout()
        Me.OCSGroup.ResumeLayout(False)
        CType(Me.ArmAdjust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainAdjust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LVAdjust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PiezoAdjust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DrogueDelayAdjust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OCVAdjust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ATIAdjust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ACVAdjust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OCSPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CommGroupBox.ResumeLayout(False)
        Me.CommGroupBox.PerformLayout()
        Me.AltUnitsGroupBox.ResumeLayout(False)
        Me.AltUnitsGroupBox.PerformLayout()
        Me.TempUnitsGroupBox.ResumeLayout(False)
        Me.TempUnitsGroupBox.PerformLayout()
        Me.VelocityUnitsGroup.ResumeLayout(False)
        Me.VelocityUnitsGroup.PerformLayout()
        Me.RHGroupBox.ResumeLayout(False)
        Me.RHGroupBox.PerformLayout()
        Me.SmoothingGroupBox.ResumeLayout(False)
        Me.SmoothingGroupBox.PerformLayout()
        Me.FilePathGroupBox.ResumeLayout(False)
        Me.SettingsGroup.ResumeLayout(False)
        CType(Me.RHUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LaunchTempUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApogeeTempUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PointsUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FontPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
