<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CommErrorForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CommErrorForm))
        Me.CommErrorFormCloseButton = New DevExpress.XtraEditors.SimpleButton
        Me.ErrorLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'CommErrorFormCloseButton
        '
        Me.CommErrorFormCloseButton.Image = CType(resources.GetObject("CommErrorFormCloseButton.Image"), System.Drawing.Image)
        Me.CommErrorFormCloseButton.Location = New System.Drawing.Point(172, 124)
        Me.CommErrorFormCloseButton.Name = "CommErrorFormCloseButton"
        Me.CommErrorFormCloseButton.Size = New System.Drawing.Size(75, 38)
        Me.CommErrorFormCloseButton.TabIndex = 2
        Me.CommErrorFormCloseButton.Text = "OK"
        '
        'ErrorLabel
        '
        Me.ErrorLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorLabel.Location = New System.Drawing.Point(65, 21)
        Me.ErrorLabel.Name = "ErrorLabel"
        Me.ErrorLabel.Size = New System.Drawing.Size(300, 91)
        Me.ErrorLabel.TabIndex = 3
        Me.ErrorLabel.Text = "Error Message"
        Me.ErrorLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CommErrorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(426, 182)
        Me.ControlBox = False
        Me.Controls.Add(Me.ErrorLabel)
        Me.Controls.Add(Me.CommErrorFormCloseButton)
        Me.Name = "CommErrorForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "mDACS Communication Error"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CommErrorFormCloseButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ErrorLabel As System.Windows.Forms.Label
End Class
