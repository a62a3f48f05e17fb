<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearch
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
        Me.Lab_Title = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Grp_SearchCriteria = New System.Windows.Forms.GroupBox()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Lab_EventName = New System.Windows.Forms.Label()
        Me.Inp_EventName = New System.Windows.Forms.TextBox()
        Me.Grp_SearchResults = New System.Windows.Forms.GroupBox()
        Me.Grid_SearchResults = New System.Windows.Forms.ListBox()
        Me.SearchMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UpdateEventsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteEventsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Lab_Info = New System.Windows.Forms.Label()
        Me.SendGreetingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grp_SearchCriteria.SuspendLayout()
        Me.Grp_SearchResults.SuspendLayout()
        Me.SearchMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lab_Title
        '
        Me.Lab_Title.AutoSize = True
        Me.Lab_Title.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Title.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Lab_Title.Location = New System.Drawing.Point(262, 8)
        Me.Lab_Title.Name = "Lab_Title"
        Me.Lab_Title.Size = New System.Drawing.Size(118, 25)
        Me.Lab_Title.TabIndex = 32
        Me.Lab_Title.Text = "Search Event"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.Birthday_Reminder.My.Resources.Resources.seperator
        Me.PictureBox2.Location = New System.Drawing.Point(267, 34)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(300, 1)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 33
        Me.PictureBox2.TabStop = False
        '
        'Grp_SearchCriteria
        '
        Me.Grp_SearchCriteria.Controls.Add(Me.cmdSearch)
        Me.Grp_SearchCriteria.Controls.Add(Me.cmdCancel)
        Me.Grp_SearchCriteria.Controls.Add(Me.Lab_EventName)
        Me.Grp_SearchCriteria.Controls.Add(Me.Inp_EventName)
        Me.Grp_SearchCriteria.Location = New System.Drawing.Point(267, 43)
        Me.Grp_SearchCriteria.Name = "Grp_SearchCriteria"
        Me.Grp_SearchCriteria.Size = New System.Drawing.Size(425, 75)
        Me.Grp_SearchCriteria.TabIndex = 34
        Me.Grp_SearchCriteria.TabStop = False
        Me.Grp_SearchCriteria.Text = "Search Criteria"
        '
        'cmdSearch
        '
        Me.cmdSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(2, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.cmdSearch.Location = New System.Drawing.Point(207, 46)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(76, 23)
        Me.cmdSearch.TabIndex = 36
        Me.cmdSearch.Text = "&Search"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(2, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.cmdCancel.Location = New System.Drawing.Point(125, 46)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(76, 23)
        Me.cmdCancel.TabIndex = 35
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Lab_EventName
        '
        Me.Lab_EventName.AutoSize = True
        Me.Lab_EventName.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_EventName.Location = New System.Drawing.Point(7, 23)
        Me.Lab_EventName.Name = "Lab_EventName"
        Me.Lab_EventName.Size = New System.Drawing.Size(64, 15)
        Me.Lab_EventName.TabIndex = 35
        Me.Lab_EventName.Text = "Search For"
        '
        'Inp_EventName
        '
        Me.Inp_EventName.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inp_EventName.Location = New System.Drawing.Point(81, 20)
        Me.Inp_EventName.Name = "Inp_EventName"
        Me.Inp_EventName.Size = New System.Drawing.Size(202, 23)
        Me.Inp_EventName.TabIndex = 36
        '
        'Grp_SearchResults
        '
        Me.Grp_SearchResults.Controls.Add(Me.Grid_SearchResults)
        Me.Grp_SearchResults.Controls.Add(Me.Lab_Info)
        Me.Grp_SearchResults.Location = New System.Drawing.Point(267, 131)
        Me.Grp_SearchResults.Name = "Grp_SearchResults"
        Me.Grp_SearchResults.Size = New System.Drawing.Size(425, 295)
        Me.Grp_SearchResults.TabIndex = 35
        Me.Grp_SearchResults.TabStop = False
        Me.Grp_SearchResults.Text = "Search Results"
        '
        'Grid_SearchResults
        '
        Me.Grid_SearchResults.ContextMenuStrip = Me.SearchMenu
        Me.Grid_SearchResults.FormattingEnabled = True
        Me.Grid_SearchResults.Location = New System.Drawing.Point(6, 51)
        Me.Grid_SearchResults.Name = "Grid_SearchResults"
        Me.Grid_SearchResults.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.Grid_SearchResults.Size = New System.Drawing.Size(413, 238)
        Me.Grid_SearchResults.TabIndex = 39
        '
        'SearchMenu
        '
        Me.SearchMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdateEventsToolStripMenuItem, Me.DeleteEventsToolStripMenuItem, Me.SendGreetingToolStripMenuItem})
        Me.SearchMenu.Name = "SearchMenu"
        Me.SearchMenu.Size = New System.Drawing.Size(153, 92)
        '
        'UpdateEventsToolStripMenuItem
        '
        Me.UpdateEventsToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateEventsToolStripMenuItem.Name = "UpdateEventsToolStripMenuItem"
        Me.UpdateEventsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.UpdateEventsToolStripMenuItem.Text = "Update Event"
        '
        'DeleteEventsToolStripMenuItem
        '
        Me.DeleteEventsToolStripMenuItem.Name = "DeleteEventsToolStripMenuItem"
        Me.DeleteEventsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DeleteEventsToolStripMenuItem.Text = "Delete Event(s)"
        '
        'Lab_Info
        '
        Me.Lab_Info.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Lab_Info.Location = New System.Drawing.Point(6, 16)
        Me.Lab_Info.Name = "Lab_Info"
        Me.Lab_Info.Size = New System.Drawing.Size(410, 28)
        Me.Lab_Info.TabIndex = 36
        Me.Lab_Info.Text = "Keep ""Ctrl"" Key pressed to select multiple events. When you select multiple event" & _
            "s, Update Event will be disabled."
        Me.Lab_Info.UseMnemonic = False
        '
        'SendGreetingToolStripMenuItem
        '
        Me.SendGreetingToolStripMenuItem.Name = "SendGreetingToolStripMenuItem"
        Me.SendGreetingToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SendGreetingToolStripMenuItem.Text = "Send Greeting"
        '
        'frmSearch
        '
        Me.AcceptButton = Me.cmdSearch
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(725, 459)
        Me.Controls.Add(Me.Grp_SearchResults)
        Me.Controls.Add(Me.Grp_SearchCriteria)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Lab_Title)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SearchEvent.html"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grp_SearchCriteria.ResumeLayout(False)
        Me.Grp_SearchCriteria.PerformLayout()
        Me.Grp_SearchResults.ResumeLayout(False)
        Me.SearchMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Lab_Title As System.Windows.Forms.Label
    Friend WithEvents Grp_SearchCriteria As System.Windows.Forms.GroupBox
    Friend WithEvents Lab_EventName As System.Windows.Forms.Label
    Friend WithEvents Inp_EventName As System.Windows.Forms.TextBox
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Grp_SearchResults As System.Windows.Forms.GroupBox
    Friend WithEvents Lab_Info As System.Windows.Forms.Label
    Friend WithEvents Grid_SearchResults As System.Windows.Forms.ListBox
    Friend WithEvents SearchMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents UpdateEventsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteEventsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendGreetingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
