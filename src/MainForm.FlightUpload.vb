Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private WithEvents DigitalBackgroundLayerComponent7 As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent

    Private Sub AnalyzeButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalyzeButton1.Click


        StartHostConnect()

    End Sub


    ''' <summary>
    ''' Fetches the current flight from the unit, then opens the flight data manager with
    ''' FlightManagerLoadOperation set to True.
    ''' </summary>
    Private Sub AnalyzeButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalyzeButton2.Click
        ' Outside host mode the click does nothing.
        If CommMode = CommModes.HostMode Then
            ' The event is cleared before HostRequest is set, so a signal left over from an
            ' earlier request cannot release the wait below at once. WaitOne has no timeout, so
            ' this handler, and with it the form's UI thread, stays blocked until the request is
            ' signalled complete.
            HostRequestCompletionEvent.Reset()

            ' Flag the server to request the current flight from the PCM unit.
            HostRequest = HostRequestModes.FlightDataSegmentTest

            ' Wait for the current flight data to be returned.
            HostRequestCompletionEvent.WaitOne()

            ' Host mode is tested again after the wait, so the manager opens only if CommMode is
            ' still HostMode once the data request has finished.
            If CommMode = CommModes.HostMode Then
                ' Start the flight data manager.
                FlightDataManagerForm.FlightManagerLoadOperation = True
                ' ShowDialog is modal and returns only when the manager closes. The load flag set
                ' just above, True here, is the only difference from AnalyzeButton3_Click.
                FlightDataManagerForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same fetch-then-open sequence as AnalyzeButton2_Click, but the manager opens with
    ''' FlightManagerLoadOperation set to False.
    ''' </summary>
    Private Sub AnalyzeButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalyzeButton3.Click
        If CommMode = CommModes.HostMode Then
            ' Same reset-before-request order as in AnalyzeButton2_Click. Reversing it could let a
            ' stale signal end the wait before the new data arrives.
            HostRequestCompletionEvent.Reset()

            ' Flag the server to request the current flight from the PCM unit.
            HostRequest = HostRequestModes.FlightDataSegmentTest

            ' Wait for the current flight data to be returned.
            HostRequestCompletionEvent.WaitOne()

            ' Rechecked after the wait for the same reason as in AnalyzeButton2_Click.
            If CommMode = CommModes.HostMode Then
                ' Start the flight data manager.
                FlightDataManagerForm.FlightManagerLoadOperation = False
                ' Opened with FlightManagerLoadOperation False, unlike AnalyzeButton2_Click.
                FlightDataManagerForm.ShowDialog()
            End If
        End If
    End Sub


End Class
