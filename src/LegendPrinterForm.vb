''' <summary>
''' Each button only forwards to a MainForm print routine; this form prints nothing itself.
''' </summary>
Public Class LegendPrinterForm


    Private Sub PrintBASELegend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintBASEButton.Click

        MainForm.PrintBasicLegendSheet()

    End Sub

  
    Private Sub LegendExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Hide()

    End Sub


    ''' <summary>
    ''' Wired to PrintTELEMButton by its Handles clause, despite the name.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintTELEMButton.Click

        MainForm.PrintTelemetryLegendSheet()

    End Sub

    Private Sub PrintAUXButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintAUXButton.Click

        MainForm.PrintAuxLegendSheet()

    End Sub

    Private Sub PrintDIPButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintDIPButton.Click

        MainForm.PrintDIPLegendSheet()

    End Sub
End Class
