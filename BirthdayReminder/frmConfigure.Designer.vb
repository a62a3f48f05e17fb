<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigure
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigure))
        Me.Lab_Title = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.Tab_General = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdRestoreDefaults = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Lab_Days = New System.Windows.Forms.Label()
        Me.Lab_Minutes = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Chk_AutoUpdate = New System.Windows.Forms.CheckBox()
        Me.Chk_WeekendCompensation = New System.Windows.Forms.CheckBox()
        Me.Chk_ConfirmExit = New System.Windows.Forms.CheckBox()
        Me.Chk_AutoStart = New System.Windows.Forms.CheckBox()
        Me.Chk_ShowPopup = New System.Windows.Forms.CheckBox()
        Me.Lab_UpcomingEvents = New System.Windows.Forms.Label()
        Me.Inp_UpcomingEvents = New System.Windows.Forms.TextBox()
        Me.Lab_SnoozeTime = New System.Windows.Forms.Label()
        Me.Inp_SnoozTime = New System.Windows.Forms.TextBox()
        Me.Lab_AlertTime = New System.Windows.Forms.Label()
        Me.Inp_AlertTime = New System.Windows.Forms.TextBox()
        Me.Tab_Security = New System.Windows.Forms.TabPage()
        Me.GroupEmail = New System.Windows.Forms.GroupBox()
        Me.Lab_UserEmail = New System.Windows.Forms.Label()
        Me.Inp_UserEmail = New System.Windows.Forms.TextBox()
        Me.Lab_UserName = New System.Windows.Forms.Label()
        Me.Inp_UserName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdApplySecurity = New System.Windows.Forms.Button()
        Me.cmdSaveSecurity = New System.Windows.Forms.Button()
        Me.cmdCancelSecurity = New System.Windows.Forms.Button()
        Me.Chk_EnableSecurity = New System.Windows.Forms.CheckBox()
        Me.Grp_Password = New System.Windows.Forms.GroupBox()
        Me.Inp_ConfirmPassword = New System.Windows.Forms.TextBox()
        Me.Inp_Password = New System.Windows.Forms.TextBox()
        Me.Lab_Password = New System.Windows.Forms.Label()
        Me.Lab_ConfirmPassword = New System.Windows.Forms.Label()
        Me.Tab_Connection = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdApplyConnection = New System.Windows.Forms.Button()
        Me.cmdSaveConnection = New System.Windows.Forms.Button()
        Me.cmdCancelConnection = New System.Windows.Forms.Button()
        Me.Chk_UseProxy = New System.Windows.Forms.CheckBox()
        Me.Grp_Proxy = New System.Windows.Forms.GroupBox()
        Me.Chk_ProxyAuthentication = New System.Windows.Forms.CheckBox()
        Me.Grp_ProxyAuthentication = New System.Windows.Forms.GroupBox()
        Me.Lab_ProxyPassword = New System.Windows.Forms.Label()
        Me.Inp_ProxyPassword = New System.Windows.Forms.TextBox()
        Me.Lab_ProxyUserName = New System.Windows.Forms.Label()
        Me.Inp_ProxyUserName = New System.Windows.Forms.TextBox()
        Me.cmdDetect = New System.Windows.Forms.Button()
        Me.Lab_ProxyPort = New System.Windows.Forms.Label()
        Me.Inp_ProxyPort = New System.Windows.Forms.TextBox()
        Me.Lab_ProxyServer = New System.Windows.Forms.Label()
        Me.Inp_ProxyServer = New System.Windows.Forms.TextBox()
        Me.Tab_Online = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdOnlineApply = New System.Windows.Forms.Button()
        Me.cmdOnlineSave = New System.Windows.Forms.Button()
        Me.cmdOnlineCancel = New System.Windows.Forms.Button()
        Me.Grp_Login = New System.Windows.Forms.GroupBox()
        Me.Lab_LoginPassword = New System.Windows.Forms.Label()
        Me.Inp_LoginPassword = New System.Windows.Forms.TextBox()
        Me.Lab_Login = New System.Windows.Forms.Label()
        Me.Inp_Login = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.Tab_General.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Tab_Security.SuspendLayout()
        Me.GroupEmail.SuspendLayout()
        Me.Grp_Password.SuspendLayout()
        Me.Tab_Connection.SuspendLayout()
        Me.Grp_Proxy.SuspendLayout()
        Me.Grp_ProxyAuthentication.SuspendLayout()
        Me.Tab_Online.SuspendLayout()
        Me.Grp_Login.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lab_Title
        '
        Me.Lab_Title.AutoSize = True
        Me.Lab_Title.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Title.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Lab_Title.Location = New System.Drawing.Point(263, 7)
        Me.Lab_Title.Name = "Lab_Title"
        Me.Lab_Title.Size = New System.Drawing.Size(118, 25)
        Me.Lab_Title.TabIndex = 32
        Me.Lab_Title.Text = "Configuration"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.seperator
        Me.PictureBox2.Location = New System.Drawing.Point(267, 35)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(257, 1)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 33
        Me.PictureBox2.TabStop = False
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.Tab_General)
        Me.TabControl.Controls.Add(Me.Tab_Security)
        Me.TabControl.Controls.Add(Me.Tab_Connection)
        Me.TabControl.Controls.Add(Me.Tab_Online)
        Me.TabControl.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.Location = New System.Drawing.Point(267, 49)
        Me.TabControl.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(403, 397)
        Me.TabControl.TabIndex = 47
        '
        'Tab_General
        '
        Me.Tab_General.BackColor = System.Drawing.Color.White
        Me.Tab_General.Controls.Add(Me.Label2)
        Me.Tab_General.Controls.Add(Me.cmdApply)
        Me.Tab_General.Controls.Add(Me.cmdRestoreDefaults)
        Me.Tab_General.Controls.Add(Me.cmdSave)
        Me.Tab_General.Controls.Add(Me.cmdCancel)
        Me.Tab_General.Controls.Add(Me.Lab_Days)
        Me.Tab_General.Controls.Add(Me.Lab_Minutes)
        Me.Tab_General.Controls.Add(Me.GroupBox1)
        Me.Tab_General.Controls.Add(Me.Lab_UpcomingEvents)
        Me.Tab_General.Controls.Add(Me.Inp_UpcomingEvents)
        Me.Tab_General.Controls.Add(Me.Lab_SnoozeTime)
        Me.Tab_General.Controls.Add(Me.Inp_SnoozTime)
        Me.Tab_General.Controls.Add(Me.Lab_AlertTime)
        Me.Tab_General.Controls.Add(Me.Inp_AlertTime)
        Me.Tab_General.Location = New System.Drawing.Point(4, 24)
        Me.Tab_General.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Tab_General.Name = "Tab_General"
        Me.Tab_General.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Tab_General.Size = New System.Drawing.Size(395, 369)
        Me.Tab_General.TabIndex = 0
        Me.Tab_General.Text = "General"
        Me.Tab_General.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(13, 272)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label2.Size = New System.Drawing.Size(369, 80)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'cmdApply
        '
        Me.cmdApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApply.ForeColor = System.Drawing.Color.Black
        Me.cmdApply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdApply.Location = New System.Drawing.Point(317, 228)
        Me.cmdApply.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(65, 23)
        Me.cmdApply.TabIndex = 59
        Me.cmdApply.Text = "&Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdRestoreDefaults
        '
        Me.cmdRestoreDefaults.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdRestoreDefaults.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdRestoreDefaults.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreDefaults.ForeColor = System.Drawing.Color.Black
        Me.cmdRestoreDefaults.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRestoreDefaults.Location = New System.Drawing.Point(14, 228)
        Me.cmdRestoreDefaults.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdRestoreDefaults.Name = "cmdRestoreDefaults"
        Me.cmdRestoreDefaults.Size = New System.Drawing.Size(110, 23)
        Me.cmdRestoreDefaults.TabIndex = 58
        Me.cmdRestoreDefaults.Text = "&Restore Defaults"
        Me.cmdRestoreDefaults.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.Black
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(247, 228)
        Me.cmdSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(65, 23)
        Me.cmdSave.TabIndex = 57
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.Black
        Me.cmdCancel.Location = New System.Drawing.Point(177, 228)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(65, 23)
        Me.cmdCancel.TabIndex = 56
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Lab_Days
        '
        Me.Lab_Days.AutoSize = True
        Me.Lab_Days.BackColor = System.Drawing.Color.Transparent
        Me.Lab_Days.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Days.Location = New System.Drawing.Point(325, 67)
        Me.Lab_Days.Name = "Lab_Days"
        Me.Lab_Days.Size = New System.Drawing.Size(38, 15)
        Me.Lab_Days.TabIndex = 55
        Me.Lab_Days.Text = "day(s)"
        '
        'Lab_Minutes
        '
        Me.Lab_Minutes.AutoSize = True
        Me.Lab_Minutes.BackColor = System.Drawing.Color.Transparent
        Me.Lab_Minutes.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Minutes.Location = New System.Drawing.Point(324, 40)
        Me.Lab_Minutes.Name = "Lab_Minutes"
        Me.Lab_Minutes.Size = New System.Drawing.Size(54, 15)
        Me.Lab_Minutes.TabIndex = 54
        Me.Lab_Minutes.Text = "minute(s)"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Chk_AutoUpdate)
        Me.GroupBox1.Controls.Add(Me.Chk_WeekendCompensation)
        Me.GroupBox1.Controls.Add(Me.Chk_ConfirmExit)
        Me.GroupBox1.Controls.Add(Me.Chk_AutoStart)
        Me.GroupBox1.Controls.Add(Me.Chk_ShowPopup)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 91)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(369, 133)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        '
        'Chk_AutoUpdate
        '
        Me.Chk_AutoUpdate.AutoSize = True
        Me.Chk_AutoUpdate.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_AutoUpdate.Location = New System.Drawing.Point(5, 103)
        Me.Chk_AutoUpdate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Chk_AutoUpdate.Name = "Chk_AutoUpdate"
        Me.Chk_AutoUpdate.Size = New System.Drawing.Size(233, 19)
        Me.Chk_AutoUpdate.TabIndex = 39
        Me.Chk_AutoUpdate.Text = "Automatically Update Birthday Reminder"
        Me.Chk_AutoUpdate.UseVisualStyleBackColor = True
        '
        'Chk_WeekendCompensation
        '
        Me.Chk_WeekendCompensation.AutoSize = True
        Me.Chk_WeekendCompensation.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_WeekendCompensation.Location = New System.Drawing.Point(5, 40)
        Me.Chk_WeekendCompensation.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Chk_WeekendCompensation.Name = "Chk_WeekendCompensation"
        Me.Chk_WeekendCompensation.Size = New System.Drawing.Size(157, 19)
        Me.Chk_WeekendCompensation.TabIndex = 38
        Me.Chk_WeekendCompensation.Text = "Compensate For Weekend"
        Me.Chk_WeekendCompensation.UseVisualStyleBackColor = True
        '
        'Chk_ConfirmExit
        '
        Me.Chk_ConfirmExit.AutoSize = True
        Me.Chk_ConfirmExit.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_ConfirmExit.Location = New System.Drawing.Point(5, 61)
        Me.Chk_ConfirmExit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Chk_ConfirmExit.Name = "Chk_ConfirmExit"
        Me.Chk_ConfirmExit.Size = New System.Drawing.Size(132, 19)
        Me.Chk_ConfirmExit.TabIndex = 37
        Me.Chk_ConfirmExit.Text = "Confirm Before Exit"
        Me.Chk_ConfirmExit.UseVisualStyleBackColor = True
        '
        'Chk_AutoStart
        '
        Me.Chk_AutoStart.AutoSize = True
        Me.Chk_AutoStart.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_AutoStart.Location = New System.Drawing.Point(5, 82)
        Me.Chk_AutoStart.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Chk_AutoStart.Name = "Chk_AutoStart"
        Me.Chk_AutoStart.Size = New System.Drawing.Size(269, 19)
        Me.Chk_AutoStart.TabIndex = 36
        Me.Chk_AutoStart.Text = "Start Birthday Reminder When Windows Starts"
        Me.Chk_AutoStart.UseVisualStyleBackColor = True
        '
        'Chk_ShowPopup
        '
        Me.Chk_ShowPopup.AutoSize = True
        Me.Chk_ShowPopup.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_ShowPopup.Location = New System.Drawing.Point(5, 19)
        Me.Chk_ShowPopup.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Chk_ShowPopup.Name = "Chk_ShowPopup"
        Me.Chk_ShowPopup.Size = New System.Drawing.Size(116, 19)
        Me.Chk_ShowPopup.TabIndex = 35
        Me.Chk_ShowPopup.Text = "Show Popup Alert"
        Me.Chk_ShowPopup.UseVisualStyleBackColor = True
        '
        'Lab_UpcomingEvents
        '
        Me.Lab_UpcomingEvents.AutoSize = True
        Me.Lab_UpcomingEvents.BackColor = System.Drawing.Color.Transparent
        Me.Lab_UpcomingEvents.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_UpcomingEvents.Location = New System.Drawing.Point(10, 67)
        Me.Lab_UpcomingEvents.Name = "Lab_UpcomingEvents"
        Me.Lab_UpcomingEvents.Size = New System.Drawing.Size(145, 15)
        Me.Lab_UpcomingEvents.TabIndex = 51
        Me.Lab_UpcomingEvents.Text = "Show &Upcoming Events For"
        '
        'Inp_UpcomingEvents
        '
        Me.Inp_UpcomingEvents.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inp_UpcomingEvents.Location = New System.Drawing.Point(160, 63)
        Me.Inp_UpcomingEvents.Name = "Inp_UpcomingEvents"
        Me.Inp_UpcomingEvents.Size = New System.Drawing.Size(161, 23)
        Me.Inp_UpcomingEvents.TabIndex = 52
        '
        'Lab_SnoozeTime
        '
        Me.Lab_SnoozeTime.AutoSize = True
        Me.Lab_SnoozeTime.BackColor = System.Drawing.Color.Transparent
        Me.Lab_SnoozeTime.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_SnoozeTime.Location = New System.Drawing.Point(10, 40)
        Me.Lab_SnoozeTime.Name = "Lab_SnoozeTime"
        Me.Lab_SnoozeTime.Size = New System.Drawing.Size(89, 15)
        Me.Lab_SnoozeTime.TabIndex = 49
        Me.Lab_SnoozeTime.Text = "&Show Alerts For"
        '
        'Inp_SnoozTime
        '
        Me.Inp_SnoozTime.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inp_SnoozTime.Location = New System.Drawing.Point(160, 37)
        Me.Inp_SnoozTime.Name = "Inp_SnoozTime"
        Me.Inp_SnoozTime.Size = New System.Drawing.Size(161, 23)
        Me.Inp_SnoozTime.TabIndex = 50
        '
        'Lab_AlertTime
        '
        Me.Lab_AlertTime.AutoSize = True
        Me.Lab_AlertTime.BackColor = System.Drawing.Color.Transparent
        Me.Lab_AlertTime.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_AlertTime.Location = New System.Drawing.Point(10, 14)
        Me.Lab_AlertTime.Name = "Lab_AlertTime"
        Me.Lab_AlertTime.Size = New System.Drawing.Size(85, 15)
        Me.Lab_AlertTime.TabIndex = 47
        Me.Lab_AlertTime.Text = "Show &Alerts at "
        '
        'Inp_AlertTime
        '
        Me.Inp_AlertTime.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inp_AlertTime.Location = New System.Drawing.Point(160, 11)
        Me.Inp_AlertTime.Name = "Inp_AlertTime"
        Me.Inp_AlertTime.Size = New System.Drawing.Size(161, 23)
        Me.Inp_AlertTime.TabIndex = 48
        '
        'Tab_Security
        '
        Me.Tab_Security.BackColor = System.Drawing.Color.White
        Me.Tab_Security.Controls.Add(Me.GroupEmail)
        Me.Tab_Security.Controls.Add(Me.Label1)
        Me.Tab_Security.Controls.Add(Me.cmdApplySecurity)
        Me.Tab_Security.Controls.Add(Me.cmdSaveSecurity)
        Me.Tab_Security.Controls.Add(Me.cmdCancelSecurity)
        Me.Tab_Security.Controls.Add(Me.Chk_EnableSecurity)
        Me.Tab_Security.Controls.Add(Me.Grp_Password)
        Me.Tab_Security.Location = New System.Drawing.Point(4, 24)
        Me.Tab_Security.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Tab_Security.Name = "Tab_Security"
        Me.Tab_Security.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Tab_Security.Size = New System.Drawing.Size(395, 369)
        Me.Tab_Security.TabIndex = 1
        Me.Tab_Security.Text = "Security & Email"
        Me.Tab_Security.UseVisualStyleBackColor = True
        '
        'GroupEmail
        '
        Me.GroupEmail.BackColor = System.Drawing.Color.Transparent
        Me.GroupEmail.Controls.Add(Me.Lab_UserEmail)
        Me.GroupEmail.Controls.Add(Me.Inp_UserEmail)
        Me.GroupEmail.Controls.Add(Me.Lab_UserName)
        Me.GroupEmail.Controls.Add(Me.Inp_UserName)
        Me.GroupEmail.Location = New System.Drawing.Point(10, 13)
        Me.GroupEmail.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupEmail.Name = "GroupEmail"
        Me.GroupEmail.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupEmail.Size = New System.Drawing.Size(363, 74)
        Me.GroupEmail.TabIndex = 70
        Me.GroupEmail.TabStop = False
        Me.GroupEmail.Text = "Email Configuration"
        '
        'Lab_UserEmail
        '
        Me.Lab_UserEmail.AutoSize = True
        Me.Lab_UserEmail.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_UserEmail.Location = New System.Drawing.Point(5, 43)
        Me.Lab_UserEmail.Name = "Lab_UserEmail"
        Me.Lab_UserEmail.Size = New System.Drawing.Size(106, 15)
        Me.Lab_UserEmail.TabIndex = 51
        Me.Lab_UserEmail.Text = "Your Email Address"
        '
        'Inp_UserEmail
        '
        Me.Inp_UserEmail.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inp_UserEmail.Location = New System.Drawing.Point(122, 41)
        Me.Inp_UserEmail.Name = "Inp_UserEmail"
        Me.Inp_UserEmail.Size = New System.Drawing.Size(232, 23)
        Me.Inp_UserEmail.TabIndex = 52
        '
        'Lab_UserName
        '
        Me.Lab_UserName.AutoSize = True
        Me.Lab_UserName.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_UserName.Location = New System.Drawing.Point(5, 20)
        Me.Lab_UserName.Name = "Lab_UserName"
        Me.Lab_UserName.Size = New System.Drawing.Size(63, 15)
        Me.Lab_UserName.TabIndex = 49
        Me.Lab_UserName.Text = "Your Name"
        '
        'Inp_UserName
        '
        Me.Inp_UserName.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inp_UserName.Location = New System.Drawing.Point(122, 17)
        Me.Inp_UserName.Name = "Inp_UserName"
        Me.Inp_UserName.Size = New System.Drawing.Size(232, 23)
        Me.Inp_UserName.TabIndex = 50
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(10, 218)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label1.Size = New System.Drawing.Size(364, 110)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'cmdApplySecurity
        '
        Me.cmdApplySecurity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdApplySecurity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApplySecurity.ForeColor = System.Drawing.Color.Black
        Me.cmdApplySecurity.Image = My.Resources.Resources.ok
        Me.cmdApplySecurity.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdApplySecurity.Location = New System.Drawing.Point(309, 176)
        Me.cmdApplySecurity.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdApplySecurity.Name = "cmdApplySecurity"
        Me.cmdApplySecurity.Size = New System.Drawing.Size(65, 23)
        Me.cmdApplySecurity.TabIndex = 65
        Me.cmdApplySecurity.Text = "&Apply"
        Me.cmdApplySecurity.UseVisualStyleBackColor = True
        '
        'cmdSaveSecurity
        '
        Me.cmdSaveSecurity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdSaveSecurity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveSecurity.ForeColor = System.Drawing.Color.Black
        Me.cmdSaveSecurity.Image = My.Resources.Resources.ok
        Me.cmdSaveSecurity.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSaveSecurity.Location = New System.Drawing.Point(238, 176)
        Me.cmdSaveSecurity.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdSaveSecurity.Name = "cmdSaveSecurity"
        Me.cmdSaveSecurity.Size = New System.Drawing.Size(65, 23)
        Me.cmdSaveSecurity.TabIndex = 64
        Me.cmdSaveSecurity.Text = "&Save"
        Me.cmdSaveSecurity.UseVisualStyleBackColor = True
        '
        'cmdCancelSecurity
        '
        Me.cmdCancelSecurity.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelSecurity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancelSecurity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelSecurity.ForeColor = System.Drawing.Color.Black
        Me.cmdCancelSecurity.Image = CType(resources.GetObject("cmdCancelSecurity.Image"), System.Drawing.Image)
        Me.cmdCancelSecurity.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelSecurity.Location = New System.Drawing.Point(168, 176)
        Me.cmdCancelSecurity.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdCancelSecurity.Name = "cmdCancelSecurity"
        Me.cmdCancelSecurity.Size = New System.Drawing.Size(65, 23)
        Me.cmdCancelSecurity.TabIndex = 63
        Me.cmdCancelSecurity.Text = "&Cancel"
        Me.cmdCancelSecurity.UseVisualStyleBackColor = True
        '
        'Chk_EnableSecurity
        '
        Me.Chk_EnableSecurity.AutoSize = True
        Me.Chk_EnableSecurity.BackColor = System.Drawing.Color.Transparent
        Me.Chk_EnableSecurity.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_EnableSecurity.Location = New System.Drawing.Point(10, 91)
        Me.Chk_EnableSecurity.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Chk_EnableSecurity.Name = "Chk_EnableSecurity"
        Me.Chk_EnableSecurity.Size = New System.Drawing.Size(256, 19)
        Me.Chk_EnableSecurity.TabIndex = 1
        Me.Chk_EnableSecurity.Text = "Enable Secured Access to Birthday Reminder"
        Me.Chk_EnableSecurity.UseVisualStyleBackColor = False
        '
        'Grp_Password
        '
        Me.Grp_Password.BackColor = System.Drawing.Color.Transparent
        Me.Grp_Password.Controls.Add(Me.Inp_ConfirmPassword)
        Me.Grp_Password.Controls.Add(Me.Inp_Password)
        Me.Grp_Password.Controls.Add(Me.Lab_Password)
        Me.Grp_Password.Controls.Add(Me.Lab_ConfirmPassword)
        Me.Grp_Password.Location = New System.Drawing.Point(10, 114)
        Me.Grp_Password.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Grp_Password.Name = "Grp_Password"
        Me.Grp_Password.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Grp_Password.Size = New System.Drawing.Size(363, 57)
        Me.Grp_Password.TabIndex = 0
        Me.Grp_Password.TabStop = False
        Me.Grp_Password.Text = "Security Settings"
        '
        'Inp_ConfirmPassword
        '
        Me.Inp_ConfirmPassword.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inp_ConfirmPassword.Location = New System.Drawing.Point(258, 22)
        Me.Inp_ConfirmPassword.Name = "Inp_ConfirmPassword"
        Me.Inp_ConfirmPassword.Size = New System.Drawing.Size(96, 23)
        Me.Inp_ConfirmPassword.TabIndex = 52
        Me.Inp_ConfirmPassword.UseSystemPasswordChar = True
        '
        'Inp_Password
        '
        Me.Inp_Password.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inp_Password.Location = New System.Drawing.Point(58, 22)
        Me.Inp_Password.Name = "Inp_Password"
        Me.Inp_Password.Size = New System.Drawing.Size(96, 23)
        Me.Inp_Password.TabIndex = 50
        Me.Inp_Password.UseSystemPasswordChar = True
        '
        'Lab_Password
        '
        Me.Lab_Password.AutoSize = True
        Me.Lab_Password.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Password.Location = New System.Drawing.Point(2, 25)
        Me.Lab_Password.Name = "Lab_Password"
        Me.Lab_Password.Size = New System.Drawing.Size(57, 15)
        Me.Lab_Password.TabIndex = 49
        Me.Lab_Password.Text = "&Password "
        '
        'Lab_ConfirmPassword
        '
        Me.Lab_ConfirmPassword.AutoSize = True
        Me.Lab_ConfirmPassword.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_ConfirmPassword.Location = New System.Drawing.Point(157, 25)
        Me.Lab_ConfirmPassword.Name = "Lab_ConfirmPassword"
        Me.Lab_ConfirmPassword.Size = New System.Drawing.Size(102, 15)
        Me.Lab_ConfirmPassword.TabIndex = 51
        Me.Lab_ConfirmPassword.Text = "&Confirm Password "
        '
        'Tab_Connection
        '
        Me.Tab_Connection.Controls.Add(Me.Label4)
        Me.Tab_Connection.Controls.Add(Me.cmdApplyConnection)
        Me.Tab_Connection.Controls.Add(Me.cmdSaveConnection)
        Me.Tab_Connection.Controls.Add(Me.cmdCancelConnection)
        Me.Tab_Connection.Controls.Add(Me.Chk_UseProxy)
        Me.Tab_Connection.Controls.Add(Me.Grp_Proxy)
        Me.Tab_Connection.Location = New System.Drawing.Point(4, 24)
        Me.Tab_Connection.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Tab_Connection.Name = "Tab_Connection"
        Me.Tab_Connection.Size = New System.Drawing.Size(395, 369)
        Me.Tab_Connection.TabIndex = 3
        Me.Tab_Connection.Text = "Connection"
        Me.Tab_Connection.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label4.Location = New System.Drawing.Point(9, 251)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label4.Size = New System.Drawing.Size(364, 109)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'cmdApplyConnection
        '
        Me.cmdApplyConnection.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdApplyConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApplyConnection.ForeColor = System.Drawing.Color.Black
        Me.cmdApplyConnection.Image = My.Resources.Resources.ok
        Me.cmdApplyConnection.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdApplyConnection.Location = New System.Drawing.Point(308, 221)
        Me.cmdApplyConnection.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdApplyConnection.Name = "cmdApplyConnection"
        Me.cmdApplyConnection.Size = New System.Drawing.Size(65, 23)
        Me.cmdApplyConnection.TabIndex = 73
        Me.cmdApplyConnection.Text = "&Apply"
        Me.cmdApplyConnection.UseVisualStyleBackColor = True
        '
        'cmdSaveConnection
        '
        Me.cmdSaveConnection.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdSaveConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveConnection.ForeColor = System.Drawing.Color.Black
        Me.cmdSaveConnection.Image = My.Resources.Resources.ok
        Me.cmdSaveConnection.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSaveConnection.Location = New System.Drawing.Point(237, 221)
        Me.cmdSaveConnection.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdSaveConnection.Name = "cmdSaveConnection"
        Me.cmdSaveConnection.Size = New System.Drawing.Size(65, 23)
        Me.cmdSaveConnection.TabIndex = 72
        Me.cmdSaveConnection.Text = "&Save"
        Me.cmdSaveConnection.UseVisualStyleBackColor = True
        '
        'cmdCancelConnection
        '
        Me.cmdCancelConnection.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelConnection.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancelConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelConnection.ForeColor = System.Drawing.Color.Black
        Me.cmdCancelConnection.Image = CType(resources.GetObject("cmdCancelConnection.Image"), System.Drawing.Image)
        Me.cmdCancelConnection.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelConnection.Location = New System.Drawing.Point(167, 221)
        Me.cmdCancelConnection.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdCancelConnection.Name = "cmdCancelConnection"
        Me.cmdCancelConnection.Size = New System.Drawing.Size(65, 23)
        Me.cmdCancelConnection.TabIndex = 71
        Me.cmdCancelConnection.Text = "&Cancel"
        Me.cmdCancelConnection.UseVisualStyleBackColor = True
        '
        'Chk_UseProxy
        '
        Me.Chk_UseProxy.AutoSize = True
        Me.Chk_UseProxy.BackColor = System.Drawing.Color.Transparent
        Me.Chk_UseProxy.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_UseProxy.Location = New System.Drawing.Point(10, 11)
        Me.Chk_UseProxy.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Chk_UseProxy.Name = "Chk_UseProxy"
        Me.Chk_UseProxy.Size = New System.Drawing.Size(257, 21)
        Me.Chk_UseProxy.TabIndex = 70
        Me.Chk_UseProxy.Text = "Use Proxy Server to Connect to Internet"
        Me.Chk_UseProxy.UseVisualStyleBackColor = False
        '
        'Grp_Proxy
        '
        Me.Grp_Proxy.BackColor = System.Drawing.Color.Transparent
        Me.Grp_Proxy.Controls.Add(Me.Chk_ProxyAuthentication)
        Me.Grp_Proxy.Controls.Add(Me.Grp_ProxyAuthentication)
        Me.Grp_Proxy.Controls.Add(Me.cmdDetect)
        Me.Grp_Proxy.Controls.Add(Me.Lab_ProxyPort)
        Me.Grp_Proxy.Controls.Add(Me.Inp_ProxyPort)
        Me.Grp_Proxy.Controls.Add(Me.Lab_ProxyServer)
        Me.Grp_Proxy.Controls.Add(Me.Inp_ProxyServer)
        Me.Grp_Proxy.Location = New System.Drawing.Point(10, 32)
        Me.Grp_Proxy.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Grp_Proxy.Name = "Grp_Proxy"
        Me.Grp_Proxy.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Grp_Proxy.Size = New System.Drawing.Size(363, 185)
        Me.Grp_Proxy.TabIndex = 69
        Me.Grp_Proxy.TabStop = False
        Me.Grp_Proxy.Text = "Proxy Settings"
        '
        'Chk_ProxyAuthentication
        '
        Me.Chk_ProxyAuthentication.AutoSize = True
        Me.Chk_ProxyAuthentication.BackColor = System.Drawing.Color.Transparent
        Me.Chk_ProxyAuthentication.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_ProxyAuthentication.Location = New System.Drawing.Point(8, 73)
        Me.Chk_ProxyAuthentication.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Chk_ProxyAuthentication.Name = "Chk_ProxyAuthentication"
        Me.Chk_ProxyAuthentication.Size = New System.Drawing.Size(244, 21)
        Me.Chk_ProxyAuthentication.TabIndex = 71
        Me.Chk_ProxyAuthentication.Text = "My Proxy Server Needs Authentication"
        Me.Chk_ProxyAuthentication.UseVisualStyleBackColor = False
        '
        'Grp_ProxyAuthentication
        '
        Me.Grp_ProxyAuthentication.Controls.Add(Me.Lab_ProxyPassword)
        Me.Grp_ProxyAuthentication.Controls.Add(Me.Inp_ProxyPassword)
        Me.Grp_ProxyAuthentication.Controls.Add(Me.Lab_ProxyUserName)
        Me.Grp_ProxyAuthentication.Controls.Add(Me.Inp_ProxyUserName)
        Me.Grp_ProxyAuthentication.Location = New System.Drawing.Point(8, 94)
        Me.Grp_ProxyAuthentication.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Grp_ProxyAuthentication.Name = "Grp_ProxyAuthentication"
        Me.Grp_ProxyAuthentication.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Grp_ProxyAuthentication.Size = New System.Drawing.Size(346, 79)
        Me.Grp_ProxyAuthentication.TabIndex = 54
        Me.Grp_ProxyAuthentication.TabStop = False
        Me.Grp_ProxyAuthentication.Text = "Proxy Authentication"
        '
        'Lab_ProxyPassword
        '
        Me.Lab_ProxyPassword.AutoSize = True
        Me.Lab_ProxyPassword.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_ProxyPassword.Location = New System.Drawing.Point(7, 50)
        Me.Lab_ProxyPassword.Name = "Lab_ProxyPassword"
        Me.Lab_ProxyPassword.Size = New System.Drawing.Size(58, 17)
        Me.Lab_ProxyPassword.TabIndex = 55
        Me.Lab_ProxyPassword.Text = "Password"
        '
        'Inp_ProxyPassword
        '
        Me.Inp_ProxyPassword.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inp_ProxyPassword.Location = New System.Drawing.Point(93, 47)
        Me.Inp_ProxyPassword.Name = "Inp_ProxyPassword"
        Me.Inp_ProxyPassword.Size = New System.Drawing.Size(171, 24)
        Me.Inp_ProxyPassword.TabIndex = 56
        Me.Inp_ProxyPassword.UseSystemPasswordChar = True
        '
        'Lab_ProxyUserName
        '
        Me.Lab_ProxyUserName.AutoSize = True
        Me.Lab_ProxyUserName.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_ProxyUserName.Location = New System.Drawing.Point(7, 23)
        Me.Lab_ProxyUserName.Name = "Lab_ProxyUserName"
        Me.Lab_ProxyUserName.Size = New System.Drawing.Size(69, 17)
        Me.Lab_ProxyUserName.TabIndex = 53
        Me.Lab_ProxyUserName.Text = "User Name"
        '
        'Inp_ProxyUserName
        '
        Me.Inp_ProxyUserName.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inp_ProxyUserName.Location = New System.Drawing.Point(93, 20)
        Me.Inp_ProxyUserName.Name = "Inp_ProxyUserName"
        Me.Inp_ProxyUserName.Size = New System.Drawing.Size(171, 24)
        Me.Inp_ProxyUserName.TabIndex = 54
        '
        'cmdDetect
        '
        Me.cmdDetect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDetect.Location = New System.Drawing.Point(277, 47)
        Me.cmdDetect.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdDetect.Name = "cmdDetect"
        Me.cmdDetect.Size = New System.Drawing.Size(77, 23)
        Me.cmdDetect.TabIndex = 53
        Me.cmdDetect.Text = "Auto Detect"
        Me.cmdDetect.UseVisualStyleBackColor = True
        '
        'Lab_ProxyPort
        '
        Me.Lab_ProxyPort.AutoSize = True
        Me.Lab_ProxyPort.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_ProxyPort.Location = New System.Drawing.Point(5, 48)
        Me.Lab_ProxyPort.Name = "Lab_ProxyPort"
        Me.Lab_ProxyPort.Size = New System.Drawing.Size(109, 17)
        Me.Lab_ProxyPort.TabIndex = 51
        Me.Lab_ProxyPort.Text = "&Proxy Server Port"
        '
        'Inp_ProxyPort
        '
        Me.Inp_ProxyPort.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inp_ProxyPort.Location = New System.Drawing.Point(120, 45)
        Me.Inp_ProxyPort.Name = "Inp_ProxyPort"
        Me.Inp_ProxyPort.Size = New System.Drawing.Size(152, 24)
        Me.Inp_ProxyPort.TabIndex = 52
        '
        'Lab_ProxyServer
        '
        Me.Lab_ProxyServer.AutoSize = True
        Me.Lab_ProxyServer.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_ProxyServer.Location = New System.Drawing.Point(5, 20)
        Me.Lab_ProxyServer.Name = "Lab_ProxyServer"
        Me.Lab_ProxyServer.Size = New System.Drawing.Size(115, 17)
        Me.Lab_ProxyServer.TabIndex = 49
        Me.Lab_ProxyServer.Text = "Proxy &Server Name"
        '
        'Inp_ProxyServer
        '
        Me.Inp_ProxyServer.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inp_ProxyServer.Location = New System.Drawing.Point(120, 17)
        Me.Inp_ProxyServer.Name = "Inp_ProxyServer"
        Me.Inp_ProxyServer.Size = New System.Drawing.Size(234, 24)
        Me.Inp_ProxyServer.TabIndex = 50
        '
        'Tab_Online
        '
        Me.Tab_Online.BackColor = System.Drawing.Color.White
        Me.Tab_Online.Controls.Add(Me.Label3)
        Me.Tab_Online.Controls.Add(Me.cmdOnlineApply)
        Me.Tab_Online.Controls.Add(Me.cmdOnlineSave)
        Me.Tab_Online.Controls.Add(Me.cmdOnlineCancel)
        Me.Tab_Online.Controls.Add(Me.Grp_Login)
        Me.Tab_Online.Location = New System.Drawing.Point(4, 24)
        Me.Tab_Online.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Tab_Online.Name = "Tab_Online"
        Me.Tab_Online.Size = New System.Drawing.Size(395, 369)
        Me.Tab_Online.TabIndex = 2
        Me.Tab_Online.Text = "Online Account"
        Me.Tab_Online.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Location = New System.Drawing.Point(13, 139)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label3.Size = New System.Drawing.Size(362, 107)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'cmdOnlineApply
        '
        Me.cmdOnlineApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdOnlineApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOnlineApply.ForeColor = System.Drawing.Color.Black
        Me.cmdOnlineApply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOnlineApply.Location = New System.Drawing.Point(310, 93)
        Me.cmdOnlineApply.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdOnlineApply.Name = "cmdOnlineApply"
        Me.cmdOnlineApply.Size = New System.Drawing.Size(65, 23)
        Me.cmdOnlineApply.TabIndex = 68
        Me.cmdOnlineApply.Text = "&Apply"
        Me.cmdOnlineApply.UseVisualStyleBackColor = True
        '
        'cmdOnlineSave
        '
        Me.cmdOnlineSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdOnlineSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOnlineSave.ForeColor = System.Drawing.Color.Black
        Me.cmdOnlineSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOnlineSave.Location = New System.Drawing.Point(238, 93)
        Me.cmdOnlineSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdOnlineSave.Name = "cmdOnlineSave"
        Me.cmdOnlineSave.Size = New System.Drawing.Size(65, 23)
        Me.cmdOnlineSave.TabIndex = 67
        Me.cmdOnlineSave.Text = "&Save"
        Me.cmdOnlineSave.UseVisualStyleBackColor = True
        '
        'cmdOnlineCancel
        '
        Me.cmdOnlineCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdOnlineCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdOnlineCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOnlineCancel.ForeColor = System.Drawing.Color.Black
        Me.cmdOnlineCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOnlineCancel.Location = New System.Drawing.Point(168, 93)
        Me.cmdOnlineCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdOnlineCancel.Name = "cmdOnlineCancel"
        Me.cmdOnlineCancel.Size = New System.Drawing.Size(65, 23)
        Me.cmdOnlineCancel.TabIndex = 66
        Me.cmdOnlineCancel.Text = "&Cancel"
        Me.cmdOnlineCancel.UseVisualStyleBackColor = True
        '
        'Grp_Login
        '
        Me.Grp_Login.BackColor = System.Drawing.Color.Transparent
        Me.Grp_Login.Controls.Add(Me.Lab_LoginPassword)
        Me.Grp_Login.Controls.Add(Me.Inp_LoginPassword)
        Me.Grp_Login.Controls.Add(Me.Lab_Login)
        Me.Grp_Login.Controls.Add(Me.Inp_Login)
        Me.Grp_Login.Location = New System.Drawing.Point(13, 16)
        Me.Grp_Login.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Grp_Login.Name = "Grp_Login"
        Me.Grp_Login.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Grp_Login.Size = New System.Drawing.Size(362, 73)
        Me.Grp_Login.TabIndex = 4
        Me.Grp_Login.TabStop = False
        Me.Grp_Login.Text = "Login Details"
        '
        'Lab_LoginPassword
        '
        Me.Lab_LoginPassword.AutoSize = True
        Me.Lab_LoginPassword.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_LoginPassword.Location = New System.Drawing.Point(5, 43)
        Me.Lab_LoginPassword.Name = "Lab_LoginPassword"
        Me.Lab_LoginPassword.Size = New System.Drawing.Size(57, 15)
        Me.Lab_LoginPassword.TabIndex = 51
        Me.Lab_LoginPassword.Text = "&Password "
        '
        'Inp_LoginPassword
        '
        Me.Inp_LoginPassword.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inp_LoginPassword.Location = New System.Drawing.Point(95, 41)
        Me.Inp_LoginPassword.Name = "Inp_LoginPassword"
        Me.Inp_LoginPassword.Size = New System.Drawing.Size(256, 23)
        Me.Inp_LoginPassword.TabIndex = 52
        Me.Inp_LoginPassword.UseSystemPasswordChar = True
        '
        'Lab_Login
        '
        Me.Lab_Login.AutoSize = True
        Me.Lab_Login.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Login.Location = New System.Drawing.Point(5, 20)
        Me.Lab_Login.Name = "Lab_Login"
        Me.Lab_Login.Size = New System.Drawing.Size(46, 15)
        Me.Lab_Login.TabIndex = 49
        Me.Lab_Login.Text = "&User Id"
        '
        'Inp_Login
        '
        Me.Inp_Login.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inp_Login.Location = New System.Drawing.Point(95, 17)
        Me.Inp_Login.Name = "Inp_Login"
        Me.Inp_Login.Size = New System.Drawing.Size(256, 23)
        Me.Inp_Login.TabIndex = 50
        '
        'frmConfigure
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(717, 457)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Lab_Title)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmConfigure"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuration.html"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.Tab_General.ResumeLayout(False)
        Me.Tab_General.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Tab_Security.ResumeLayout(False)
        Me.Tab_Security.PerformLayout()
        Me.GroupEmail.ResumeLayout(False)
        Me.GroupEmail.PerformLayout()
        Me.Grp_Password.ResumeLayout(False)
        Me.Grp_Password.PerformLayout()
        Me.Tab_Connection.ResumeLayout(False)
        Me.Tab_Connection.PerformLayout()
        Me.Grp_Proxy.ResumeLayout(False)
        Me.Grp_Proxy.PerformLayout()
        Me.Grp_ProxyAuthentication.ResumeLayout(False)
        Me.Grp_ProxyAuthentication.PerformLayout()
        Me.Tab_Online.ResumeLayout(False)
        Me.Grp_Login.ResumeLayout(False)
        Me.Grp_Login.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Lab_Title As System.Windows.Forms.Label
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents Tab_General As System.Windows.Forms.TabPage
    Friend WithEvents cmdRestoreDefaults As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Lab_Days As System.Windows.Forms.Label
    Friend WithEvents Lab_Minutes As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Chk_AutoUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_WeekendCompensation As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_ConfirmExit As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_AutoStart As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_ShowPopup As System.Windows.Forms.CheckBox
    Friend WithEvents Lab_UpcomingEvents As System.Windows.Forms.Label
    Friend WithEvents Inp_UpcomingEvents As System.Windows.Forms.TextBox
    Friend WithEvents Lab_SnoozeTime As System.Windows.Forms.Label
    Friend WithEvents Inp_SnoozTime As System.Windows.Forms.TextBox
    Friend WithEvents Lab_AlertTime As System.Windows.Forms.Label
    Friend WithEvents Inp_AlertTime As System.Windows.Forms.TextBox
    Friend WithEvents Tab_Security As System.Windows.Forms.TabPage
    Friend WithEvents Grp_Password As System.Windows.Forms.GroupBox
    Friend WithEvents Chk_EnableSecurity As System.Windows.Forms.CheckBox
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents Lab_ConfirmPassword As System.Windows.Forms.Label
    Friend WithEvents Inp_ConfirmPassword As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Password As System.Windows.Forms.Label
    Friend WithEvents Inp_Password As System.Windows.Forms.TextBox
    Friend WithEvents cmdApplySecurity As System.Windows.Forms.Button
    Friend WithEvents cmdSaveSecurity As System.Windows.Forms.Button
    Friend WithEvents cmdCancelSecurity As System.Windows.Forms.Button
    Friend WithEvents Tab_Online As System.Windows.Forms.TabPage
    Friend WithEvents Grp_Login As System.Windows.Forms.GroupBox
    Friend WithEvents Lab_LoginPassword As System.Windows.Forms.Label
    Friend WithEvents Inp_LoginPassword As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Login As System.Windows.Forms.Label
    Friend WithEvents Inp_Login As System.Windows.Forms.TextBox
    Friend WithEvents cmdOnlineApply As System.Windows.Forms.Button
    Friend WithEvents cmdOnlineSave As System.Windows.Forms.Button
    Friend WithEvents cmdOnlineCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupEmail As System.Windows.Forms.GroupBox
    Friend WithEvents Lab_UserEmail As System.Windows.Forms.Label
    Friend WithEvents Inp_UserEmail As System.Windows.Forms.TextBox
    Friend WithEvents Lab_UserName As System.Windows.Forms.Label
    Friend WithEvents Inp_UserName As System.Windows.Forms.TextBox
    Friend WithEvents Tab_Connection As System.Windows.Forms.TabPage
    Friend WithEvents Chk_UseProxy As System.Windows.Forms.CheckBox
    Friend WithEvents Grp_Proxy As System.Windows.Forms.GroupBox
    Friend WithEvents Grp_ProxyAuthentication As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDetect As System.Windows.Forms.Button
    Friend WithEvents Lab_ProxyPort As System.Windows.Forms.Label
    Friend WithEvents Inp_ProxyPort As System.Windows.Forms.TextBox
    Friend WithEvents Lab_ProxyServer As System.Windows.Forms.Label
    Friend WithEvents Inp_ProxyServer As System.Windows.Forms.TextBox
    Friend WithEvents Lab_ProxyPassword As System.Windows.Forms.Label
    Friend WithEvents Inp_ProxyPassword As System.Windows.Forms.TextBox
    Friend WithEvents Lab_ProxyUserName As System.Windows.Forms.Label
    Friend WithEvents Inp_ProxyUserName As System.Windows.Forms.TextBox
    Friend WithEvents Chk_ProxyAuthentication As System.Windows.Forms.CheckBox
    Friend WithEvents cmdApplyConnection As System.Windows.Forms.Button
    Friend WithEvents cmdSaveConnection As System.Windows.Forms.Button
    Friend WithEvents cmdCancelConnection As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
