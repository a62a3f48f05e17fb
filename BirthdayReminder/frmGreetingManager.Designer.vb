<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGreetingManager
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
        Me.Lab_Title = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Img_Preview = New System.Windows.Forms.PictureBox
        Me.List_GreetingList = New System.Windows.Forms.ListView
        Me.List_Img = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdOnline = New System.Windows.Forms.Button
        Me.cmdBuyNew = New System.Windows.Forms.Button
        Me.OpenFile = New System.Windows.Forms.OpenFileDialog
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Img_Preview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lab_Title
        '
        Me.Lab_Title.AutoSize = True
        Me.Lab_Title.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Title.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Lab_Title.Location = New System.Drawing.Point(262, 8)
        Me.Lab_Title.Name = "Lab_Title"
        Me.Lab_Title.Size = New System.Drawing.Size(159, 25)
        Me.Lab_Title.TabIndex = 32
        Me.Lab_Title.Text = "Manage Greetings"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.seperator
        Me.PictureBox2.Location = New System.Drawing.Point(267, 38)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(300, 1)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 33
        Me.PictureBox2.TabStop = False
        '
        'Img_Preview
        '
        Me.Img_Preview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Img_Preview.Location = New System.Drawing.Point(267, 51)
        Me.Img_Preview.Name = "Img_Preview"
        Me.Img_Preview.Size = New System.Drawing.Size(468, 272)
        Me.Img_Preview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Img_Preview.TabIndex = 34
        Me.Img_Preview.TabStop = False
        '
        'List_GreetingList
        '
        Me.List_GreetingList.Alignment = System.Windows.Forms.ListViewAlignment.Left
        Me.List_GreetingList.LargeImageList = Me.List_Img
        Me.List_GreetingList.Location = New System.Drawing.Point(267, 357)
        Me.List_GreetingList.MultiSelect = False
        Me.List_GreetingList.Name = "List_GreetingList"
        Me.List_GreetingList.Size = New System.Drawing.Size(468, 92)
        Me.List_GreetingList.TabIndex = 35
        Me.List_GreetingList.UseCompatibleStateImageBehavior = False
        '
        'List_Img
        '
        Me.List_Img.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.List_Img.ImageSize = New System.Drawing.Size(48, 48)
        Me.List_Img.TransparentColor = System.Drawing.Color.Transparent
        '
        'cmdAdd
        '
        Me.cmdAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(2, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.cmdAdd.Location = New System.Drawing.Point(267, 328)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(76, 23)
        Me.cmdAdd.TabIndex = 37
        Me.cmdAdd.Text = "&Add New"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(2, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.cmdDelete.Location = New System.Drawing.Point(349, 328)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(86, 23)
        Me.cmdDelete.TabIndex = 36
        Me.cmdDelete.Text = "&Delete This"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(2, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.cmdClose.Location = New System.Drawing.Point(441, 328)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(86, 23)
        Me.cmdClose.TabIndex = 38
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdOnline
        '
        Me.cmdOnline.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdOnline.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(2, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.cmdOnline.Location = New System.Drawing.Point(533, 328)
        Me.cmdOnline.Name = "cmdOnline"
        Me.cmdOnline.Size = New System.Drawing.Size(86, 23)
        Me.cmdOnline.TabIndex = 39
        Me.cmdOnline.Text = "Online &Sync"
        Me.cmdOnline.UseVisualStyleBackColor = True
        Me.cmdOnline.Visible = False
        '
        'cmdBuyNew
        '
        Me.cmdBuyNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdBuyNew.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(2, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.cmdBuyNew.Location = New System.Drawing.Point(625, 328)
        Me.cmdBuyNew.Name = "cmdBuyNew"
        Me.cmdBuyNew.Size = New System.Drawing.Size(78, 23)
        Me.cmdBuyNew.TabIndex = 40
        Me.cmdBuyNew.Text = "&Buy New"
        Me.cmdBuyNew.UseVisualStyleBackColor = True
        Me.cmdBuyNew.Visible = False
        '
        'frmGreetingManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(791, 459)
        Me.Controls.Add(Me.cmdBuyNew)
        Me.Controls.Add(Me.cmdOnline)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.List_GreetingList)
        Me.Controls.Add(Me.Img_Preview)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Lab_Title)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGreetingManager"
        Me.Text = "GreetingManager.html"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Img_Preview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Lab_Title As System.Windows.Forms.Label
    Friend WithEvents Img_Preview As System.Windows.Forms.PictureBox
    Friend WithEvents List_GreetingList As System.Windows.Forms.ListView
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdOnline As System.Windows.Forms.Button
    Friend WithEvents cmdBuyNew As System.Windows.Forms.Button
    Friend WithEvents OpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents List_Img As System.Windows.Forms.ImageList
End Class
