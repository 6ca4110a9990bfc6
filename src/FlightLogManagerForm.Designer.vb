<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FlightLogManagerForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FlightLogManagerForm))
        Me.LogReadButton = New DevExpress.XtraEditors.SimpleButton
        Me.LogStatsResetButton = New DevExpress.XtraEditors.SimpleButton
        Me.LogStatsGroupBox = New System.Windows.Forms.GroupBox
        Me.LogData14 = New System.Windows.Forms.Label
        Me.LogData13 = New System.Windows.Forms.Label
        Me.LogData12 = New System.Windows.Forms.Label
        Me.LogLabel14 = New System.Windows.Forms.Label
        Me.LogLabel13 = New System.Windows.Forms.Label
        Me.LogLabel12 = New System.Windows.Forms.Label
        Me.FlightLogDataGroupBox = New System.Windows.Forms.GroupBox
        Me.TempLabel = New System.Windows.Forms.Label
        Me.ChuteLabel = New System.Windows.Forms.Label
        Me.TimingLabel = New System.Windows.Forms.Label
        Me.FlightLabel = New System.Windows.Forms.Label
        Me.LogData11 = New System.Windows.Forms.Label
        Me.LogData10 = New System.Windows.Forms.Label
        Me.LogData9 = New System.Windows.Forms.Label
        Me.LogData8 = New System.Windows.Forms.Label
        Me.LogData7 = New System.Windows.Forms.Label
        Me.LogData6 = New System.Windows.Forms.Label
        Me.LogData5 = New System.Windows.Forms.Label
        Me.LogData4 = New System.Windows.Forms.Label
        Me.LogData3 = New System.Windows.Forms.Label
        Me.LogData2 = New System.Windows.Forms.Label
        Me.LogLabel11 = New System.Windows.Forms.Label
        Me.LogLabel10 = New System.Windows.Forms.Label
        Me.LogLabel9 = New System.Windows.Forms.Label
        Me.LogLabel8 = New System.Windows.Forms.Label
        Me.LogLabel7 = New System.Windows.Forms.Label
        Me.LogLabel6 = New System.Windows.Forms.Label
        Me.LogLabel5 = New System.Windows.Forms.Label
        Me.LogLabel4 = New System.Windows.Forms.Label
        Me.LogLabel3 = New System.Windows.Forms.Label
        Me.LogLabel2 = New System.Windows.Forms.Label
        Me.LogStatsGroupBox.SuspendLayout()
        Me.FlightLogDataGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'LogReadButton
        '
        Me.LogReadButton.Image = CType(resources.GetObject("LogReadButton.Image"), System.Drawing.Image)
        Me.LogReadButton.Location = New System.Drawing.Point(89, 339)
        Me.LogReadButton.Name = "LogReadButton"
        Me.LogReadButton.Size = New System.Drawing.Size(96, 28)
        Me.LogReadButton.TabIndex = 14
        Me.LogReadButton.Text = "Read Log"
        '
        'LogStatsResetButton
        '
        Me.LogStatsResetButton.Image = CType(resources.GetObject("LogStatsResetButton.Image"), System.Drawing.Image)
        Me.LogStatsResetButton.Location = New System.Drawing.Point(226, 339)
        Me.LogStatsResetButton.Name = "LogStatsResetButton"
        Me.LogStatsResetButton.Size = New System.Drawing.Size(96, 28)
        Me.LogStatsResetButton.TabIndex = 15
        Me.LogStatsResetButton.Text = "Reset Stats"
        '
        'LogStatsGroupBox
        '
        Me.LogStatsGroupBox.Controls.Add(Me.LogData14)
        Me.LogStatsGroupBox.Controls.Add(Me.LogData13)
        Me.LogStatsGroupBox.Controls.Add(Me.LogData12)
        Me.LogStatsGroupBox.Controls.Add(Me.LogLabel14)
        Me.LogStatsGroupBox.Controls.Add(Me.LogLabel13)
        Me.LogStatsGroupBox.Controls.Add(Me.LogLabel12)
        Me.LogStatsGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogStatsGroupBox.Location = New System.Drawing.Point(12, 228)
        Me.LogStatsGroupBox.Name = "LogStatsGroupBox"
        Me.LogStatsGroupBox.Size = New System.Drawing.Size(385, 102)
        Me.LogStatsGroupBox.TabIndex = 34
        Me.LogStatsGroupBox.TabStop = False
        Me.LogStatsGroupBox.Text = "Flight Log Statistics"
        '
        'LogData14
        '
        Me.LogData14.BackColor = System.Drawing.SystemColors.Info
        Me.LogData14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogData14.Location = New System.Drawing.Point(227, 69)
        Me.LogData14.Margin = New System.Windows.Forms.Padding(0)
        Me.LogData14.Name = "LogData14"
        Me.LogData14.Size = New System.Drawing.Size(139, 16)
        Me.LogData14.TabIndex = 36
        Me.LogData14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LogData13
        '
        Me.LogData13.BackColor = System.Drawing.SystemColors.Info
        Me.LogData13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogData13.Location = New System.Drawing.Point(227, 47)
        Me.LogData13.Margin = New System.Windows.Forms.Padding(0)
        Me.LogData13.Name = "LogData13"
        Me.LogData13.Size = New System.Drawing.Size(139, 16)
        Me.LogData13.TabIndex = 35
        Me.LogData13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LogData12
        '
        Me.LogData12.BackColor = System.Drawing.SystemColors.Info
        Me.LogData12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogData12.Location = New System.Drawing.Point(227, 25)
        Me.LogData12.Margin = New System.Windows.Forms.Padding(0)
        Me.LogData12.Name = "LogData12"
        Me.LogData12.Size = New System.Drawing.Size(139, 16)
        Me.LogData12.TabIndex = 34
        Me.LogData12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LogLabel14
        '
        Me.LogLabel14.AutoSize = True
        Me.LogLabel14.Location = New System.Drawing.Point(16, 72)
        Me.LogLabel14.Name = "LogLabel14"
        Me.LogLabel14.Size = New System.Drawing.Size(114, 13)
        Me.LogLabel14.TabIndex = 16
        Me.LogLabel14.Text = "Total Ascent Elevation"
        '
        'LogLabel13
        '
        Me.LogLabel13.AutoSize = True
        Me.LogLabel13.Location = New System.Drawing.Point(16, 50)
        Me.LogLabel13.Name = "LogLabel13"
        Me.LogLabel13.Size = New System.Drawing.Size(99, 13)
        Me.LogLabel13.TabIndex = 15
        Me.LogLabel13.Text = "Total Flight Minutes"
        '
        'LogLabel12
        '
        Me.LogLabel12.AutoSize = True
        Me.LogLabel12.Location = New System.Drawing.Point(17, 27)
        Me.LogLabel12.Name = "LogLabel12"
        Me.LogLabel12.Size = New System.Drawing.Size(64, 13)
        Me.LogLabel12.TabIndex = 14
        Me.LogLabel12.Text = "Total Flights"
        '
        'FlightLogDataGroupBox
        '
        Me.FlightLogDataGroupBox.Controls.Add(Me.TempLabel)
        Me.FlightLogDataGroupBox.Controls.Add(Me.ChuteLabel)
        Me.FlightLogDataGroupBox.Controls.Add(Me.TimingLabel)
        Me.FlightLogDataGroupBox.Controls.Add(Me.FlightLabel)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogData11)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogData10)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogData9)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogData8)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogData7)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogData6)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogData5)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogData4)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogData3)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogData2)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogLabel11)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogLabel10)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogLabel9)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogLabel8)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogLabel7)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogLabel6)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogLabel5)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogLabel4)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogLabel3)
        Me.FlightLogDataGroupBox.Controls.Add(Me.LogLabel2)
        Me.FlightLogDataGroupBox.Location = New System.Drawing.Point(12, 12)
        Me.FlightLogDataGroupBox.Name = "FlightLogDataGroupBox"
        Me.FlightLogDataGroupBox.Size = New System.Drawing.Size(385, 210)
        Me.FlightLogDataGroupBox.TabIndex = 35
        Me.FlightLogDataGroupBox.TabStop = False
        Me.FlightLogDataGroupBox.Text = "Flight Log Data"
        '
        'TempLabel
        '
        Me.TempLabel.AutoSize = True
        Me.TempLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TempLabel.Location = New System.Drawing.Point(205, 113)
        Me.TempLabel.Name = "TempLabel"
        Me.TempLabel.Size = New System.Drawing.Size(105, 13)
        Me.TempLabel.TabIndex = 59
        Me.TempLabel.Text = "Temperature Monitor"
        '
        'ChuteLabel
        '
        Me.ChuteLabel.AutoSize = True
        Me.ChuteLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChuteLabel.Location = New System.Drawing.Point(205, 25)
        Me.ChuteLabel.Name = "ChuteLabel"
        Me.ChuteLabel.Size = New System.Drawing.Size(98, 13)
        Me.ChuteLabel.TabIndex = 58
        Me.ChuteLabel.Text = "Chute Performance"
        '
        'TimingLabel
        '
        Me.TimingLabel.AutoSize = True
        Me.TimingLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimingLabel.Location = New System.Drawing.Point(16, 113)
        Me.TimingLabel.Name = "TimingLabel"
        Me.TimingLabel.Size = New System.Drawing.Size(66, 13)
        Me.TimingLabel.TabIndex = 57
        Me.TimingLabel.Text = "Flight Times "
        '
        'FlightLabel
        '
        Me.FlightLabel.AutoSize = True
        Me.FlightLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlightLabel.Location = New System.Drawing.Point(16, 25)
        Me.FlightLabel.Name = "FlightLabel"
        Me.FlightLabel.Size = New System.Drawing.Size(95, 13)
        Me.FlightLabel.TabIndex = 56
        Me.FlightLabel.Text = "Flight Performance"
        '
        'LogData11
        '
        Me.LogData11.BackColor = System.Drawing.SystemColors.Info
        Me.LogData11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogData11.Location = New System.Drawing.Point(316, 179)
        Me.LogData11.Margin = New System.Windows.Forms.Padding(0)
        Me.LogData11.Name = "LogData11"
        Me.LogData11.Size = New System.Drawing.Size(50, 15)
        Me.LogData11.TabIndex = 55
        Me.LogData11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LogData10
        '
        Me.LogData10.BackColor = System.Drawing.SystemColors.Info
        Me.LogData10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogData10.Location = New System.Drawing.Point(316, 157)
        Me.LogData10.Margin = New System.Windows.Forms.Padding(0)
        Me.LogData10.Name = "LogData10"
        Me.LogData10.Size = New System.Drawing.Size(50, 15)
        Me.LogData10.TabIndex = 54
        Me.LogData10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LogData9
        '
        Me.LogData9.BackColor = System.Drawing.SystemColors.Info
        Me.LogData9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogData9.Location = New System.Drawing.Point(316, 134)
        Me.LogData9.Margin = New System.Windows.Forms.Padding(0)
        Me.LogData9.Name = "LogData9"
        Me.LogData9.Size = New System.Drawing.Size(50, 15)
        Me.LogData9.TabIndex = 53
        Me.LogData9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LogData8
        '
        Me.LogData8.BackColor = System.Drawing.SystemColors.Info
        Me.LogData8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogData8.Location = New System.Drawing.Point(127, 180)
        Me.LogData8.Margin = New System.Windows.Forms.Padding(0)
        Me.LogData8.Name = "LogData8"
        Me.LogData8.Size = New System.Drawing.Size(50, 15)
        Me.LogData8.TabIndex = 52
        Me.LogData8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LogData7
        '
        Me.LogData7.BackColor = System.Drawing.SystemColors.Info
        Me.LogData7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogData7.Location = New System.Drawing.Point(127, 157)
        Me.LogData7.Margin = New System.Windows.Forms.Padding(0)
        Me.LogData7.Name = "LogData7"
        Me.LogData7.Size = New System.Drawing.Size(50, 15)
        Me.LogData7.TabIndex = 51
        Me.LogData7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LogData6
        '
        Me.LogData6.BackColor = System.Drawing.SystemColors.Info
        Me.LogData6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogData6.Location = New System.Drawing.Point(127, 135)
        Me.LogData6.Margin = New System.Windows.Forms.Padding(0)
        Me.LogData6.Name = "LogData6"
        Me.LogData6.Size = New System.Drawing.Size(50, 15)
        Me.LogData6.TabIndex = 50
        Me.LogData6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LogData5
        '
        Me.LogData5.BackColor = System.Drawing.SystemColors.Info
        Me.LogData5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogData5.Location = New System.Drawing.Point(322, 68)
        Me.LogData5.Margin = New System.Windows.Forms.Padding(0)
        Me.LogData5.Name = "LogData5"
        Me.LogData5.Size = New System.Drawing.Size(50, 15)
        Me.LogData5.TabIndex = 49
        Me.LogData5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LogData4
        '
        Me.LogData4.BackColor = System.Drawing.SystemColors.Info
        Me.LogData4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogData4.Location = New System.Drawing.Point(322, 45)
        Me.LogData4.Margin = New System.Windows.Forms.Padding(0)
        Me.LogData4.Name = "LogData4"
        Me.LogData4.Size = New System.Drawing.Size(50, 15)
        Me.LogData4.TabIndex = 48
        Me.LogData4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LogData3
        '
        Me.LogData3.BackColor = System.Drawing.SystemColors.Info
        Me.LogData3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogData3.Location = New System.Drawing.Point(133, 68)
        Me.LogData3.Margin = New System.Windows.Forms.Padding(0)
        Me.LogData3.Name = "LogData3"
        Me.LogData3.Size = New System.Drawing.Size(50, 15)
        Me.LogData3.TabIndex = 47
        Me.LogData3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LogData2
        '
        Me.LogData2.BackColor = System.Drawing.SystemColors.Info
        Me.LogData2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogData2.Location = New System.Drawing.Point(133, 45)
        Me.LogData2.Margin = New System.Windows.Forms.Padding(0)
        Me.LogData2.Name = "LogData2"
        Me.LogData2.Size = New System.Drawing.Size(50, 15)
        Me.LogData2.TabIndex = 46
        Me.LogData2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LogLabel11
        '
        Me.LogLabel11.AutoSize = True
        Me.LogLabel11.Location = New System.Drawing.Point(205, 179)
        Me.LogLabel11.Name = "LogLabel11"
        Me.LogLabel11.Size = New System.Drawing.Size(85, 13)
        Me.LogLabel11.TabIndex = 44
        Me.LogLabel11.Text = "Flight Low Temp"
        '
        'LogLabel10
        '
        Me.LogLabel10.AutoSize = True
        Me.LogLabel10.Location = New System.Drawing.Point(205, 157)
        Me.LogLabel10.Name = "LogLabel10"
        Me.LogLabel10.Size = New System.Drawing.Size(73, 13)
        Me.LogLabel10.TabIndex = 43
        Me.LogLabel10.Text = "Launch Temp"
        '
        'LogLabel9
        '
        Me.LogLabel9.AutoSize = True
        Me.LogLabel9.Location = New System.Drawing.Point(205, 135)
        Me.LogLabel9.Name = "LogLabel9"
        Me.LogLabel9.Size = New System.Drawing.Size(84, 13)
        Me.LogLabel9.TabIndex = 42
        Me.LogLabel9.Text = "Power On Temp"
        '
        'LogLabel8
        '
        Me.LogLabel8.AutoSize = True
        Me.LogLabel8.Location = New System.Drawing.Point(205, 69)
        Me.LogLabel8.Name = "LogLabel8"
        Me.LogLabel8.Size = New System.Drawing.Size(99, 13)
        Me.LogLabel8.TabIndex = 41
        Me.LogLabel8.Text = "Main Descent Rate"
        '
        'LogLabel7
        '
        Me.LogLabel7.AutoSize = True
        Me.LogLabel7.Location = New System.Drawing.Point(205, 47)
        Me.LogLabel7.Name = "LogLabel7"
        Me.LogLabel7.Size = New System.Drawing.Size(111, 13)
        Me.LogLabel7.TabIndex = 40
        Me.LogLabel7.Text = "Drogue Descent Rate"
        '
        'LogLabel6
        '
        Me.LogLabel6.AutoSize = True
        Me.LogLabel6.Location = New System.Drawing.Point(16, 179)
        Me.LogLabel6.Name = "LogLabel6"
        Me.LogLabel6.Size = New System.Drawing.Size(100, 13)
        Me.LogLabel6.TabIndex = 39
        Me.LogLabel6.Text = "Total Descent Time"
        '
        'LogLabel5
        '
        Me.LogLabel5.AutoSize = True
        Me.LogLabel5.Location = New System.Drawing.Point(16, 157)
        Me.LogLabel5.Name = "LogLabel5"
        Me.LogLabel5.Size = New System.Drawing.Size(82, 13)
        Me.LogLabel5.TabIndex = 38
        Me.LogLabel5.Text = "Time to Apogee"
        '
        'LogLabel4
        '
        Me.LogLabel4.AutoSize = True
        Me.LogLabel4.Location = New System.Drawing.Point(16, 135)
        Me.LogLabel4.Name = "LogLabel4"
        Me.LogLabel4.Size = New System.Drawing.Size(77, 13)
        Me.LogLabel4.TabIndex = 37
        Me.LogLabel4.Text = "Pad Time (min)"
        '
        'LogLabel3
        '
        Me.LogLabel3.AutoSize = True
        Me.LogLabel3.Location = New System.Drawing.Point(16, 67)
        Me.LogLabel3.Name = "LogLabel3"
        Me.LogLabel3.Size = New System.Drawing.Size(72, 13)
        Me.LogLabel3.TabIndex = 36
        Me.LogLabel3.Text = "Peak Velocity"
        '
        'LogLabel2
        '
        Me.LogLabel2.AutoSize = True
        Me.LogLabel2.Location = New System.Drawing.Point(16, 45)
        Me.LogLabel2.Name = "LogLabel2"
        Me.LogLabel2.Size = New System.Drawing.Size(74, 13)
        Me.LogLabel2.TabIndex = 35
        Me.LogLabel2.Text = "Apogee (AGL)"
        '
        'FlightLogManagerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 378)
        Me.Controls.Add(Me.FlightLogDataGroupBox)
        Me.Controls.Add(Me.LogStatsGroupBox)
        Me.Controls.Add(Me.LogStatsResetButton)
        Me.Controls.Add(Me.LogReadButton)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FlightLogManagerForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "RRC3 Flight Log Manager"
        Me.LogStatsGroupBox.ResumeLayout(False)
        Me.LogStatsGroupBox.PerformLayout()
        Me.FlightLogDataGroupBox.ResumeLayout(False)
        Me.FlightLogDataGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LogReadButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LogStatsResetButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LogStatsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents LogData14 As System.Windows.Forms.Label
    Friend WithEvents LogData13 As System.Windows.Forms.Label
    Friend WithEvents LogData12 As System.Windows.Forms.Label
    Friend WithEvents LogLabel14 As System.Windows.Forms.Label
    Friend WithEvents LogLabel13 As System.Windows.Forms.Label
    Friend WithEvents LogLabel12 As System.Windows.Forms.Label
    Friend WithEvents FlightLogDataGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents LogData11 As System.Windows.Forms.Label
    Friend WithEvents LogData10 As System.Windows.Forms.Label
    Friend WithEvents LogData9 As System.Windows.Forms.Label
    Friend WithEvents LogData8 As System.Windows.Forms.Label
    Friend WithEvents LogData7 As System.Windows.Forms.Label
    Friend WithEvents LogData6 As System.Windows.Forms.Label
    Friend WithEvents LogData5 As System.Windows.Forms.Label
    Friend WithEvents LogData4 As System.Windows.Forms.Label
    Friend WithEvents LogData3 As System.Windows.Forms.Label
    Friend WithEvents LogData2 As System.Windows.Forms.Label
    Friend WithEvents LogLabel11 As System.Windows.Forms.Label
    Friend WithEvents LogLabel10 As System.Windows.Forms.Label
    Friend WithEvents LogLabel9 As System.Windows.Forms.Label
    Friend WithEvents LogLabel8 As System.Windows.Forms.Label
    Friend WithEvents LogLabel7 As System.Windows.Forms.Label
    Friend WithEvents LogLabel6 As System.Windows.Forms.Label
    Friend WithEvents LogLabel5 As System.Windows.Forms.Label
    Friend WithEvents LogLabel4 As System.Windows.Forms.Label
    Friend WithEvents LogLabel3 As System.Windows.Forms.Label
    Friend WithEvents LogLabel2 As System.Windows.Forms.Label
    Friend WithEvents FlightLabel As System.Windows.Forms.Label
    Friend WithEvents TempLabel As System.Windows.Forms.Label
    Friend WithEvents ChuteLabel As System.Windows.Forms.Label
    Friend WithEvents TimingLabel As System.Windows.Forms.Label
End Class
