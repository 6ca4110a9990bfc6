Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Core.Model
Imports DevExpress.XtraGauges.Win.Base
Imports DevExpress.XtraGauges.Core.Drawing
Imports DevExpress.XtraGauges.Win

Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents TempUnitsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents CelsiusButton As System.Windows.Forms.RadioButton
    Friend WithEvents FahrenheitButton As System.Windows.Forms.RadioButton
    Friend WithEvents AltUnitsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents MetersButton As System.Windows.Forms.RadioButton
    Friend WithEvents FeetButton As System.Windows.Forms.RadioButton
    Friend WithEvents RePlotButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RHGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RHUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProfilePanel As System.Windows.Forms.Panel
    Friend WithEvents ProfileLabel15 As System.Windows.Forms.Label
    Friend WithEvents ProfileLabel14 As System.Windows.Forms.Label
    Friend WithEvents ProfileLabel11 As System.Windows.Forms.Label
    Friend WithEvents ProfileLabel10 As System.Windows.Forms.Label
    Friend WithEvents ProfileLabel8 As System.Windows.Forms.Label
    Friend WithEvents ProfileLabel7 As System.Windows.Forms.Label
    Friend WithEvents ProfileLabel6 As System.Windows.Forms.Label
    Friend WithEvents ProfileLabel5 As System.Windows.Forms.Label
    Friend WithEvents ProfileLabel4 As System.Windows.Forms.Label
    Friend WithEvents ProfileLabel3 As System.Windows.Forms.Label
    Friend WithEvents ProfileLabel2 As System.Windows.Forms.Label
    Friend WithEvents ProfileLabel1 As System.Windows.Forms.Label
    Friend WithEvents FlightProfilerLabel As System.Windows.Forms.Label
    Friend WithEvents DescentTimeLabel As System.Windows.Forms.Label
    Friend WithEvents VelLabel As System.Windows.Forms.Label
    Friend WithEvents PeakLabel As System.Windows.Forms.Label
    Friend WithEvents MainRateLabel As System.Windows.Forms.Label
    Friend WithEvents DrogRateLabel As System.Windows.Forms.Label
    Friend WithEvents LVoltLabel As System.Windows.Forms.Label
    Friend WithEvents PUVoltLabel As System.Windows.Forms.Label
    Friend WithEvents LoTempLabel As System.Windows.Forms.Label
    Friend WithEvents LTempLabel As System.Windows.Forms.Label
    Friend WithEvents PUTempLabel As System.Windows.Forms.Label
    Friend WithEvents AscentLabel As System.Windows.Forms.Label
    Friend WithEvents PadLabel As System.Windows.Forms.Label
    Friend WithEvents FilePathGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents FolderButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents DataPathLabel As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents FlightFileLabel As System.Windows.Forms.Label
    Friend WithEvents ProfileLabel13 As System.Windows.Forms.Label
    Friend WithEvents AltSmoothCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SmoothingGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents PointsLabel As System.Windows.Forms.Label
    Friend WithEvents PointsUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents TMAButton As System.Windows.Forms.RadioButton
    Friend WithEvents SMAButton As System.Windows.Forms.RadioButton
    Friend WithEvents RHLabel As System.Windows.Forms.Label
    Friend WithEvents VelSmoothCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AnalyzeButton7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DiagButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DiagButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DiagButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OutputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents UserGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonLabel As System.Windows.Forms.Label
    Friend WithEvents BaroGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TempGroup As System.Windows.Forms.GroupBox
    Friend WithEvents VoltageGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ContinuityGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MainLabel As System.Windows.Forms.Label
    Friend WithEvents DrogueLabel As System.Windows.Forms.Label
    Friend WithEvents Gauge6 As DevExpress.XtraGauges.Win.GaugeControl
    Friend WithEvents PSIGauge As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
    Private WithEvents DigitalBackgroundLayerComponent6 As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
    Friend WithEvents Gauge5 As DevExpress.XtraGauges.Win.GaugeControl
    Friend WithEvents BaroGauge As DevExpress.XtraGauges.Win.Gauges.Circular.CircularGauge
    Private WithEvents ArcScaleBackgroundLayerComponent2 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent
    Private WithEvents ArcScaleComponent2 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent
    Private WithEvents ArcScaleNeedleComponent2 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent
    Private WithEvents ArcScaleSpindleCapComponent2 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleSpindleCapComponent
    Friend WithEvents Gauge4 As DevExpress.XtraGauges.Win.GaugeControl
    Friend WithEvents VoltGauge As DevExpress.XtraGauges.Win.Gauges.Circular.CircularGauge
    Private WithEvents ArcScaleBackgroundLayerComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent
    Private WithEvents ArcScaleComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent
    Private WithEvents ArcScaleNeedleComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent
    Private WithEvents ArcScaleSpindleCapComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleSpindleCapComponent
    Friend WithEvents Gauge2 As DevExpress.XtraGauges.Win.GaugeControl
    Friend WithEvents MainGauge As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
    Private WithEvents DigitalBackgroundLayerComponent5 As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
    Friend WithEvents Gauge1 As DevExpress.XtraGauges.Win.GaugeControl
    Friend WithEvents DrogueGauge As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
    Private WithEvents DigitalBackgroundLayerComponent4 As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
End Class
