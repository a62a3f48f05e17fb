' Drives the main window, which shows today's events one at a time and lists the events coming up
' in the next few days. On load or Reload it resets the shared display index, fetches today's
' events into the shared InstanceStore and shows one, then fetches the events inside the
' configured number of upcoming days into the list box. The next and previous buttons move the
' shared index and redraw. The context-menu actions look up the selected row's record by person
' id, store it as CurrentEvent and open another form through frmController. Each display method
' reads only what its loader stored, so a loader must run before its display method.
Imports Birthday_Reminder.com.jalletix.br.datastore
Imports BirthdayReminderUtil.com.jalletix.br.bo

Public NotInheritable Class frmMain
    Implements FormParent

    ''' <summary>
    ''' Shared store that holds today's events array, the index being shown and the event picked for
    ''' editing or a greeting, instead of keeping them in this form.
    ''' </summary>
    Private inst As InstanceStore = InstanceStore.GetInstance
    ''' <summary>
    ''' Filled in the same order as the list box rows, so a selected row index is also an index into
    ''' this array. It is Nothing until LoadUpcomingEvents runs.
    ''' </summary>
    Private upcomingEvents() As EventBO
    ''' <summary>
    ''' Person ids parallel to upcomingEvents, rebuilt by DisplayUpcomingEvents. The menu handlers
    ''' read personId from upcomingEvents directly.
    ''' </summary>
    Private upcomingEventsId() As Integer

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call InitForm()
        Lab_TodaysEvent.BackColor = Color.Transparent
        com.jalletix.br.modules.EncDec.SetWorkingSet(750000, 300000)
    End Sub
    ''' <summary>
    ''' Replaces the shared TodaysEvents array but leaves CurrentDisplayedEvent alone, so callers
    ''' reset the index first, as InitForm and the delete handler do.
    ''' </summary>
    Private Sub LoadTodaysEvents()
        Dim eventUtility As New BirthdayReminderUtil.EventUtil
        inst.TodaysEvents = eventUtility.GetTodaysEvents()
        eventUtility = Nothing
    End Sub
    ''' <summary>
    ''' Needs CurrentDisplayedEvent to be inside TodaysEvents. When the array is Nothing or empty,
    ''' the panel is cleared instead.
    ''' </summary>
    Private Sub DisplayCurrentEvent()

        If inst.TodaysEvents IsNot Nothing Then
            If inst.TodaysEvents.Length > 0 Then
                Dim timeDifference As TimeSpan
                Dim currentDisplayedEvent As EventBO = inst.TodaysEvents(inst.CurrentDisplayedEvent)

                Dim relativeDuration As String = ""
                Dim yearElapsedText As String = ""

                Dim eventReminder As String = ""
                Dim objEventUtil As BirthdayReminderUtil.EventUtil
                Dim yearElapsed As Integer

                Dim todaysDate As Date
                Dim currentEventDay As Date

                Dim ms As System.IO.MemoryStream

                Trace.TraceInformation("Event count is: " & inst.TodaysEvents.Length)
                ' An empty array never reaches here, so this branch only switches between the
                ' singular and plural wording.
                If Not (inst.TodaysEvents.Length = 1) Then
                    Lab_TodaysEvent.Text = "You Have " & CStr(inst.TodaysEvents.Length) & " Events Today"
                Else
                    Lab_TodaysEvent.Text = "You Have 1 Event Today"
                End If
                todaysDate = DateTime.Today
                ' Moves the stored date into the current year, and into next year if that day has
                ' already passed, so currentEventDay is never before today. For a 29 February date
                ' in a non-leap year, AddYears gives 28 February.
                currentEventDay = currentDisplayedEvent.eventDate.AddYears(todaysDate.Year() - currentDisplayedEvent.eventDate.Year())
                If currentEventDay < todaysDate Then currentEventDay = currentDisplayedEvent.eventDate.AddYears(todaysDate.Year() + 1 - currentDisplayedEvent.eventDate.Year())
                ' Zero for an event on today's date. An event on 14 June seen on 12 June gives 2,
                ' shown as "(After 2 days)" when remindOn is 2 or more; one on 2 January seen on
                ' 30 December gives 3.
                timeDifference = currentEventDay - DateTime.Today


                ' A weekend event seen on a weekday is named by its weekday whatever remindOn is,
                ' and that name takes priority over the day count. When today is itself a Saturday
                ' or Sunday, the day-count rule below applies.
                If ((currentEventDay.DayOfWeek = DayOfWeek.Saturday Or currentEventDay.DayOfWeek = DayOfWeek.Sunday) And _
                     (DateTime.Today.DayOfWeek <> DayOfWeek.Saturday And DateTime.Today.DayOfWeek <> DayOfWeek.Sunday)) Then
                    If currentEventDay.DayOfWeek = DayOfWeek.Saturday Then
                        relativeDuration = "(On Saturday)"
                    Else
                        relativeDuration = "(On Sunday)"
                    End If
                Else
                    ' Only events between 1 and remindOn days ahead get a suffix. Today's events
                    ' (0 days) and anything farther away leave relativeDuration empty, and with a
                    ' remindOn of 0 no suffix is ever added.
                    If timeDifference.Days <= currentDisplayedEvent.remindOn And Not (timeDifference.Days = 0) Then
                        If (timeDifference.Days = 1) Then
                            relativeDuration = "(Tomorrow)"
                        Else
                            relativeDuration = "(After " & timeDifference.Days & " days)"
                        End If
                    End If
                End If

                If currentDisplayedEvent.useYear Then
                    ' DateDiff with DateInterval.Year counts calendar-year boundaries, not full
                    ' years. An eventDate of 20 Dec 1990 shown on 15 Dec 2024 gives 34, the number
                    ' of the anniversary shown.
                    yearElapsed = DateDiff(DateInterval.Year, currentDisplayedEvent.eventDate, currentEventDay)

                    yearElapsedText = CStr(yearElapsed)
                    ' 11, 12 and 13 take th even though they end in 1, 2 or 3. Other values follow
                    ' their last digit, so 22 gives 22nd and 0 gives 0th.
                    If (yearElapsed > 10 And yearElapsed < 14) Then
                        yearElapsedText = yearElapsedText & "th "
                    Else
                        Select Case (yearElapsed Mod 10)
                            Case 1
                                yearElapsedText = yearElapsedText & "st "
                            Case 2
                                yearElapsedText = yearElapsedText & "nd "
                            Case 3
                                yearElapsedText = yearElapsedText & "rd "
                            Case Else
                                yearElapsedText = yearElapsedText & "th "

                        End Select
                    End If
                End If

                ' With eventType Birthday, a 34th anniversary and 2 days to go, the description
                ' reads It's 34th Birthday Of (After 2 days). The name goes in its own label.
                eventReminder = currentDisplayedEvent.eventType & " Of "

                ' The comparison here is exact, while DisplayUpcomingEvents trims eventType before
                ' it checks for Special Event.
                If currentDisplayedEvent.eventType = "Special Event" Then
                    eventReminder = ""
                End If

                Lab_EventDesc.Text = "It's " & yearElapsedText & eventReminder & relativeDuration
                Lab_EventName.Text = currentDisplayedEvent.eventName
                Lab_StaticCallAt.Visible = True
                Lab_ContactNumber.Text = currentDisplayedEvent.contactNumber

                ' Or does not short-circuit, but VB's string = treats Nothing as equal to an empty
                ' string, so a missing and a blank address both show the warning.
                If (currentDisplayedEvent.emailAddress Is Nothing Or currentDisplayedEvent.emailAddress = "") Then
                    Lab_NoEmailWarning.Visible = True
                Else
                    Lab_NoEmailWarning.Visible = False
                End If

                If currentDisplayedEvent.Photo IsNot Nothing Then
                    ms = New System.IO.MemoryStream(currentDisplayedEvent.Photo, 0, currentDisplayedEvent.Photo.Length)
                    ms.Write(currentDisplayedEvent.Photo, 0, currentDisplayedEvent.Photo.Length)
                    ' Rewinds after the write so Image.FromStream decodes from the first byte.
                    ms.Position = 0
                    Me.Img_EventPicture.Image = System.Drawing.Image.FromStream(ms)
                Else
                    ' An event with no photo shows the PictureBox's ErrorImage, while ClearEvents
                    ' shows the application logo.
                    Me.Img_EventPicture.Image = Me.Img_EventPicture.ErrorImage
                End If
                ' The buttons follow the index: the first event disables Previous and the last
                ' disables Next, which keeps the click handlers inside the array. With 3 events
                ' and index 2, only Previous is enabled.
                If inst.TodaysEvents.Length = 1 Then
                    cmdNext.Enabled = False
                    cmdPrevious.Enabled = False
                Else
                    If (inst.CurrentDisplayedEvent).Equals(0) Then
                        cmdPrevious.Enabled = False
                        cmdNext.Enabled = True
                    Else
                        If (inst.CurrentDisplayedEvent).Equals(inst.TodaysEvents.Length - 1) Then
                            cmdNext.Enabled = False
                            cmdPrevious.Enabled = True

                        Else
                            cmdNext.Enabled = True
                            cmdPrevious.Enabled = True
                        End If
                    End If

                End If

                ' The controller's event tasks are visible only while an event is displayed.
                ' ClearEvents hides them again.
                frmController.EventTasks.Visible = True

                If (currentDisplayedEvent.emailAddress Is Nothing Or currentDisplayedEvent.emailAddress = "") Then
                    frmController.SEND_GREETING.Enabled = False
                Else
                    frmController.SEND_GREETING.Enabled = True
                End If

                objEventUtil = New BirthdayReminderUtil.EventUtil
                ' A hint is fetched by event name every time an event is drawn. Link_NextHint asks
                ' again for the same name.
                If currentDisplayedEvent.showHint Then
                    Img_Hint.Visible = True
                    Link_NextHint.Visible = True
                    Lab_Hint.Visible = True
                    Lab_Hint.Text = objEventUtil.GetGiftHint(currentDisplayedEvent.eventName)
                Else
                    Img_Hint.Visible = False
                    Link_NextHint.Visible = False
                    Lab_Hint.Visible = False

                End If
                objEventUtil = Nothing
            Else
                Call ClearEvents()
            End If
        Else
            Call ClearEvents()
        End If

    End Sub
    ''' <summary>
    ''' The window size comes from the UpcomingDays setting, read through IniUtil from the
    ''' application's startup folder.
    ''' </summary>
    Private Sub LoadUpcomingEvents()
        Dim objEventUtil As New BirthdayReminderUtil.EventUtil
        upcomingEvents = objEventUtil.GetUpcomingEvents(BirthdayReminderUtil.com.jalletix.br.util.IniUtil.GetInstance(Application.StartupPath).GetConfiguration.UpcomingDays)
        objEventUtil = Nothing
    End Sub
    ''' <summary>
    ''' Clears and refills the list box with one row per element of upcomingEvents, in array order.
    ''' When upcomingEvents is Nothing, the list stays empty and upcomingEventsId keeps its earlier
    ''' contents.
    ''' </summary>
    Private Sub DisplayUpcomingEvents()
        Dim eventText As String
        Dim eventReminder As String
        Dim dataCount As Integer
        Trace.TraceInformation("Upcoming Days: " & CStr(BirthdayReminderUtil.com.jalletix.br.util.IniUtil.GetInstance(Application.StartupPath).GetConfiguration.UpcomingDays))

        Lab_UpcomingDays.Text = CStr(BirthdayReminderUtil.com.jalletix.br.util.IniUtil.GetInstance(Application.StartupPath).GetConfiguration.UpcomingDays) & " days"
        Grid_UpcomingEvents.Items.Clear()
        If upcomingEvents IsNot Nothing Then
            ' ReDim without Preserve throws away the old ids and sizes the array to match the new
            ' events.
            ReDim upcomingEventsId(upcomingEvents.Length() - 1)
            For dataCount = 0 To upcomingEvents.Length() - 1
                eventReminder = upcomingEvents(dataCount).eventType.Trim & " of "

                If upcomingEvents(dataCount).eventType.Trim = "Special Event" Then
                    eventReminder = ""
                End If
                ' An event of type Birthday dated 5 March 2000 gives It's Birthday of followed by
                ' the name and on 05-Mar-2000. The month abbreviation follows the current culture.
                eventText = "It's " & eventReminder & upcomingEvents(dataCount).eventName & " on " & Format(upcomingEvents(dataCount).eventDate, "dd-MMM-yyyy")
                upcomingEventsId(dataCount) = upcomingEvents(dataCount).personId
                Grid_UpcomingEvents.Items.Add(eventText)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Depends on cmdNext being disabled at the last index. DisplayCurrentEvent then works out the
    ''' button states again.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        inst.CurrentDisplayedEvent = inst.CurrentDisplayedEvent + 1
        Call DisplayCurrentEvent()
    End Sub
    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        inst.CurrentDisplayedEvent = inst.CurrentDisplayedEvent - 1
        Call DisplayCurrentEvent()

    End Sub
    ''' <summary>
    ''' Cancels the menu when nothing is loaded or no row is selected. With more than one row
    ''' selected, Update and Send Greeting are disabled, and this handler never touches Delete's
    ''' state.
    ''' </summary>
    Private Sub UpcomingEventsPopupMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles UpcomingEventsPopupMenu.Opening
        Dim selectedIndices As ListBox.SelectedIndexCollection
        Dim emailAddress As String

        If upcomingEvents IsNot Nothing Then
            If (Grid_UpcomingEvents.SelectedIndices.Count > 0) Then
                selectedIndices = Grid_UpcomingEvents.SelectedIndices
                If selectedIndices.Count > 1 Then
                    UpdateToolStripMenuItem.Enabled = False
                    SendGreetingToolStripMenuItem.Enabled = False
                Else
                    UpdateToolStripMenuItem.Enabled = True

                    ' The row index maps straight into upcomingEvents because the list box was
                    ' filled in array order.
                    emailAddress = upcomingEvents(selectedIndices(0)).emailAddress
                    If (emailAddress Is Nothing Or emailAddress = "") Then
                        SendGreetingToolStripMenuItem.Enabled = False
                    Else
                        SendGreetingToolStripMenuItem.Enabled = True
                    End If
                End If

            Else
                e.Cancel = True
            End If
        Else
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Returns the panel to the no-event state and disables both navigation buttons.
    ''' </summary>
    Private Sub ClearEvents()
        Lab_TodaysEvent.Text = "You Have No Event Today"
        Lab_EventDesc.Text = ""
        Lab_EventName.Text = ""
        Lab_NoEmailWarning.Visible = False

        Lab_StaticCallAt.Visible = False

        Lab_ContactNumber.Text = ""
        Img_EventPicture.Image = My.Resources.Resources.logo
        cmdNext.Enabled = False
        cmdPrevious.Enabled = False
        Img_Hint.Visible = False
        Lab_Hint.Visible = False
        Link_NextHint.Visible = False
        frmController.EventTasks.Visible = False

    End Sub
    ''' <summary>
    ''' Looks up the current event by the shared index. The link is visible only while an event with
    ''' showHint set is displayed.
    ''' </summary>
    Private Sub Link_NextHint_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link_NextHint.LinkClicked
        Dim objUtil As New BirthdayReminderUtil.EventUtil
        Lab_Hint.Text = objUtil.GetGiftHint(inst.TodaysEvents(inst.CurrentDisplayedEvent).eventName)
    End Sub
    Private Sub UpdateToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdateToolStripMenuItem.Click
        Dim id As Integer
        Dim objEventUtil As BirthdayReminderUtil.EventUtil


        ' SelectedIndex is the first selected row, and this item is enabled only when exactly one
        ' row is selected. The full record is fetched again by person id and stored as
        ' CurrentEvent before frmAddEvent is loaded.
        id = upcomingEvents(Grid_UpcomingEvents.SelectedIndex()).personId

        objEventUtil = New BirthdayReminderUtil.EventUtil
        inst.CurrentEvent = objEventUtil.GetEventById(id)
        objEventUtil = Nothing
        frmController.LoadForm("frmAddEvent")
    End Sub
    Private Sub DeleteEventToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteEventToolStripMenuItem.Click
        Dim id As Integer
        Dim name As String
        Dim eventType As String
        Dim objEventUtil As BirthdayReminderUtil.EventUtil

        ' Fetches the full record by the selected row's person id, so the confirmation message and
        ' the deletion act on the stored event.
        id = upcomingEvents(Grid_UpcomingEvents.SelectedIndex).personId
        objEventUtil = New BirthdayReminderUtil.EventUtil
        inst.CurrentEvent = objEventUtil.GetEventById(id)
        objEventUtil = Nothing

        ' Name and type are copied out before the deletion so the online delete can still be given
        ' them afterwards.
        name = inst.CurrentEvent.eventName
        eventType = inst.CurrentEvent.eventType

        If MsgBox("Do you really want to delete " & inst.CurrentEvent.eventType & " of " & inst.CurrentEvent.eventName & "?", MsgBoxStyle.YesNo, "Delete Event?") = MsgBoxResult.Yes Then
            ' Only a successful Delete leads on to the online prompt and the reloads.
            If (inst.CurrentEvent.Delete()) Then

                frmController.StatusStrip.Items(0).Text = "Event deleted successfully from database."
                If (MsgBox("Event Deleted Successfully." & Chr(13) & Chr(10) & "Do you want to delete this event from your online account as well?", MsgBoxStyle.YesNo, "Delete Online Event?") = MsgBoxResult.Yes) Then
                    com.jalletix.br.modules.OnlineUtil.DeleteEvent(eventType, name)

                End If

                ' Both lists are reloaded and redrawn from storage so the deleted event drops out
                ' of them.
                Call LoadUpcomingEvents()
                Call DisplayUpcomingEvents()
                ' The new list of today's events may be shorter than the old index.
                inst.CurrentDisplayedEvent = 0
                Call LoadTodaysEvents()
                Call DisplayCurrentEvent()
                Grid_UpcomingEvents.Items.Remove(Grid_UpcomingEvents.SelectedItem)
                ' Redraws the controller's calendar at today's date.
                frmController.LoadCalendar(DateTime.Today())
            End If
        End If

    End Sub
    ''' <summary>
    ''' Repeats the load-time initialisation, which resets the shown index to the first of today's
    ''' events.
    ''' </summary>
    Public Function Reload() As Boolean Implements FormParent.Reload

        Call InitForm()
    End Function

    ''' <summary>
    ''' Resets the index before today's events are loaded, so DisplayCurrentEvent starts at 0 within
    ''' the new array. The upcoming list is refreshed after that.
    ''' </summary>
    Private Sub InitForm()

        HardwareMotherboardID.nsMotherBoardID.MotherBoardID.GetMotherBoardID()

        inst.CurrentDisplayedEvent = 0

        Call LoadTodaysEvents()
        Call DisplayCurrentEvent()
        Call LoadUpcomingEvents()
        Call DisplayUpcomingEvents()

    End Sub

    ''' <summary>
    ''' Does the same lookup as Update but opens frmSendGreeting. The menu enables this item only
    ''' when the single selected event has an email address.
    ''' </summary>
    Private Sub SendGreetingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendGreetingToolStripMenuItem.Click
        Dim eventId As Integer
        Dim objEventUtil As BirthdayReminderUtil.EventUtil


        eventId = upcomingEvents(Grid_UpcomingEvents.SelectedIndex()).personId

        objEventUtil = New BirthdayReminderUtil.EventUtil
        inst.CurrentEvent = objEventUtil.GetEventById(eventId)
        frmController.LoadForm("frmSendGreeting")
    End Sub
End Class
