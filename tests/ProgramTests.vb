Imports Birthday_Reminder
Imports Birthday_Reminder.com.jalletix.br.datastore
Imports Birthday_Reminder.com.jalletix.br.modules
Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports BirthdayReminderUtil.com.jalletix.br.util
Imports Microsoft.Win32

''' <summary>
''' Birthday Reminder's own jobs, through its main form as a user works it.
''' </summary>
Public Class ProgramTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new ProgramTests for each test and disposes it afterwards, so StopProgram runs
    ''' at the end of every test, whether it passed or failed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        StopProgram()
    End Sub

    ''' <summary>
    ''' Shows the menu at point 10,10 of Main and pumps the message queue, so the menu's show-time
    ''' handling has run before the caller reads or clicks its items. It returns the menu so the
    ''' caller can close it in the same line.
    ''' </summary>
    Private Shared Function ShowMenu(ByVal menu As ContextMenuStrip) As ContextMenuStrip
        menu.Show(Main, New System.Drawing.Point(10, 10))
        Pump()
        Return menu
    End Function

    ''' <summary>
    ''' Turns a menu's items into their texts, so Assert.Contains can look for one entry by its
    ''' caption.
    ''' </summary>
    Private Shared Function MenuTexts(ByVal items As ToolStripItemCollection) As String()
        Return items.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray()
    End Function

    ''' <summary>Steps frmMain's today's events forward to the named one.</summary>
    Private Shared Function ShowToday(ByVal name As String) As frmMain
        ' Clicks Next until the wanted event's name is on show or Next is disabled. It only moves
        ' forward, so an event before the current one is never reached and the final assert fails.
        Dim mainScreen As frmMain = Screen(Of frmMain)()
        While mainScreen.Lab_EventName.Text <> name AndAlso mainScreen.cmdNext.Enabled
            mainScreen.cmdNext.PerformClick()
        End While
        Assert.Equal(name, mainScreen.Lab_EventName.Text)
        Return mainScreen
    End Function

    ''' <summary>
    ''' With open:=False the program stays in the tray. The trial notice is the first message box of
    ''' the run.
    ''' </summary>
    <Fact>
    Public Sub StartGoesThroughTheTrialToTheTrayAndOpenShowsTheMainScreen()
        StartProgram(open:=False)
        Assert.Contains("days remaining in your free trial period", Messages(0))
        Assert.False(Main.Visible)
        Assert.True(Main.NotifyIcon.Visible)
        Main.OpenBirthdayReminderToolStripMenuItem.PerformClick()
        Assert.True(Main.Visible)
        Assert.False(Main.NotifyIcon.Visible)
        Assert.True(Main.BRTaskPane.Visible)
        Assert.True(Main.BirthdayCalendar.Visible)
        ' Screen(Of Form)() is expected to be the main form here, not a leftover dialog from
        ' start-up.
        Assert.IsType(Of frmMain)(Screen(Of Form)())
        ' Day and Year are joined as plain integers, so on the 5th of a month the day reads 5, not
        ' 05. The month part comes from monthNames indexed by the month number.
        Assert.Equal("Today is " & Date.Today.Day & "-" & Main.monthNames(Date.Today.Month) & "-" & Date.Today.Year, Main.StatusStrip.Items(0).Text)
    End Sub

    <Fact>
    Public Sub APasswordIsAskedAtStartAndOnlyTheRightOneGoesOn()
        ' The configuration holds the password encrypted, as the program stores it. The answering
        ' delegate fills the password form with the same plain text and presses OK, so start-up
        ' goes on to the main form.
        StartProgram(Sub(c) c.Password = EncDec.Encrypt("let me in"), answering:=Sub() Answer(Of frmPassword)(Sub(f) f.Inp_Password.Text = "let me in", "OK"))
        Assert.IsType(Of frmMain)(Screen(Of Form)())

        ' The dialog is shown directly. Two answers are set up before ShowDialog: the first types
        ' a wrong password and presses OK, and the second dismisses the "Invalid Password" message
        ' that follows. The dialog then ends with Cancel.
        Using dialog As New frmPassword()
            Answer(Of frmPassword)(Sub(f) f.Inp_Password.Text = "let me out", "OK")
            Answer("OK")
            Assert.Equal(DialogResult.Cancel, dialog.ShowDialog())
        End Using
        Assert.Contains("Invalid Password", Messages.Last())
    End Sub

    <Fact>
    Public Sub MainScreenStepsThroughTodaysEventsAndListsTheUpcomingOnes()
        ' Ann's date is today minus 36 years, so her description must use the ordinal 36th.
        ' Setting showHint makes the hint label visible for her.
        Dim ann As EventBO = NewEvent("Main Ann", Date.Today.AddYears(-36))
        ann.showHint = True
        Dim cid As EventBO = NewEvent("Main Cid", InYear(3))
        Saved(ann, NewEvent("Main Ben", Date.Today, eventType:="Special Event"), cid, NewEvent("Main Leap", New Date(2000, 2, 29), 365))
        StartProgram()

        Dim mainScreen As frmMain = ShowToday("Main Ann")
        Assert.Equal("It's 36th Birthday Of ", mainScreen.Lab_EventDesc.Text)
        Assert.True(mainScreen.Lab_Hint.Visible)
        Assert.NotEqual("", mainScreen.Lab_Hint.Text)
        mainScreen.Lab_Hint.Text = ""
        ' OnLinkClicked is protected, so reflection calls it with the first link, as a click on
        ' that link would. The hint is blanked first, so a non-empty text afterwards shows the
        ' handler wrote a hint again.
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(mainScreen.Link_NextHint, New Object() {New LinkLabelLinkClickedEventArgs(mainScreen.Link_NextHint.Links(0))})
        Assert.NotEqual("", mainScreen.Lab_Hint.Text)
        ' There are several events today, so at least one of the two step buttons must be enabled.
        Assert.True(mainScreen.cmdPrevious.Enabled Or mainScreen.cmdNext.Enabled)
        mainScreen = ShowToday("Main Ben")
        ' Ben's event keeps the default showHint, so the hint label is hidden for him.
        Assert.False(mainScreen.Lab_Hint.Visible)
        ' Its next anniversary, this year or next, with the days still to go.
        Dim leapDay As Date = New Date(2000, 2, 29).AddYears(Date.Today.Year - 2000)
        ' AddYears on 29 February lands on 28 February in a non-leap year. If this year's date has
        ' already passed, next year's is used, and its year minus 2000 gives the ordinal the
        ' description is expected to start with.
        If leapDay < Date.Today Then leapDay = New Date(2000, 2, 29).AddYears(Date.Today.Year + 1 - 2000)
        Assert.StartsWith("It's " & (leapDay.Year - 2000), ShowToday("Main Leap").Lab_EventDesc.Text)
        Assert.DoesNotContain("-", mainScreen.Lab_EventDesc.Text)

        ' Upcoming entries read "It's Birthday of <name> on dd-MMM-yyyy". IndexOf gives -1 when
        ' the entry is absent. Cid is 3 days away within this year, so he is expected in the list.
        Dim upcoming As Integer = mainScreen.Grid_UpcomingEvents.Items.IndexOf("It's Birthday of Main Cid on " & Format(cid.eventDate, "dd-MMM-yyyy"))
        Assert.True(upcoming >= 0)
        mainScreen.Grid_UpcomingEvents.SelectedIndex = upcoming
        ' The popup is shown and closed only so that its show-time logic sets which items are
        ' enabled for the selected entry.
        ShowMenu(mainScreen.UpcomingEventsPopupMenu).Close()
        Assert.True(mainScreen.UpdateToolStripMenuItem.Enabled And mainScreen.SendGreetingToolStripMenuItem.Enabled)
        mainScreen.SendGreetingToolStripMenuItem.PerformClick()
        ' NewEvent gives every event the address of its name plus "@example.org". That is the
        ' value the greeting form must put in the To field.
        Assert.Equal("Main Cid@example.org", Screen(Of frmSendGreeting)().Inp_To.Text)
        Screen(Of frmSendGreeting)().cmdCancel.PerformClick()
        ' Main is fetched again after the greeting form is cancelled, and the entry is selected
        ' again before Update is clicked.
        mainScreen = Screen(Of frmMain)()
        mainScreen.Grid_UpcomingEvents.SelectedIndex = upcoming
        mainScreen.UpdateToolStripMenuItem.PerformClick()
        Assert.Equal("Main Cid", Screen(Of frmAddEvent)().Inp_Name.Text)
    End Sub

    <Fact>
    Public Sub AnEventAddedFromTheMenuIsStoredAndUpdatedFromTheCalendar()
        ' blank.jpg from the program's greetings folder serves as the event photo, so its bytes
        ' can be compared with the stored ones later.
        Dim photo As String = IO.Path.Combine(Application.StartupPath, "greetings", "blank.jpg")
        ' Day 20 exists in every month, so this date is valid whenever the test runs.
        Dim day As New Date(Date.Today.Year, Date.Today.Month, 20)
        StartProgram()
        Main.AddEventToolStripMenuItem.PerformClick()
        Dim add As frmAddEvent = Screen(Of frmAddEvent)()
        add.Opt_EventType.Text = "Anniversary"
        add.Inp_Name.Text = "Added Dora"
        add.Inp_Date.Value = day.AddYears(-10)
        add.Chk_UseYear.Checked = True
        add.Inp_Email.Text = "dora@example.org"
        add.Inp_ContactNumber.Text = "555-0120"
        add.Inp_RemindOn.Value = 3
        ' The file answer is set up before cmdPhoto is clicked, because that click opens the file
        ' dialog.
        AnswerFile(photo)
        add.cmdPhoto.PerformClick()
        add.cmdSave.PerformClick()

        Assert.IsType(Of frmMain)(Screen(Of Form)())
        Assert.Contains("Anniversary of Added Dora", Main.BirthdayCalendar.GetPanel(day).Description)
        ' Stopping and starting again shows the event was written to the database and not only
        ' kept in memory.
        StopProgram()
        StartProgram()
        Dim stored As EventBO = EventBO.GetEventByName("Added Dora")
        Assert.Equal({"Anniversary", "dora@example.org", "555-0120"}, {stored.eventType, stored.emailAddress, stored.contactNumber})
        Assert.Equal(day.AddYears(-10), stored.eventDate)
        Assert.True(stored.useYear)
        Assert.Equal(3, stored.remindOn)
        Assert.Equal(IO.File.ReadAllBytes(photo), stored.Photo)

        ' Clicking the day panel's first control opens EventListMenu, which is closed again.
        ' Showing CalendarMenu then fills the Go To drop-down with an "Update <name>" entry for
        ' that day.
        ClickOn(Main.BirthdayCalendar.GetPanel(day).Controls(0))
        Main.EventListMenu.Close()
        ShowMenu(Main.CalendarMenu).Close()
        Main.GoToToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Update Added Dora").PerformClick()
        Dim update As frmAddEvent = Screen(Of frmAddEvent)()
        Assert.Equal("Update Event", update.Lab_Title.Text)
        update.Inp_ContactNumber.Text = "555-0121"
        update.cmdSave.PerformClick()
        ' ReloadEvents replaces the EventDAO cache with one read from the database, so the lookup
        ' below sees the saved contact number and not a cached object.
        ReloadEvents()
        Assert.Equal("555-0121", EventBO.GetEventById(stored.personId).contactNumber)
    End Sub

    <Fact>
    Public Sub EventsAreDeletedFromTheTaskPaneTheUpcomingListAndTheSearchResults()
        ' Del Soon is 2 days away and has a remindOn of 2. The two Multi events are 40 and 41 days
        ' away, so only the search reaches them.
        Saved(NewEvent("Del Stays", Date.Today), NewEvent("Del Today", Date.Today), NewEvent("Del Soon", InYear(2), 2), NewEvent("Del Multi One", InYear(40)), NewEvent("Del Multi Two", InYear(41)))
        StartProgram()
        ShowToday("Del Today")
        ' The "Yes" answer is set up before the click, so the confirmation it raises is accepted.
        Answer("Yes")
        Main.DELETE_EVENT.PerformClick()
        Assert.Null(EventBO.GetEventByName("Del Today"))

        ' Also one of today's events, while the last of them is on show.
        Dim mainScreen As frmMain = Screen(Of frmMain)()
        ' This steps to the last of today's events before deleting from the upcoming list, so that
        ' deletion happens while that event is on show.
        While mainScreen.cmdNext.Enabled
            mainScreen.cmdNext.PerformClick()
        End While
        ' FindString matches by prefix, so the date part of the entry can be left out.
        mainScreen.Grid_UpcomingEvents.SelectedIndex = mainScreen.Grid_UpcomingEvents.FindString("It's Birthday of Del Soon")
        ' Two answers are set up: "Yes" for the first dialog and "No" for the second.
        Answer("Yes", "No")
        mainScreen.DeleteEventToolStripMenuItem.PerformClick()
        Assert.Null(EventBO.GetEventByName("Del Soon"))

        Main.Inp_Search.Text = "Del Multi"
        Main.cmdSearch.PerformClick()
        Dim search As frmSearch = Screen(Of frmSearch)()
        Assert.Equal(2, search.Grid_SearchResults.Items.Count)
        ' Both results are selected, so one command deletes two events.
        search.Grid_SearchResults.SetSelected(0, True)
        search.Grid_SearchResults.SetSelected(1, True)
        Answer("Yes", "No")
        search.DeleteEventsToolStripMenuItem.PerformClick()
        Assert.Equal(0, search.Grid_SearchResults.Items.Count)
        ' The lookups below must read the database, so the cache is rebuilt first.
        ReloadEvents()
        Assert.Null(EventBO.GetEventByName("Del Multi One"))
        Assert.Null(EventBO.GetEventByName("Del Multi Two"))
    End Sub

    <Fact>
    Public Sub SearchFindsByNameTypeAndMonthAndOpensTheEventForUpdate()
        Saved(NewEvent("Srch Quinn", New Date(1980, 2, 14), eventType:="Anniversary"), NewEvent("Srch Rhea", New Date(1981, 7, 3)))
        StartProgram()
        ' The lower-case "srch" is expected to match both names, which start with "Srch".
        Main.Inp_Search.Text = "srch"
        Main.cmdSearch.PerformClick()
        Assert.Equal(2, Screen(Of frmSearch)().Grid_SearchResults.Items.Count)

        Main.SearchEventsToolStripMenuItem.PerformClick()
        Dim search As frmSearch = Screen(Of frmSearch)()
        ' The search text here is an event type. It must match Quinn's anniversary but not Rhea's
        ' birthday.
        search.Inp_EventName.Text = "anniversary"
        search.cmdSearch.PerformClick()
        Assert.Contains("Anniversary of Srch Quinn on 14-Feb-1980", search.Grid_SearchResults.Items.Cast(Of String)())
        Assert.DoesNotContain("Birthday of Srch Rhea on 03-Jul-1981", search.Grid_SearchResults.Items.Cast(Of String)())
        ' "July" matches by month name. Result entries show dates as dd-MMM-yyyy, so Rhea's entry
        ' ends with 03-Jul-1981.
        search.Inp_EventName.Text = "July"
        search.cmdSearch.PerformClick()
        Dim rhea As Integer = search.Grid_SearchResults.Items.IndexOf("Birthday of Srch Rhea on 03-Jul-1981")
        Assert.True(rhea >= 0)
        search.Grid_SearchResults.SelectedIndex = rhea
        ' OnDoubleClick is protected, so reflection raises the double-click on the results list.
        ' That opens the selected event for update.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(search.Grid_SearchResults, New Object() {EventArgs.Empty})
        Assert.Equal("Srch Rhea", Screen(Of frmAddEvent)().Inp_Name.Text)
    End Sub

    <Fact>
    Public Sub TheCalendarMarksTheMonthsEventsAndListsADaysEvents()
        ' In December the test goes back a month instead of forward, so the other month stays in
        ' this year.
        Dim forward As Boolean = Date.Today.Month < 12
        ' Other is the 10th of the next month, or of the previous month in December. For example,
        ' from any day in December it is 10 November.
        Dim other As Date = New Date(Date.Today.Year, Date.Today.Month, 1).AddMonths(If(forward, 1, -1)).AddDays(9)
        ' Eve falls on the 11th of this month, Fay on the other month's 10th, and Gus on 10
        ' January, which is first reached in next year's calendar.
        Saved(NewEvent("Cal Eve", New Date(1990, Date.Today.Month, 11)), NewEvent("Cal Fay", other.AddYears(-20)), NewEvent("Cal Gus", New Date(1995, 1, 10)))
        StartProgram()
        Dim calendar As AlviMex.AICalendar = Main.BirthdayCalendar
        Dim eleventh As AlviMex.AIDayPanel = calendar.GetPanel(New Date(Date.Today.Year, Date.Today.Month, 11))
        Assert.Contains("Birthday of Cal Eve", eleventh.Description)

        ClickOn(eleventh.Controls(0))
        ' The menu writes "Birthday Of" with a capital O, while panel descriptions use "Birthday
        ' of".
        Assert.Contains("Birthday Of Cal Eve", MenuTexts(Main.EventListMenu.Items))
        Main.EventListMenu.Close()
        ShowMenu(Main.CalendarMenu).Close()
        Assert.Contains("Update Cal Eve", MenuTexts(Main.GoToToolStripMenuItem.DropDownItems))
        Assert.Contains("Add New Event", MenuTexts(Main.GoToToolStripMenuItem.DropDownItems))

        ' Find with searchAll True looks through nested controls for the calendar's month button.
        ClickOn(calendar.Controls.Find(If(forward, "btnNextMonth", "btnPriorMonth"), True)(0))
        Assert.Equal(other.Month, calendar.CurrentMonth)
        Assert.Contains("Birthday of Cal Fay", calendar.GetPanel(other).Description)

        ' Steps forward month by month until the year changes, which leaves the calendar on
        ' January of next year.
        While calendar.CurrentYear = Date.Today.Year
            ClickOn(calendar.Controls.Find("btnNextMonth", True)(0))
        End While
        Dim nextYear As AlviMex.AIDayPanel = calendar.GetPanel(New Date(Date.Today.Year + 1, 1, 10))
        Assert.Contains("Birthday of Cal Gus", nextYear.Description)
        ClickOn(nextYear.Controls(0))
        Assert.Contains("Birthday Of Cal Gus", MenuTexts(Main.EventListMenu.Items))
    End Sub

    <Fact>
    Public Sub ConfigurationIsValidatedStoredAndWritesTheAutostartValue()
        StartProgram()
        Main.ConfigurationToolStripMenuItem.PerformClick()
        Dim config As frmConfigure = Screen(Of frmConfigure)()
        ' An empty alarm time is invalid. Each "OK" answer is set up to dismiss the error message
        ' that the following click raises.
        config.Inp_AlertTime.Text = ""
        Answer("OK")
        config.cmdApply.PerformClick()
        Assert.Contains("1. General - Invalid Alarm Time.", Messages.Last())
        config.TabControl.SelectedTab = config.Tab_Security
        config.Chk_EnableSecurity.Checked = True
        config.Inp_Password.Text = "one"
        config.Inp_ConfirmPassword.Text = "two"
        Answer("OK")
        config.cmdApplySecurity.PerformClick()
        Assert.Contains("Passwords don't match.", Messages.Last())
        config.TabControl.SelectedTab = config.Tab_Connection
        config.Chk_UseProxy.Checked = True
        config.Inp_ProxyPort.Text = ""
        Answer("OK")
        config.cmdApplyConnection.PerformClick()
        Assert.Contains("Connection - Proxy server details are invalid.", Messages.Last())
        Answer("OK")
        config.cmdSaveConnection.PerformClick()
        ' Saving checks all pages, and this message names every page that still has errors.
        Assert.Contains("There are errors on General, Security & Email, Connection Page.", Messages.Last())

        ' The errors are cleared one by one: a valid time, security off, and a proxy port, before
        ' the real save.
        config.TabControl.SelectedTab = config.Tab_General
        config.Inp_AlertTime.Text = "07:45"
        config.Inp_UpcomingEvents.Text = "12"
        config.Chk_EnableSecurity.Checked = False
        config.Inp_ProxyPort.Text = "9"
        config.Inp_UserName.Text = "Tess"
        config.Chk_AutoStart.Checked = True
        config.cmdSave.PerformClick()
        Assert.IsType(Of frmMain)(Screen(Of Form)())
        Assert.Equal("Configuration Updated.", Main.StatusStrip.Items(0).Text)
        ' With autostart checked, the program writes the BirthDayReminder value under HKLM's Run
        ' key, and the value ends with " -startup".
        Dim run As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run")
        Assert.EndsWith(" -startup", CStr(run.GetValue("BirthDayReminder")))
        ' The ini file is read back, so the check covers what was stored and not only the form
        ' fields.
        Dim stored = IniUtil.GetInstance(DataFolder).LoadConfiguration()
        Assert.Equal({"07:45", "12", "Tess"}, {stored.AlarmTime, CStr(stored.UpcomingDays), stored.UserName})

        Main.ConfigurationToolStripMenuItem.PerformClick()
        config = Screen(Of frmConfigure)()
        Assert.Equal("07:45", config.Inp_AlertTime.Text)
        config.Chk_AutoStart.Checked = False
        config.cmdApply.PerformClick()
        ' Unchecking autostart and applying removes the Run value, so GetValue returns Nothing.
        Assert.Null(Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run").GetValue("BirthDayReminder"))
    End Sub

    <Fact>
    Public Sub GreetingManagerListsPreviewsAddsAndDeletesGreetings()
        ' A copy of blank.jpg in the data folder is the file to add. Any party.jpg left in
        ' greetings from an earlier run is deleted first.
        Dim party As String = IO.Path.Combine(DataFolder, "party.jpg")
        Dim added As String = IO.Path.Combine(Application.StartupPath, "greetings", "party.jpg")
        IO.File.Copy(IO.Path.Combine(Application.StartupPath, "greetings", "blank.jpg"), party, True)
        IO.File.Delete(added)
        StartProgram()
        Main.GreetingManagerToolStripMenuItem.PerformClick()
        Dim manager As frmGreetingManager = Screen(Of frmGreetingManager)()
        ' The lambda reads the list each time it is called, so later calls see items added or
        ' removed since.
        Dim names As Func(Of String()) = Function() manager.List_GreetingList.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
        Assert.Contains("blank.jpg", names())
        AnswerFile(party)
        manager.cmdAdd.PerformClick()
        Assert.Contains("party.jpg", names())
        Assert.True(IO.File.Exists(added))
        ' A greeting of the same name is not added twice.
        AnswerFile(party)
        ' The duplicate add raises a message, which this "OK" dismisses.
        Answer("OK")
        manager.cmdAdd.PerformClick()
        Assert.Single(names().Where(Function(n) n = "party.jpg"))

        manager.List_GreetingList.Items(Array.IndexOf(names(), "party.jpg")).Selected = True
        ' Pumping lets the selection change be handled, which loads the preview image.
        Pump()
        Assert.NotNull(manager.Img_Preview.Image)
        ' "Yes" confirms the delete, which must remove both the list item and the file in
        ' greetings.
        Answer("Yes")
        manager.cmdDelete.PerformClick()
        Assert.DoesNotContain("party.jpg", names())
        Assert.False(IO.File.Exists(added))
    End Sub

    <Fact>
    Public Sub TheTrayKeepsTheProgramRunningAndAlertsAtTheAlarmTime()
        Saved(NewEvent("Tray Tia", Date.Today))
        ' An alarm time one minute ago, written as HH:mm, makes the alert due as soon as the timer
        ' fires.
        StartProgram(Sub(c) c.AlarmTime = Date.Now.AddMinutes(-1).ToString("HH:mm"))
        ' Closing the main form only hides it to the tray, with a balloon saying the program is
        ' still running.
        Main.Close()
        Assert.False(Main.Visible)
        Assert.True(Main.NotifyIcon.Visible)
        Assert.Equal("Birthday Reminder Is Still Running", Main.NotifyIcon.BalloonTipTitle)
        Main.OpenBirthdayReminderToolStripMenuItem.PerformClick()
        Assert.True(Main.Visible)
        ' This Exit item hides the form but keeps the alert timer enabled.
        Main.ExitToolStripMenuItem1.PerformClick()
        Assert.False(Main.Visible)
        Assert.True(Main.AlertTimer.Enabled)

        ' A 50 ms interval lets the timer fire soon. WaitUntil polls until the balloon title is
        ' set.
        Main.AlertTimer.Interval = 50
        WaitUntil(Function() Main.NotifyIcon.BalloonTipTitle.StartsWith("You have "))
        ' The pattern accepts both "event" and "events".
        Assert.Matches("You have \d+ events? today\.", Main.NotifyIcon.BalloonTipTitle)
        ' The title is blanked, so a new title proves that Show Alerts Again set it again.
        Main.NotifyIcon.BalloonTipTitle = ""
        Main.ShowAlertsAgainToolStripMenuItem.PerformClick()
        Assert.StartsWith("You have ", Main.NotifyIcon.BalloonTipTitle)

        ' "No" declines the exit question, so the program stays in the tray.
        Answer("No")
        Main.ExitToolStripMenuItem.PerformClick()
        Assert.Contains("Do you really want to exit", Messages.Last())
        Assert.True(Main.NotifyIcon.Visible)
        ' The label is blanked first, so the wait ends only after the program writes a new memory
        ' figure.
        Main.Lab_MemoryUsage.Text = ""
        WaitUntil(Function() Main.Lab_MemoryUsage.Text.StartsWith("Memory Used: "))
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionComputerIdAndTrial()
        StartProgram()
        Answer("OK")
        Main.AboutBirthdayReminderToolStripMenuItem.PerformClick()
        Dim about As String = Messages.Last()
        ' The expected version is read from the assembly that holds frmController.
        Assert.Contains("Version " & GetType(frmController).Assembly.GetName().Version.ToString(), about)
        Assert.Contains("Computer Id: " & EncDec.GetComputerId(), about)
        Assert.Contains("Trial Version", about)
    End Sub

    <Fact>
    Public Sub RegisteringWithoutAValidCodeRegistersNothing()
        StartProgram()
        ' Four answers are set up in order: "Unlock Program", the filled register form with
        ' Register, then "Cancel" and "Continue Unregistered" for the dialogs that follow.
        Answer("Unlock Program")
        Answer(Of register)(Sub(f)
                                f.Inp_UserName.Text = "Una"
                                f.Inp_UserEmail.Text = "una@example.org"
                                f.TextBox2.Text = "0000-0000-0000-0000"
                            End Sub, "Register")
        Answer("Cancel", "Continue Unregistered")
        Main.REGISTER_BR.PerformClick()
        ' The test waits until five messages have been recorded, so the incorrect-code message,
        ' the fourth one, is among them.
        WaitUntil(Function() Messages.Count >= 5)
        Pump()
        Assert.Contains("appears to be incorrect", Messages(3))
        Assert.True(Main.Registration.Visible)
        Assert.False(EncDec.IsFullVersion())
    End Sub
End Class
