' Runs a trial-and-registration gate that is shown before the main program. On load it reads a
' first-run date and registration values from a subkey of HKEY_LOCAL_MACHINE\Software, writing
' today's date on first run, and works out how many trial days have been used. FillBar draws that
' count on two bars. An expired trial or a clock set back before the first-run date is locked by
' writing an Enable flag, and a stored user id and code that match a hardware id mark the full
' version. A timer tick after loading closes the form automatically for registered or silent-start
' users, while the buttons let others buy, unlock through the register form, continue unregistered
' or exit. The caller gets the outcome as DialogResult: Yes for registered, Ignore for
' unregistered, No for exit.
Imports Microsoft.Win32
Imports Birthday_Reminder.Encryption

Public Class frmRegister
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Key used by Encrypt and Decrypt. Field initializers run in source order, and the BuyNowURL
    ''' initializer calls Encrypt, so this field must stay declared above BuyNowURL.
    ''' </summary>
    Dim key As New Encryption.Data("YOUR_KEY_HERE")
#End Region
    Dim hash As New Encryption.Hash(Encryption.Hash.Provider.SHA512)

    Public TrialPeriod As Integer = 30    'The number of valid trial days, set by the author
    ''' <summary>
    ''' Built once when the form is constructed, with the motherboard id encrypted into the query
    ''' string.
    ''' </summary>
    Public BuyNowURL As String = "http://www.store.example/birthday_reminder/Buy.aspx?compId=" + Encrypt(com.jalletix.br.modules.EncDec.getMotherboardId()) 'Change to reflect homepage URL
    Public InTrial As Boolean = True
    Public FullVersion As Boolean = False
    Public UsedTrialDays As String = ""
    ''' <summary>
    ''' Every value this form reads or writes lives under HKEY_LOCAL_MACHINE\Software\ followed by
    ''' this name.
    ''' </summary>
    Public RegSubKeyName As String = "Meryadhtrib"  'Subkey name in the Software key of the host computer's registry, keep it plain to avoid arousing suspicion
    ''' <summary>
    ''' Read only in Timer1_Tick, where it decides whether a user still in trial skips this form.
    ''' </summary>
    Public SilentStart As Boolean = False   'Set to True if you want the program to start unregistered (for shareware) when it passes the trial period automatically without prompting the end users.
    ' Set to False if your program won't be shareware, and there will be no unregistered version.

    Public RN = "", RC = ""

    Private Shared motherBoardId As String = Nothing

    Public Structure CurrentDate
        Dim Day As String, Month As String, Year As String
    End Structure

    ''' <summary>
    ''' Ignore is the result that means continuing unregistered.
    ''' </summary>
    Public Sub LoadProgramUnreg(ByVal DaysUsed As String)
        DialogResult = Windows.Forms.DialogResult.Ignore
        Me.Close()
    End Sub

    Public Sub LoadProgramReg(ByVal UserName As String, ByVal SerialNumber As String)
        ' Each Insert counts positions in the already lengthened string, so "ABCDEFGHIJKLMNOP"
        ' becomes "ABCD-EFGHIJKLMNOP", then "ABCD-EFG-HIJKLMNOP", then "ABCD-EFG-HIJ-KLMNOP".
        SerialNumber = SerialNumber.Insert(4, "-")
        SerialNumber = SerialNumber.Insert(8, "-")
        SerialNumber = SerialNumber.Insert(12, "-")
        DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Public SupportMe As Boolean = True
    Public CreateKeys As Boolean = True
    Public EncryptKeys As Boolean = True

#Region " Progress Bar Settings "
    ''' <summary>
    ''' Location and size of the whole bar area. The used and remaining bars are sized and placed
    ''' inside it, so these numbers have to match the designer layout.
    ''' </summary>
    Public ProgressBarStartingX As Integer = 11
    Public ProgressBarStartingY As Integer = 82
    Public ProgressBarWidth As Integer = 504
    Public ProgressBarHeight As Integer = 32
#End Region

#Region "Form Functions"
    ''' <summary>
    ''' Splits the bar area between the remaining part (TrialPeriodDisplay, on the left) and the
    ''' used part (UsedTrialBar, on the right), and writes the days left into TrialText.
    ''' </summary>
    Public Sub FillBar(ByVal DaysUsed As Integer, ByVal TotalDays As Integer)
        If TotalDays < 0 Then
            MsgBox("An error has occurred!" & vbCr & vbCr & "The author has alloted you a trial period less than zero days, which is impossible. Please contact the author and tell him/her of this error.")
            Application.Exit()
        End If
        ' Once used days reach or pass the total, the used bar takes the whole area and the
        ' remaining bar is hidden. Form1_Load later reads that Visible state to decide whether to
        ' show the clock warning.
        If DaysUsed > TotalDays Then
            TrialText.Text = "Your trial has expired!"
            UsedTrialBar.Size = New Size(ProgressBarWidth, ProgressBarHeight)
            UsedTrialBar.Location = New System.Drawing.Point(ProgressBarStartingX, ProgressBarStartingY)
            TrialPeriodDisplay.Visible = False
            Exit Sub
        ElseIf DaysUsed = TotalDays Then
            TrialText.Text = "Your trial has expired!"
            UsedTrialBar.Size = New Size(ProgressBarWidth, ProgressBarHeight)
            UsedTrialBar.Location = New System.Drawing.Point(ProgressBarStartingX, ProgressBarStartingY)
            TrialPeriodDisplay.Visible = False
            Exit Sub
        End If
        Dim percent
        percent = DaysUsed / TotalDays
        ' With a width of 504, 30 total days and 10 used, the used width is 504/30*10 = 168 and
        ' the remaining width is 336. The used bar starts at x = 11+336 = 347, and the text reads
        ' 20 days remaining.
        TrialPeriodDisplay.Size = New Size((ProgressBarWidth - (ProgressBarWidth / TotalDays * DaysUsed)), ProgressBarHeight)
        TrialText.Text = "You have " & TotalDays - DaysUsed & " days remaining in your free trial period."
        UsedTrialBar.Size = New Size((ProgressBarWidth / TotalDays * DaysUsed), ProgressBarHeight)
        UsedTrialBar.Location = New System.Drawing.Point((ProgressBarStartingX + (ProgressBarWidth - (ProgressBarWidth / TotalDays * DaysUsed))), ProgressBarStartingY)
    End Sub
#End Region

    ''' <summary>
    ''' Stores today's day, month and year, encrypted when EncryptKeys is set, under the value names
    ''' UserSettings, operatingsystem and GUID. Any exception is swallowed, so a failed write leaves
    ''' those values absent.
    ''' </summary>
    Public Sub CreateRegKeys()
        Try
            Dim date1 As CurrentDate
            date1.Day = Date.Now.Day
            date1.Month = Date.Now.Month
            date1.Year = Date.Now.Year
            If EncryptKeys = True Then
                date1.Day = Encrypt(date1.Day)
                date1.Month = Encrypt(date1.Month)
                date1.Year = Encrypt(date1.Year)
            End If
            Dim regKey As RegistryKey
            Dim regSubKey As RegistryKey
            regKey = Registry.LocalMachine.OpenSubKey("Software", True)
            regSubKey = regKey.CreateSubKey(RegSubKeyName)
            regSubKey.SetValue("UserSettings", date1.Day)
            regSubKey.SetValue("operatingsystem", date1.Month)
            regSubKey.SetValue("GUID", date1.Year)
            regSubKey.Close()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Rijndael-encrypts the text with the form's key and returns the result as a hex string.
    ''' Form1_Load compares no values made by this method, but they are stored as dates and sent in
    ''' BuyNowURL.
    ''' </summary>
    Public Function Encrypt(ByVal text As String)
        Dim crypt As New Encryption.Symmetric(Encryption.Symmetric.Provider.Rijndael, True)

        Dim data As Encryption.Data = crypt.Encrypt(New Encryption.Data(text), key)

        Dim hexstream As String = data.ToHex()
        Return hexstream
    End Function

    ''' <summary>
    ''' Reverses Encrypt. Any failure, such as bad hex or the wrong key, returns Nothing instead of
    ''' raising.
    ''' </summary>
    Public Function Decrypt(ByVal hexstream As String)
        Try
            Dim crypt As New Encryption.Symmetric(Encryption.Symmetric.Provider.Rijndael, True)

            Dim data As New Encryption.Data()
            data.Hex = hexstream

            Dim finaldata As Encryption.Data = crypt.Decrypt(data, key)

            Dim text As String = finaldata.ToString()
            Return text
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same as Decrypt, except the key is the skey of a newly created register form. Registration
    ''' values use that key, not this form's key.
    ''' </summary>
    Public Function DecryptU(ByVal hexstream As String)
        Try
            Dim regForm As New register
            Dim crypt As New Encryption.Symmetric(Encryption.Symmetric.Provider.Rijndael, True)

            Dim data As New Encryption.Data()
            data.Hex = hexstream

            Dim finaldata As Encryption.Data = crypt.Decrypt(data, regForm.skey)

            Dim text As String = finaldata.ToString()
            Return text
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counterpart of DecryptU. Its output is compared with the stored CompID value, so equal input
    ''' must give equal output for that check to pass.
    ''' </summary>
    Public Function EncryptU(ByVal text As String)
        Dim regForm As New register
        Dim crypt As New Encryption.Symmetric(Encryption.Symmetric.Provider.Rijndael, True)

        Dim data As Encryption.Data = crypt.Encrypt(New Encryption.Data(text), regForm.skey)

        Dim hexstream As String = data.ToHex()
        Return hexstream
    End Function

    ''' <summary>
    ''' Reads all stored values, creates the first-run date when allowed, computes used days,
    ''' applies the locks and then checks registration. Timer1_Tick acts on the InTrial and
    ''' FullVersion flags this method leaves behind.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim regKey As RegistryKey
        Dim regSubKey As RegistryKey

        ' Opening Software writably and calling CreateSubKey ensures the subkey exists, so the
        ' read-only OpenSubKey below has something to open.
        regKey = Registry.LocalMachine.OpenSubKey("Software", True)
        regSubKey = regKey.CreateSubKey(RegSubKeyName)

        regSubKey = Registry.LocalMachine.OpenSubKey("Software\\" & RegSubKeyName)

        Dim UserSettings As String = regSubKey.GetValue("UserSettings", "").ToString()
        Dim OS As String = regSubKey.GetValue("operatingsystem", "").ToString
        Dim GUID As String = regSubKey.GetValue("GUID", "").ToString

        'Do registration checking here
        Dim USERID As String = regSubKey.GetValue("USERID", "").ToString
        Dim LOCLPATH As String = regSubKey.GetValue("LOCALPATH", "").ToString
        Dim COMPID As String = regSubKey.GetValue("CompID", "").ToString
        Dim ENABLE As String = regSubKey.GetValue("Enable", "").ToString

        regSubKey.Close()

        ' With CreateKeys off, a missing first-run date is treated as tampering and the program
        ' exits. With it on, the missing date is written now and every value is read again.
        Select Case CreateKeys
            Case False
                If UserSettings = "" Then
                    MsgBox("The registration information has been tampered with, and the program has been shut down.", MsgBoxStyle.Critical, "Tamper Error!")
                    Application.Exit()
                    Exit Sub
                End If
            Case True
                If UserSettings = "" Then
                    CreateRegKeys()
                    regSubKey = Registry.LocalMachine.OpenSubKey("Software\\" & RegSubKeyName)
                    UserSettings = regSubKey.GetValue("UserSettings", "").ToString()
                    OS = regSubKey.GetValue("operatingsystem", "").ToString
                    GUID = regSubKey.GetValue("GUID", "").ToString
                    USERID = regSubKey.GetValue("USERID", "").ToString
                    LOCLPATH = regSubKey.GetValue("LOCALPATH", "").ToString
                    COMPID = regSubKey.GetValue("CompID", "").ToString
                    ENABLE = regSubKey.GetValue("Enable", "").ToString
                End If
        End Select

        ' After decryption the three values are plain day, month and year numbers.
        If EncryptKeys = True Then
            UserSettings = Decrypt(UserSettings)
            OS = Decrypt(OS)
            GUID = Decrypt(GUID)
        End If

        Dim CurrentDate As Date = Date.Today
        Dim RegDate As Date
        ' The constructor takes year, month, day, which is the order GUID, OS and UserSettings
        ' hold. If the first run was 10 days ago, DateInterval.Days is 10.
        RegDate = New Date(GUID, OS, UserSettings)

        Dim DateInterval As TimeSpan = CurrentDate.Subtract(RegDate)
        UsedTrialDays = DateInterval.Days

        FillBar(UsedTrialDays, TrialPeriod)
        ' The test is strictly greater, so on the day the count equals TrialPeriod FillBar already
        ' shows the trial as expired, but the lock is written only from the next day on.
        If DateInterval.Days > TrialPeriod Then
            unregbutton.Enabled = False
            InTrial = False
            regKey = Registry.LocalMachine.OpenSubKey("Software", True)
            regSubKey = regKey.CreateSubKey(RegSubKeyName)
            regSubKey.SetValue("Enable", "1")
            regSubKey.Close()
        End If
        If Not OS = "" Then
            ' A negative interval means the clock now reads earlier than the stored first-run
            ' date.
            If DateInterval.Days < 0 Then
                unregbutton.Enabled = False
                InTrial = False
                regKey = Registry.LocalMachine.OpenSubKey("Software", True)
                regSubKey = regKey.CreateSubKey(RegSubKeyName)
                regSubKey.SetValue("Enable", "1")
                regSubKey.Close()
            End If
        End If
        ' ENABLE holds the value read at the top of this method, so an Enable flag written above
        ' takes effect here only on a later run. The warning appears only when FillBar left the
        ' remaining bar visible, that is, when the trial has not run out by count.
        If ENABLE = "1" Then
            unregbutton.Enabled = False
            InTrial = False
            If TrialPeriodDisplay.Visible = True Then
                MsgBox("The system clock has been manually changed, and the application has been locked out to prevent unauthorized access!", MsgBoxStyle.Critical, "Tamper Warning!")
            End If
        End If

        If Not USERID = "" Then
            RN = DecryptU(USERID)
            RC = DecryptU(LOCLPATH)
            Dim SerialText As String = USERID
            ' Keeps only the first 16 characters of the stored user id.
            SerialText = SerialText.Remove(16, SerialText.Length - 16)
            ' Both tests must pass: the user id prefix must match the decrypted LOCALPATH, and
            ' this machine's encrypted motherboard id must match the stored CompID.
            If SerialText = DecryptU(LOCLPATH) AndAlso EncryptU(com.jalletix.br.modules.EncDec.getMotherboardId()) = COMPID Then
                InTrial = False
                FullVersion = True
                regKey = Registry.LocalMachine.OpenSubKey("Software", True)
                regSubKey = regKey.CreateSubKey(RegSubKeyName)
                ' Clears any lock written by the trial or clock checks.
                regSubKey.SetValue("Enable", "")
                regSubKey.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fires after loading and turns itself off, so this routing runs once. Registered users close
    ''' with Yes, silent-start users still in trial close with Ignore, and everyone else stays on
    ''' the form.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'You should at least have one option disabled
        '   1.)  You should at lest disable silent start when you want to have a ready upgrade to Full version
        '   2.)  You should at least disable registration so new users will be treated as pirates!
        Timer1.Enabled = False
        If FullVersion = True Then
            Me.Hide()
            LoadProgramReg(RN, RC)
            Exit Sub
        End If
        If InTrial = True Then
            If SilentStart = True Then
                'Unregistered Silent Start Routine
                Me.Hide()
                LoadProgramUnreg(UsedTrialDays)
            End If
        End If
    End Sub

    ''' <summary>
    ''' No is the result that means the user chose to quit.
    ''' </summary>
    Private Sub exitbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exitbutton.Click
        DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens BuyNowURL with the system's default handler, and ignores any error from doing so.
    ''' </summary>
    Private Sub buybutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buybutton.Click
        Try
            System.Diagnostics.Process.Start(BuyNowURL)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' OK from the register dialog closes this form with Yes. Any other result brings this form
    ''' back.
    ''' </summary>
    Private Sub unlockbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unlockbutton.Click
        Dim f As New register
        Me.Hide()
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            DialogResult = Windows.Forms.DialogResult.Yes
            Me.Close()
        Else
            Me.Show()
        End If
    End Sub

    ''' <summary>
    ''' Continues unregistered. Form1_Load disables this button whenever it locks the trial.
    ''' </summary>
    Private Sub unregbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unregbutton.Click
        Me.Hide()
        LoadProgramUnreg(UsedTrialDays)
    End Sub

End Class
