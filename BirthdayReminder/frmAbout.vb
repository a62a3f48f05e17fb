Imports System.Reflection
Imports Birthday_Reminder.com.jalletix.br
Public NotInheritable Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        ' An empty assembly title falls back to the assembly name without its extension.
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        ' Starts as the running version, so if the fetch throws and the exception is swallowed,
        ' the final comparison finds no difference and no update notice appears.
        Dim lastestVersion As String = Application.ProductVersion
        Try
            ' Null characters and surrounding whitespace are stripped so the fetched text can
            ' equal the version string exactly.
            lastestVersion = modules.OnlineUtil.GetDataFromURLUsingGET("http://www.updates.example/birthday_reminder/CurrentVersion.asp").Replace(Chr(0), "").Trim

        Catch ex As Exception

        End Try
        Lab_ComputerId.Text = String.Format("Computer Id: {0}", modules.EncDec.GetComputerId)
        If modules.EncDec.IsFullVersion Then
            LabelRegistrationKey.Text = String.Format("Registration Key: {0}", modules.EncDec.GetRegistrationKey)
            Me.TextBoxDescription.Text = My.Application.Info.Description()
        Else
            LabelRegistrationKey.Text = "Trial Version"
            Me.TextBoxDescription.Text = "Registrer the application to enjoy following features" _
                & vbNewLine & "- Online Synchronisation of the events" _
                & vbNewLine & "- Easily Share your events with friends online" _
                & vbNewLine & "- Email Aerts for events" _
                & vbNewLine & "- Free Support for 1 year"

        End If
        If lastestVersion <> Application.ProductVersion Then
            Lab_Latest.Text = "New version (" & lastestVersion & ") is available."
            Lab_Update.Visible = True
        End If
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

    Private Sub Lab_Update_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Lab_Update.LinkClicked
        frmController.CheckForUpdate(True)
    End Sub
End Class
