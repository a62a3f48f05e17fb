<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendGreeting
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSendGreeting))
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Lab_Title = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.cmdBold = New System.Windows.Forms.ToolStripButton
        Me.cmdItalics = New System.Windows.Forms.ToolStripButton
        Me.cmdUnderline = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Labels = New System.Windows.Forms.ToolStripLabel
        Me.cmdFontSelect = New System.Windows.Forms.ToolStripDropDownButton
        Me.MenuArial = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuTimesNewRoman = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdCourierNew = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuGeorgia = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuVerdana = New System.Windows.Forms.ToolStripMenuItem
        Me.Opt_FontSize = New System.Windows.Forms.ToolStripComboBox
        Me.Inp_Message = New System.Windows.Forms.RichTextBox
        Me.cmdSend = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.Lab_Message = New System.Windows.Forms.Label
        Me.Lab_Subject = New System.Windows.Forms.Label
        Me.Inp_Subject = New System.Windows.Forms.TextBox
        Me.Lab_To = New System.Windows.Forms.Label
        Me.Inp_To = New System.Windows.Forms.TextBox
        Me.List_Img = New System.Windows.Forms.ImageList(Me.components)
        Me.List_GreetingList = New System.Windows.Forms.ListView
        Me.Background = New ColorPicker
        Me.ForeGround = New ColorPicker
        Me.Lab_Status = New System.Windows.Forms.Label
        Me.SendMailProgress = New System.Windows.Forms.ProgressBar
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdLoad = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.Birthday_Reminder.My.Resources.Resources.seperator
        Me.PictureBox2.Location = New System.Drawing.Point(267, 36)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(300, 1)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 35
        Me.PictureBox2.TabStop = False
        '
        'Lab_Title
        '
        Me.Lab_Title.AutoSize = True
        Me.Lab_Title.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Title.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Lab_Title.Location = New System.Drawing.Point(262, 9)
        Me.Lab_Title.Name = "Lab_Title"
        Me.Lab_Title.Size = New System.Drawing.Size(126, 25)
        Me.Lab_Title.TabIndex = 34
        Me.Lab_Title.Text = "Send Greeting"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdLoad)
        Me.GroupBox1.Controls.Add(Me.cmdSave)
        Me.GroupBox1.Controls.Add(Me.Background)
        Me.GroupBox1.Controls.Add(Me.ForeGround)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.Inp_Message)
        Me.GroupBox1.Controls.Add(Me.cmdSend)
        Me.GroupBox1.Controls.Add(Me.cmdCancel)
        Me.GroupBox1.Controls.Add(Me.Lab_Message)
        Me.GroupBox1.Controls.Add(Me.Lab_Subject)
        Me.GroupBox1.Controls.Add(Me.Inp_Subject)
        Me.GroupBox1.Controls.Add(Me.Lab_To)
        Me.GroupBox1.Controls.Add(Me.Inp_To)
        Me.GroupBox1.Location = New System.Drawing.Point(267, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(476, 334)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Customise Greeting"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdBold, Me.cmdItalics, Me.cmdUnderline, Me.ToolStripSeparator1, Me.Labels, Me.cmdFontSelect, Me.Opt_FontSize})
        Me.ToolStrip1.Location = New System.Drawing.Point(13, 99)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(446, 29)
        Me.ToolStrip1.TabIndex = 51
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdBold
        '
        Me.cmdBold.CheckOnClick = True
        Me.cmdBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdBold.Font = New System.Drawing.Font("Bookman Old Style", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBold.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdBold.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdBold.Name = "cmdBold"
        Me.cmdBold.Size = New System.Drawing.Size(23, 25)
        Me.cmdBold.Text = "B"
        '
        'cmdItalics
        '
        Me.cmdItalics.CheckOnClick = True
        Me.cmdItalics.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdItalics.Font = New System.Drawing.Font("Bookman Old Style", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdItalics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdItalics.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdItalics.Name = "cmdItalics"
        Me.cmdItalics.Size = New System.Drawing.Size(23, 25)
        Me.cmdItalics.Text = "I"
        '
        'cmdUnderline
        '
        Me.cmdUnderline.CheckOnClick = True
        Me.cmdUnderline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdUnderline.Font = New System.Drawing.Font("Bookman Old Style", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUnderline.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdUnderline.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdUnderline.Name = "cmdUnderline"
        Me.cmdUnderline.Size = New System.Drawing.Size(23, 25)
        Me.cmdUnderline.Text = "U"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'Labels
        '
        Me.Labels.BackColor = System.Drawing.Color.Transparent
        Me.Labels.Name = "Labels"
        Me.Labels.Size = New System.Drawing.Size(201, 22)
        Me.Labels.Text = "Foreground          Background          Font"
        '
        'cmdFontSelect
        '
        Me.cmdFontSelect.AutoSize = False
        Me.cmdFontSelect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdFontSelect.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuArial, Me.MenuTimesNewRoman, Me.cmdCourierNew, Me.MenuGeorgia, Me.MenuVerdana})
        Me.cmdFontSelect.Image = CType(resources.GetObject("cmdFontSelect.Image"), System.Drawing.Image)
        Me.cmdFontSelect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFontSelect.Name = "cmdFontSelect"
        Me.cmdFontSelect.Size = New System.Drawing.Size(107, 22)
        Me.cmdFontSelect.Text = "Times New Roman"
        Me.cmdFontSelect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MenuArial
        '
        Me.MenuArial.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuArial.Name = "MenuArial"
        Me.MenuArial.Size = New System.Drawing.Size(162, 22)
        Me.MenuArial.Text = "Arial"
        '
        'MenuTimesNewRoman
        '
        Me.MenuTimesNewRoman.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuTimesNewRoman.Name = "MenuTimesNewRoman"
        Me.MenuTimesNewRoman.Size = New System.Drawing.Size(162, 22)
        Me.MenuTimesNewRoman.Text = "Times New Roman"
        '
        'cmdCourierNew
        '
        Me.cmdCourierNew.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCourierNew.Name = "cmdCourierNew"
        Me.cmdCourierNew.Size = New System.Drawing.Size(162, 22)
        Me.cmdCourierNew.Text = "Courier New"
        '
        'MenuGeorgia
        '
        Me.MenuGeorgia.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuGeorgia.Name = "MenuGeorgia"
        Me.MenuGeorgia.Size = New System.Drawing.Size(162, 22)
        Me.MenuGeorgia.Text = "Georgia"
        '
        'MenuVerdana
        '
        Me.MenuVerdana.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuVerdana.Name = "MenuVerdana"
        Me.MenuVerdana.Size = New System.Drawing.Size(162, 22)
        Me.MenuVerdana.Text = "Verdana"
        '
        'Opt_FontSize
        '
        Me.Opt_FontSize.AutoSize = False
        Me.Opt_FontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Opt_FontSize.Items.AddRange(New Object() {"8 pt", "9 pt", "10 pt", "11 pt", "12 pt", "14 pt", "16 pt", "18 pt", "24 pt", "32 pt", "40 pt", "50 pt", "64 pt", "72 pt"})
        Me.Opt_FontSize.Name = "Opt_FontSize"
        Me.Opt_FontSize.Size = New System.Drawing.Size(50, 21)
        '
        'Inp_Message
        '
        Me.Inp_Message.AcceptsTab = True
        Me.Inp_Message.AutoWordSelection = True
        Me.Inp_Message.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Inp_Message.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inp_Message.Location = New System.Drawing.Point(13, 129)
        Me.Inp_Message.Name = "Inp_Message"
        Me.Inp_Message.Size = New System.Drawing.Size(448, 170)
        Me.Inp_Message.TabIndex = 50
        Me.Inp_Message.Text = ""
        '
        'cmdSend
        '
        Me.cmdSend.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdSend.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(2, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.cmdSend.Location = New System.Drawing.Point(385, 305)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(76, 23)
        Me.cmdSend.TabIndex = 49
        Me.cmdSend.Text = "Se&nd"
        Me.cmdSend.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(2, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.cmdCancel.Location = New System.Drawing.Point(304, 305)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(76, 23)
        Me.cmdCancel.TabIndex = 48
        Me.cmdCancel.Text = "&Close"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Lab_Message
        '
        Me.Lab_Message.AutoSize = True
        Me.Lab_Message.Location = New System.Drawing.Point(10, 81)
        Me.Lab_Message.Name = "Lab_Message"
        Me.Lab_Message.Size = New System.Drawing.Size(50, 13)
        Me.Lab_Message.TabIndex = 9
        Me.Lab_Message.Text = "&Message"
        '
        'Lab_Subject
        '
        Me.Lab_Subject.AutoSize = True
        Me.Lab_Subject.Location = New System.Drawing.Point(10, 52)
        Me.Lab_Subject.Name = "Lab_Subject"
        Me.Lab_Subject.Size = New System.Drawing.Size(43, 13)
        Me.Lab_Subject.TabIndex = 7
        Me.Lab_Subject.Text = "&Subject"
        '
        'Inp_Subject
        '
        Me.Inp_Subject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inp_Subject.Location = New System.Drawing.Point(68, 49)
        Me.Inp_Subject.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Inp_Subject.Name = "Inp_Subject"
        Me.Inp_Subject.Size = New System.Drawing.Size(393, 21)
        Me.Inp_Subject.TabIndex = 8
        '
        'Lab_To
        '
        Me.Lab_To.AutoSize = True
        Me.Lab_To.Location = New System.Drawing.Point(10, 23)
        Me.Lab_To.Name = "Lab_To"
        Me.Lab_To.Size = New System.Drawing.Size(20, 13)
        Me.Lab_To.TabIndex = 5
        Me.Lab_To.Text = "&To"
        '
        'Inp_To
        '
        Me.Inp_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inp_To.Location = New System.Drawing.Point(68, 20)
        Me.Inp_To.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Inp_To.Name = "Inp_To"
        Me.Inp_To.Size = New System.Drawing.Size(393, 21)
        Me.Inp_To.TabIndex = 6
        '
        'List_Img
        '
        Me.List_Img.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.List_Img.ImageSize = New System.Drawing.Size(48, 48)
        Me.List_Img.TransparentColor = System.Drawing.Color.Transparent
        '
        'List_GreetingList
        '
        Me.List_GreetingList.Alignment = System.Windows.Forms.ListViewAlignment.Left
        Me.List_GreetingList.LargeImageList = Me.List_Img
        Me.List_GreetingList.Location = New System.Drawing.Point(267, 385)
        Me.List_GreetingList.MultiSelect = False
        Me.List_GreetingList.Name = "List_GreetingList"
        Me.List_GreetingList.Size = New System.Drawing.Size(476, 104)
        Me.List_GreetingList.TabIndex = 50
        Me.List_GreetingList.UseCompatibleStateImageBehavior = False
        '
        'Background
        '
        Me.Background.Color = System.Drawing.Color.White
        Me.Background.Location = New System.Drawing.Point(245, 105)
        Me.Background.Name = "Background"
        Me.Background.Size = New System.Drawing.Size(20, 16)
        Me.Background.TabIndex = 52
        Me.Background.TextDisplayed = False
        '
        'ForeGround
        '
        Me.ForeGround.AllowDrop = True
        Me.ForeGround.Location = New System.Drawing.Point(158, 105)
        Me.ForeGround.Name = "ForeGround"
        Me.ForeGround.Size = New System.Drawing.Size(20, 16)
        Me.ForeGround.TabIndex = 51
        Me.ForeGround.TextDisplayed = False
        '
        'Lab_Status
        '
        Me.Lab_Status.AutoSize = True
        Me.Lab_Status.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Status.ForeColor = System.Drawing.Color.Black
        Me.Lab_Status.Location = New System.Drawing.Point(267, 496)
        Me.Lab_Status.Name = "Lab_Status"
        Me.Lab_Status.Size = New System.Drawing.Size(112, 14)
        Me.Lab_Status.TabIndex = 56
        Me.Lab_Status.Text = "Sending Greeting..."
        Me.Lab_Status.Visible = False
        '
        'SendMailProgress
        '
        Me.SendMailProgress.Location = New System.Drawing.Point(385, 495)
        Me.SendMailProgress.Name = "SendMailProgress"
        Me.SendMailProgress.Size = New System.Drawing.Size(358, 19)
        Me.SendMailProgress.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.SendMailProgress.TabIndex = 55
        Me.SendMailProgress.Visible = False
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(183, 305)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(115, 23)
        Me.cmdSave.TabIndex = 53
        Me.cmdSave.Text = "Save Message"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdLoad
        '
        Me.cmdLoad.Location = New System.Drawing.Point(58, 305)
        Me.cmdLoad.Name = "cmdLoad"
        Me.cmdLoad.Size = New System.Drawing.Size(119, 23)
        Me.cmdLoad.TabIndex = 54
        Me.cmdLoad.Text = "Load Message"
        Me.cmdLoad.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmSendGreeting
        '
        Me.AcceptButton = Me.cmdSend
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(755, 612)
        Me.Controls.Add(Me.Lab_Status)
        Me.Controls.Add(Me.SendMailProgress)
        Me.Controls.Add(Me.List_GreetingList)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Lab_Title)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSendGreeting"
        Me.Text = "SendGreetings.html"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Lab_Title As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Lab_Subject As System.Windows.Forms.Label
    Friend WithEvents Inp_Subject As System.Windows.Forms.TextBox
    Friend WithEvents Lab_To As System.Windows.Forms.Label
    Friend WithEvents Inp_To As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Message As System.Windows.Forms.Label
    Friend WithEvents cmdSend As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents List_Img As System.Windows.Forms.ImageList
    Friend WithEvents List_GreetingList As System.Windows.Forms.ListView
    Friend WithEvents Inp_Message As System.Windows.Forms.RichTextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdBold As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdItalics As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdUnderline As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ForeGround As ColorPicker
    Friend WithEvents Labels As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Background As ColorPicker
    Friend WithEvents Opt_FontSize As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cmdFontSelect As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents MenuArial As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTimesNewRoman As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdCourierNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuGeorgia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuVerdana As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lab_Status As System.Windows.Forms.Label
    Friend WithEvents SendMailProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdLoad As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
