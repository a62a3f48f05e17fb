Partial Class register
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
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
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents exitbutton As System.Windows.Forms.Button
    Friend WithEvents unlockbutton As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Lab_Title As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCopy As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Inp_UserEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Inp_UserName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(register))
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.exitbutton = New System.Windows.Forms.Button
        Me.unlockbutton = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Lab_Title = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmdCopy = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Inp_UserEmail = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Inp_UserName = New System.Windows.Forms.TextBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(118, 174)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(178, 20)
        Me.TextBox1.TabIndex = 2
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(118, 204)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(308, 20)
        Me.TextBox2.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(16, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(410, 66)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(16, 179)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Computer Id"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(16, 209)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Registration Code"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'exitbutton
        '
        Me.exitbutton.BackColor = System.Drawing.Color.Transparent
        Me.exitbutton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.exitbutton.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exitbutton.ForeColor = System.Drawing.Color.Black
        Me.exitbutton.Image = Global.Birthday_Reminder.My.Resources.Resources.exitImage
        Me.exitbutton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.exitbutton.Location = New System.Drawing.Point(341, 278)
        Me.exitbutton.Name = "exitbutton"
        Me.exitbutton.Size = New System.Drawing.Size(85, 34)
        Me.exitbutton.TabIndex = 6
        Me.exitbutton.Text = "Cancel"
        Me.exitbutton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.exitbutton.UseVisualStyleBackColor = False
        '
        'unlockbutton
        '
        Me.unlockbutton.BackColor = System.Drawing.Color.Transparent
        Me.unlockbutton.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unlockbutton.ForeColor = System.Drawing.Color.Black
        Me.unlockbutton.Image = Global.Birthday_Reminder.My.Resources.Resources.unlock
        Me.unlockbutton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.unlockbutton.Location = New System.Drawing.Point(16, 278)
        Me.unlockbutton.Name = "unlockbutton"
        Me.unlockbutton.Size = New System.Drawing.Size(98, 34)
        Me.unlockbutton.TabIndex = 5
        Me.unlockbutton.Text = "Register"
        Me.unlockbutton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.unlockbutton.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(13, 238)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(413, 37)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "The code you have entered appears to be incorrect. Please ensure that all informat" & _
            "ion is as it appears on your registration information."
        Me.Label5.Visible = False
        '
        'Lab_Title
        '
        Me.Lab_Title.AutoSize = True
        Me.Lab_Title.BackColor = System.Drawing.Color.Transparent
        Me.Lab_Title.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Title.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Lab_Title.Location = New System.Drawing.Point(14, 9)
        Me.Lab_Title.Name = "Lab_Title"
        Me.Lab_Title.Size = New System.Drawing.Size(247, 25)
        Me.Lab_Title.TabIndex = 31
        Me.Lab_Title.Text = "Enter Registration Information"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.Birthday_Reminder.My.Resources.Resources.seperator
        Me.PictureBox1.Location = New System.Drawing.Point(19, 37)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(300, 1)
        Me.PictureBox1.TabIndex = 32
        Me.PictureBox1.TabStop = False
        '
        'cmdCopy
        '
        Me.cmdCopy.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCopy.Location = New System.Drawing.Point(302, 174)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.Size = New System.Drawing.Size(124, 23)
        Me.cmdCopy.TabIndex = 3
        Me.cmdCopy.Text = "Copy To Clipboard"
        Me.cmdCopy.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(16, 148)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Email Address"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Inp_UserEmail
        '
        Me.Inp_UserEmail.BackColor = System.Drawing.Color.White
        Me.Inp_UserEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Inp_UserEmail.ForeColor = System.Drawing.Color.Black
        Me.Inp_UserEmail.Location = New System.Drawing.Point(118, 143)
        Me.Inp_UserEmail.Name = "Inp_UserEmail"
        Me.Inp_UserEmail.Size = New System.Drawing.Size(308, 20)
        Me.Inp_UserEmail.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(16, 117)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Name"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Inp_UserName
        '
        Me.Inp_UserName.BackColor = System.Drawing.Color.White
        Me.Inp_UserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Inp_UserName.ForeColor = System.Drawing.Color.Black
        Me.Inp_UserName.Location = New System.Drawing.Point(118, 112)
        Me.Inp_UserName.Name = "Inp_UserName"
        Me.Inp_UserName.Size = New System.Drawing.Size(308, 20)
        Me.Inp_UserName.TabIndex = 0
        '
        'register
        '
        Me.AcceptButton = Me.unlockbutton
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.exitbutton
        Me.ClientSize = New System.Drawing.Size(443, 321)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Inp_UserName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Inp_UserEmail)
        Me.Controls.Add(Me.cmdCopy)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Lab_Title)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.exitbutton)
        Me.Controls.Add(Me.unlockbutton)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "register"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Unlock Program"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
