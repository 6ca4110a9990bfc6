''' <summary>
''' Lets the user pick one of sixteen flight data slots and either upload that flight or delete it,
''' with the mode set by the shared FlightManagerLoadOperation flag before the form is shown.
''' FormShowRefresh rebuilds the radio buttons from CommSupport.ActiveFlightDataSegment, where
''' &amp;HFFFF marks an empty slot, and may preselect a flight. Each radio click records its
''' zero-based slot in ActiveSegmentIndex. The action and delete-all handlers pass the work to
''' CommSupport by resetting HostRequestCompletionEvent, setting HostRequest and blocking until the
''' event is signalled, and they treat a CommMode still in HostMode afterwards as success. After a
''' successful delete the form refreshes in place; after an upload, or a delete that leaves host
''' mode, it closes.
''' </summary>
Public Class FlightDataManagerForm
    ''' <summary>
    ''' True makes the form an upload manager and False a delete manager; it is read on every
    ''' refresh and click, so set it before showing the form.
    ''' </summary>
    Public Shared FlightManagerLoadOperation As Boolean
    ''' <summary>
    ''' Zero-based slot of the selected flight, or -1 when none is selected; FormShowRefresh and the
    ''' RadioButtonN_Click handlers keep it in step with the checked button, and the delete path
    ''' uses it to index ActiveFlightDataSegment.
    ''' </summary>
    Public Shared ActiveSegmentIndex As Integer

    ''' <summary>
    ''' Builds the slot list when the form is first displayed; later rebuilds come from the delete
    ''' handlers calling FormShowRefresh directly.
    ''' </summary>
    Private Sub FlightDataManagerForm_Shown(ByVal sender As System.Object, ByVal e As EventArgs) Handles Me.Shown
        FormShowRefresh()
    End Sub

    ''' <summary>
    ''' Resets the selection and rebuilds all button states from ActiveFlightDataSegment; it is also
    ''' called after a delete so the list shows the slot that was just erased.
    ''' </summary>
    Private Sub FormShowRefresh()
        Dim ActiveSegmentCount As Integer
        Dim Index As Integer

        ' Unchecks every button first so no stale selection survives a refresh; the preselection
        ' below then checks at most one button.
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False
        RadioButton5.Checked = False
        RadioButton6.Checked = False
        RadioButton7.Checked = False
        RadioButton8.Checked = False
        RadioButton9.Checked = False
        RadioButton10.Checked = False
        RadioButton11.Checked = False
        RadioButton12.Checked = False
        RadioButton13.Checked = False
        RadioButton14.Checked = False
        RadioButton15.Checked = False
        RadioButton16.Checked = False

        ' A slot holding &HFFFF is empty, so its button is greyed out and cannot be picked.
        RadioButton1.Enabled = (CommSupport.ActiveFlightDataSegment(0) <> &HFFFF)
        RadioButton2.Enabled = (CommSupport.ActiveFlightDataSegment(1) <> &HFFFF)
        RadioButton3.Enabled = (CommSupport.ActiveFlightDataSegment(2) <> &HFFFF)
        RadioButton4.Enabled = (CommSupport.ActiveFlightDataSegment(3) <> &HFFFF)
        RadioButton5.Enabled = (CommSupport.ActiveFlightDataSegment(4) <> &HFFFF)
        RadioButton6.Enabled = (CommSupport.ActiveFlightDataSegment(5) <> &HFFFF)
        RadioButton7.Enabled = (CommSupport.ActiveFlightDataSegment(6) <> &HFFFF)
        RadioButton8.Enabled = (CommSupport.ActiveFlightDataSegment(7) <> &HFFFF)
        RadioButton9.Enabled = (CommSupport.ActiveFlightDataSegment(8) <> &HFFFF)
        RadioButton10.Enabled = (CommSupport.ActiveFlightDataSegment(9) <> &HFFFF)
        RadioButton11.Enabled = (CommSupport.ActiveFlightDataSegment(10) <> &HFFFF)
        RadioButton12.Enabled = (CommSupport.ActiveFlightDataSegment(11) <> &HFFFF)
        RadioButton13.Enabled = (CommSupport.ActiveFlightDataSegment(12) <> &HFFFF)
        RadioButton14.Enabled = (CommSupport.ActiveFlightDataSegment(13) <> &HFFFF)
        RadioButton15.Enabled = (CommSupport.ActiveFlightDataSegment(14) <> &HFFFF)
        RadioButton16.Enabled = (CommSupport.ActiveFlightDataSegment(15) <> &HFFFF)

        ' Counts occupied slots, from 0 to 16; the upload preselection and the delete-all enable
        ' test both depend on this count.
        For Index = 0 To 15
            If CommSupport.ActiveFlightDataSegment(Index) <> &HFFFF Then
                ActiveSegmentCount = ActiveSegmentCount + 1
            End If
        Next

        ' Starts with nothing selected; ActionButton becomes usable only once a slot is chosen,
        ' which keeps ActiveSegmentIndex in 0..15 whenever the action runs.
        ActionButton.Enabled = False
        DeleteAllButton.Enabled = True
        ActiveSegmentIndex = -1

        If FlightManagerLoadOperation = True Then   'upload manager
            DeleteAllButton.Visible = False
            ActionButton.Image = My.Resources.data_into
            ActionButton.Text = "Upload Flight"
            Me.Text = "RRC3 Flight Data Upload Manager"
            ' With exactly one empty slot, preselect the slot just before it, wrapping round;
            ' Select Case False matches the first disabled button, which is the empty one. For
            ' example, with the empty slot at index 4, Case RadioButton5.Enabled matches,
            ' RadioButton4 is checked and the index becomes (4 + 15) Mod 16 = 3.
            If ActiveSegmentCount = 15 Then
                Select Case False
                    ' An empty slot 0 wraps round to slot 15, the last button, matching (0 + 15)
                    ' Mod 16 = 15.
                    Case RadioButton1.Enabled
                        RadioButton16.Checked = True
                    Case RadioButton2.Enabled
                        RadioButton1.Checked = True
                    Case RadioButton3.Enabled
                        RadioButton2.Checked = True
                    Case RadioButton4.Enabled
                        RadioButton3.Checked = True
                    Case RadioButton5.Enabled
                        RadioButton4.Checked = True
                    Case RadioButton6.Enabled
                        RadioButton5.Checked = True
                    Case RadioButton7.Enabled
                        RadioButton6.Checked = True
                    Case RadioButton8.Enabled
                        RadioButton7.Checked = True
                    Case RadioButton9.Enabled
                        RadioButton8.Checked = True
                    Case RadioButton10.Enabled
                        RadioButton9.Checked = True
                    Case RadioButton11.Enabled
                        RadioButton10.Checked = True
                    Case RadioButton12.Enabled
                        RadioButton11.Checked = True
                    Case RadioButton13.Enabled
                        RadioButton12.Checked = True
                    Case RadioButton14.Enabled
                        RadioButton13.Checked = True
                    Case RadioButton15.Enabled
                        RadioButton14.Checked = True
                    Case RadioButton16.Enabled
                        RadioButton15.Checked = True
                End Select
                ' The checked flight is the one before the empty slot, ready to upload as below.
                ActiveSegmentIndex = (Array.IndexOf(CommSupport.ActiveFlightDataSegment, &HFFFF) + 15) Mod 16
                ActionButton.Enabled = True
            Else
                ' Otherwise preselect the highest-numbered occupied slot, scanning down from slot
                ' 15. With all sixteen slots full this picks RadioButton16. With none full,
                ' nothing is checked, ActionButton stays disabled and the index stays -1.
                If RadioButton16.Enabled = True Then
                    RadioButton16.Checked = True
                    ActionButton.Enabled = True
                    ActiveSegmentIndex = 15
                ElseIf RadioButton15.Enabled = True Then
                    RadioButton15.Checked = True
                    ActionButton.Enabled = True
                    ActiveSegmentIndex = 14
                ElseIf RadioButton14.Enabled = True Then
                    RadioButton14.Checked = True
                    ActionButton.Enabled = True
                    ActiveSegmentIndex = 13
                ElseIf RadioButton13.Enabled = True Then
                    RadioButton13.Checked = True
                    ActionButton.Enabled = True
                    ActiveSegmentIndex = 12
                ElseIf RadioButton12.Enabled = True Then
                    RadioButton12.Checked = True
                    ActionButton.Enabled = True
                    ActiveSegmentIndex = 11
                ElseIf RadioButton11.Enabled = True Then
                    RadioButton11.Checked = True
                    ActionButton.Enabled = True
                    ActiveSegmentIndex = 10
                ElseIf RadioButton10.Enabled = True Then
                    RadioButton10.Checked = True
                    ActionButton.Enabled = True
                    ActiveSegmentIndex = 9
                ElseIf RadioButton9.Enabled = True Then
                    RadioButton9.Checked = True
                    ActionButton.Enabled = True
                    ActiveSegmentIndex = 8
                ElseIf RadioButton8.Enabled = True Then
                    RadioButton8.Checked = True
                    ActionButton.Enabled = True
                    ActiveSegmentIndex = 7
                ElseIf RadioButton7.Enabled = True Then
                    RadioButton7.Checked = True
                    ActionButton.Enabled = True
                    ActiveSegmentIndex = 6
                ElseIf RadioButton6.Enabled = True Then
                    RadioButton6.Checked = True
                    ActionButton.Enabled = True
                    ActiveSegmentIndex = 5
                ElseIf RadioButton5.Enabled = True Then
                    RadioButton5.Checked = True
                    ActionButton.Enabled = True
                    ActiveSegmentIndex = 4
                ElseIf RadioButton4.Enabled = True Then
                    RadioButton4.Checked = True
                    ActionButton.Enabled = True
                    ActiveSegmentIndex = 3
                ElseIf RadioButton3.Enabled = True Then
                    RadioButton3.Checked = True
                    ActionButton.Enabled = True
                    ActiveSegmentIndex = 2
                ElseIf RadioButton2.Enabled = True Then
                    RadioButton2.Checked = True
                    ActionButton.Enabled = True
                    ActiveSegmentIndex = 1
                ElseIf RadioButton1.Enabled = True Then
                    RadioButton1.Checked = True
                    ActionButton.Enabled = True
                    ActiveSegmentIndex = 0
                End If
            End If
        Else    'delete manager
            ' Delete mode preselects nothing, so the user must click a flight before Delete Flight
            ' is enabled.
            DeleteAllButton.Visible = True
            ' ActiveSegmentIndex was just set to -1, so this reduces to enabling Delete All only
            ' when at least one slot is occupied.
            DeleteAllButton.Enabled = (ActiveSegmentIndex = -1) And (ActiveSegmentCount > 0)
            ActionButton.Image = My.Resources.delete2
            ActionButton.Text = "Delete Flight"
            Me.Text = "RRC3 Flight Data Deletion Manager"
        End If

        ' Uses the same occupied-slot test as the count above, here to choose the prompt text.
        Dim HaveFlightData As Boolean = False
        For Each Item In CommSupport.ActiveFlightDataSegment
            If Item <> &HFFFF Then HaveFlightData = True
        Next
        ' Restores the neutral colour, since the action handlers tint the label while they work.
        InfoLabel.BackColor = SystemColors.Control
        If HaveFlightData = True Then
            InfoLabel.Text = "Select a Flight"
        Else
            InfoLabel.Text = "No Active Flight Data"
        End If

    End Sub

    ''' <summary>
    ''' Uploads or deletes the flight in ActiveSegmentIndex, depending on
    ''' FlightManagerLoadOperation.
    ''' </summary>
    Private Sub ActionButton_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ActionButton.Click

        ' Clears the upload list, the note-edit flag and the notes text before either action, so
        ' nothing from an earlier flight carries over.
        CommSupport.DataUploadList.Clear()
        MainForm.NoteUpdates = False
        FlightNotesForm.TextBox1.Clear()

        InfoLabel.BackColor = SystemColors.Info

        If FlightManagerLoadOperation = True Then   'upload manager

            ' Shows a wait cursor on the main form, because this thread blocks until the host
            ' request finishes.
            MainForm.Cursor = Cursors.WaitCursor
            AnalysisSupport.ClearGraph(True)
            InfoLabel.Text = "Data Upload in Progress"
            ' Refresh plus a short sleep lets the label paint before the UI thread blocks in
            ' WaitOne.
            InfoLabel.Refresh()
            System.Threading.Thread.Sleep(100)
            ' Talks to the device only in host mode; otherwise the form just closes with the graph
            ' already cleared.
            If CommSupport.CommMode = CommSupport.CommModes.HostMode Then
                ' Resets the event before posting the request, so an earlier signal cannot release
                ' the wait before this request is handled.
                CommSupport.HostRequestCompletionEvent.Reset()
                CommSupport.HostRequest = CommSupport.HostRequestModes.FlightDataUpload
                ' Blocks the UI thread until the completion event is signalled.
                CommSupport.HostRequestCompletionEvent.WaitOne()
                ' CommMode still being HostMode is the success test; if it changed, no graph data
                ' is generated.
                If CommSupport.CommMode = CommSupport.CommModes.HostMode Then
                    InfoLabel.BackColor = SystemColors.ScrollBar
                    InfoLabel.Text = "Data Upload Successful"
                    InfoLabel.Refresh()
                    System.Threading.Thread.Sleep(1000)
                    InfoLabel.BackColor = SystemColors.Highlight
                    InfoLabel.Text = "Generating Graph Data"
                    InfoLabel.Refresh()
                    ' Graph processing runs only after a successful upload, and the filename label
                    ' is then set to a placeholder.
                    AnalysisSupport.ProcessUploadList()
                    MainForm.FlightFileLabel.Text = "Flight Filename TBD"
                End If
            End If
            MainForm.Cursor = Cursors.Default
            ' Closes whether or not the upload succeeded.
            Me.Close()

        Else    'delete manager

            ' Nothing happens unless the user confirms.
            If MainForm.ConfirmDialog("Confirm Flight Data Delete") Then
                If CommSupport.CommMode = CommSupport.CommModes.HostMode Then
                    CommSupport.HostRequestCompletionEvent.Reset()
                    CommSupport.HostRequest = CommSupport.HostRequestModes.FlightDataErase
                    CommSupport.HostRequestCompletionEvent.WaitOne()
                    If CommSupport.CommMode = CommSupport.CommModes.HostMode Then
                        InfoLabel.Text = "Flight Data Deletion Successful"
                        InfoLabel.Refresh()
                        System.Threading.Thread.Sleep(1000)
                        ' Marks the erased slot empty locally so the refresh greys out its button;
                        ' ActiveSegmentIndex is 0..15 here because ActionButton is enabled only
                        ' after a slot is selected.
                        CommSupport.ActiveFlightDataSegment(ActiveSegmentIndex) = &HFFFF
                        ' The rebuild resets the selection to none and recomputes whether Delete
                        ' All is enabled.
                        FormShowRefresh()
                    Else
                        ' Host mode was lost during the erase, so the form closes instead of
                        ' refreshing.
                        Me.Close()
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Erases every flight after confirmation, using the same reset, request, wait and HostMode
    ''' check sequence as a single delete.
    ''' </summary>
    Private Sub DeleteAllButton_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles DeleteAllButton.Click

        If MainForm.ConfirmDialog("Confirm All Flights Data Delete") Then
            If CommSupport.CommMode = CommSupport.CommModes.HostMode Then
                CommSupport.HostRequestCompletionEvent.Reset()
                CommSupport.HostRequest = CommSupport.HostRequestModes.FlightDataEraseAll
                CommSupport.HostRequestCompletionEvent.WaitOne()
                If CommSupport.CommMode = CommSupport.CommModes.HostMode Then
                    InfoLabel.Text = "Flight Data Delete All Successful"
                    InfoLabel.Refresh()
                    System.Threading.Thread.Sleep(1000)
                    ' The local slot array is not edited here, so the refresh shows whatever
                    ' ActiveFlightDataSegment holds after the request completes.
                    FormShowRefresh()
                Else
                    Me.Close()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each RadioButtonN_Click records slot N-1 and enables both actions; disabled buttons for
    ''' empty slots raise no click, so only occupied slots can be chosen.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RadioButton1.Click

        ActionButton.Enabled = True
        ActiveSegmentIndex = 0
        ' Delete All is re-enabled here, since a refresh may have disabled it; in upload mode it
        ' stays hidden.
        DeleteAllButton.Enabled = True

    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RadioButton2.Click

        ActionButton.Enabled = True
        ActiveSegmentIndex = 1
        DeleteAllButton.Enabled = True

    End Sub

    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RadioButton3.Click

        ActionButton.Enabled = True
        ActiveSegmentIndex = 2
        DeleteAllButton.Enabled = True

    End Sub

    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RadioButton4.Click

        ActionButton.Enabled = True
        ActiveSegmentIndex = 3
        DeleteAllButton.Enabled = True

    End Sub

    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RadioButton5.Click

        ActionButton.Enabled = True
        ActiveSegmentIndex = 4
        DeleteAllButton.Enabled = True

    End Sub

    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RadioButton6.Click

        ActionButton.Enabled = True
        ActiveSegmentIndex = 5
        DeleteAllButton.Enabled = True

    End Sub

    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RadioButton7.Click

        ActionButton.Enabled = True
        ActiveSegmentIndex = 6
        DeleteAllButton.Enabled = True

    End Sub

    Private Sub RadioButton8_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RadioButton8.Click

        ActionButton.Enabled = True
        ActiveSegmentIndex = 7
        DeleteAllButton.Enabled = True

    End Sub

    Private Sub RadioButton9_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RadioButton9.Click

        ActionButton.Enabled = True
        ActiveSegmentIndex = 8
        DeleteAllButton.Enabled = True

    End Sub

    Private Sub RadioButton10_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RadioButton10.Click

        ActionButton.Enabled = True
        ActiveSegmentIndex = 9
        DeleteAllButton.Enabled = True

    End Sub

    Private Sub RadioButton11_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RadioButton11.Click

        ActionButton.Enabled = True
        ActiveSegmentIndex = 10
        DeleteAllButton.Enabled = True

    End Sub

    Private Sub RadioButton12_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RadioButton12.Click

        ActionButton.Enabled = True
        ActiveSegmentIndex = 11
        DeleteAllButton.Enabled = True

    End Sub

    Private Sub RadioButton13_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RadioButton13.Click

        ActionButton.Enabled = True
        ActiveSegmentIndex = 12
        DeleteAllButton.Enabled = True

    End Sub

    Private Sub RadioButton14_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RadioButton14.Click

        ActionButton.Enabled = True
        ActiveSegmentIndex = 13
        DeleteAllButton.Enabled = True

    End Sub

    Private Sub RadioButton15_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RadioButton15.Click

        ActionButton.Enabled = True
        ActiveSegmentIndex = 14
        DeleteAllButton.Enabled = True

    End Sub

    ''' <summary>
    ''' Slot 15 is the last slot, and it is also the default upload choice whenever it holds a
    ''' flight.
    ''' </summary>
    Private Sub RadioButton16_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RadioButton16.Click

        ActionButton.Enabled = True
        ActiveSegmentIndex = 15
        DeleteAllButton.Enabled = True

    End Sub

End Class
