<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control below is declared WithEvents, so any method with a Handles clause naming it is
    ''' attached when the designer assigns the field, and assigning a new instance to the field
    ''' moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents SettingsButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SettingsButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SettingsButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OCSGroup As System.Windows.Forms.GroupBox
    Friend WithEvents OCSPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents NameGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SetFileNameLabel As System.Windows.Forms.Label
    Friend WithEvents SettingsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents AnalyzeButton9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AnalyzeButton10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents VersionCheckButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents VelocityUnitsGroup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' VelMPHButton, VelMPSButton, VelFPSButton and VelKPHButton are RadioButtons; WinForms
    ''' unchecks the others automatically only when they share one parent container, and a
    ''' CheckedChanged handler fires both for the button being cleared and for the one being set.
    ''' </summary>
    Friend WithEvents VelMPHButton As System.Windows.Forms.RadioButton
    Friend WithEvents VelMPSButton As System.Windows.Forms.RadioButton
    Friend WithEvents VelFPSButton As System.Windows.Forms.RadioButton
    Friend WithEvents ColorDialogButton As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' ColorDialog1 and FontDialog1 keep their last Color and Font between ShowDialog calls, so
    ''' reopening a dialog starts from the previous choice; read them only when ShowDialog returns
    ''' DialogResult.OK.
    ''' </summary>
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ColorLabel As System.Windows.Forms.Label
    Friend WithEvents FontButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SizeLabel As System.Windows.Forms.Label
    Friend WithEvents FontPanel As System.Windows.Forms.Panel
    Friend WithEvents FontLabel As System.Windows.Forms.Label
    Friend WithEvents OutOps As System.Windows.Forms.Label
    Friend WithEvents OutOpsLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' OCVAdjust, like ApogeeTempUpDown and LaunchTempUpDown, exposes Value as a Decimal, so code
    ''' needing a Double or Integer must convert it; assigning a value outside Minimum to Maximum in
    ''' code throws ArgumentOutOfRangeException rather than clamping.
    ''' </summary>
    Friend WithEvents OCVAdjust As System.Windows.Forms.NumericUpDown
    Friend WithEvents SettingsButton8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ZoomInButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ZoomOutButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ControlsLabel As System.Windows.Forms.Label
    Friend WithEvents ItemsLabel As System.Windows.Forms.Label
    Friend WithEvents TempBox As System.Windows.Forms.CheckBox
    Friend WithEvents PowerLabel As System.Windows.Forms.Label
    Friend WithEvents ContLabel As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DMode3Button As System.Windows.Forms.RadioButton
    Friend WithEvents AuxLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' AuxGauge is a DigitalGauge, which is shown through a GaugeControl such as GaugeControl5
    ''' rather than as a standalone control.
    ''' </summary>
    Friend WithEvents GaugeControl5 As DevExpress.XtraGauges.Win.GaugeControl
    Friend WithEvents AuxGauge As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents SettingsButton9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents NotesButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents CursorPanel As System.Windows.Forms.Panel
    Friend WithEvents CursorLabel As System.Windows.Forms.Label
    Friend WithEvents CursorBox As System.Windows.Forms.CheckBox
    Friend WithEvents VoltCV As System.Windows.Forms.Label
    Friend WithEvents TempCV As System.Windows.Forms.Label
    Friend WithEvents VelCV As System.Windows.Forms.Label
    Friend WithEvents AltCV As System.Windows.Forms.Label
    Friend WithEvents LabelVolt As System.Windows.Forms.Label
    Friend WithEvents LabelTemp As System.Windows.Forms.Label
    Friend WithEvents LabelVel As System.Windows.Forms.Label
    Friend WithEvents LabelAlt As System.Windows.Forms.Label
    Friend WithEvents VelKPHButton As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LegendLabel As System.Windows.Forms.Label
    Friend WithEvents AuxCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TelemCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ApogeeTempLabel As System.Windows.Forms.Label
    Friend WithEvents ApogeeTempUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents LaunchTempLabel As System.Windows.Forms.Label
    Friend WithEvents LaunchTempUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents GeoButton As System.Windows.Forms.RadioButton
    Friend WithEvents AtmosphereButton As System.Windows.Forms.RadioButton
    Friend WithEvents DiagButton5 As DevExpress.XtraEditors.SimpleButton

#Region " Private Member Variables "

    ''' <summary>
    ''' Shared, so one value is seen by every MainForm instance and by any code that reaches it
    ''' through the class name; as a Boolean it starts False until set.
    ''' </summary>
    Public Shared SystemRunning As Boolean

    ' Revision information:
    Public Const mDACS_Revision As String = "v1.55"
    ''' <summary>
    ''' Built at compile time from mDACS_Revision, so changing the revision constant updates this
    ''' text with no other edit; both are Const and cannot be changed at run time.
    ''' </summary>
    Public Const mDACS_Version As String = "mDACS Version " & mDACS_Revision

    ''' <summary>
    ''' Public and False by default, so personal notes updates stay off until some code sets it.
    ''' </summary>
    Public NoteUpdates As Boolean                           ' Controls personal notes updates

    ''' <summary>
    ''' Starts False; being Private, only MainForm's own code can set or clear it.
    ''' </summary>
    Private LoadingSettings As Boolean
    ''' <summary>
    ''' Starts False, so no redraw is requested until code sets it.
    ''' </summary>
    Private GraphUpdateReqd As Boolean                      ' Flag used to determine if the graph needs to be redrawn
    ''' <summary>
    ''' Starts as Nothing until first assigned, so code that reads it must allow for Nothing.
    ''' </summary>
    Private CommThreadMessage As String                     ' Variable used to communicate CommThread events to the main GUI
    ''' <summary>
    ''' Starts at 0; incrementing past Integer.MaxValue raises OverflowException under Visual
    ''' Basic's default checked integer arithmetic.
    ''' </summary>
    Private DiagLoopCounter As Integer

#End Region

End Class
