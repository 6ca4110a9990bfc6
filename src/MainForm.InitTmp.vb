Partial Class MainForm
    Private Sub InitializeComponent()
    End Sub
End Class
