''' <summary>
''' Dialog to display downloaded Flight Log data and manage statistics
''' </summary>
Public Class FlightLogManagerForm

#Region " Form General Methods "

    ''' <summary>
    ''' Clear all data labels to blank
    ''' </summary>
    Private Sub ClearDataLabels()
        'clear flight and chute perf
        LogData2.Text = ""
        ' These labels are blanked only by the Shown handler, so they stay empty until a Read Log
        ' click fills them from CommSupport.FlightLogData.
        LogData3.Text = ""
        LogData4.Text = ""
        LogData5.Text = ""
        'clear flight times
        LogData6.Text = ""
        LogData7.Text = ""
        LogData8.Text = ""
        'clear temp monitor
        LogData9.Text = ""
        LogData10.Text = ""
        LogData11.Text = ""
        'Flight #
        LogData12.Text = ""
        'Flight Minutes
        LogData13.Text = ""
        'Flight Total Ascent Elevation
        LogData14.Text = ""

    End Sub

    ''' <summary>
    ''' Transfer downloaded flight log data for use in UI
    ''' </summary>
    Private Sub ShowDataLabels()
        'were any log flights read?
        If CommSupport.FlightLogData(0) <> &HFFFF Then
            'Flight Performance
            If My.Settings.Feet Then
                'ft
                LogData2.Text = (CommSupport.FlightLogData(1) * 65536 + CommSupport.FlightLogData(0)).ToString()
            Else
                'm
                LogData2.Text = Math.Round((CommSupport.FlightLogData(1) * 65536 + CommSupport.FlightLogData(0)) / 3.28084).ToString()
            End If
            ' Speed word 2 is shown raw for FPS, divided by 3.28084 feet per metre for MPS, and
            ' otherwise multiplied by 15/22, the ft/s to mph factor; for example, 88 becomes 60.
            If My.Settings.FPS Then
                LogData3.Text = CommSupport.FlightLogData(2).ToString()
            ElseIf My.Settings.MPS Then
                ' For example, 33 / 3.28084 is about 10.06, which rounds to 10; Math.Round rounds
                ' exact halves to the even neighbour.
                LogData3.Text = Math.Round(CommSupport.FlightLogData(2) / 3.28084).ToString()
            Else
                LogData3.Text = Math.Round(CommSupport.FlightLogData(2) * 0.681818181818182).ToString()
            End If
            ' Word 3 is divided by 60 and shown to two decimals, so 150 shows as "2.50".
            LogData6.Text = Format(CommSupport.FlightLogData(3) / 60, "0.00")
            ' Words 4 and 5 are divided by 20 rather than 60, so 50 shows as "2.50".
            LogData7.Text = Format(CommSupport.FlightLogData(4) / 20, "0.00")
            LogData8.Text = Format(CommSupport.FlightLogData(5) / 20, "0.00")

            ' This is the same three-way unit choice as for word 2, applied to words 6 and 7.
            If My.Settings.FPS Then
                LogData4.Text = CStr(CommSupport.FlightLogData(6))
                LogData5.Text = CStr(CommSupport.FlightLogData(7))
            ElseIf My.Settings.MPS Then
                LogData4.Text = Math.Round(CommSupport.FlightLogData(6) / 3.28084).ToString()
                LogData5.Text = Math.Round(CommSupport.FlightLogData(7) / 3.28084).ToString()
            Else
                LogData4.Text = Math.Round(CommSupport.FlightLogData(6) * 0.681818181818182).ToString()
                LogData5.Text = Math.Round(CommSupport.FlightLogData(7) * 0.681818181818182).ToString()
            End If

            'Temperature Monitor
            If My.Settings.Fahrenheit Then
                ' Word 8 and the next two are divided by 10 and then converted with C × 9/5 + 32,
                ' so 250 gives 25.0 and shows as "77.0".
                LogData9.Text = Format(CommSupport.FlightLogData(8) / 10 * 9 / 5 + 32, "0.0")
                LogData10.Text = Format(CommSupport.FlightLogData(9) / 10 * 9 / 5 + 32, "0.0")
                LogData11.Text = Format(CommSupport.FlightLogData(10) / 10 * 9 / 5 + 32, "0.0")
            Else
                ' The Celsius path keeps two decimals while the Fahrenheit path keeps one, so 250
                ' shows here as "25.00".
                LogData9.Text = Format(CommSupport.FlightLogData(8) / 10, "0.00")
                LogData10.Text = Format(CommSupport.FlightLogData(9) / 10, "0.00")
                LogData11.Text = Format(CommSupport.FlightLogData(10) / 10, "0.00")

            End If
            'Flight #
            LogData12.Text = CommSupport.FlightLogData(11).ToString()
            'Flight Minutes
            LogData13.Text = Format(CommSupport.FlightLogData(12) / 10, "0.0")
            'Flight Total Ascent Elevation
            If My.Settings.Feet Then
                'ft
                LogData14.Text = CStr(CommSupport.FlightLogData(14) * 65536 + CommSupport.FlightLogData(13))
            Else
                'm
                LogData14.Text = Math.Round((CommSupport.FlightLogData(14) * 65536 + CommSupport.FlightLogData(13)) / 3.28084).ToString()
            End If
        Else
            'no data available
            MainForm.InfoDialog("No Log Data Available")
        End If
    End Sub
#End Region

#Region " Form Control Methods "
    ''' <summary>
    ''' Handle Read Log click event
    ''' </summary>
    Private Sub LogReadButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LogReadButton.Click
        ' A click outside host mode does nothing, and the labels keep whatever they last showed.
        If CommSupport.CommMode = CommSupport.CommModes.HostMode Then
            'read log
            CommSupport.HostRequestCompletionEvent.Reset()
            ' The completion event is reset before the request is set, so an earlier signal cannot
            ' let WaitOne return before this upload has finished.
            CommSupport.HostRequest = CommSupport.HostRequestModes.FlightLogUpload
            ' WaitOne has no timeout, so the UI thread blocks until the event is signalled.
            CommSupport.HostRequestCompletionEvent.WaitOne()
            ' The mode is checked again because it can change during the wait; if host mode was
            ' lost, the form closes instead of showing stale data.
            If CommSupport.CommMode = CommSupport.CommModes.HostMode Then
                'show data labels
                ShowDataLabels()
            Else
                'comm lost
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handle Reset Statistics click event
    ''' </summary>
    Private Sub LogStatsResetButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LogStatsResetButton.Click
        ' Declining the confirmation leaves the statistics untouched and sends no request.
        If MainForm.ConfirmDialog("Confirm Flight Log Statistical Reset") Then
            If CommSupport.CommMode = CommSupport.CommModes.HostMode Then
                'reset flight log stats
                CommSupport.HostRequestCompletionEvent.Reset()
                ' This follows the same reset, request and wait order as the Read Log handler.
                CommSupport.HostRequest = CommSupport.HostRequestModes.FlightLogResetStats
                CommSupport.HostRequestCompletionEvent.WaitOne()
                ' Only a request that completes while still in host mode counts as successful.
                If CommSupport.CommMode = CommSupport.CommModes.HostMode Then
                    ' After the message, the labels are redrawn from whatever FlightLogData holds
                    ' now, and this request may not have reloaded it.
                    MainForm.InfoDialog("Stats Reset Successful")
                    ShowDataLabels()
                Else
                    'comm lost
                    Me.Close()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handle form shown event
    ''' </summary>
    Private Sub FlightLogManagerForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        'clear data labels
        ClearDataLabels()
    End Sub
#End Region

End Class
