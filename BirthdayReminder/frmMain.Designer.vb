<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.Lab_TodaysEvent = New System.Windows.Forms.Label()
        Me.Grp_Event = New System.Windows.Forms.GroupBox()
        Me.Lab_NoEmailWarning = New System.Windows.Forms.Label()
        Me.Img_EventPicture = New System.Windows.Forms.PictureBox()
        Me.Lab_ContactNumber = New System.Windows.Forms.Label()
        Me.Lab_StaticCallAt = New System.Windows.Forms.Label()
        Me.Lab_EventName = New System.Windows.Forms.Label()
        Me.Lab_EventDesc = New System.Windows.Forms.Label()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.Grid_UpcomingEvents = New System.Windows.Forms.ListBox()
        Me.UpcomingEventsPopupMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendGreetingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lab_UpcomingDays = New System.Windows.Forms.Label()
        Me.Lab_Hint = New System.Windows.Forms.Label()
        Me.Link_NextHint = New System.Windows.Forms.LinkLabel()
        Me.Img_Hint = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.BirthdayDataSet1BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Grp_Event.SuspendLayout()
        CType(Me.Img_EventPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UpcomingEventsPopupMenu.SuspendLayout()
        CType(Me.Img_Hint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BirthdayDataSet1BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdPrevious
        '
        Me.cmdPrevious.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdPrevious.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevious.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(2, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.cmdPrevious.Location = New System.Drawing.Point(484, 172)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(114, 23)
        Me.cmdPrevious.TabIndex = 1
        Me.cmdPrevious.Text = "Previous Event"
        Me.cmdPrevious.UseVisualStyleBackColor = True
        '
        'Lab_TodaysEvent
        '
        Me.Lab_TodaysEvent.AutoSize = True
        Me.Lab_TodaysEvent.BackColor = System.Drawing.Color.Transparent
        Me.Lab_TodaysEvent.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lab_TodaysEvent.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_TodaysEvent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Lab_TodaysEvent.Location = New System.Drawing.Point(262, 8)
        Me.Lab_TodaysEvent.Name = "Lab_TodaysEvent"
        Me.Lab_TodaysEvent.Size = New System.Drawing.Size(374, 25)
        Me.Lab_TodaysEvent.TabIndex = 2
        Me.Lab_TodaysEvent.Text = "You Have 2 Events Today                               "
        '
        'Grp_Event
        '
        Me.Grp_Event.BackColor = System.Drawing.Color.Transparent
        Me.Grp_Event.BackgroundImage = CType(resources.GetObject("Grp_Event.BackgroundImage"), System.Drawing.Image)
        Me.Grp_Event.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Grp_Event.Controls.Add(Me.Lab_NoEmailWarning)
        Me.Grp_Event.Controls.Add(Me.Img_EventPicture)
        Me.Grp_Event.Controls.Add(Me.Lab_ContactNumber)
        Me.Grp_Event.Controls.Add(Me.Lab_StaticCallAt)
        Me.Grp_Event.Controls.Add(Me.Lab_EventName)
        Me.Grp_Event.Controls.Add(Me.Lab_EventDesc)
        Me.Grp_Event.Location = New System.Drawing.Point(267, 37)
        Me.Grp_Event.Name = "Grp_Event"
        Me.Grp_Event.Size = New System.Drawing.Size(450, 130)
        Me.Grp_Event.TabIndex = 4
        Me.Grp_Event.TabStop = False
        '
        'Lab_NoEmailWarning
        '
        Me.Lab_NoEmailWarning.AutoSize = True
        Me.Lab_NoEmailWarning.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Lab_NoEmailWarning.Location = New System.Drawing.Point(7, 92)
        Me.Lab_NoEmailWarning.Name = "Lab_NoEmailWarning"
        Me.Lab_NoEmailWarning.Size = New System.Drawing.Size(304, 26)
        Me.Lab_NoEmailWarning.TabIndex = 5
        Me.Lab_NoEmailWarning.Text = "Warning: There is no email address associated with this event. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send Greeting functionality will be unavailable."
        '
        'Img_EventPicture
        '
        Me.Img_EventPicture.BackColor = System.Drawing.Color.Transparent
        Me.Img_EventPicture.ErrorImage = My.Resources.Resources.logo
        Me.Img_EventPicture.Location = New System.Drawing.Point(318, 16)
        Me.Img_EventPicture.Name = "Img_EventPicture"
        Me.Img_EventPicture.Size = New System.Drawing.Size(120, 104)
        Me.Img_EventPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Img_EventPicture.TabIndex = 4
        Me.Img_EventPicture.TabStop = False
        '
        'Lab_ContactNumber
        '
        Me.Lab_ContactNumber.AutoSize = True
        Me.Lab_ContactNumber.BackColor = System.Drawing.Color.Transparent
        Me.Lab_ContactNumber.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_ContactNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Lab_ContactNumber.Location = New System.Drawing.Point(45, 65)
        Me.Lab_ContactNumber.Name = "Lab_ContactNumber"
        Me.Lab_ContactNumber.Size = New System.Drawing.Size(113, 16)
        Me.Lab_ContactNumber.TabIndex = 3
        Me.Lab_ContactNumber.Text = "+15550100123"
        '
        'Lab_StaticCallAt
        '
        Me.Lab_StaticCallAt.AutoEllipsis = True
        Me.Lab_StaticCallAt.AutoSize = True
        Me.Lab_StaticCallAt.BackColor = System.Drawing.Color.Transparent
        Me.Lab_StaticCallAt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_StaticCallAt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Lab_StaticCallAt.Location = New System.Drawing.Point(6, 64)
        Me.Lab_StaticCallAt.Name = "Lab_StaticCallAt"
        Me.Lab_StaticCallAt.Size = New System.Drawing.Size(44, 16)
        Me.Lab_StaticCallAt.TabIndex = 2
        Me.Lab_StaticCallAt.Text = "Call@"
        '
        'Lab_EventName
        '
        Me.Lab_EventName.AutoEllipsis = True
        Me.Lab_EventName.BackColor = System.Drawing.Color.Transparent
        Me.Lab_EventName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_EventName.Location = New System.Drawing.Point(5, 44)
        Me.Lab_EventName.Name = "Lab_EventName"
        Me.Lab_EventName.Size = New System.Drawing.Size(308, 23)
        Me.Lab_EventName.TabIndex = 1
        Me.Lab_EventName.Text = "John Doe"
        Me.Lab_EventName.UseMnemonic = False
        '
        'Lab_EventDesc
        '
        Me.Lab_EventDesc.AutoSize = True
        Me.Lab_EventDesc.BackColor = System.Drawing.Color.Transparent
        Me.Lab_EventDesc.Font = New System.Drawing.Font("Comic Sans MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_EventDesc.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Lab_EventDesc.Location = New System.Drawing.Point(6, 19)
        Me.Lab_EventDesc.Name = "Lab_EventDesc"
        Me.Lab_EventDesc.Size = New System.Drawing.Size(130, 21)
        Me.Lab_EventDesc.TabIndex = 0
        Me.Lab_EventDesc.Text = "It's Birthday of"
        '
        'cmdNext
        '
        Me.cmdNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(2, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.cmdNext.Location = New System.Drawing.Point(604, 172)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(113, 23)
        Me.cmdNext.TabIndex = 0
        Me.cmdNext.Text = "Next Event"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'Grid_UpcomingEvents
        '
        Me.Grid_UpcomingEvents.ContextMenuStrip = Me.UpcomingEventsPopupMenu
        Me.Grid_UpcomingEvents.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid_UpcomingEvents.FormattingEnabled = True
        Me.Grid_UpcomingEvents.ItemHeight = 17
        Me.Grid_UpcomingEvents.Location = New System.Drawing.Point(267, 217)
        Me.Grid_UpcomingEvents.Name = "Grid_UpcomingEvents"
        Me.Grid_UpcomingEvents.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.Grid_UpcomingEvents.Size = New System.Drawing.Size(450, 225)
        Me.Grid_UpcomingEvents.TabIndex = 5
        '
        'UpcomingEventsPopupMenu
        '
        Me.UpcomingEventsPopupMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdateToolStripMenuItem, Me.SendGreetingToolStripMenuItem, Me.ToolStripMenuItem2, Me.DeleteEventToolStripMenuItem})
        Me.UpcomingEventsPopupMenu.Name = "UpcomingEventsPopupMenu"
        Me.UpcomingEventsPopupMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.UpcomingEventsPopupMenu.Size = New System.Drawing.Size(143, 76)
        '
        'UpdateToolStripMenuItem
        '
        Me.UpdateToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.UpdateToolStripMenuItem.Name = "UpdateToolStripMenuItem"
        Me.UpdateToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.UpdateToolStripMenuItem.Text = "Update Event"
        '
        'SendGreetingToolStripMenuItem
        '
        Me.SendGreetingToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.SendGreetingToolStripMenuItem.Name = "SendGreetingToolStripMenuItem"
        Me.SendGreetingToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.SendGreetingToolStripMenuItem.Text = "Send Greeting"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(139, 6)
        '
        'DeleteEventToolStripMenuItem
        '
        Me.DeleteEventToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.DeleteEventToolStripMenuItem.Name = "DeleteEventToolStripMenuItem"
        Me.DeleteEventToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.DeleteEventToolStripMenuItem.Text = "Delete Event"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(264, 198)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Events in next / past "
        '
        'Lab_UpcomingDays
        '
        Me.Lab_UpcomingDays.AutoSize = True
        Me.Lab_UpcomingDays.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_UpcomingDays.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Lab_UpcomingDays.Location = New System.Drawing.Point(420, 198)
        Me.Lab_UpcomingDays.Name = "Lab_UpcomingDays"
        Me.Lab_UpcomingDays.Size = New System.Drawing.Size(56, 16)
        Me.Lab_UpcomingDays.TabIndex = 7
        Me.Lab_UpcomingDays.Text = "7 days"
        '
        'Lab_Hint
        '
        Me.Lab_Hint.AutoEllipsis = True
        Me.Lab_Hint.AutoSize = True
        Me.Lab_Hint.BackColor = System.Drawing.Color.Transparent
        Me.Lab_Hint.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Hint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.Lab_Hint.Location = New System.Drawing.Point(294, 452)
        Me.Lab_Hint.Name = "Lab_Hint"
        Me.Lab_Hint.Size = New System.Drawing.Size(284, 15)
        Me.Lab_Hint.TabIndex = 9
        Me.Lab_Hint.Text = "A bunch of flowers is good gift for John. What say?"
        '
        'Link_NextHint
        '
        Me.Link_NextHint.AutoSize = True
        Me.Link_NextHint.BackColor = System.Drawing.Color.Transparent
        Me.Link_NextHint.Location = New System.Drawing.Point(292, 467)
        Me.Link_NextHint.Name = "Link_NextHint"
        Me.Link_NextHint.Size = New System.Drawing.Size(79, 13)
        Me.Link_NextHint.TabIndex = 10
        Me.Link_NextHint.TabStop = True
        Me.Link_NextHint.Text = "Something else"
        '
        'Img_Hint
        '
        Me.Img_Hint.BackColor = System.Drawing.Color.Transparent
        Me.Img_Hint.Image = My.Resources.Resources.info
        Me.Img_Hint.Location = New System.Drawing.Point(269, 451)
        Me.Img_Hint.Name = "Img_Hint"
        Me.Img_Hint.Size = New System.Drawing.Size(23, 22)
        Me.Img_Hint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Img_Hint.TabIndex = 8
        Me.Img_Hint.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.seperator
        Me.PictureBox2.Location = New System.Drawing.Point(267, 34)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(300, 1)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(764, 518)
        Me.ControlBox = False
        Me.Controls.Add(Me.Lab_UpcomingDays)
        Me.Controls.Add(Me.Link_NextHint)
        Me.Controls.Add(Me.Lab_Hint)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Img_Hint)
        Me.Controls.Add(Me.Grid_UpcomingEvents)
        Me.Controls.Add(Me.Grp_Event)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.Lab_TodaysEvent)
        Me.Controls.Add(Me.cmdPrevious)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(4, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Grp_Event.ResumeLayout(False)
        Me.Grp_Event.PerformLayout()
        CType(Me.Img_EventPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UpcomingEventsPopupMenu.ResumeLayout(False)
        CType(Me.Img_Hint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BirthdayDataSet1BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents Lab_TodaysEvent As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Grp_Event As System.Windows.Forms.GroupBox
    Friend WithEvents Lab_EventDesc As System.Windows.Forms.Label
    Friend WithEvents Lab_StaticCallAt As System.Windows.Forms.Label
    Friend WithEvents Lab_EventName As System.Windows.Forms.Label
    Friend WithEvents Lab_ContactNumber As System.Windows.Forms.Label
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents Lab_NoEmailWarning As System.Windows.Forms.Label
    Friend WithEvents BirthdayDataSet1BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Grid_UpcomingEvents As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lab_UpcomingDays As System.Windows.Forms.Label
    Friend WithEvents Img_Hint As System.Windows.Forms.PictureBox
    Friend WithEvents Lab_Hint As System.Windows.Forms.Label
    Friend WithEvents UpcomingEventsPopupMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SendGreetingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteEventToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Link_NextHint As System.Windows.Forms.LinkLabel
    Friend WithEvents Img_EventPicture As System.Windows.Forms.PictureBox
End Class
