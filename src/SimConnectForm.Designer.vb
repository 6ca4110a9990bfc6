<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SimConnectForm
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
        Me.WaitLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'WaitLabel
        '
        Me.WaitLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WaitLabel.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.WaitLabel.Name = "WaitLabel"
        Me.WaitLabel.TabIndex = 0
        Me.WaitLabel.Text = "Waiting for the altimeter to start simulation mode..."
        Me.WaitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SimConnectForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 160)
        Me.Controls.Add(Me.WaitLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "SimConnectForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Simulation Mode - Waiting for the Altimeter"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WaitLabel As System.Windows.Forms.Label

End Class
