<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmRegister
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TrialPeriodDisplay As System.Windows.Forms.PictureBox
    Friend WithEvents TrialText As System.Windows.Forms.Label
    Friend WithEvents UsedTrialBar As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents unregbutton As System.Windows.Forms.Button
    Friend WithEvents unlockbutton As System.Windows.Forms.Button
    Friend WithEvents buybutton As System.Windows.Forms.Button
    Friend WithEvents exitbutton As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Lab_Title As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegister))
        Me.TrialPeriodDisplay = New System.Windows.Forms.PictureBox
        Me.TrialText = New System.Windows.Forms.Label
        Me.UsedTrialBar = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.unregbutton = New System.Windows.Forms.Button
        Me.unlockbutton = New System.Windows.Forms.Button
        Me.buybutton = New System.Windows.Forms.Button
        Me.exitbutton = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Lab_Title = New System.Windows.Forms.Label
        CType(Me.TrialPeriodDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UsedTrialBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TrialPeriodDisplay
        '
        Me.TrialPeriodDisplay.BackColor = System.Drawing.Color.Transparent
        Me.TrialPeriodDisplay.Image = CType(resources.GetObject("TrialPeriodDisplay.Image"), System.Drawing.Image)
        Me.TrialPeriodDisplay.Location = New System.Drawing.Point(11, 82)
        Me.TrialPeriodDisplay.Name = "TrialPeriodDisplay"
        Me.TrialPeriodDisplay.Size = New System.Drawing.Size(504, 32)
        Me.TrialPeriodDisplay.TabIndex = 0
        Me.TrialPeriodDisplay.TabStop = False
        '
        'TrialText
        '
        Me.TrialText.BackColor = System.Drawing.Color.Transparent
        Me.TrialText.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrialText.ForeColor = System.Drawing.Color.Black
        Me.TrialText.Location = New System.Drawing.Point(11, 114)
        Me.TrialText.Name = "TrialText"
        Me.TrialText.Size = New System.Drawing.Size(504, 25)
        Me.TrialText.TabIndex = 3
        Me.TrialText.Text = "You have 30 days remaining in your free trial period."
        Me.TrialText.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UsedTrialBar
        '
        Me.UsedTrialBar.BackColor = System.Drawing.Color.Transparent
        Me.UsedTrialBar.Image = CType(resources.GetObject("UsedTrialBar.Image"), System.Drawing.Image)
        Me.UsedTrialBar.Location = New System.Drawing.Point(263, 82)
        Me.UsedTrialBar.Name = "UsedTrialBar"
        Me.UsedTrialBar.Size = New System.Drawing.Size(252, 32)
        Me.UsedTrialBar.TabIndex = 4
        Me.UsedTrialBar.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(68, 62)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'unregbutton
        '
        Me.unregbutton.BackColor = System.Drawing.Color.Transparent
        Me.unregbutton.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unregbutton.ForeColor = System.Drawing.Color.Black
        Me.unregbutton.Image = My.Resources.Resources.unregistered
        Me.unregbutton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.unregbutton.Location = New System.Drawing.Point(12, 142)
        Me.unregbutton.Name = "unregbutton"
        Me.unregbutton.Size = New System.Drawing.Size(182, 36)
        Me.unregbutton.TabIndex = 6
        Me.unregbutton.Text = "Continue Unregistered"
        Me.unregbutton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.unregbutton.UseVisualStyleBackColor = False
        '
        'unlockbutton
        '
        Me.unlockbutton.AutoSize = True
        Me.unlockbutton.BackColor = System.Drawing.Color.Transparent
        Me.unlockbutton.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unlockbutton.ForeColor = System.Drawing.Color.Black
        Me.unlockbutton.Image = CType(resources.GetObject("unlockbutton.Image"), System.Drawing.Image)
        Me.unlockbutton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.unlockbutton.Location = New System.Drawing.Point(200, 142)
        Me.unlockbutton.Name = "unlockbutton"
        Me.unlockbutton.Size = New System.Drawing.Size(141, 36)
        Me.unlockbutton.TabIndex = 7
        Me.unlockbutton.Text = "Unlock Program"
        Me.unlockbutton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.unlockbutton.UseVisualStyleBackColor = False
        '
        'buybutton
        '
        Me.buybutton.BackColor = System.Drawing.Color.Transparent
        Me.buybutton.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buybutton.ForeColor = System.Drawing.Color.Black
        Me.buybutton.Image = My.Resources.Resources.purchase
        Me.buybutton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.buybutton.Location = New System.Drawing.Point(347, 142)
        Me.buybutton.Name = "buybutton"
        Me.buybutton.Size = New System.Drawing.Size(97, 36)
        Me.buybutton.TabIndex = 8
        Me.buybutton.Text = "Purchase"
        Me.buybutton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.buybutton.UseVisualStyleBackColor = False
        '
        'exitbutton
        '
        Me.exitbutton.BackColor = System.Drawing.Color.Transparent
        Me.exitbutton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.exitbutton.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exitbutton.ForeColor = System.Drawing.Color.Black
        Me.exitbutton.Image = My.Resources.Resources.exitImage
        Me.exitbutton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.exitbutton.Location = New System.Drawing.Point(450, 142)
        Me.exitbutton.Name = "exitbutton"
        Me.exitbutton.Size = New System.Drawing.Size(65, 36)
        Me.exitbutton.TabIndex = 9
        Me.exitbutton.Text = "Exit"
        Me.exitbutton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.exitbutton.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(83, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(367, 15)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "In order to continue to use it beyond the trial period you must register."
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.seperator
        Me.PictureBox2.Location = New System.Drawing.Point(86, 35)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(300, 1)
        Me.PictureBox2.TabIndex = 33
        Me.PictureBox2.TabStop = False
        '
        'Lab_Title
        '
        Me.Lab_Title.AutoSize = True
        Me.Lab_Title.BackColor = System.Drawing.Color.Transparent
        Me.Lab_Title.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Title.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Lab_Title.Location = New System.Drawing.Point(82, 7)
        Me.Lab_Title.Name = "Lab_Title"
        Me.Lab_Title.Size = New System.Drawing.Size(229, 25)
        Me.Lab_Title.TabIndex = 34
        Me.Lab_Title.Text = "Register Birthday Reminder"
        '
        'frmRegister
        '
        Me.AcceptButton = Me.unlockbutton
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.exitbutton
        Me.ClientSize = New System.Drawing.Size(531, 190)
        Me.ControlBox = False
        Me.Controls.Add(Me.Lab_Title)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.exitbutton)
        Me.Controls.Add(Me.buybutton)
        Me.Controls.Add(Me.unlockbutton)
        Me.Controls.Add(Me.unregbutton)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.UsedTrialBar)
        Me.Controls.Add(Me.TrialText)
        Me.Controls.Add(Me.TrialPeriodDisplay)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegister"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Register Birthday Reminder"
        Me.TopMost = True
        CType(Me.TrialPeriodDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UsedTrialBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
