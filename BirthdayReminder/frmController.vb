Imports System.Windows.Forms.Form
Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports BirthdayReminderUtil.com.jalletix.br.util
Imports Birthday_Reminder.com.jalletix.br.modules
Imports Birthday_Reminder.Encryption
Imports Birthday_Reminder.com.jalletix.br.datastore
Imports System.IO

Public Class frmController
    Private currentDisplayedForm As Form
    Private previousDisplayedForm As String
    Private stack As New com.jalletix.br.factory.FormStack
    Private alertShownDate As New Date
    Public importType As String
    Public importClass As com.jalletix.br.import.ImportInterface
    Public importFilter As String = ""
    Public importHelpFile As String = String.Empty
    Public exportType As String
    Public exportClass As com.jalletix.br.export.ExportInterface
    Public exportFilter As String = ""
    Public exportHelpFile As String = String.Empty
    Private registered As Boolean = False
    Private searchForm As Form = Nothing
    Public applicationUpdate As Boolean = False
    Private CurrentDate As Date = Date.Today
    Public Delegate Sub UpdateStatusCallback(ByVal msg As String)

    Private inst As InstanceStore = InstanceStore.GetInstance
    Public monthNames() As String = {"None", "Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
    '--------------------------------------------------
    'Name       : frmController_FormClosing
    'Parameters : ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs
    'Purpose    : Raised when the form is closing. Initializes the alert timer if needed
    'Returns    : None
    '--------------------------------------------------
    Private Sub frmController_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.WindowsShutDown Or e.CloseReason = CloseReason.TaskManagerClosing Then
            e.Cancel = False 'Allowing Shutdown or forced closing
        Else
            If Not applicationUpdate Then
                UnloadAll()
                Me.Visible = False
                If NotifyIcon.Icon Is Nothing Then
                    NotifyIcon.Icon = My.Resources.icon
                End If
                NotifyIcon.Visible = True
                NotifyIcon.BalloonTipTitle = "Birthday Reminder Is Still Running"
                NotifyIcon.BalloonTipText = "Birthday Reminder is still running in system tray to inform you about the events. You can double click this icon to see the events."
                NotifyIcon.ShowBalloonTip(1000)
                AlertTimer.Enabled = True
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If
    End Sub
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    '--------------------------------------------------
    'Name       : frmController_KeyDown
    'Parameters : ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs
    'Purpose    : Form level key binding to show help
    'Returns    : None
    '--------------------------------------------------
    Private Sub frmController_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Try
                System.Windows.Forms.Help.ShowHelp(Me.currentDisplayedForm, Application.StartupPath & "/help/HelpFile.chm", Me.currentDisplayedForm.Text)
            Catch ex As Exception
                MsgBox("Help not available for this screen")
            End Try
        End If
    End Sub

    '--------------------------------------------------
    'Name       : frmController_KeyPress
    'Parameters : ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs
    'Purpose    : Not implemented yet
    'Returns    : None
    '--------------------------------------------------
    Private Sub frmController_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    '--------------------------------------------------
    'Name       : frmController_Load
    'Parameters : Byval sender as System.Object, ByVal e As System.EventArgs
    'Purpose    : One of the first events to be raised when the application starts.
    'Returns    : None
    'See        : System.Load
    '--------------------------------------------------
    Private Sub frmController_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateStatus("Initialising Application...")
        If System.Environment.GetCommandLineArgs().Length > 1 Then
            'App was executed from system startup. Start the app silently in system tray
            frmSplashScreen.Close()
            AddHandler Me.Shown, Sub(s, ev) Me.Hide() 'Load runs inside Show, so the form is hidden once it is shown
            If NotifyIcon.Icon Is Nothing Then
                NotifyIcon.Icon = My.Resources.icon
            End If
            NotifyIcon.Visible = True
            AlertTimer.Enabled = True
        End If
        Me.Icon = My.Resources.icon
        'Load the configuration for the application
        UpdateStatus("Checking Registration...")
        CheckRegistration(True)
        UpdateStatus("Loading Configuration...")
        IniUtil.GetInstance(Application.StartupPath).LoadConfiguration()
        UpdateStatus("Checking for latest version...")
        CheckForUpdate()
        UpdateStatus("Loading Events...")
        'Retrieving all events so that they can be used wherever required
        Dim EventDAO As BirthdayReminderUtil.com.jalletix.br.dao.EventDAO = BirthdayReminderUtil.com.jalletix.br.dao.EventDAO.GetInstance
        EventDAO.LoadAllEvents()
        UpdateStatus("Loading User Interface...")
        'Adding Task Pane.
        InitTaskPane()

        'Initialising the calendar settings
        With BirthdayCalendar
            .SetDisplayDate(Date.Today.Year, Date.Today.Month)
            .AdjustToFit()
            .ContextMenuStrip = CalendarMenu
        End With
        LoadCalendar(Date.Today)
        AlertTimer.Enabled = NotifyIcon.Visible 'Alerts run while the program is in the tray
        StatusStrip.Items(0).Text = "Today is " & Date.Today.Day & "-" & monthNames(Date.Today.Month) & "-" & Date.Today.Year
        If SecuredMainForm() Then
            LoadForm("frmMain")
        Else
            End
        End If
        MyOnlineEventsToolStripMenuItem.Visible = True
        OnlineAccountToolStripMenuItem.Visible = True
        If Not EncDec.IsFullVersion() Then
            DeactivateMyCopyToolStripMenuItem.Visible = False
        End If
        Me.Lab_MemoryUsage.Width += 10
        Me.Focus()
        Me.WindowState = FormWindowState.Normal
    End Sub

    Public Sub SetFormPosition(ByVal frm As Form)
        frm.MdiParent = Me
        frm.Dock = DockStyle.Fill
        frm.Show()
    End Sub
    Private Sub InitTaskPane()
        EventCalendar.Items.Add(BirthdayCalendar)
        BirthdayCalendar.Left = 12
        BirthdayCalendar.Top = 50
        BirthdayCalendar.Show()
        If Not registered Then
            Registration.Visible = True
        Else
            Registration.Visible = False
        End If
    End Sub
    Public Sub LoadForm(ByVal frmName As String)
        Dim prev As String = previousDisplayedForm
        If Not currentDisplayedForm Is Nothing Then
            previousDisplayedForm = currentDisplayedForm.Name
            currentDisplayedForm.Visible = False
        End If
        Try
            stack.Push(currentDisplayedForm)
            currentDisplayedForm = com.jalletix.br.factory.FormFactory.GetInstance.GetForm(frmName)
            currentDisplayedForm.MdiParent = Me
            currentDisplayedForm.Dock = DockStyle.Fill
            currentDisplayedForm.Show()
        Catch ex As Exception
            previousDisplayedForm = prev
            currentDisplayedForm.Visible = True
            MsgBox("You have opened too many screens. To avoid excessive memory usage, please close the screens using 'Close' or 'Cancel' button")
        End Try
    End Sub
    Public Sub UnloadForm(ByVal frm As Form)

        currentDisplayedForm = stack.Pop
        currentDisplayedForm.Visible = False
        currentDisplayedForm.MdiParent = Me
        currentDisplayedForm.Dock = DockStyle.Fill
        frm.Close()
        currentDisplayedForm.Visible = True
        If TypeOf (currentDisplayedForm) Is FormParent Then
            Dim frmp As FormParent = currentDisplayedForm
            frmp.Reload()
        End If
        currentDisplayedForm.Show()
    End Sub
    Private Sub UnloadAll()
        If Not (currentDisplayedForm Is Nothing) Then currentDisplayedForm.Close()
        Do Until stack.IsEmpty()
            currentDisplayedForm = stack.Pop()
            If Not currentDisplayedForm Is Nothing Then
                currentDisplayedForm.Close()
            End If
        Loop
    End Sub

    '--------------------------------------------------
    'Name       : OpenBirthdayReminderToolStripMenuItem_Click
    'Parameters : Byval sender as System.Object, ByVal e As System.EventArgs
    'Purpose    : Handles click event for the menu to restore the application
    'Returns    : None
    'See        : System.Click
    '--------------------------------------------------
    Private Sub OpenBirthdayReminderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenBirthdayReminderToolStripMenuItem.Click
        RestoreApp()
    End Sub

    '--------------------------------------------------
    'Name       : ExitToolStripMenuItem_Click
    'Parameters : Byval sender as System.Object, ByVal e As System.EventArgs
    'Purpose    : Handles click event for the menu to exit the application
    'Returns    : None
    'See        : System.Click
    '--------------------------------------------------
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        If IniUtil.GetInstance(Application.StartupPath).GetConfiguration.ConfirmBeforeExit Then
            Dim Frm As Form = New frmConfirmExit
            If Frm.ShowDialog(currentDisplayedForm) = DialogResult.Yes Then
                NotifyIcon.Visible = False
                NotifyIcon = Nothing
                End
            End If
        Else
            NotifyIcon.Visible = False
            NotifyIcon = Nothing
            End
        End If
    End Sub

    '--------------------------------------------------
    'Name       : NotifyIcon_BalloonTipClicked
    'Parameters : Byval sender as System.Object, ByVal e As System.EventArgs
    'Purpose    : Handles a balloon tip click event. Restores the application.
    'Returns    : None
    'See        : System.Click
    '--------------------------------------------------
    Private Sub NotifyIcon_BalloonTipClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon.BalloonTipClicked
        If Me.NotifyIcon.BalloonTipTitle <> "Birthday Reminder Is Still Running" Then
            RestoreApp()
        End If
    End Sub

    '--------------------------------------------------
    'Name       : NotifyIcon_MouseDoubleClick
    'Parameters : Byval sender as System.Object, ByVal e As System.MouseEventArgs
    'Purpose    : Handles notifyicon double click and restores the application
    'Returns    : None
    'See        : System.MouseDoubleClick
    '--------------------------------------------------
    Private Sub NotifyIcon_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon.MouseDoubleClick
        RestoreApp()
    End Sub

    '--------------------------------------------------
    'Name       : AlertTimer_Tick
    'Parameters : ByVal sender As System.Object, ByVal e As System.EventArgs
    'Purpose    : Raised every 1 minute. Checks if the alert needs to be shown and displays the same.
    'Returns    : None
    '--------------------------------------------------
    Private Sub AlertTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlertTimer.Tick
        If DoINeedToShowAlert() Then
            DisplayAlert()
        End If
        AlertTimer.Enabled = False
        AlertTimer.Enabled = True
    End Sub

    '--------------------------------------------------
    'Name       : DoINeedToShowAlert
    'Parameters : None
    'Purpose    : Checks if the required time has passed and if greetings have not been 
    '            already displayed today.
    'Returns    : Boolean (TRUE: Alert should be shown, FALSE: No need to show alert)
    '--------------------------------------------------
    Private Function DoINeedToShowAlert() As Boolean
        Dim t As Date = Date.Parse(Date.Today.ToShortDateString() & " " & IniUtil.GetInstance(Application.StartupPath).GetConfiguration.AlarmTime)
        Dim alertDiff As TimeSpan
        alertDiff = Date.Now - t
        If alertShownDate = Nothing Then
            Return CheckTrue(alertDiff)
        End If
        Try
            Dim dateDiff As TimeSpan = Date.Today - alertShownDate
            If dateDiff.Days > 0 Then
                Return CheckTrue(alertDiff)
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    '--------------------------------------------------
    'Name       : RestoreApp
    'Parameters : None
    'Purpose    : Restores the application and displays the main form
    'Returns    : None
    '--------------------------------------------------
    Private Sub RestoreApp()
        LoadForm("frmMain")
        StatusStrip.Items(0).Text = "Today is " & Date.Today.Day & "-" & monthNames(Date.Today.Month) & "-" & Date.Today.Year
        Me.Visible = True
        NotifyIcon.Visible = False
    End Sub
    '--------------------------------------------------
    'Name       : CheckTrue
    'Parameters : TimeSpan diff: The difference between current and required time
    'Purpose    : Checks if the time difference in Alert time and current time is zero
    '            and alert is enabled
    'Returns    : Boolean (TRUE: alert time Match, FALSE: match fails)
    '--------------------------------------------------
    Private Function CheckTrue(ByVal alertDiff As TimeSpan) As Boolean
        If Int(alertDiff.TotalMinutes) > 0 And Int(alertDiff.TotalMinutes) <= 2 And IniUtil.GetInstance(Application.StartupPath).GetConfiguration.PopupAlert Then
            Return True
        Else
            Return False
        End If
    End Function

    '--------------------------------------------------
    'Name       : ShowAlertsAgainToolStripMenuItem_Click
    'Parameters : ByVal sender As System.Object, ByVal e As System.EventArgs
    'Purpose    : Handler for context menu that displays the events for today.
    '           : Even if alert for today has already been displayed.
    'Returns    : None
    '--------------------------------------------------
    Private Sub ShowAlertsAgainToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAlertsAgainToolStripMenuItem.Click
        Dim temp As Date = alertShownDate
        DisplayAlert()
        alertShownDate = temp
    End Sub

    '--------------------------------------------------
    'Name       : DisplayAlert
    'Parameters : None
    'Purpose    : Displays the balloon tip for the events for today
    '--------------------------------------------------
    Private Sub DisplayAlert()
        Dim util As New BirthdayReminderUtil.EventUtil
        Dim events() As EventBO
        events = util.GetTodaysEvents()
        If Not events Is Nothing AndAlso events.Length > 0 Then
            alertShownDate = Date.Today
            NotifyIcon.BalloonTipTitle = "You have " & events.Length & " events today."
            If events.Length = 1 Then
                NotifyIcon.BalloonTipTitle = "You have " & events.Length & " event today."
            End If
            NotifyIcon.BalloonTipText = "Click here to view the details and send greetings"
            NotifyIcon.ShowBalloonTip(IniUtil.GetInstance(Application.StartupPath).GetConfiguration.SnoozeTime * 60000)
        End If
        events = Nothing
        util = Nothing
    End Sub

    '--------------------------------------------------
    'Name       : cmdSearch_Click
    'Parameters : ByVal sender As System.Object, ByVal e As System.EventArgs
    'Purpose    : Handles Search button click and loads search screen in the MDI container
    '--------------------------------------------------
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        LoadForm("frmSearch")
    End Sub

    '--------------------------------------------------
    'Name       : AddEventToolStripMenuItem_Click
    'Parameters : ByVal sender As System.Object, ByVal e As System.EventArgs
    'Purpose    : Loads Add event screen in the MDI container
    '--------------------------------------------------
    Private Sub AddEventToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddEventToolStripMenuItem.Click
        inst.CurrentEvent = New BirthdayReminderUtil.com.jalletix.br.bo.EventBO
        With inst.CurrentEvent
            .eventDate = Today
            .useYear = False
            .showHint = True
        End With
        LoadForm("frmAddEvent")
    End Sub

    '--------------------------------------------------
    'Name       : ConfigurationToolStripMenuItem_Click
    'Parameters : ByVal sender As System.Object, ByVal e As System.EventArgs
    'Purpose    : Loads Configuration screen in the MDI container
    '--------------------------------------------------
    Private Sub ConfigurationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigurationToolStripMenuItem.Click
        LoadForm("frmConfigure")
    End Sub

    '--------------------------------------------------
    'Name       : GreetingManagerToolStripMenuItem_Click
    'Parameters : ByVal sender As System.Object, ByVal e As System.EventArgs
    'Purpose    : Loads template manager screen in the MDI container
    '--------------------------------------------------
    Private Sub GreetingManagerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GreetingManagerToolStripMenuItem.Click
        LoadForm("frmGreetingManager")
    End Sub

    '--------------------------------------------------
    'Name       : CreateMicrosoftExcelImportTemplateToolStripMenuItem_Click
    'Parameters : ByVal sender As System.Object, ByVal e As System.EventArgs
    'Purpose    : Creates a template for import
    '--------------------------------------------------
    Private Sub CreateMicrosoftExcelImportTemplateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateMicrosoftExcelImportTemplateToolStripMenuItem.Click
        Dim template As New com.jalletix.br.modules.CreateTemplate
        template.CreateImportTemplate()
    End Sub

    '--------------------------------------------------
    'Name       : MicrosoftExcelImportSheetToolStripMenuItem_Click
    'Parameters : ByVal sender As System.Object, ByVal e As System.EventArgs
    'Purpose    : Loads import screen in the MDI container for Excel configuration
    '--------------------------------------------------
    Private Sub MicrosoftExcelImportSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicrosoftExcelImportSheetToolStripMenuItem.Click
        importType = "Microsoft Excel Events"
        importHelpFile = "ImportExcel.html"
        importClass = New com.jalletix.br.import.ExcelImport
        importFilter = "Excel Sheet (*.xls)|*.xls"
        LoadForm("frmImport")
    End Sub

    '--------------------------------------------------
    'Name       : GmailContactsFromCSVToolStripMenuItem_Click
    'Parameters : ByVal sender As System.Object, ByVal e As System.EventArgs
    'Purpose    : Loads import screen in the MDI container for Gmail configuration
    '--------------------------------------------------
    Private Sub GmailContactsFromCSVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GmailContactsFromCSVToolStripMenuItem.Click
        importType = "GMail Contacts"
        importHelpFile = "ImportGmail.html"
        importClass = New com.jalletix.br.import.GmailImport
        LoadForm("frmImport")
    End Sub

    '--------------------------------------------------
    'Name       : YahooContactsFromCSVToolStripMenuItem_Click
    'Parameters : ByVal sender As System.Object, ByVal e As System.EventArgs
    'Purpose    : Loads import screen in the MDI container for Yahoo configuration
    '--------------------------------------------------
    Private Sub YahooContactsFromCSVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YahooContactsFromCSVToolStripMenuItem.Click
        importType = "Yahoo! Contacts"
        importHelpFile = "ImportYahoo.html"
        importClass = New com.jalletix.br.import.YahooImport
        LoadForm("frmImport")
    End Sub

    '--------------------------------------------------
    'Name       : PopularEventsOnlineToolStripMenuItem_Click
    'Parameters : ByVal sender As System.Object, ByVal e As System.EventArgs
    'Purpose    : Loads import screen in the MDI container for popular events
    '--------------------------------------------------
    Private Sub PopularEventsOnlineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopularEventsOnlineToolStripMenuItem.Click
        importType = "Popular Events"
        importHelpFile = "ImportPopularEvents.html"
        importClass = New com.jalletix.br.import.PopularEventImport
        LoadForm("frmImport")
    End Sub

    '--------------------------------------------------
    'Name       : ExistingDatabaseToolStripMenuItem_Click
    'Parameters : ByVal sender As System.Object, ByVal e As System.EventArgs
    'Purpose    : Loads import screen in the MDI container for existing database events
    '--------------------------------------------------
    Private Sub ExistingDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExistingDatabaseToolStripMenuItem.Click
        importType = "Existing Database"
        importHelpFile = "ImportExistingDB.html"
        importClass = New com.jalletix.br.import.ImportExistingDatabase
        importFilter = "Birthday Reminder Database (*.brd)|*.brd"
        LoadForm("frmImport")
    End Sub

    '--------------------------------------------------
    'Name       : MicrosoftExcelSheetToolStripMenuItem1_Click
    'Parameters : ByVal sender As System.Object, ByVal e As System.EventArgs
    'Purpose    : Loads Export screen in the MDI container for Excel export
    '--------------------------------------------------
    Private Sub MicrosoftExcelSheetToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicrosoftExcelSheetToolStripMenuItem1.Click
        exportType = "Microsoft Excel Events"
        exportHelpFile = "ExportExcel.html"
        exportClass = New com.jalletix.br.export.ExcelExport
        exportFilter = "Excel Sheet (*.xls)|*.xls"
        LoadForm("frmExport")
    End Sub

    '--------------------------------------------------
    'Name       : GmailCSVFileToolStripMenuItem_Click
    'Parameters : ByVal sender As System.Object, ByVal e As System.EventArgs
    'Purpose    : Loads Export screen in the MDI container for Gmail Export
    '--------------------------------------------------
    Private Sub GmailCSVFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GmailCSVFileToolStripMenuItem.Click
        exportType = "GMail Contacts"
        exportHelpFile = "ExportGmail.html"
        exportClass = New com.jalletix.br.export.GmailExport
        LoadForm("frmExport")
    End Sub

    '--------------------------------------------------
    'Name       : YahooCSVFileToolStripMenuItem_Click
    'Parameters : ByVal sender As System.Object, ByVal e As System.EventArgs
    'Purpose    : Loads Export screen in the MDI container for Yahoo Export
    '--------------------------------------------------
    Private Sub YahooCSVFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YahooCSVFileToolStripMenuItem.Click
        exportType = "Yahoo! Contacts"
        exportHelpFile = "ExportYahoo.html"
        exportClass = New com.jalletix.br.export.YahooExport
        LoadForm("frmExport")
    End Sub

    '--------------------------------------------------
    'Name       : CompleteDatabaseToolStripMenuItem_Click
    'Parameters : ByVal sender As System.Object, ByVal e As System.EventArgs
    'Purpose    : Loads Export screen in the MDI container for Complete export
    '--------------------------------------------------
    Private Sub CompleteDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompleteDatabaseToolStripMenuItem.Click
        exportType = "Complete Database"
        exportHelpFile = "ExportCompleteDB.html"
        exportClass = New com.jalletix.br.export.CompleteDatabaseExport
        exportFilter = "Birthday Reminder Database (*.brd)|*.brd"
        LoadForm("frmExport")
    End Sub

    '--------------------------------------------------
    'Name       : SearchEventsToolStripMenuItem_Click
    'Parameters : ByVal sender As System.Object, ByVal e As System.EventArgs
    'Purpose    : Loads ssearch screen in the MDI container
    '--------------------------------------------------
    Private Sub SearchEventsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchEventsToolStripMenuItem.Click
        LoadForm("frmSearch")
    End Sub

    '--------------------------------------------------
    'Name       : LoadCalendar
    'Parameters : dt As Date: Month to be loaded.
    'Purpose    : Clears the month and initialises all events for the dates
    '           : in the specified month.
    '--------------------------------------------------
    Public Sub LoadCalendar(ByVal dt As Date)
        Dim startDate As Date = dt.AddDays(1 - dt.Day)

        Dim thisMonth As Integer = dt.Month
        While thisMonth = startDate.Month
            Dim dayPanel As AlviMex.AIDayPanel = BirthdayCalendar.GetPanel(startDate)
            With dayPanel
                .BlendColor = System.Drawing.SystemColors.InactiveCaptionText
                .Description = ""
                .ForeColor = SystemColors.ActiveCaptionText
                .RePaint()
            End With
            dayPanel = Nothing
            startDate = startDate.AddDays(1)
        End While
        dt = New Date(dt.Year, dt.Month, 1)
        Dim events() As BirthdayReminderUtil.com.jalletix.br.bo.EventBO
        events = BirthdayReminderUtil.com.jalletix.br.bo.EventBO.GetCalendarEvents(dt)
        If Not events Is Nothing AndAlso events.Length > 0 Then
            Dim msg As String = "", i As Integer = 0
            Dim displayDate As Date
            For i = 0 To events.Length - 1
                displayDate = events(i).eventDate.AddYears(dt.Year - events(i).eventDate.Year)
                Dim dayPanel As AlviMex.AIDayPanel = BirthdayCalendar.GetPanel(displayDate)
                If Not dayPanel Is Nothing Then
                    Dim dpa As String() = dayPanel.Description.Split(Chr(13))
                    If Not dpa Is Nothing AndAlso dpa.Length < 10 Then
                        If dayPanel.Description.Contains(":") Then
                            dayPanel.Description = ""
                        End If
                        msg = dayPanel.Description & vbCrLf & events(i).eventType & " of " & events(i).eventName
                        With dayPanel
                            .BlendColor = SystemColors.MenuHighlight
                            .Description = msg
                            .RePaint()
                            .ForeColor = SystemColors.HighlightText
                        End With
                        dayPanel = Nothing
                    End If
                End If
            Next
        End If
    End Sub

    '--------------------------------------------------
    'Name       : BirthdayCalendar_CalendarDayClick
    'Parameters : Byval sender as System.Object, ByVal e As System.EventArgs, 
    '           : ByVal DayPanelArgs As AlviMex.AICalendarEventArgs 
    'Purpose    : Handles Calendar day click event and displays the events for the 
    '           : clicked date
    'Returns    : None
    'See        : AlviMex.AICalendar.CalendarDayClick
    '--------------------------------------------------
    Private Sub BirthdayCalendar_CalendarDayClick(ByVal sender As System.Object, ByVal e As System.EventArgs, ByVal DayPanelArgs As AlviMex.AICalendarEventArgs) Handles BirthdayCalendar.CalendarDayClick
        EventListMenu.Items.Clear()
        If Not BirthdayCalendar.SelectedDayPanel Is Nothing Then
            Dim events() As BirthdayReminderUtil.com.jalletix.br.bo.EventBO
            events = BirthdayReminderUtil.com.jalletix.br.bo.EventBO.GetEventListForDate(BirthdayCalendar.SelectedDayPanel.Date)
            If Not events Is Nothing Then
                If events.Length > 0 Then
                    Dim i As Integer = 0
                    Dim total As Integer = events.Length - 1
                    If total > 10 Then
                        total = 10
                        Dim tsm As New ToolStripMenuItem("More Than 10 Events", Nothing, AddressOf Me.GotoItemHandler, "None")
                        tsm.Enabled = False
                        EventListMenu.Items.Add(tsm)
                    End If
                    For i = 0 To total
                        Dim tsm As New ToolStripMenuItem(events(i).eventType & " Of " & events(i).eventName, Nothing, AddressOf Me.GotoItemHandler, CStr(events(i).personId))
                        EventListMenu.Items.Add(tsm)
                    Next
                    EventListMenu.Show(Control.MousePosition.X + 16, Control.MousePosition.Y + 16)
                End If
                events = Nothing
            End If
        End If
    End Sub

    '--------------------------------------------------
    'Name       : BirthdayCalendar_CalendarMonthChange
    'Parameters : Byval sender as System.Object, ByVal e As System.EventArgs,
    'Purpose    : Handles Calendar month change event and reloads the calendar
    'Returns    : None
    'See        : AlviMex.AICalendar.CalendarMonthChange
    '--------------------------------------------------
    Private Sub BirthdayCalendar_CalendarMonthChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BirthdayCalendar.CalendarMonthChange
        Dim theDate As New Date(BirthdayCalendar.CurrentYear, BirthdayCalendar.CurrentMonth, 1)
        LoadCalendar(theDate)
    End Sub

    '--------------------------------------------------
    'Name       : AboutBirthdayReminderToolStripMenuItem_Click
    'Parameters : Byval sender as System.Object, ByVal e As System.EventArgs,
    'Purpose    : Handles Menu item click event and displays about form
    'Returns    : None
    '--------------------------------------------------
    Private Sub AboutBirthdayReminderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutBirthdayReminderToolStripMenuItem.Click
        frmAbout.ShowDialog()
    End Sub

    '--------------------------------------------------
    'Name       : GotoItemHandler
    'Parameters : Byval sender as System.Object, ByVal e As System.EventArgs
    'Purpose    : Handles the click events of the sub menu and initialises current event
    '           : to the selected event. Than calls the event update screen
    'Returns    : None
    '--------------------------------------------------
    Private Sub GotoItemHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim subMenu As ToolStripMenuItem = sender
        inst.CurrentEvent = BirthdayReminderUtil.com.jalletix.br.bo.EventBO.GetEventById(subMenu.Name)
        LoadForm("frmAddEvent")
    End Sub

    Private Sub GotoAddNewEvent(ByVal sender As System.Object, ByVal e As System.EventArgs)
        inst.CurrentEvent = New BirthdayReminderUtil.com.jalletix.br.bo.EventBO
        inst.CurrentEvent.eventDate = BirthdayCalendar.SelectedDayPanel.Date
        inst.CurrentEvent.useYear = False
        inst.CurrentEvent.showHint = True
        LoadForm("frmAddEvent")
    End Sub

    '--------------------------------------------------
    'Name       : CalendarMenu_Opening
    'Parameters : Byval sender as System.Object, ByVal e As System.ComponentModel.CancelEventArgs
    'Purpose    : Initialises the list of events and menu options to add new event
    '           : for the clicked day.
    'Returns    : None
    '--------------------------------------------------
    Private Sub CalendarMenu_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CalendarMenu.Opening
        GoToToolStripMenuItem.DropDownItems.Clear()
        If Not BirthdayCalendar.SelectedDayPanel Is Nothing Then
            Dim events() As BirthdayReminderUtil.com.jalletix.br.bo.EventBO
            events = BirthdayReminderUtil.com.jalletix.br.bo.EventBO.GetEventListForDate(BirthdayCalendar.SelectedDayPanel.Date)
            If Not events Is Nothing Then
                If events.Length > 0 Then
                    Dim i As Integer = 0
                    Dim total As Integer = events.Length - 1
                    If total > 10 Then
                        total = 10
                        Dim tsm As New ToolStripMenuItem("More Than 10 Events", Nothing, AddressOf Me.GotoItemHandler, "None")
                        tsm.Enabled = False
                        GoToToolStripMenuItem.DropDownItems.Add(tsm)
                    End If
                    For i = 0 To total
                        Dim tsm As New ToolStripMenuItem("Update " & events(i).eventName, Nothing, AddressOf Me.GotoItemHandler, CStr(events(i).personId))
                        GoToToolStripMenuItem.DropDownItems.Add(tsm)
                    Next
                End If
            Else
                Dim tsm As New ToolStripMenuItem("--No Events--", Nothing, AddressOf Me.GotoItemHandler, "None")
                tsm.Enabled = False
                GoToToolStripMenuItem.DropDownItems.Add(tsm)
            End If
            Dim ts As New ToolStripSeparator
            GoToToolStripMenuItem.DropDownItems.Add(ts)
            Dim tsm2 As New ToolStripMenuItem("Add New Event", Nothing, AddressOf Me.GotoAddNewEvent, "AddEvent")
            GoToToolStripMenuItem.DropDownItems.Add(tsm2)
        End If
    End Sub
    Private Sub CheckRegistration(ByVal endApp As Boolean)
        Dim SubKey As String = "Meryadhtrib" 'Name of the vendor
        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
        regKey = regKey.CreateSubKey(SubKey) 'will add the key if not existing else will ignore silently
        regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\\" & SubKey) 'can't create subkey directly on Local_Machine so extended this far
        Dim CDF As String = regKey.GetValue("UserSettings", "").ToString(), CDFUserSetting As String
        Dim Name As String = regKey.GetValue("operatingsystem", "").ToString(), os As String
        Dim GUID As String = regKey.GetValue("GUID", "").ToString(), guidUserSetting As String
        Dim userid As String = regKey.GetValue("USERID", "").ToString(), userPath As String, userIdUserSetting As String
        Dim localPath As String = regKey.GetValue("LOCALPATH", "").ToString(), id As String
        Dim compId As String = regKey.GetValue("CompID", "").ToString()
        Dim result As DialogResult
        Dim boolEnable As String = regKey.GetValue("Enable", "").ToString()
        If userid <> "" Then
            userIdUserSetting = DecryptU(userid)
            userPath = DecryptU(localPath)
            Dim decId As String = userid
            decId = decId.Remove(16, decId.Length - 16)
            If decId = DecryptU(localPath) Then
                'User path tampering check complete
                'Now check hardware id tampering
                If EncryptU(EncDec.getMotherboardId()) = compId Then
                    'Everything checked. Proceed with pre-activated app
                    'Silently enable app and proceed
                    regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
                    regKey = regKey.CreateSubKey(SubKey)
                    regKey.SetValue("Enable", "")
                    regKey.Close()
                    registered = True
                    result = Windows.Forms.DialogResult.Yes
                Else
                    'Hardware Id changed. Block all the activation and ask for re-activation
                    result = frmRegister.ShowDialog
                End If
            Else
                'Path tampering detected. Block all the activation and ask for re-activation
                result = frmRegister.ShowDialog
            End If
        Else
            'Not activated yet. Ask for activation
            result = frmRegister.ShowDialog
        End If

        If result = Windows.Forms.DialogResult.Yes Then
            registered = True
        ElseIf result = Windows.Forms.DialogResult.Ignore Then
            registered = False
        Else
            If endApp Then
                End
            Else
                registered = False
            End If
        End If
    End Sub
    Public Function DecryptU(ByVal hexstream As String)
        Try
            Dim regComp As New Birthday_Reminder.register
            Dim algorithm As New Symmetric(Symmetric.Provider.Rijndael, True)
            Dim encryptedData As Data
            encryptedData = New Data
            encryptedData.Hex = hexstream
            Dim decryptedData As Data = algorithm.Decrypt(encryptedData, regComp.skey)
            Return decryptedData.ToString()
        Catch
            Return Nothing
        End Try
    End Function

    Public Function EncryptU(ByVal text As String)
        Dim regComp As New Birthday_Reminder.register
        Dim algorithm As New Symmetric(Symmetric.Provider.Rijndael, True)
        Dim plainData As Data = New Data(text)
        Dim encryptedData As Data = algorithm.Encrypt(plainData, regComp.skey)
        Return encryptedData.ToHex()
    End Function

    '--------------------------------------------------
    'Name       : SecuredMainForm
    'Parameters : None
    'Purpose    : Asks for the password to initialise or restore the application.
    'Returns    : Boolean: False in case the user fails to provide correct password.
    '           : True in case the password match is done.
    '           : True in case the application is not password protected.
    '--------------------------------------------------
    Private Function SecuredMainForm() As Boolean
        Dim config As BirthdayReminderUtil.com.jalletix.br.dvo.ConfigurationDVO = BirthdayReminderUtil.com.jalletix.br.util.IniUtil.GetInstance(Application.StartupPath).GetConfiguration()
        Dim result As Boolean = False
        If config.Password <> "" Then
            Dim pass As String = com.jalletix.br.modules.EncDec.Decrypt(config.Password)
            If pass <> "" Then
                If frmPassword.ShowDialog = Windows.Forms.DialogResult.OK Then
                    result = True
                End If
            Else
                result = True
            End If
        Else
            result = True
        End If
        Return result
    End Function

    Private Sub CheckForUpdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdateToolStripMenuItem.Click
        CheckForUpdate(True)
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        UnloadAll()
        Me.Visible = False
        If NotifyIcon.Icon Is Nothing Then
            NotifyIcon.Icon = My.Resources.icon
        End If
        NotifyIcon.Visible = True
        AlertTimer.Enabled = True
    End Sub

    Private Sub OnlineAccountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineAccountToolStripMenuItem.Click
        exportType = "To Online Account"
        exportHelpFile = "ExportOnline.html"
        exportClass = New com.jalletix.br.export.OnlineExport
        LoadForm("frmExport")
    End Sub

    Private Sub MyOnlineEventsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyOnlineEventsToolStripMenuItem.Click
        importType = "My Online Events"
        importHelpFile = "ImportOnlineAccount.html"
        importClass = New com.jalletix.br.import.OnlineImport
        LoadForm("frmImport")
    End Sub

    Public Sub CheckForUpdate(Optional ByVal showError As Boolean = False)
        Dim status As BirthdayReminderUtil.com.jalletix.br.dvo.ConfigurationDVO = BirthdayReminderUtil.com.jalletix.br.dvo.ConfigurationDVO.GetInstance
        CheckForUpdaterUpdate(showError)
        Try
            If status.AutoUpdate Or showError Then
                Dim result As DialogResult
                result = DialogResult.None
                Dim updVer As New String(com.jalletix.br.modules.OnlineUtil.GetDataFromURLUsingGET("http://www.vendor.example/birthday_reminder/CurrentVersion.asp").Replace(Chr(0), "").Trim().ToCharArray())
                If updVer <> Application.ProductVersion Then
                    If result = DialogResult.None Then
                        result = frmUpdate.ShowDialog
                    End If
                    If result = DialogResult.Yes Then
                        applicationUpdate = True
                        System.Diagnostics.Process.Start(IO.Path.Combine(Application.StartupPath, "Updater.exe"), "-proxyhost:" & status.ProxyServer & " -proxyport:" & status.ProxyPort.ToString & " -proxyuser:" & status.ProxyUser & " -proxypassword:" & com.jalletix.br.modules.EncDec.Decrypt(status.ProxyPassword))
                        Application.Exit()
                    End If
                Else
                    If showError Then
                        MsgBox("You are running latest version of Birthday Reminder")
                    End If
                End If
            End If
        Catch ex As Exception
            If showError Then
                MsgBox("Unable to connect to update server. " & vbCrLf & "Please check your internet connection and try again")
            End If
        End Try
    End Sub
    Public Function CheckForUpdaterUpdate(ByVal showError As Boolean) As DialogResult
        Dim result As DialogResult
        result = DialogResult.None
        Dim status As BirthdayReminderUtil.com.jalletix.br.dvo.ConfigurationDVO = BirthdayReminderUtil.com.jalletix.br.dvo.ConfigurationDVO.GetInstance
        Try
            If status.AutoUpdate Or showError Then
                Dim snVer As FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.StartupPath & "\Updater.exe")
                Dim updVer As New String(com.jalletix.br.modules.OnlineUtil.GetDataFromURLUsingGET("http://www.vendor.example/birthday_reminder/updaterversion.asp").Replace(Chr(0), "").Trim().ToCharArray())
                If updVer <> snVer.ProductVersion Then
                    snVer = Nothing
                    result = frmUpdate.ShowDialog
                    If result = DialogResult.Yes Then
                        DownloadFile("http://www.vendor.example/downloads/Updater.exe", Application.StartupPath & "\Updater.exe")
                    End If
                End If
            End If
        Catch ex As Exception
            If showError Then
                MsgBox("Unable to connect to update server. " & vbCrLf & "Please check your internet connection and try again")
            End If
        End Try
        Return result
    End Function
    Private Sub MemoryTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoryTimer.Tick
        Dim ws As Double
        ws = com.jalletix.br.modules.EncDec.SetWorkingSet(750000, 300000) \ 1024
        Dim unit As String = " KB"
        If ws > 1024 Then
            ws = Math.Round(ws / 1024, 2)
            unit = " MB"
        End If
        Lab_MemoryUsage.Text = "Memory Used: " & ws.ToString & unit
        MemoryTimer.Enabled = True
        If Me.StatusStrip.Items(0).Text.StartsWith("Today is") Then
            Me.StatusStrip.Items(0).Text = "Today is " & Date.Today.Day & "-" & monthNames(Date.Today.Month) & "-" & Date.Today.Year
        End If
        If Date.Today <> CurrentDate Then
            CurrentDate = Date.Today
            If TypeOf (currentDisplayedForm) Is FormParent Then
                Dim frmp As FormParent = currentDisplayedForm
                frmp.Reload()
            End If
        End If
    End Sub
    Private Sub UpdateStatus(ByVal msg As String)
        If Not frmSplashScreen.IsDisposed Then
            frmSplashScreen.UpdateStatus(msg)
        End If
    End Sub

    Private Sub ToolStripStatusLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel2.Click
        MsgBox("Windows Task manager does not correctly display memory used by Microsoft .Net Application." & vbCrLf & "Thus, Task Manager could be misleading on the memory being used by Birthday Reminder." & vbCrLf & "We show actual memory used by the Birthday Reminder here.")
    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        System.Windows.Forms.Help.ShowHelp(Me.currentDisplayedForm, Application.StartupPath & "/help/HelpFile.chm")
    End Sub

    Private Sub Lab_HelpMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_HelpMe.Click
        Try
            Dim helpFile As String = currentDisplayedForm.Text
            If currentDisplayedForm.Name = "frmImport" Then
                helpFile = importHelpFile
            ElseIf currentDisplayedForm.Name = "frmExport" Then
                helpFile = exportHelpFile
            End If
            System.Windows.Forms.Help.ShowHelp(Me.currentDisplayedForm, Application.StartupPath & "/help/HelpFile.chm", helpFile)
        Catch ex As Exception
            MsgBox("Help not available for this screen")
        End Try
    End Sub

    Private Sub SEND_GREETING_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SEND_GREETING.Click
        inst.CurrentEvent = inst.TodaysEvents(inst.CurrentDisplayedEvent)
        LoadForm("frmSendGreeting")
    End Sub

    Private Sub UPDATE_EVENT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UPDATE_EVENT.Click
        inst.CurrentEvent = inst.TodaysEvents(inst.CurrentDisplayedEvent)
        LoadForm("frmAddEvent")

    End Sub

    Private Sub DELETE_EVENT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DELETE_EVENT.Click
        inst.CurrentEvent = inst.TodaysEvents(inst.CurrentDisplayedEvent)
        Dim name As String = inst.CurrentEvent.eventName
        Dim type As String = inst.CurrentEvent.eventType
        If MsgBox("Do you really want to delete " & inst.CurrentEvent.eventType & " of " & inst.CurrentEvent.eventName & "?", MsgBoxStyle.YesNo, "Delete Event?") = MsgBoxResult.Yes Then
            If inst.CurrentEvent.Delete() Then
                Dim tempDate As Date = New Date(BirthdayCalendar.CurrentYear, BirthdayCalendar.CurrentMonth, 1)
                LoadCalendar(tempDate)
                StatusStrip.Items(0).Text = "Deleted event successfully from database."
                If registered Then
                    If MsgBox("Event Deleted Successfully." & vbCrLf & "Do you want to delete this event from your online account as well?", MsgBoxStyle.YesNo, "Delete Online Event?") = MsgBoxResult.Yes Then
                        MsgBox(com.jalletix.br.modules.OnlineUtil.DeleteEvent(type, name))
                    End If
                End If
                LoadForm("frmMain")
            End If
        End If

    End Sub

    Private Sub REGISTER_BR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles REGISTER_BR.Click
        CheckRegistration(False)
        If registered Then
            Registration.Visible = False
            OnlineTask.Visible = True
        End If
    End Sub

    Private Sub PURCHASE_BR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PURCHASE_BR.Click
        Try
            System.Diagnostics.Process.Start("http://www.vendor.example/birthday_reminder/Buy.aspx?compId=" & Encrypt(EncDec.getMotherboardId()))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SynchronizeEvents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SynchronizeEvents.Click
        LoadForm("frmSynchronize")
    End Sub

    Private Sub OnlineEvents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineEvents.Click
        Try
            System.Diagnostics.Process.Start("http://www.vendor.example/birthday_reminder/MyEvents.aspx")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DeactivateMyCopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeactivateMyCopyToolStripMenuItem.Click
        If MsgBox("Are you sure you want to deactivate this copy?" & vbCrLf & "Birthday Reminder will be put in evaluation mode and your license will be released so that you can activate it on different computer. If you are using it for more than 30 days you need to register it again to continue using it.", MsgBoxStyle.YesNo, "Are you sure?") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Dim SubKey As String = "Meryadhtrib"
            Dim regKey As Microsoft.Win32.RegistryKey
            regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
            regKey = regKey.OpenSubKey(SubKey)
            Dim userid As String = regKey.GetValue("USERID")
            userid = Decrypt(userid)
            Dim registrationKey As String = EncDec.GetRegistrationKey()
            Dim userPath, localPath, canDel, canWrite As String
            userPath = Decrypt(regKey.GetValue("Application/cdf"))
            localPath = Decrypt(regKey.GetValue("Application/x-cdf"))
            regKey.Close()
            Dim result As Boolean = False
            Dim netError As Boolean = False
            Try
                Dim objSync As New com.welnerio.www.Service
                objSync.Proxy = com.jalletix.br.modules.OnlineUtil.GetProxyDetails()
                result = objSync.DeactivateLicense(userPath, localPath, userid, registrationKey)
            Catch netEx As Exception
                netError = True
                result = False
            End Try
            If result Then
                regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
                regKey = regKey.OpenSubKey(SubKey, True)
                regKey.DeleteValue("USERID")
                regKey.DeleteValue("Application/cdf")
                regKey.DeleteValue("Application/x-cdf")
                regKey.DeleteValue("LOCALPATH")
                regKey.Close()
                Me.Cursor = Cursors.Default
                MsgBox("You license is deactivated successfully. You may now use it on other computer." & vbCrLf & "Thank you for using Birthday Reminder." & vbCrLf & "Click [OK] to close Birthday Reminder.")
                applicationUpdate = True
                Application.Exit()
            Else
                Me.Cursor = Cursors.Default
                If netError Then
                    MsgBox("We are unable to connect to our activation server. Please make sure that you are connected to internet to deactivate your license")
                Else
                    MsgBox("We are unable to deactivate your license. Please contact Birthday Reminder Support for futher details.")
                End If
            End If
        End If

    End Sub

    Public Function Decrypt(ByVal hexstream As String)
        Try
            Dim algorithm As New Symmetric(Symmetric.Provider.Rijndael, True)
            Dim encryptedData As Data
            encryptedData = New Data
            encryptedData.Hex = hexstream
            Dim decryptedData As Data = algorithm.Decrypt(encryptedData, skey)
            Return decryptedData.ToString()
        Catch
            Return Nothing
        End Try
    End Function
#Region "IO Operations"
    Private Function DownloadFile(ByVal url As String, ByVal path As String) As Boolean
        Dim wReq As Net.HttpWebRequest = Net.WebRequest.Create(url)
        With wReq
            .Method = "GET"
            .KeepAlive = False
            .Proxy = com.jalletix.br.modules.OnlineUtil.GetProxyDetails()
        End With

        Dim responseStream As IO.Stream
        Dim wResp As Net.HttpWebResponse = wReq.GetResponse()
        responseStream = wResp.GetResponseStream()
        Dim mStream As New IO.MemoryStream(10000)
        Dim bArray(10000) As Byte
        Dim bytesRead As Integer = 0
        Dim totalRead As Integer = 0
        bytesRead = responseStream.Read(bArray, 0, bArray.Length)
        totalRead = bytesRead

        Do While bytesRead > 0
            mStream.Write(bArray, 0, bytesRead)
            bytesRead = responseStream.Read(bArray, 0, bArray.Length)
            totalRead += bytesRead
        Loop
        wResp.Close()
        Dim jfile As New System.IO.FileInfo(path)
        Dim theFile As Stream = Nothing
        If Not jfile.Exists Then
            If Not jfile.Directory.Exists Then
                System.IO.Directory.CreateDirectory(jfile.DirectoryName)
            End If
            theFile = jfile.Create()
        Else
            theFile = jfile.Open(FileMode.Create, FileAccess.Write)
        End If

        theFile.Write(mStream.GetBuffer, 0, mStream.Length)
        theFile.Close()
        Return True
    End Function
#End Region

    Public Function Encrypt(ByVal text As String)
        Dim algorithm As New Symmetric(Symmetric.Provider.Rijndael, True)
        Dim plainData As Data = New Data(text)
        Dim encryptedData As Data = algorithm.Encrypt(plainData, skey)
        Return encryptedData.ToHex()
    End Function
    Public skey As Data = New Data("YOUR_KEY")
End Class
