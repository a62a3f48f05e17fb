' The form encrypts this machine's motherboard ID into a hex request code and shows it. It checks
' the user's serial against the first 16 hex characters of that code encrypted again. On a match
' it asks a web service to record the registration. If the service accepts, AuthorizeComputer
' stores encrypted details in the registry and closes the form with OK. Encrypt and Decrypt share
' skey, so stored values decode only with the same key.
Imports Microsoft.Win32

Public Class register

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public skey As Encryption.Data = New Encryption.Data("PLACEHOLDER_KEY") 'for encrypt and decrypt.
    Public hash As Encryption.Hash = New Encryption.Hash(Encryption.Hash.Provider.SHA512)

    Private Sub exitbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exitbutton.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Public Sub AuthSerial()

        Me.Cursor = Cursors.WaitCursor

        Dim newcode As String = TextBox2.Text.ToUpper
        ' TextBox1 already holds hex from Load, and it is encrypted a second time here, so the
        ' expected serial depends on both the ID and skey.
        Dim value As String = CStr(Encrypt(TextBox1.Text.ToUpper))
        ' Only the first 16 hex characters are kept; for example a 64-character result becomes its
        ' 16-character prefix.
        value = value.Remove(16, value.Length - 16)
        ' Dashes are stripped so a grouped entry like XXXX-XXXX-XXXX-XXXX compares as 16
        ' characters, and upper-casing above makes the match case-insensitive.
        newcode = newcode.Replace("-", "")

        If value = newcode Then

            Dim status As Boolean = False
            Dim errorstatus As Boolean = False
            ' errorstatus separates a failed connection from a refusal by the service, which picks
            ' the message shown below.
            Try
                Dim reg As com.welnerio.www.Service = New com.welnerio.www.Service()
                reg.Proxy = com.jalletix.br.modules.OnlineUtil.GetProxyDetails()
                status = reg.RegisterCopy(Inp_UserName.Text, Inp_UserEmail.Text, TextBox1.Text, TextBox2.Text)

            Catch ex As Exception
                errorstatus = True
                status = False
            End Try

            If status Then
                AuthorizeComputer(TextBox1.Text.ToUpper, newcode, Inp_UserName.Text, Inp_UserEmail.Text)
            ElseIf errorstatus Then
                MsgBox("We are unable to connect to our activation server. Please make sure that you are connected to internet to activate your license")
            Else
                MsgBox("You have not purchased Birthday Reminder 2.0 or you have exhausted all your licenses." & vbNewLine & "Please visit Birthday Reminder site to purchase the license")
            End If

        Else
            ' On a mismatch no service call is made; the serial is cleared and Label5 is shown.
            TextBox2.Text = ""
            Label5.Visible = True
        End If
        Me.Cursor = Cursors.Default

    End Sub

    Public Function Encrypt(ByVal text As String) As Object
        Dim sym As New Encryption.Symmetric(Encryption.Symmetric.Provider.Rijndael, True)

        Dim text_date As New Encryption.Data(text)
        Dim key_date As Encryption.Data = skey

        Dim enc_date As Encryption.Data = sym.Encrypt(text_date, key_date)

        Return enc_date.ToHex
    End Function

    Public Function Decrypt(ByVal hexstream As String) As Object
        Try
            Dim sym As New Encryption.Symmetric(Encryption.Symmetric.Provider.Rijndael, True)

            Dim hex_date As New Encryption.Data()
            hex_date.Hex = hexstream
            Dim key_date As Encryption.Data = skey

            Dim dec_date As Encryption.Data = sym.Decrypt(hex_date, key_date)

            Return dec_date.ToString
        Catch
            ' Any failure, such as malformed hex or a different key, yields Nothing rather than an
            ' exception.
            Return Nothing
        End Try
    End Function

    Private Sub unlockbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unlockbutton.Click

        AuthSerial()

    End Sub

    Public Sub AuthorizeComputer(ByVal Username As String, ByVal RegCode As String, ByVal Name As String, ByVal Email As String)
        Dim reg As Object = Encrypt(com.jalletix.br.modules.EncDec.getMotherboardId)

        Dim drs As frmRegister = New frmRegister
        Dim key As RegistryKey
        key = Registry.LocalMachine.OpenSubKey("Software", True)
        ' The subkey name comes from a fresh frmRegister, so that form and this one use the same
        ' location.
        key = key.CreateSubKey(drs.RegSubKeyName)

        key.SetValue("USERID", Encrypt(Username))
        key.SetValue("LOCALPATH", Encrypt(RegCode))
        key.SetValue("Application/cdf", Encrypt(Name))
        key.SetValue("Application/x-cdf", Encrypt(Email))
        key.SetValue("Enabled", "")
        ' CompID holds the same encrypted motherboard ID that Load shows in TextBox1.
        key.SetValue("CompID", reg)
        key.Close()

        Me.Cursor = Cursors.Default

        MsgBox("Thank you for registering. You may now enjoy the fully-functional version of this program.", MsgBoxStyle.Information, "Registration Successful")
        ' OK signals a completed registration to the caller, while the exit button returns No.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TextBox1.Text = CStr(Encrypt(com.jalletix.br.modules.EncDec.getMotherboardId))
    End Sub

    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
        Clipboard.SetText(TextBox1.Text)
    End Sub
End Class
