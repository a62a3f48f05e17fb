<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmController
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmController))
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Lab_MemoryUsage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ImgList_Items = New System.Windows.Forms.ImageList(Me.components)
        Me.TemplateDialog = New System.Windows.Forms.SaveFileDialog()
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.SystemContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenBirthdayReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowAlertsAgainToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlertTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Inp_Search = New System.Windows.Forms.TextBox()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EventsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchEventsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MicrosoftExcelImportSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GmailContactsFromCSVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YahooContactsFromCSVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExistingDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopularEventsOnlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MyOnlineEventsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CreateMicrosoftExcelImportTemplateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MicrosoftExcelSheetToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GmailCSVFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YahooCSVFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompleteDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlineAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreetingManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutBirthdayReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CheckForUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeactivateMyCopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalendarMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GoToToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EventListMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MemoryTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Lab_HelpMe = New System.Windows.Forms.Label()
        Me.BirthdayCalendar = New AlviMex.AICalendar()
        Me.BRTaskPane = New XPExplorerBar.TaskPane()
        Me.EventTasks = New XPExplorerBar.Expando()
        Me.SEND_GREETING = New XPExplorerBar.TaskItem()
        Me.UPDATE_EVENT = New XPExplorerBar.TaskItem()
        Me.DELETE_EVENT = New XPExplorerBar.TaskItem()
        Me.EventCalendar = New XPExplorerBar.Expando()
        Me.Registration = New XPExplorerBar.Expando()
        Me.REGISTER_BR = New XPExplorerBar.TaskItem()
        Me.PURCHASE_BR = New XPExplorerBar.TaskItem()
        Me.OnlineTask = New XPExplorerBar.Expando()
        Me.SynchronizeEvents = New XPExplorerBar.TaskItem()
        Me.OnlineEvents = New XPExplorerBar.TaskItem()
        Me.StatusStrip.SuspendLayout()
        Me.SystemContextMenu.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.CalendarMenu.SuspendLayout()
        CType(Me.BRTaskPane, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BRTaskPane.SuspendLayout()
        CType(Me.EventTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EventTasks.SuspendLayout()
        CType(Me.EventCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Registration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Registration.SuspendLayout()
        CType(Me.OnlineTask, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OnlineTask.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip
        '
        Me.StatusStrip.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.Lab_MemoryUsage, Me.ToolStripStatusLabel2})
        Me.StatusStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStrip.Location = New System.Drawing.Point(0, 559)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip.Size = New System.Drawing.Size(749, 21)
        Me.StatusStrip.SizingGrip = False
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.AutoSize = False
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(367, 15)
        Me.ToolStripStatusLabel1.Text = "Today is 10-September-2006"
        Me.ToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lab_MemoryUsage
        '
        Me.Lab_MemoryUsage.AutoSize = False
        Me.Lab_MemoryUsage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Lab_MemoryUsage.Name = "Lab_MemoryUsage"
        Me.Lab_MemoryUsage.Size = New System.Drawing.Size(340, 15)
        Me.Lab_MemoryUsage.Text = "ToolStripStatusLabel2"
        Me.Lab_MemoryUsage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripStatusLabel2.Image = CType(resources.GetObject("ToolStripStatusLabel2.Image"), System.Drawing.Image)
        Me.ToolStripStatusLabel2.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ToolStripStatusLabel2.IsLink = True
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(16, 16)
        Me.ToolStripStatusLabel2.Text = "ToolStripStatusLabel2"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(38, 17)
        Me.ToolStripStatusLabel.Text = "Status"
        '
        'ImgList_Items
        '
        Me.ImgList_Items.ImageStream = CType(resources.GetObject("ImgList_Items.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList_Items.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList_Items.Images.SetKeyName(0, "sendGreeting.png")
        Me.ImgList_Items.Images.SetKeyName(1, "updateEvent.png")
        Me.ImgList_Items.Images.SetKeyName(2, "deleteEvent.png")
        Me.ImgList_Items.Images.SetKeyName(3, "registerSmall.png")
        Me.ImgList_Items.Images.SetKeyName(4, "purchaseSmal.png")
        Me.ImgList_Items.Images.SetKeyName(5, "sync.png")
        Me.ImgList_Items.Images.SetKeyName(6, "user.png")
        '
        'NotifyIcon
        '
        Me.NotifyIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon.BalloonTipTitle = "Birthday Reminder - Today's Events"
        Me.NotifyIcon.ContextMenuStrip = Me.SystemContextMenu
        Me.NotifyIcon.Text = "Birthday Reminder"
        Me.NotifyIcon.Visible = True
        '
        'SystemContextMenu
        '
        Me.SystemContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenBirthdayReminderToolStripMenuItem, Me.ShowAlertsAgainToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.SystemContextMenu.Name = "ContextMenu"
        Me.SystemContextMenu.Size = New System.Drawing.Size(213, 76)
        '
        'OpenBirthdayReminderToolStripMenuItem
        '
        Me.OpenBirthdayReminderToolStripMenuItem.DoubleClickEnabled = True
        Me.OpenBirthdayReminderToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenBirthdayReminderToolStripMenuItem.Image = Global.Birthday_Reminder.My.Resources.Resources.about
        Me.OpenBirthdayReminderToolStripMenuItem.Name = "OpenBirthdayReminderToolStripMenuItem"
        Me.OpenBirthdayReminderToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.OpenBirthdayReminderToolStripMenuItem.Text = "Open Birthday Reminder"
        '
        'ShowAlertsAgainToolStripMenuItem
        '
        Me.ShowAlertsAgainToolStripMenuItem.Image = Global.Birthday_Reminder.My.Resources.Resources.info
        Me.ShowAlertsAgainToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.White
        Me.ShowAlertsAgainToolStripMenuItem.Name = "ShowAlertsAgainToolStripMenuItem"
        Me.ShowAlertsAgainToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.ShowAlertsAgainToolStripMenuItem.Text = "Show Alerts Again"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(209, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = Global.Birthday_Reminder.My.Resources.Resources.exitImage
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'AlertTimer
        '
        Me.AlertTimer.Interval = 60000
        '
        'Inp_Search
        '
        Me.Inp_Search.Location = New System.Drawing.Point(613, 2)
        Me.Inp_Search.Name = "Inp_Search"
        Me.Inp_Search.Size = New System.Drawing.Size(114, 20)
        Me.Inp_Search.TabIndex = 13
        '
        'cmdSearch
        '
        Me.cmdSearch.BackColor = System.Drawing.Color.Blue
        Me.cmdSearch.BackgroundImage = CType(resources.GetObject("cmdSearch.BackgroundImage"), System.Drawing.Image)
        Me.cmdSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdSearch.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.cmdSearch.FlatAppearance.BorderSize = 0
        Me.cmdSearch.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Blue
        Me.cmdSearch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Blue
        Me.cmdSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSearch.Location = New System.Drawing.Point(727, 2)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(20, 20)
        Me.cmdSearch.TabIndex = 14
        Me.cmdSearch.TabStop = False
        Me.cmdSearch.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EventsToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip1.Size = New System.Drawing.Size(749, 24)
        Me.MenuStrip1.TabIndex = 16
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(160, 6)
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Image = Global.Birthday_Reminder.My.Resources.Resources.exitImage
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(163, 22)
        Me.ExitToolStripMenuItem1.Text = "Run in Background"
        '
        'EventsToolStripMenuItem
        '
        Me.EventsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddEventToolStripMenuItem, Me.SearchEventsToolStripMenuItem, Me.ToolStripMenuItem2, Me.ImportToolStripMenuItem, Me.ExportToolStripMenuItem})
        Me.EventsToolStripMenuItem.Name = "EventsToolStripMenuItem"
        Me.EventsToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.EventsToolStripMenuItem.Text = "&Events"
        '
        'AddEventToolStripMenuItem
        '
        Me.AddEventToolStripMenuItem.Image = Global.Birthday_Reminder.My.Resources.Resources.Add
        Me.AddEventToolStripMenuItem.Name = "AddEventToolStripMenuItem"
        Me.AddEventToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.AddEventToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.AddEventToolStripMenuItem.Text = "&Add Event"
        '
        'SearchEventsToolStripMenuItem
        '
        Me.SearchEventsToolStripMenuItem.Image = Global.Birthday_Reminder.My.Resources.Resources.searchMenu
        Me.SearchEventsToolStripMenuItem.Name = "SearchEventsToolStripMenuItem"
        Me.SearchEventsToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.SearchEventsToolStripMenuItem.Text = "Search Events"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(140, 6)
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MicrosoftExcelImportSheetToolStripMenuItem, Me.GmailContactsFromCSVToolStripMenuItem, Me.YahooContactsFromCSVToolStripMenuItem, Me.ExistingDatabaseToolStripMenuItem, Me.PopularEventsOnlineToolStripMenuItem, Me.MyOnlineEventsToolStripMenuItem, Me.ToolStripMenuItem5, Me.CreateMicrosoftExcelImportTemplateToolStripMenuItem})
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.ImportToolStripMenuItem.Text = "Import"
        '
        'MicrosoftExcelImportSheetToolStripMenuItem
        '
        Me.MicrosoftExcelImportSheetToolStripMenuItem.Image = Global.Birthday_Reminder.My.Resources.Resources.excelImport
        Me.MicrosoftExcelImportSheetToolStripMenuItem.Name = "MicrosoftExcelImportSheetToolStripMenuItem"
        Me.MicrosoftExcelImportSheetToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.MicrosoftExcelImportSheetToolStripMenuItem.Text = "Microsoft Excel Sheet"
        '
        'GmailContactsFromCSVToolStripMenuItem
        '
        Me.GmailContactsFromCSVToolStripMenuItem.Image = CType(resources.GetObject("GmailContactsFromCSVToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GmailContactsFromCSVToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.GmailContactsFromCSVToolStripMenuItem.Name = "GmailContactsFromCSVToolStripMenuItem"
        Me.GmailContactsFromCSVToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.GmailContactsFromCSVToolStripMenuItem.Text = "Gmail Contacts from CSV"
        '
        'YahooContactsFromCSVToolStripMenuItem
        '
        Me.YahooContactsFromCSVToolStripMenuItem.Image = Global.Birthday_Reminder.My.Resources.Resources.yahoo
        Me.YahooContactsFromCSVToolStripMenuItem.Name = "YahooContactsFromCSVToolStripMenuItem"
        Me.YahooContactsFromCSVToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.YahooContactsFromCSVToolStripMenuItem.Text = "Yahoo! Contacts from CSV"
        '
        'ExistingDatabaseToolStripMenuItem
        '
        Me.ExistingDatabaseToolStripMenuItem.Image = Global.Birthday_Reminder.My.Resources.Resources.about
        Me.ExistingDatabaseToolStripMenuItem.Name = "ExistingDatabaseToolStripMenuItem"
        Me.ExistingDatabaseToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.ExistingDatabaseToolStripMenuItem.Text = "Existing Database"
        '
        'PopularEventsOnlineToolStripMenuItem
        '
        Me.PopularEventsOnlineToolStripMenuItem.Image = Global.Birthday_Reminder.My.Resources.Resources.internet
        Me.PopularEventsOnlineToolStripMenuItem.Name = "PopularEventsOnlineToolStripMenuItem"
        Me.PopularEventsOnlineToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.PopularEventsOnlineToolStripMenuItem.Text = "Popular Events (Online)"
        '
        'MyOnlineEventsToolStripMenuItem
        '
        Me.MyOnlineEventsToolStripMenuItem.Image = Global.Birthday_Reminder.My.Resources.Resources.importOnline
        Me.MyOnlineEventsToolStripMenuItem.Name = "MyOnlineEventsToolStripMenuItem"
        Me.MyOnlineEventsToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.MyOnlineEventsToolStripMenuItem.Text = "My Online Events"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(261, 6)
        '
        'CreateMicrosoftExcelImportTemplateToolStripMenuItem
        '
        Me.CreateMicrosoftExcelImportTemplateToolStripMenuItem.Image = Global.Birthday_Reminder.My.Resources.Resources.excelTemplate
        Me.CreateMicrosoftExcelImportTemplateToolStripMenuItem.Name = "CreateMicrosoftExcelImportTemplateToolStripMenuItem"
        Me.CreateMicrosoftExcelImportTemplateToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.CreateMicrosoftExcelImportTemplateToolStripMenuItem.Text = "Create Microsoft Excel Import Template"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MicrosoftExcelSheetToolStripMenuItem1, Me.GmailCSVFileToolStripMenuItem, Me.YahooCSVFileToolStripMenuItem, Me.CompleteDatabaseToolStripMenuItem, Me.OnlineAccountToolStripMenuItem})
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.ExportToolStripMenuItem.Text = "Export"
        '
        'MicrosoftExcelSheetToolStripMenuItem1
        '
        Me.MicrosoftExcelSheetToolStripMenuItem1.Image = Global.Birthday_Reminder.My.Resources.Resources.excelImport
        Me.MicrosoftExcelSheetToolStripMenuItem1.Name = "MicrosoftExcelSheetToolStripMenuItem1"
        Me.MicrosoftExcelSheetToolStripMenuItem1.Size = New System.Drawing.Size(177, 22)
        Me.MicrosoftExcelSheetToolStripMenuItem1.Text = "Microsoft Excel Sheet"
        '
        'GmailCSVFileToolStripMenuItem
        '
        Me.GmailCSVFileToolStripMenuItem.Image = CType(resources.GetObject("GmailCSVFileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GmailCSVFileToolStripMenuItem.Name = "GmailCSVFileToolStripMenuItem"
        Me.GmailCSVFileToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.GmailCSVFileToolStripMenuItem.Text = "Gmail CSV File"
        '
        'YahooCSVFileToolStripMenuItem
        '
        Me.YahooCSVFileToolStripMenuItem.Image = Global.Birthday_Reminder.My.Resources.Resources.yahoo
        Me.YahooCSVFileToolStripMenuItem.Name = "YahooCSVFileToolStripMenuItem"
        Me.YahooCSVFileToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.YahooCSVFileToolStripMenuItem.Text = "Yahoo! CSV File"
        '
        'CompleteDatabaseToolStripMenuItem
        '
        Me.CompleteDatabaseToolStripMenuItem.Image = Global.Birthday_Reminder.My.Resources.Resources.about
        Me.CompleteDatabaseToolStripMenuItem.Name = "CompleteDatabaseToolStripMenuItem"
        Me.CompleteDatabaseToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.CompleteDatabaseToolStripMenuItem.Text = "Complete Database"
        '
        'OnlineAccountToolStripMenuItem
        '
        Me.OnlineAccountToolStripMenuItem.Image = Global.Birthday_Reminder.My.Resources.Resources.exportOnline
        Me.OnlineAccountToolStripMenuItem.Name = "OnlineAccountToolStripMenuItem"
        Me.OnlineAccountToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.OnlineAccountToolStripMenuItem.Text = "Online Account"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigurationToolStripMenuItem, Me.GreetingManagerToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'ConfigurationToolStripMenuItem
        '
        Me.ConfigurationToolStripMenuItem.Image = Global.Birthday_Reminder.My.Resources.Resources.configuration
        Me.ConfigurationToolStripMenuItem.Name = "ConfigurationToolStripMenuItem"
        Me.ConfigurationToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ConfigurationToolStripMenuItem.Text = "&Configuration"
        '
        'GreetingManagerToolStripMenuItem
        '
        Me.GreetingManagerToolStripMenuItem.Image = Global.Birthday_Reminder.My.Resources.Resources.greetingManager
        Me.GreetingManagerToolStripMenuItem.Name = "GreetingManagerToolStripMenuItem"
        Me.GreetingManagerToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.GreetingManagerToolStripMenuItem.Text = "Greeting Manager"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.AboutBirthdayReminderToolStripMenuItem, Me.ToolStripMenuItem4, Me.CheckForUpdateToolStripMenuItem, Me.DeactivateMyCopyToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Image = CType(resources.GetObject("ContentsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ContentsToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeyDisplayString = "F1"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.ContentsToolStripMenuItem.Text = "Contents"
        '
        'AboutBirthdayReminderToolStripMenuItem
        '
        Me.AboutBirthdayReminderToolStripMenuItem.Image = Global.Birthday_Reminder.My.Resources.Resources.about
        Me.AboutBirthdayReminderToolStripMenuItem.Name = "AboutBirthdayReminderToolStripMenuItem"
        Me.AboutBirthdayReminderToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.AboutBirthdayReminderToolStripMenuItem.Text = "About Birthday Reminder"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(252, 6)
        '
        'CheckForUpdateToolStripMenuItem
        '
        Me.CheckForUpdateToolStripMenuItem.Name = "CheckForUpdateToolStripMenuItem"
        Me.CheckForUpdateToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.CheckForUpdateToolStripMenuItem.Text = "Check for Update"
        '
        'DeactivateMyCopyToolStripMenuItem
        '
        Me.DeactivateMyCopyToolStripMenuItem.Name = "DeactivateMyCopyToolStripMenuItem"
        Me.DeactivateMyCopyToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.DeactivateMyCopyToolStripMenuItem.Text = "Deactivate Birthday Reminder License"
        '
        'CalendarMenu
        '
        Me.CalendarMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GoToToolStripMenuItem})
        Me.CalendarMenu.Name = "CalendarMenu"
        Me.CalendarMenu.Size = New System.Drawing.Size(103, 26)
        '
        'GoToToolStripMenuItem
        '
        Me.GoToToolStripMenuItem.Name = "GoToToolStripMenuItem"
        Me.GoToToolStripMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.GoToToolStripMenuItem.Text = "Go To"
        '
        'EventListMenu
        '
        Me.EventListMenu.Name = "EventListMenu"
        Me.EventListMenu.Size = New System.Drawing.Size(61, 4)
        '
        'MemoryTimer
        '
        Me.MemoryTimer.Enabled = True
        Me.MemoryTimer.Interval = 2000
        '
        'Lab_HelpMe
        '
        Me.Lab_HelpMe.BackColor = System.Drawing.Color.White
        Me.Lab_HelpMe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lab_HelpMe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_HelpMe.Image = Global.Birthday_Reminder.My.Resources.Resources.help
        Me.Lab_HelpMe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lab_HelpMe.Location = New System.Drawing.Point(681, 38)
        Me.Lab_HelpMe.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Lab_HelpMe.Name = "Lab_HelpMe"
        Me.Lab_HelpMe.Size = New System.Drawing.Size(68, 18)
        Me.Lab_HelpMe.TabIndex = 24
        Me.Lab_HelpMe.Text = "Help Me"
        Me.Lab_HelpMe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BirthdayCalendar
        '
        Me.BirthdayCalendar.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BirthdayCalendar.BackColor = System.Drawing.SystemColors.Control
        Me.BirthdayCalendar.CurrentMonth = 8
        Me.BirthdayCalendar.CurrentYear = 2007
        Me.BirthdayCalendar.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BirthdayCalendar.HeaderFont = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BirthdayCalendar.HeaderForeColor = System.Drawing.Color.Black
        Me.BirthdayCalendar.Location = New System.Drawing.Point(305, 271)
        Me.BirthdayCalendar.Margin = New System.Windows.Forms.Padding(0)
        Me.BirthdayCalendar.Name = "BirthdayCalendar"
        Me.BirthdayCalendar.PaintDayPanelsDuringDesignMode = False
        Me.BirthdayCalendar.SelectedBorderColor = System.Drawing.SystemColors.MenuHighlight
        Me.BirthdayCalendar.SelectExpand = False
        Me.BirthdayCalendar.Size = New System.Drawing.Size(210, 211)
        Me.BirthdayCalendar.StyleType = AlviMex.AICalendar.AIStyleTypes.Excel
        Me.BirthdayCalendar.TabIndex = 19
        Me.BirthdayCalendar.Visible = False
        Me.BirthdayCalendar.WithContextMenu = True
        '
        'BRTaskPane
        '
        Me.BRTaskPane.AutoScroll = True
        Me.BRTaskPane.AutoScrollMargin = New System.Drawing.Size(12, 12)
        Me.BRTaskPane.Expandos.AddRange(New XPExplorerBar.Expando() {Me.EventTasks, Me.EventCalendar, Me.Registration, Me.OnlineTask})
        Me.BRTaskPane.Location = New System.Drawing.Point(0, 14)
        Me.BRTaskPane.Name = "BRTaskPane"
        Me.BRTaskPane.Size = New System.Drawing.Size(255, 547)
        Me.BRTaskPane.TabIndex = 26
        Me.BRTaskPane.Text = "BRTaskPane"
        '
        'EventTasks
        '
        Me.EventTasks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EventTasks.Animate = True
        Me.EventTasks.AutoLayout = True
        Me.EventTasks.CustomSettings.NormalBackImage = Global.Birthday_Reminder.My.Resources.Resources.eventbg
        Me.EventTasks.CustomSettings.WatermarkAlignment = System.Drawing.ContentAlignment.TopRight
        Me.EventTasks.ExpandedHeight = 117
        Me.EventTasks.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.EventTasks.Items.AddRange(New System.Windows.Forms.Control() {Me.SEND_GREETING, Me.UPDATE_EVENT, Me.DELETE_EVENT})
        Me.EventTasks.Location = New System.Drawing.Point(12, 12)
        Me.EventTasks.Name = "EventTasks"
        Me.EventTasks.Size = New System.Drawing.Size(231, 117)
        Me.EventTasks.SpecialGroup = True
        Me.EventTasks.TabIndex = 0
        Me.EventTasks.Text = "Event Tasks"
        Me.EventTasks.TitleImage = Global.Birthday_Reminder.My.Resources.Resources.taskList1
        Me.EventTasks.Watermark = Global.Birthday_Reminder.My.Resources.Resources.eventbg
        '
        'SEND_GREETING
        '
        Me.SEND_GREETING.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SEND_GREETING.BackColor = System.Drawing.Color.Transparent
        Me.SEND_GREETING.Image = CType(resources.GetObject("SEND_GREETING.Image"), System.Drawing.Image)
        Me.SEND_GREETING.ImageIndex = 0
        Me.SEND_GREETING.ImageList = Me.ImgList_Items
        Me.SEND_GREETING.Location = New System.Drawing.Point(12, 50)
        Me.SEND_GREETING.Name = "SEND_GREETING"
        Me.SEND_GREETING.Size = New System.Drawing.Size(205, 16)
        Me.SEND_GREETING.TabIndex = 0
        Me.SEND_GREETING.Text = "Send Greeting via Email"
        Me.SEND_GREETING.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.SEND_GREETING.UseVisualStyleBackColor = False
        '
        'UPDATE_EVENT
        '
        Me.UPDATE_EVENT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UPDATE_EVENT.BackColor = System.Drawing.Color.Transparent
        Me.UPDATE_EVENT.Image = CType(resources.GetObject("UPDATE_EVENT.Image"), System.Drawing.Image)
        Me.UPDATE_EVENT.ImageKey = "updateEvent.png"
        Me.UPDATE_EVENT.ImageList = Me.ImgList_Items
        Me.UPDATE_EVENT.Location = New System.Drawing.Point(12, 70)
        Me.UPDATE_EVENT.Name = "UPDATE_EVENT"
        Me.UPDATE_EVENT.Size = New System.Drawing.Size(205, 16)
        Me.UPDATE_EVENT.TabIndex = 1
        Me.UPDATE_EVENT.Text = "Update This Event"
        Me.UPDATE_EVENT.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.UPDATE_EVENT.UseVisualStyleBackColor = False
        '
        'DELETE_EVENT
        '
        Me.DELETE_EVENT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DELETE_EVENT.BackColor = System.Drawing.Color.Transparent
        Me.DELETE_EVENT.Image = CType(resources.GetObject("DELETE_EVENT.Image"), System.Drawing.Image)
        Me.DELETE_EVENT.ImageKey = "deleteEvent.png"
        Me.DELETE_EVENT.ImageList = Me.ImgList_Items
        Me.DELETE_EVENT.Location = New System.Drawing.Point(12, 90)
        Me.DELETE_EVENT.Name = "DELETE_EVENT"
        Me.DELETE_EVENT.Size = New System.Drawing.Size(205, 16)
        Me.DELETE_EVENT.TabIndex = 2
        Me.DELETE_EVENT.Text = "Delete This Event"
        Me.DELETE_EVENT.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.DELETE_EVENT.UseVisualStyleBackColor = False
        '
        'EventCalendar
        '
        Me.EventCalendar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EventCalendar.Animate = True
        Me.EventCalendar.AutoLayout = True
        Me.EventCalendar.ExpandedHeight = 61
        Me.EventCalendar.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.EventCalendar.Location = New System.Drawing.Point(12, 141)
        Me.EventCalendar.Name = "EventCalendar"
        Me.EventCalendar.Size = New System.Drawing.Size(231, 61)
        Me.EventCalendar.SpecialGroup = True
        Me.EventCalendar.TabIndex = 1
        Me.EventCalendar.Text = "Event Calendar"
        Me.EventCalendar.TitleImage = Global.Birthday_Reminder.My.Resources.Resources.cal
        '
        'Registration
        '
        Me.Registration.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Registration.Animate = True
        Me.Registration.AutoLayout = True
        Me.Registration.ExpandedHeight = 87
        Me.Registration.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Registration.Items.AddRange(New System.Windows.Forms.Control() {Me.REGISTER_BR, Me.PURCHASE_BR})
        Me.Registration.Location = New System.Drawing.Point(12, 214)
        Me.Registration.Name = "Registration"
        Me.Registration.Size = New System.Drawing.Size(231, 87)
        Me.Registration.TabIndex = 2
        Me.Registration.Text = "Registration"
        Me.Registration.TitleImage = Global.Birthday_Reminder.My.Resources.Resources.purchaseTask
        '
        'REGISTER_BR
        '
        Me.REGISTER_BR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.REGISTER_BR.BackColor = System.Drawing.Color.Transparent
        Me.REGISTER_BR.Image = CType(resources.GetObject("REGISTER_BR.Image"), System.Drawing.Image)
        Me.REGISTER_BR.ImageIndex = 3
        Me.REGISTER_BR.ImageList = Me.ImgList_Items
        Me.REGISTER_BR.Location = New System.Drawing.Point(12, 40)
        Me.REGISTER_BR.Name = "REGISTER_BR"
        Me.REGISTER_BR.Size = New System.Drawing.Size(205, 16)
        Me.REGISTER_BR.TabIndex = 0
        Me.REGISTER_BR.Text = "Register Birthday Reminder"
        Me.REGISTER_BR.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.REGISTER_BR.UseVisualStyleBackColor = False
        '
        'PURCHASE_BR
        '
        Me.PURCHASE_BR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PURCHASE_BR.BackColor = System.Drawing.Color.Transparent
        Me.PURCHASE_BR.Image = CType(resources.GetObject("PURCHASE_BR.Image"), System.Drawing.Image)
        Me.PURCHASE_BR.ImageIndex = 4
        Me.PURCHASE_BR.ImageList = Me.ImgList_Items
        Me.PURCHASE_BR.Location = New System.Drawing.Point(12, 60)
        Me.PURCHASE_BR.Name = "PURCHASE_BR"
        Me.PURCHASE_BR.Size = New System.Drawing.Size(205, 16)
        Me.PURCHASE_BR.TabIndex = 1
        Me.PURCHASE_BR.Text = "Purchase Online"
        Me.PURCHASE_BR.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.PURCHASE_BR.UseVisualStyleBackColor = False
        '
        'OnlineTask
        '
        Me.OnlineTask.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OnlineTask.Animate = True
        Me.OnlineTask.AutoLayout = True
        Me.OnlineTask.ExpandedHeight = 97
        Me.OnlineTask.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.OnlineTask.Items.AddRange(New System.Windows.Forms.Control() {Me.SynchronizeEvents, Me.OnlineEvents})
        Me.OnlineTask.Location = New System.Drawing.Point(12, 313)
        Me.OnlineTask.Name = "OnlineTask"
        Me.OnlineTask.Size = New System.Drawing.Size(231, 97)
        Me.OnlineTask.TabIndex = 3
        Me.OnlineTask.Text = "Online Tasks"
        Me.OnlineTask.TitleImage = Global.Birthday_Reminder.My.Resources.Resources.globe
        '
        'SynchronizeEvents
        '
        Me.SynchronizeEvents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SynchronizeEvents.BackColor = System.Drawing.Color.Transparent
        Me.SynchronizeEvents.Image = CType(resources.GetObject("SynchronizeEvents.Image"), System.Drawing.Image)
        Me.SynchronizeEvents.ImageIndex = 5
        Me.SynchronizeEvents.ImageList = Me.ImgList_Items
        Me.SynchronizeEvents.Location = New System.Drawing.Point(12, 50)
        Me.SynchronizeEvents.Name = "SynchronizeEvents"
        Me.SynchronizeEvents.Size = New System.Drawing.Size(205, 16)
        Me.SynchronizeEvents.TabIndex = 0
        Me.SynchronizeEvents.Text = "Synchronize Events"
        Me.SynchronizeEvents.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.SynchronizeEvents.UseVisualStyleBackColor = False
        '
        'OnlineEvents
        '
        Me.OnlineEvents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OnlineEvents.BackColor = System.Drawing.Color.Transparent
        Me.OnlineEvents.Image = CType(resources.GetObject("OnlineEvents.Image"), System.Drawing.Image)
        Me.OnlineEvents.ImageIndex = 6
        Me.OnlineEvents.ImageList = Me.ImgList_Items
        Me.OnlineEvents.Location = New System.Drawing.Point(12, 70)
        Me.OnlineEvents.Name = "OnlineEvents"
        Me.OnlineEvents.Size = New System.Drawing.Size(205, 16)
        Me.OnlineEvents.TabIndex = 1
        Me.OnlineEvents.Text = "My Online Events"
        Me.OnlineEvents.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.OnlineEvents.UseVisualStyleBackColor = False
        '
        'frmController
        '
        Me.AcceptButton = Me.cmdSearch
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(749, 580)
        Me.Controls.Add(Me.BirthdayCalendar)
        Me.Controls.Add(Me.Lab_HelpMe)
        Me.Controls.Add(Me.cmdSearch)
        Me.Controls.Add(Me.Inp_Search)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.BRTaskPane)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmController"
        Me.Opacity = 0.98
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Birthday Reminder Today's Events"
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.SystemContextMenu.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.CalendarMenu.ResumeLayout(False)
        CType(Me.BRTaskPane, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BRTaskPane.ResumeLayout(False)
        CType(Me.EventTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EventTasks.ResumeLayout(False)
        CType(Me.EventCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Registration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Registration.ResumeLayout(False)
        CType(Me.OnlineTask, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OnlineTask.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ImgList_Items As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TemplateDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents SystemContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenBirthdayReminderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowAlertsAgainToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlertTimer As System.Windows.Forms.Timer
    Friend WithEvents Inp_Search As System.Windows.Forms.TextBox
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EventsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddEventToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreetingManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutBirthdayReminderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MicrosoftExcelImportSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GmailContactsFromCSVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YahooContactsFromCSVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopularEventsOnlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CreateMicrosoftExcelImportTemplateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MicrosoftExcelSheetToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GmailCSVFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YahooCSVFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompleteDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExistingDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchEventsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalendarMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GoToToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnlineAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MyOnlineEventsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EventListMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Lab_MemoryUsage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MemoryTimer As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Lab_HelpMe As System.Windows.Forms.Label
    Friend WithEvents BRTaskPane As XPExplorerBar.TaskPane
    Friend WithEvents EventTasks As XPExplorerBar.Expando
    Friend WithEvents SEND_GREETING As XPExplorerBar.TaskItem
    Friend WithEvents UPDATE_EVENT As XPExplorerBar.TaskItem
    Friend WithEvents DELETE_EVENT As XPExplorerBar.TaskItem
    Friend WithEvents EventCalendar As XPExplorerBar.Expando
    Friend WithEvents BirthdayCalendar As AlviMex.AICalendar
    Friend WithEvents Registration As XPExplorerBar.Expando
    Friend WithEvents REGISTER_BR As XPExplorerBar.TaskItem
    Friend WithEvents PURCHASE_BR As XPExplorerBar.TaskItem
    Friend WithEvents OnlineTask As XPExplorerBar.Expando
    Friend WithEvents SynchronizeEvents As XPExplorerBar.TaskItem
    Friend WithEvents OnlineEvents As XPExplorerBar.TaskItem
    Friend WithEvents DeactivateMyCopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
