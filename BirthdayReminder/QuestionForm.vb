''' <summary>
''' A small dialog asking one question: Yes closes it with DialogResult.Yes, No with
''' DialogResult.No.
''' </summary>
Public Class QuestionForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole dialog in code. The title becomes the caption and the message becomes the
    ''' label text; the caller reads the answer from ShowDialog's result.
    ''' </summary>
    Public Sub New(ByVal title As String, ByVal message As String)
        Dim Lab_Message As New Label()
        Dim cmdYes As New Button()
        Dim cmdNo As New Button()
        Lab_Message.Location = New System.Drawing.Point(12, 12)
        Lab_Message.Size = New System.Drawing.Size(300, 48)
        Lab_Message.Text = message
        ' A button with a DialogResult closes a modal form with that result, so neither button
        ' needs a click handler.
        cmdYes.DialogResult = System.Windows.Forms.DialogResult.Yes
        cmdYes.Location = New System.Drawing.Point(156, 66)
        cmdYes.Text = "&Yes"
        cmdNo.DialogResult = System.Windows.Forms.DialogResult.No
        cmdNo.Location = New System.Drawing.Point(237, 66)
        cmdNo.Text = "&No"
        ' Enter presses Yes and Escape presses No, so keyboard answers give the same two results
        ' as the buttons.
        Me.AcceptButton = cmdYes
        Me.CancelButton = cmdNo
        Me.ClientSize = New System.Drawing.Size(324, 101)
        Me.Controls.AddRange(New Control() {Lab_Message, cmdYes, cmdNo})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        ' CenterParent centres the dialog on the owner passed to ShowDialog.
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = title
    End Sub
End Class
