' Declares the main form's status-bar button items and chart constant lines as fields, builds the
' designer layout in the constructor, and releases the designer components on disposal.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private SpaceLabel As New DevExpress.XtraBars.BarButtonItem
    Private StatusLabel1 As New DevExpress.XtraBars.BarButtonItem
    Private CommStatusGlyph As New DevExpress.XtraBars.BarButtonItem
    Private CommPortLabel As New DevExpress.XtraBars.BarButtonItem
    Private StatusLabel2 As New DevExpress.XtraBars.BarButtonItem
    Private CommStatusLabel As New DevExpress.XtraBars.BarButtonItem
    Private StatusLabel3 As New DevExpress.XtraBars.BarButtonItem
    Private ConnectStatusLabel As New DevExpress.XtraBars.BarButtonItem
    Private VersionLabel As New DevExpress.XtraBars.BarButtonItem
    Private StatusLabel4 As New DevExpress.XtraBars.BarButtonItem
    Private FirmwareStatusLabel As New DevExpress.XtraBars.BarButtonItem
    ' These ConstantLines are used for the cursor box and settings marker bars on the graph
    Public CursorLine As New DevExpress.XtraCharts.ConstantLine("Cursor")
    Public DrogueLine As New DevExpress.XtraCharts.ConstantLine("Drogue")
    Public MainLine As New DevExpress.XtraCharts.ConstantLine("Main")
    Public AuxLine As New DevExpress.XtraCharts.ConstantLine("Aux")

    ''' <summary>
    ''' Field initializers run before this body, so every bar item and constant line already exists
    ''' when InitializeComponent builds the designer layout.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False on the finalizer path, so managed components are released only on
            ' an explicit Dispose; the Finally still lets the base form clean up if this throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
