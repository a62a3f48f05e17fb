' Password prompt dialog that reports its outcome through DialogResult. On OK it decrypts the
' stored password from the configuration read via IniUtil and compares it with the typed text; a
' match closes with OK, and a mismatch shows a message and closes with Cancel.
Imports BirthdayReminderUtil.com.jalletix.br.util
Imports Birthday_Reminder.com.jalletix.br.modules
Public Class frmPassword

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        ' The configuration is read again on every click, from the application's startup folder.
        Dim iconfigDVO = IniUtil.GetInstance(Application.StartupPath).GetConfiguration

        Dim password As String = Decrypt(iconfigDVO.Password)

        If password = Inp_Password.Text Then
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else

            ' There is no retry: a wrong entry closes the dialog with Cancel, the same result as
            ' the Cancel button.
            MsgBox("Invalid Password. Please enter correct password to start Birthday Reminder.")
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()

        End If



    End Sub

    Private Sub frmPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared on load so each showing starts with an empty field.
        Inp_Password.Text = ""
        Me.Focus()
        Inp_Password.Focus()
    End Sub
End Class
