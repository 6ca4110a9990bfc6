''' <summary>
''' Dialog form whose close button does nothing but close it.
''' </summary>
Public Class CommErrorForm

    Private Sub CommErrorFormCloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommErrorFormCloseButton.Click
        Me.Close()
    End Sub
End Class
