''' <summary>
''' Searches stored events by name and lists each match as a text row in Grid_SearchResults, taking
''' the search text typed here or passed in from the controller form. The results array is kept in a
''' field, so every menu, key and mouse action maps a selected grid index straight back to its
''' EventBO. Opening an event or sending a greeting first puts data into the shared InstanceStore
''' and then calls frmController.LoadForm. After deleting, the calendar is reloaded and the search
''' is run again so the list matches the store.
''' </summary>
Public Class frmSearch
    Implements FormParent

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmController.UnloadForm(Me)
    End Sub

    ''' <summary>
    ''' Gets each row's personId in grid order; DisplayResults rebuilds it on every search.
    ''' </summary>
    Private resultsId As Integer()
    ''' <summary>
    ''' Grid row i is results(i), because DisplayResults adds rows in array order; reordering either
    ''' one would break every index lookup below.
    ''' </summary>
    Private results As BirthdayReminderUtil.com.jalletix.br.bo.EventBO()
    ''' <summary>
    ''' Shared store through which this form hands the current event and the email list to the forms
    ''' it opens.
    ''' </summary>
    Private inst As com.jalletix.br.datastore.InstanceStore = com.jalletix.br.datastore.InstanceStore.GetInstance()

    Private Sub frmSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grp_SearchResults.Visible = False
        ' Text already in the controller's search box starts a search at once; an empty box leaves
        ' the results group hidden.
        If frmController.Inp_Search.Text <> "" Then
            Inp_EventName.Text = frmController.Inp_Search.Text
            Search()
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Search()
    End Sub


    Private Sub DisplayResults()
        Grid_SearchResults.Items.Clear()

        If ((Not results Is Nothing) AndAlso (results.Length > 0)) Then
            Dim str As String
            ReDim resultsId(0 To results.Length - 1)
            Dim i As Integer
            For i = 0 To results.Length - 1
                ' The dd-MMM-yyyy pattern gives a two-digit day, abbreviated month name and
                ' four-digit year, so a row reads as type, "of", name, "on", date.
                str = results(i).eventType + " of " + results(i).eventName + " on " + Format(results(i).eventDate, "dd-MMM-yyyy")
                resultsId(i) = results(i).personId
                Grid_SearchResults.Items.Add(str)
            Next i
        End If
    End Sub

    Private Sub Grid_SearchResults_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid_SearchResults.DoubleClick
        OpenUpdate()
    End Sub

    Private Sub OpenUpdate()
        ' SelectedIndex is -1 when no row is selected; with several rows selected it gives the
        ' first one.
        If Grid_SearchResults.SelectedIndex < 0 Then
            Return
        End If
        Dim id As Integer = results(Grid_SearchResults.SelectedIndex).personId

        'New code 
        Dim eventUtil As BirthdayReminderUtil.EventUtil = New BirthdayReminderUtil.EventUtil
        ' The event goes into the store before LoadForm, so it is already there when frmAddEvent
        ' loads.
        inst.CurrentEvent = eventUtil.GetEventById(id)
        eventUtil = Nothing

        'End New code

        frmController.LoadForm("frmAddEvent")
    End Sub

    Private Sub Grid_SearchResults_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Grid_SearchResults.PreviewKeyDown
        ' Enter on the grid acts like a double-click.
        If e.KeyValue = System.Windows.Forms.Keys.Enter Then
            OpenUpdate()
        End If
    End Sub

    Private Sub Search()
        Grp_SearchResults.Visible = True
        Dim eventName As String = Nothing
        ' eventDate is never assigned, so the default Date value is passed to the search.
        Dim eventDate As Date
        ' An empty box passes Nothing rather than an empty string.
        If (Inp_EventName.Text <> "") Then
            eventName = Inp_EventName.Text
        End If
        results = BirthdayReminderUtil.com.jalletix.br.bo.EventBO.GetSearchedEvents(eventName, eventDate)
        DisplayResults()
    End Sub

    ''' <summary>
    ''' Reruns the search with the current box text, for callers through FormParent.
    ''' </summary>
    Public Function Reload() As Boolean Implements FormParent.Reload
        Search()
    End Function
    Public Sub FromMainForm(ByVal str As String)
        Inp_EventName.Text = str
        Search()
    End Sub

    Private Sub UpdateEventsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateEventsToolStripMenuItem.Click
        OpenUpdate()
    End Sub

    Private Sub SearchMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SearchMenu.Opening
        ' Update needs exactly one row because OpenUpdate reads a single index; the delete label
        ' switches between singular and plural, and with no selection all three items are
        ' disabled.
        If Grid_SearchResults.SelectedItems.Count > 0 Then
            If (Grid_SearchResults.SelectedItems.Count = 1) Then
                UpdateEventsToolStripMenuItem.Enabled = True
                DeleteEventsToolStripMenuItem.Text = "Delete This Event"
            Else
                UpdateEventsToolStripMenuItem.Enabled = False
                DeleteEventsToolStripMenuItem.Text = "Delete These Events"
            End If
            DeleteEventsToolStripMenuItem.Enabled = True
            SendGreetingToolStripMenuItem.Enabled = True
        Else
            DeleteEventsToolStripMenuItem.Enabled = False
            UpdateEventsToolStripMenuItem.Enabled = False
            SendGreetingToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub DeleteEventsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteEventsToolStripMenuItem.Click
        Dim deleteOnline As Boolean = False
        If MsgBox("Do you really want to delete these events?", MsgBoxStyle.YesNo, "Delete Event?") = MsgBoxResult.Yes Then
            ' Cancel on this second prompt aborts with nothing deleted; No deletes only locally.
            Dim resultMsgBox As MsgBoxResult = MsgBox("Do you want to delete these events from your online account as well?", MsgBoxStyle.YesNoCancel, "Delete Online Event?")
            If resultMsgBox = MsgBoxResult.Cancel Then
                Return
            ElseIf (resultMsgBox = MsgBoxResult.Yes) Then
                deleteOnline = True
            End If
            Me.Cursor = Cursors.WaitCursor
            Dim selectedIndex As Integer
            For Each selectedIndex In Grid_SearchResults.SelectedIndices
                ' Name and type are taken from the search result before the local delete, because
                ' the online delete needs them afterwards.
                Dim eventName As String = results(selectedIndex).eventName
                Dim eventTypeStr As String = results(selectedIndex).eventType
                Dim personId As Int32 = results(selectedIndex).personId
                Dim eventBO As BirthdayReminderUtil.com.jalletix.br.bo.EventBO = BirthdayReminderUtil.com.jalletix.br.bo.EventBO.GetEventById(personId)
                Dim eventNameToDelete As String = eventBO.eventName
                frmController.StatusStrip.Items(0).Text = "Deleting Event: " + eventNameToDelete
                frmController.StatusStrip.Refresh()
                eventBO.Delete()
                If (deleteOnline) Then
                    com.jalletix.br.modules.OnlineUtil.DeleteEvent(eventTypeStr, eventName)
                End If
            Next
            frmController.StatusStrip.Items(0).Text = "Deleted event successfully from database."
            ' The calendar reloads at the first day of the month it currently shows, then Search
            ' drops the deleted rows; the cursor is restored last.
            Dim result As Date = New Date(frmController.BirthdayCalendar.CurrentYear, frmController.BirthdayCalendar.CurrentMonth, 1)
            frmController.LoadCalendar(result)
            Search()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub SendGreetingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendGreetingToolStripMenuItem.Click
        ' Email addresses from the selected events, comma-separated; events without one are
        ' skipped.
        Dim emailIds As String = String.Empty

        Dim selectedIndex As Integer
        For Each selectedIndex In Grid_SearchResults.SelectedIndices
            Dim personId As Int32 = results(selectedIndex).personId
            Dim eventBO As BirthdayReminderUtil.com.jalletix.br.bo.EventBO = BirthdayReminderUtil.com.jalletix.br.bo.EventBO.GetEventById(personId)
            If (Not String.IsNullOrEmpty(eventBO.emailAddress)) Then
                emailIds = emailIds + eventBO.emailAddress + ","
            End If
        Next
        If emailIds.Length > 0 Then
            ' Drops the trailing comma, so "a,b," becomes "a,b"; when nothing was collected, the
            ' empty string is stored as is.
            inst.GeneralPurposeString = emailIds.Substring(0, emailIds.Length - 1)
        Else
            inst.GeneralPurposeString = emailIds
        End If
        ' The list is stored before this call, so frmSendGreeting can find it in the store.
        frmController.LoadForm("frmSendGreeting")
    End Sub
End Class
