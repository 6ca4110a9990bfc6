<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LegendPrinterForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LegendPrinterForm))
        Me.PrintDIPButton = New DevExpress.XtraEditors.SimpleButton
        Me.PrintAUXButton = New DevExpress.XtraEditors.SimpleButton
        Me.PrintBASEButton = New DevExpress.XtraEditors.SimpleButton
        Me.PrintTELEMButton = New DevExpress.XtraEditors.SimpleButton
        Me.SuspendLayout()
        '
        'PrintDIPButton
        '
        Me.PrintDIPButton.Image = CType(resources.GetObject("PrintDIPButton.Image"), System.Drawing.Image)
        Me.PrintDIPButton.Location = New System.Drawing.Point(37, 153)
        Me.PrintDIPButton.Name = "PrintDIPButton"
        Me.PrintDIPButton.Size = New System.Drawing.Size(233, 37)
        Me.PrintDIPButton.TabIndex = 1
        Me.PrintDIPButton.Text = "DIP / POST Code Legend Sheet"
        '
        'PrintAUXButton
        '
        Me.PrintAUXButton.Image = CType(resources.GetObject("PrintAUXButton.Image"), System.Drawing.Image)
        Me.PrintAUXButton.Location = New System.Drawing.Point(37, 110)
        Me.PrintAUXButton.Name = "PrintAUXButton"
        Me.PrintAUXButton.Size = New System.Drawing.Size(233, 37)
        Me.PrintAUXButton.TabIndex = 2
        Me.PrintAUXButton.Text = "AUX Settings Legend Sheet"
        '
        'PrintBASEButton
        '
        Me.PrintBASEButton.Image = CType(resources.GetObject("PrintBASEButton.Image"), System.Drawing.Image)
        Me.PrintBASEButton.Location = New System.Drawing.Point(37, 24)
        Me.PrintBASEButton.Name = "PrintBASEButton"
        Me.PrintBASEButton.Size = New System.Drawing.Size(233, 37)
        Me.PrintBASEButton.TabIndex = 3
        Me.PrintBASEButton.Text = "BASE Settings Legend Sheet"
        '
        'PrintTELEMButton
        '
        Me.PrintTELEMButton.Image = CType(resources.GetObject("PrintTELEMButton.Image"), System.Drawing.Image)
        Me.PrintTELEMButton.Location = New System.Drawing.Point(37, 67)
        Me.PrintTELEMButton.Name = "PrintTELEMButton"
        Me.PrintTELEMButton.Size = New System.Drawing.Size(233, 37)
        Me.PrintTELEMButton.TabIndex = 4
        Me.PrintTELEMButton.Text = "TELEMETRY Settings Legend Sheet"
        '
        'LegendPrinterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(316, 218)
        Me.Controls.Add(Me.PrintTELEMButton)
        Me.Controls.Add(Me.PrintBASEButton)
        Me.Controls.Add(Me.PrintAUXButton)
        Me.Controls.Add(Me.PrintDIPButton)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LegendPrinterForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "mDACS Legend Sheet Printer Utility"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PrintDIPButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PrintAUXButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PrintBASEButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PrintTELEMButton As DevExpress.XtraEditors.SimpleButton

End Class
