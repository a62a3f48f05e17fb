' Window that merges locally stored events with an online event list. A button click starts a
' worker thread that downloads online events, pairs them with local ones by name and type, and
' sorts them into events to add locally, update locally or upload. The user's radio-button choice
' or a per-event dialog settles which side wins on a mismatch. Log writes, button re-enabling and
' the dialog are marshalled back to the UI thread through the delegates declared at the top.
Imports BirthdayReminderUtil.com.jalletix.br.bo

Public Class frmSynchronize
    ''' <summary>
    ''' Delegates matching UpdateLog, EnableButtons and a parameterless ShowDialog, so those can be
    ''' passed to Invoke.
    ''' </summary>
    Public Delegate Sub SetTextCallback(ByVal text As String)
    Public Delegate Sub SetEnableButtonsCallback()
    Public Delegate Function ShowDialogCallback() As DialogResult

#Region " Form Events "

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Reloads the calendar at the first day of the month it was showing before the form is
        ' closed.
        Dim tmpDate As Date = New Date(frmController.BirthdayCalendar.CurrentYear, frmController.BirthdayCalendar.CurrentMonth, 1)
        frmController.LoadCalendar(tmpDate)
        frmController.UnloadForm(Me)
    End Sub

    Private Sub cmdSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSync.Click
        ' Both buttons stay disabled while the worker runs, so a second sync cannot start;
        ' ProcessDetails calls EnableButtons before each of its returns.
        cmdCancel.Enabled = False
        cmdSync.Enabled = False
        Dim thd As System.Threading.Thread = New System.Threading.Thread(AddressOf ProcessDetails)
        thd.Start()
    End Sub

#End Region

#Region " My Methods "

    ''' <summary>
    ''' Runs on the worker thread, so every UI access goes through UpdateLog, EnableButtons or
    ''' Me.Invoke.
    ''' </summary>
    Private Sub ProcessDetails()
        Dim onlineEvents() As EventBO = Nothing

        UpdateLog("Getting Online Events...")
        Try
            onlineEvents = com.jalletix.br.modules.OnlineUtil.GetOnlineEvents()
        Catch ex As Exception
            UpdateLog(ex.Message)
            EnableButtons()
            Return
        End Try

        ' A returned array whose first event name starts with "Exception:" carries a server-side
        ' error rather than data.
        If onlineEvents IsNot Nothing AndAlso onlineEvents(0).eventName.StartsWith("Exception:") Then
            UpdateLog(onlineEvents(0).eventName)
            EnableButtons()
            Return
        End If

        Dim localEvents() As EventBO = EventBO.GetAllEvents
        Dim eventsToAdd() As EventBO = Nothing
        Dim eventsToUpdate() As EventBO = Nothing
        Dim eventsToSend() As EventBO = Nothing

        ' The mode is read once, so it stays fixed for the whole run.
        Dim updateLocal As Boolean = Rad_UpdateLocal.Checked
        Dim updateRemote As Boolean = Rad_UpdateRemote.Checked
        Dim prompt As Boolean = Rad_Prompt.Checked

        ' Each result array stays Nothing until its first entry; the IsNot Nothing checks after
        ' the loops depend on this, and ReDim Preserve grows the array by one per entry.
        Dim addIndex As Integer = 0
        Dim updateIndex As Integer = 0
        Dim sendIndex As Integer = 0

        If onlineEvents IsNot Nothing Then

            For i As Integer = 0 To onlineEvents.Length - 1
                Dim onlineEvent As EventBO = onlineEvents(i)
                Dim exists As Boolean = False

                For j As Integer = 0 To localEvents.Length - 1
                    Dim localEvent As EventBO = localEvents(j)

                    ' Events are matched by name plus type only; differences in any other field
                    ' are what AreBOEqual detects.
                    If onlineEvent.eventName = localEvent.eventName _
                    And onlineEvent.eventType = localEvent.eventType Then
                        exists = True

                        If Not AreBOEqual(localEvent, onlineEvent) Then
                            If prompt Then
                                frmCompareEvents.localBO = localEvent
                                frmCompareEvents.onlineBO = onlineEvent

                                ' Invoke runs the comparison dialog on the UI thread and blocks
                                ' this thread until it closes; Yes keeps the local version and
                                ' uploads it, any other answer takes the online version.
                                If Me.Invoke(New ShowDialogCallback(AddressOf frmCompareEvents.ShowDialog)) = Windows.Forms.DialogResult.Yes Then
                                    'copy localEvent to eventsToSend(sendIndex)
                                    ReDim Preserve eventsToSend(sendIndex)
                                    eventsToSend(sendIndex) = localEvent
                                    sendIndex += 1
                                Else
                                    'copy onlineEvent to eventsToUpdate(updateIndex)
                                    ReDim Preserve eventsToUpdate(updateIndex)
                                    eventsToUpdate(updateIndex) = onlineEvent
                                    ' The online copy takes the local personId, so the update is
                                    ' stored under the existing local person.
                                    eventsToUpdate(updateIndex).personId = localEvent.personId
                                    updateIndex += 1
                                End If

                            ElseIf updateLocal Then
                                'copy onlineEvent to eventsToUpdate(updateIndex)
                                ReDim Preserve eventsToUpdate(updateIndex)
                                eventsToUpdate(updateIndex) = onlineEvent
                                eventsToUpdate(updateIndex).personId = localEvent.personId
                                updateIndex += 1

                            ElseIf updateRemote Then
                                'copy localEvent to eventsToSend(sendIndex)
                                ReDim Preserve eventsToSend(sendIndex)
                                eventsToSend(sendIndex) = localEvent
                                sendIndex += 1
                            End If
                        End If
                    End If
                Next
                If Not exists Then
                    'copy onlineEvent to eventsToAdd(addIndex)
                    ReDim Preserve eventsToAdd(addIndex)
                    eventsToAdd(addIndex) = onlineEvent
                    addIndex += 1
                End If
            Next

            ' Second pass queues local events that have no online match for upload.
            For i As Integer = 0 To localEvents.Length - 1
                Dim localEvent As EventBO = localEvents(i)
                Dim exists As Boolean = False

                For j As Integer = 0 To onlineEvents.Length - 1
                    Dim onlineEvent As EventBO = onlineEvents(j)

                    If onlineEvent.eventName = localEvent.eventName _
                    And onlineEvent.eventType = localEvent.eventType Then
                        exists = True
                    End If
                Next

                If Not exists Then
                    'copy localEntry to eventsToSend(sendIndex)
                    ReDim Preserve eventsToSend(sendIndex)
                    eventsToSend(sendIndex) = localEvent
                    sendIndex += 1
                End If
            Next
            
        Else
            'copy all localEvents to eventsToSend
            eventsToSend = localEvents
        End If

        ' Writes happen in a fixed order: new local rows with Save(False), then updated rows with
        ' Save(True), then one upload call for all queued events.
        If eventsToAdd IsNot Nothing Then
            UpdateLog("Adding New events to Local database...")
            For i As Integer = 0 To eventsToAdd.Length - 1
                UpdateLog("Processing " & eventsToAdd(i).eventName)
                eventsToAdd(i).Save(False)
            Next
        End If

        If eventsToUpdate IsNot Nothing Then
            UpdateLog("Updating events to Local database...")
            For i As Integer = 0 To eventsToUpdate.Length - 1
                UpdateLog("Processing " & eventsToUpdate(i).eventName)
                eventsToUpdate(i).Save(True)
            Next
        End If
        
        If eventsToSend IsNot Nothing Then
            UpdateLog("Sending events to Online database...")
            Dim sendResult As String = com.jalletix.br.modules.OnlineUtil.SaveOnlineEvent(eventsToSend)

            ' The upload reports errors through a returned string starting with "Exception:"; in
            ' that case the success message is not logged.
            If sendResult IsNot Nothing AndAlso sendResult.StartsWith("Exception:") Then
                UpdateLog(sendResult)
                EnableButtons()
                Return
            End If
        End If
        UpdateLog("Local and Online Databases are synchronised.")
        EnableButtons()


    End Sub

    Private Sub UpdateLog(ByVal [text] As String)
        If Me.Inp_Log.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf UpdateLog)
            Me.Invoke(d, New Object() {[text]})
        Else
            ' Moving the caret to the end before setting SelectedText appends the line instead of
            ' replacing text.
            Me.Inp_Log.SelectionStart = Len(Me.Inp_Log.Text)
            Me.Inp_Log.SelectedText = [text] & vbNewLine
        End If
    End Sub

    Private Sub EnableButtons()
        ' When called from the worker, the method re-runs itself on the UI thread, where both
        ' buttons are enabled.
        If Me.cmdCancel.InvokeRequired = True Then
            Dim d As New SetEnableButtonsCallback(AddressOf EnableButtons)
            Me.Invoke(d)
        Else
            Me.cmdCancel.Enabled = True
        End If

        If cmdSync.InvokeRequired = True Then
            Dim d As New SetEnableButtonsCallback(AddressOf EnableButtons)
            Me.Invoke(d)
        Else
            Me.cmdSync.Enabled = True
        End If
    End Sub

    Private Function AreBOEqual(ByVal bo1 As EventBO, ByVal bo2 As EventBO) As Boolean
        Dim isEqual As Boolean = True
        If bo1.eventType <> bo2.eventType Then Return False
        If bo1.eventName <> bo2.eventName Then Return False
        ' Days truncates the difference, so dates less than 24 hours apart count as equal; for
        ' example 10:00 one day and 09:00 the next give 23 hours, Days 0.
        If Math.Abs(bo1.eventDate.Subtract(bo2.eventDate).Days) > 0 Then Return False
        If bo1.useYear <> bo2.useYear Then Return False
        If bo1.emailAddress <> bo2.emailAddress Then Return False
        If bo1.contactNumber <> bo2.contactNumber Then Return False
        If bo1.remindOn <> bo2.remindOn Then Return False
        If bo1.showHint <> bo2.showHint Then Return False
        Return isEqual
    End Function

#End Region

End Class
