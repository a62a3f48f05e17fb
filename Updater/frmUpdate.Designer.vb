<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdate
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Lab_Size = New System.Windows.Forms.Label
        Me.UpdateProgress = New System.Windows.Forms.ProgressBar
        Me.Lab_Downloading = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Lab_Size)
        Me.GroupBox1.Controls.Add(Me.UpdateProgress)
        Me.GroupBox1.Controls.Add(Me.Lab_Downloading)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(470, 85)
        Me.GroupBox1.TabIndex = 50
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Progress"
        '
        'Lab_Size
        '
        Me.Lab_Size.Location = New System.Drawing.Point(20, 63)
        Me.Lab_Size.Name = "Lab_Size"
        Me.Lab_Size.Size = New System.Drawing.Size(444, 18)
        Me.Lab_Size.TabIndex = 5
        Me.Lab_Size.Text = "0 KB of 0 KB"
        Me.Lab_Size.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'UpdateProgress
        '
        Me.UpdateProgress.Location = New System.Drawing.Point(9, 37)
        Me.UpdateProgress.Name = "UpdateProgress"
        Me.UpdateProgress.Size = New System.Drawing.Size(455, 23)
        Me.UpdateProgress.Step = 1
        Me.UpdateProgress.TabIndex = 4
        '
        'Lab_Downloading
        '
        Me.Lab_Downloading.AutoSize = True
        Me.Lab_Downloading.Location = New System.Drawing.Point(6, 19)
        Me.Lab_Downloading.Name = "Lab_Downloading"
        Me.Lab_Downloading.Size = New System.Drawing.Size(103, 15)
        Me.Lab_Downloading.TabIndex = 3
        Me.Lab_Downloading.Text = "Waiting for decision"
        '
        'frmUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(493, 110)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdate"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Updating Birthday Reminder..."
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Lab_Size As System.Windows.Forms.Label
    Friend WithEvents UpdateProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents Lab_Downloading As System.Windows.Forms.Label

End Class
