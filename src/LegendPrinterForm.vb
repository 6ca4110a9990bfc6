''' <summary>
''' Each button only forwards to a MainForm print routine; this form prints nothing itself.
''' </summary>
Public Class LegendPrinterForm


    ''' <summary>
    ''' Each handler below makes a single MainForm call and waits for it to return, so any failure
    ''' or dialog from that routine surfaces on this form's click.
    ''' </summary>
    Private Sub PrintBASEButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintBASEButton.Click

        MainForm.PrintBasicLegendSheet()

    End Sub

  
    Private Sub LegendExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Hiding instead of closing leaves the form undisposed, so the same instance can be shown
        ' again with its state intact.
        Me.Hide()

    End Sub


    Private Sub PrintTELEMButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintTELEMButton.Click

        MainForm.PrintTelemetryLegendSheet()

    End Sub

    Private Sub PrintAUXButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintAUXButton.Click

        MainForm.PrintAuxLegendSheet()

    End Sub

    Private Sub PrintDIPButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintDIPButton.Click

        MainForm.PrintDIPLegendSheet()

    End Sub
End Class
