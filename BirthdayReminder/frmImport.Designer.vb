<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImport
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
        Me.Lab_Title = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Opt_Country = New System.Windows.Forms.ComboBox
        Me.cmdImport = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.Lab_FileName = New System.Windows.Forms.Label
        Me.Inp_FileName = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Inp_Log = New System.Windows.Forms.TextBox
        Me.CommonDialog = New System.Windows.Forms.OpenFileDialog
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lab_Title
        '
        Me.Lab_Title.AutoSize = True
        Me.Lab_Title.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Title.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Lab_Title.Location = New System.Drawing.Point(267, 8)
        Me.Lab_Title.Name = "Lab_Title"
        Me.Lab_Title.Size = New System.Drawing.Size(120, 25)
        Me.Lab_Title.TabIndex = 34
        Me.Lab_Title.Text = "Import Events"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.seperator
        Me.PictureBox2.Location = New System.Drawing.Point(272, 34)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(300, 1)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 35
        Me.PictureBox2.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Opt_Country)
        Me.GroupBox1.Controls.Add(Me.cmdImport)
        Me.GroupBox1.Controls.Add(Me.cmdCancel)
        Me.GroupBox1.Controls.Add(Me.cmdBrowse)
        Me.GroupBox1.Controls.Add(Me.Lab_FileName)
        Me.GroupBox1.Controls.Add(Me.Inp_FileName)
        Me.GroupBox1.Location = New System.Drawing.Point(272, 47)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(463, 73)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select Source"
        '
        'Opt_Country
        '
        Me.Opt_Country.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Opt_Country.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_Country.FormattingEnabled = True
        Me.Opt_Country.Items.AddRange(New Object() {"India", "United States", "United Kingdom"})
        Me.Opt_Country.Location = New System.Drawing.Point(105, 19)
        Me.Opt_Country.Name = "Opt_Country"
        Me.Opt_Country.Size = New System.Drawing.Size(268, 23)
        Me.Opt_Country.TabIndex = 48
        '
        'cmdImport
        '
        Me.cmdImport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(2, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.cmdImport.Location = New System.Drawing.Point(298, 44)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(76, 23)
        Me.cmdImport.TabIndex = 47
        Me.cmdImport.Text = "&Import"
        Me.cmdImport.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(2, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.cmdCancel.Location = New System.Drawing.Point(216, 44)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Padding = New System.Windows.Forms.Padding(3)
        Me.cmdCancel.Size = New System.Drawing.Size(76, 23)
        Me.cmdCancel.TabIndex = 46
        Me.cmdCancel.Text = "&Close"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdBrowse
        '
        Me.cmdBrowse.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(2, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.cmdBrowse.Location = New System.Drawing.Point(377, 17)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(76, 23)
        Me.cmdBrowse.TabIndex = 40
        Me.cmdBrowse.Text = "&Browse"
        Me.cmdBrowse.UseVisualStyleBackColor = True
        '
        'Lab_FileName
        '
        Me.Lab_FileName.AutoSize = True
        Me.Lab_FileName.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_FileName.Location = New System.Drawing.Point(13, 21)
        Me.Lab_FileName.Name = "Lab_FileName"
        Me.Lab_FileName.Size = New System.Drawing.Size(58, 15)
        Me.Lab_FileName.TabIndex = 37
        Me.Lab_FileName.Text = "&File Name"
        '
        'Inp_FileName
        '
        Me.Inp_FileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inp_FileName.Location = New System.Drawing.Point(97, 20)
        Me.Inp_FileName.Name = "Inp_FileName"
        Me.Inp_FileName.Size = New System.Drawing.Size(268, 21)
        Me.Inp_FileName.TabIndex = 38
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Inp_Log)
        Me.GroupBox2.Location = New System.Drawing.Point(272, 125)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(463, 317)
        Me.GroupBox2.TabIndex = 37
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Import Log"
        '
        'Inp_Log
        '
        Me.Inp_Log.BackColor = System.Drawing.Color.White
        Me.Inp_Log.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Inp_Log.Location = New System.Drawing.Point(10, 19)
        Me.Inp_Log.Multiline = True
        Me.Inp_Log.Name = "Inp_Log"
        Me.Inp_Log.ReadOnly = True
        Me.Inp_Log.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Inp_Log.Size = New System.Drawing.Size(440, 288)
        Me.Inp_Log.TabIndex = 0
        '
        'CommonDialog
        '
        Me.CommonDialog.FileName = "OpenFileDialog1"
        '
        'frmImport
        '
        Me.AcceptButton = Me.cmdImport
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(755, 464)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Lab_Title)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImport"
        Me.Text = "frmImport"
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
    Friend WithEvents Lab_FileName As System.Windows.Forms.Label
    Friend WithEvents Inp_FileName As System.Windows.Forms.TextBox
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents cmdImport As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Inp_Log As System.Windows.Forms.TextBox
    Friend WithEvents CommonDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Opt_Country As System.Windows.Forms.ComboBox
End Class
