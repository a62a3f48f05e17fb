Imports BirthdayReminderUtil.com.jalletix.br.bo

''' <summary>
''' Shows an event that differs between this computer and the online account. Yes keeps the local
''' event; No takes the online one.
''' </summary>
Public Class frmCompareEvents
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller must set both fields before showing the form. Load passes them to Describe, which
    ''' reads their members, so Nothing would throw.
    ''' </summary>
    Public localBO As EventBO
    Public onlineBO As EventBO
    ''' <summary>
    ''' Kept as fields because Load fills them after the constructor has placed them.
    ''' </summary>
    Private ReadOnly Inp_Local As New TextBox()
    Private ReadOnly Inp_Online As New TextBox()

    Public Sub New()
        Dim Lab_Message As New Label()
        Dim cmdKeepLocal As New Button()
        Dim cmdKeepOnline As New Button()
        Lab_Message.Location = New System.Drawing.Point(12, 9)
        Lab_Message.Size = New System.Drawing.Size(440, 30)
        Lab_Message.Text = "This event differs on this computer (left) and in your online account (right). Which one do you want to keep?"
        ' Both boxes get the same read-only, multiline settings and size.
        For Each box As TextBox In New TextBox() {Inp_Local, Inp_Online}
            box.Multiline = True
            box.ReadOnly = True
            box.Size = New System.Drawing.Size(215, 150)
        Next
        Inp_Local.Location = New System.Drawing.Point(12, 42)
        Inp_Online.Location = New System.Drawing.Point(237, 42)
        ' Yes means keep the local event and No means take the online one; the caller reads this
        ' from ShowDialog.
        cmdKeepLocal.DialogResult = System.Windows.Forms.DialogResult.Yes
        cmdKeepLocal.Location = New System.Drawing.Point(12, 200)
        cmdKeepLocal.Size = New System.Drawing.Size(100, 23)
        cmdKeepLocal.Text = "Keep &Local"
        cmdKeepOnline.DialogResult = System.Windows.Forms.DialogResult.No
        cmdKeepOnline.Location = New System.Drawing.Point(237, 200)
        cmdKeepOnline.Size = New System.Drawing.Size(100, 23)
        cmdKeepOnline.Text = "Keep &Online"
        ' Enter keeps the local event. No CancelButton is set, so Escape picks neither answer.
        Me.AcceptButton = cmdKeepLocal
        Me.ClientSize = New System.Drawing.Size(464, 235)
        Me.Controls.AddRange(New Control() {Lab_Message, Inp_Local, Inp_Online, cmdKeepLocal, cmdKeepOnline})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Compare Events"
    End Sub

    ''' <summary>
    ''' Filled in Load rather than in the constructor, so localBO and onlineBO can be assigned after
    ''' New and before the form is shown.
    ''' </summary>
    Private Sub frmCompareEvents_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Inp_Local.Text = Describe(localBO)
        Inp_Online.Text = Describe(onlineBO)
    End Sub

    Private Shared Function Describe(ByVal bo As EventBO) As String
        ' Joins six lines with CRLF, which a multiline TextBox shows as separate lines. The year
        ' is shown only when useYear is set: 5 March 1990 reads "05-Mar-1990" with it and "05-Mar"
        ' without, with month names following the current culture.
        Return String.Join(vbCrLf, New String() { _
            bo.eventType & " of " & bo.eventName, _
            "Date: " & Format(bo.eventDate, If(bo.useYear, "dd-MMM-yyyy", "dd-MMM")), _
            "Email: " & bo.emailAddress, _
            "Contact No.: " & bo.contactNumber, _
            "Remind " & bo.remindOn & " days before", _
            "Gift hints: " & If(bo.showHint, "shown", "hidden")})
    End Function
End Class
