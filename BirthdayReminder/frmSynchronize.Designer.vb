<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSynchronize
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
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Lab_Title = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Rad_Prompt = New System.Windows.Forms.RadioButton
        Me.Rad_UpdateLocal = New System.Windows.Forms.RadioButton
        Me.Rad_UpdateRemote = New System.Windows.Forms.RadioButton
        Me.cmdSync = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Inp_Log = New System.Windows.Forms.TextBox
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = My.Resources.Resources.seperator
        Me.PictureBox2.Location = New System.Drawing.Point(267, 36)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(300, 1)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 33
        Me.PictureBox2.TabStop = False
        '
        'Lab_Title
        '
        Me.Lab_Title.AutoSize = True
        Me.Lab_Title.BackColor = System.Drawing.Color.Transparent
        Me.Lab_Title.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Title.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Lab_Title.Location = New System.Drawing.Point(262, 9)
        Me.Lab_Title.Name = "Lab_Title"
        Me.Lab_Title.Size = New System.Drawing.Size(195, 25)
        Me.Lab_Title.TabIndex = 32
        Me.Lab_Title.Text = "Online Synchronization"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Rad_Prompt)
        Me.GroupBox1.Controls.Add(Me.Rad_UpdateLocal)
        Me.GroupBox1.Controls.Add(Me.Rad_UpdateRemote)
        Me.GroupBox1.Location = New System.Drawing.Point(267, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(396, 55)
        Me.GroupBox1.TabIndex = 34
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "In Case of Conflict"
        '
        'Rad_Prompt
        '
        Me.Rad_Prompt.AutoSize = True
        Me.Rad_Prompt.Location = New System.Drawing.Point(262, 22)
        Me.Rad_Prompt.Name = "Rad_Prompt"
        Me.Rad_Prompt.Size = New System.Drawing.Size(127, 17)
        Me.Rad_Prompt.TabIndex = 2
        Me.Rad_Prompt.TabStop = True
        Me.Rad_Prompt.Text = "Prompt Me For Action"
        Me.Rad_Prompt.UseVisualStyleBackColor = True
        '
        'Rad_UpdateLocal
        '
        Me.Rad_UpdateLocal.AutoSize = True
        Me.Rad_UpdateLocal.Location = New System.Drawing.Point(136, 22)
        Me.Rad_UpdateLocal.Name = "Rad_UpdateLocal"
        Me.Rad_UpdateLocal.Size = New System.Drawing.Size(120, 17)
        Me.Rad_UpdateLocal.TabIndex = 1
        Me.Rad_UpdateLocal.TabStop = True
        Me.Rad_UpdateLocal.Text = "Update Local Event"
        Me.Rad_UpdateLocal.UseVisualStyleBackColor = True
        '
        'Rad_UpdateRemote
        '
        Me.Rad_UpdateRemote.AutoSize = True
        Me.Rad_UpdateRemote.Location = New System.Drawing.Point(6, 22)
        Me.Rad_UpdateRemote.Name = "Rad_UpdateRemote"
        Me.Rad_UpdateRemote.Size = New System.Drawing.Size(124, 17)
        Me.Rad_UpdateRemote.TabIndex = 0
        Me.Rad_UpdateRemote.TabStop = True
        Me.Rad_UpdateRemote.Text = "Update Online Event"
        Me.Rad_UpdateRemote.UseVisualStyleBackColor = True
        '
        'cmdSync
        '
        Me.cmdSync.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdSync.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSync.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(2, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.cmdSync.Location = New System.Drawing.Point(563, 111)
        Me.cmdSync.Name = "cmdSync"
        Me.cmdSync.Size = New System.Drawing.Size(100, 23)
        Me.cmdSync.TabIndex = 49
        Me.cmdSync.Text = "&Synchronize"
        Me.cmdSync.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(2, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.cmdCancel.Location = New System.Drawing.Point(481, 111)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(76, 23)
        Me.cmdCancel.TabIndex = 48
        Me.cmdCancel.Text = "&Close"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Inp_Log)
        Me.GroupBox2.Location = New System.Drawing.Point(267, 140)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(463, 366)
        Me.GroupBox2.TabIndex = 50
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Synchronization Log"
        '
        'Inp_Log
        '
        Me.Inp_Log.BackColor = System.Drawing.Color.White
        Me.Inp_Log.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Inp_Log.Location = New System.Drawing.Point(10, 22)
        Me.Inp_Log.Multiline = True
        Me.Inp_Log.Name = "Inp_Log"
        Me.Inp_Log.ReadOnly = True
        Me.Inp_Log.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Inp_Log.Size = New System.Drawing.Size(440, 332)
        Me.Inp_Log.TabIndex = 0
        '
        'frmSynchronize
        '
        Me.AcceptButton = Me.cmdSync
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(768, 530)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdSync)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Lab_Title)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSynchronize"
        Me.Text = "Synchronise.html"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Lab_Title As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Rad_Prompt As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_UpdateLocal As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_UpdateRemote As System.Windows.Forms.RadioButton
    Friend WithEvents cmdSync As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Inp_Log As System.Windows.Forms.TextBox
End Class
