<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddEvent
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Lab_Title = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Grp_Event = New System.Windows.Forms.GroupBox()
        Me.Opt_EventType = New System.Windows.Forms.ComboBox()
        Me.Inp_Name = New System.Windows.Forms.TextBox()
        Me.Inp_Date = New System.Windows.Forms.DateTimePicker()
        Me.Chk_UseYear = New System.Windows.Forms.CheckBox()
        Me.Inp_Email = New System.Windows.Forms.TextBox()
        Me.Inp_ContactNumber = New System.Windows.Forms.TextBox()
        Me.Inp_RemindOn = New System.Windows.Forms.NumericUpDown()
        Me.Chk_ShowHint = New System.Windows.Forms.CheckBox()
        Me.Img_Photo = New System.Windows.Forms.PictureBox()
        Me.cmdPhoto = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.OpenPhoto = New System.Windows.Forms.OpenFileDialog()
        Me.Grp_Event.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lab_Title
        '
        Me.Lab_Title.AutoSize = True
        Me.Lab_Title.Font = New System.Drawing.Font("Arial Narrow", 15.75!)
        Me.Lab_Title.ForeColor = System.Drawing.Color.FromArgb(76, 76, 76)
        Me.Lab_Title.Location = New System.Drawing.Point(262, 8)
        Me.Lab_Title.Name = "Lab_Title"
        Me.Lab_Title.Text = "Add Event"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.Birthday_Reminder.My.Resources.Resources.seperator
        Me.PictureBox2.Location = New System.Drawing.Point(267, 34)
        Me.PictureBox2.Size = New System.Drawing.Size(300, 1)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'Grp_Event: a label in front of each field
        '
        Dim fields As Control() = {Me.Opt_EventType, Me.Inp_Name, Me.Inp_Date, Me.Inp_Email, Me.Inp_ContactNumber, Me.Inp_RemindOn}
        Dim captions As String() = {"Event", "Name", "Date", "Email", "Contact No.", "Remind Before"}
        For i As Integer = 0 To fields.Length - 1
            Dim caption As New System.Windows.Forms.Label()
            caption.AutoSize = True
            caption.Location = New System.Drawing.Point(10, 26 + i * 30)
            caption.Text = captions(i)
            fields(i).Location = New System.Drawing.Point(100, 23 + i * 30)
            fields(i).Size = New System.Drawing.Size(190, 21)
            fields(i).TabIndex = i
            Me.Grp_Event.Controls.Add(caption)
            Me.Grp_Event.Controls.Add(fields(i))
        Next
        Me.Opt_EventType.Items.AddRange(New Object() {"Birthday", "Anniversary", "Special Event"})
        Me.Inp_Date.CustomFormat = "dd-MMM-yyyy"
        Me.Inp_Date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Inp_RemindOn.Maximum = New Decimal(365)
        Me.Inp_RemindOn.Size = New System.Drawing.Size(60, 21)
        Me.Chk_UseYear.AutoSize = True
        Me.Chk_UseYear.Location = New System.Drawing.Point(300, 85)
        Me.Chk_UseYear.Text = "Use Year"
        Me.Chk_ShowHint.AutoSize = True
        Me.Chk_ShowHint.Location = New System.Drawing.Point(100, 203)
        Me.Chk_ShowHint.Text = "Show gift hints"
        Me.Img_Photo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Img_Photo.Location = New System.Drawing.Point(300, 113)
        Me.Img_Photo.Size = New System.Drawing.Size(110, 90)
        Me.Img_Photo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.cmdPhoto.Location = New System.Drawing.Point(300, 209)
        Me.cmdPhoto.Size = New System.Drawing.Size(110, 23)
        Me.cmdPhoto.Text = "&Photo..."
        Me.cmdSave.Location = New System.Drawing.Point(253, 250)
        Me.cmdSave.Size = New System.Drawing.Size(76, 23)
        Me.cmdSave.Text = "&Save"
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(335, 250)
        Me.cmdCancel.Size = New System.Drawing.Size(76, 23)
        Me.cmdCancel.Text = "&Cancel"
        Me.Grp_Event.Controls.AddRange(New Control() {Me.Chk_UseYear, Me.Chk_ShowHint, Me.Img_Photo, Me.cmdPhoto, Me.cmdSave, Me.cmdCancel})
        Me.Grp_Event.Location = New System.Drawing.Point(267, 43)
        Me.Grp_Event.Name = "Grp_Event"
        Me.Grp_Event.Size = New System.Drawing.Size(425, 285)
        Me.Grp_Event.Text = "Event Details"
        '
        'OpenPhoto
        '
        Me.OpenPhoto.Filter = "Pictures (*.jpg;*.png;*.bmp;*.gif)|*.jpg;*.png;*.bmp;*.gif"
        Me.OpenPhoto.Title = "Select the photo..."
        '
        'frmAddEvent
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(725, 459)
        Me.Controls.Add(Me.Grp_Event)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Lab_Title)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAddEvent"
        Me.Text = "AddEvent.html"
        Me.Grp_Event.ResumeLayout(False)
        Me.Grp_Event.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Lab_Title As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Grp_Event As System.Windows.Forms.GroupBox
    Friend WithEvents Opt_EventType As System.Windows.Forms.ComboBox
    Friend WithEvents Inp_Name As System.Windows.Forms.TextBox
    Friend WithEvents Inp_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Chk_UseYear As System.Windows.Forms.CheckBox
    Friend WithEvents Inp_Email As System.Windows.Forms.TextBox
    Friend WithEvents Inp_ContactNumber As System.Windows.Forms.TextBox
    Friend WithEvents Inp_RemindOn As System.Windows.Forms.NumericUpDown
    Friend WithEvents Chk_ShowHint As System.Windows.Forms.CheckBox
    Friend WithEvents Img_Photo As System.Windows.Forms.PictureBox
    Friend WithEvents cmdPhoto As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents OpenPhoto As System.Windows.Forms.OpenFileDialog
End Class
