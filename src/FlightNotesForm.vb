Public Class FlightNotesForm

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        ' Hiding keeps the form and its notes alive; with ControlBox off, this is the only exit.
        Me.Hide()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' indicate that note info has now been updated & needs saved to database
        MainForm.NoteUpdates = True
    End Sub

    
    Private Sub FlightNotesForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        CloseButton.Focus()
    End Sub
End Class
