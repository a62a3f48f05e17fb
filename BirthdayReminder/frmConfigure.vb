' Lets the user view, check and save the reminder program's settings across the General, Security
' & Email, Online Account and Connection tabs. On load, InitForm reads a ConfigurationDVO through
' IniUtil and copies its values into the controls, decrypting stored passwords with EncDec. Each
' Apply button calls ValidateConfig for its own page, and every Save button runs the shared
' cmdSave_Click, which validates all pages at once. When no error lines come back, the Save
' helpers copy control values onto a ConfigurationDVO and SaveConfig writes it out. SaveConfig
' also calls StartUp, which adds or removes the Windows Run registry entry to match the auto-start
' checkbox.
Imports BirthdayReminderUtil.com.jalletix.br.util
Imports BirthdayReminderUtil.com.jalletix.br.dvo
Imports Microsoft.Win32
Imports System.Net
Imports Birthday_Reminder.com.jalletix.br.modules

Public Class frmConfigure
    Implements FormParent

    ''' <summary>
    ''' Page flags that ValidateConfig resets to True and clears per failing page; cmdSave_Click
    ''' reads them right after that call to name the pages in its message.
    ''' </summary>
    Dim GeneralValid, SecurityValid, OnlineValid, ConnectionValid As Boolean

#Region "CallBack Methods"
    ''' <summary>
    ''' Bound to all four tab Cancel buttons, so any of them closes the form without saving what was
    ''' typed.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOnlineCancel.Click, cmdCancelSecurity.Click, cmdCancel.Click, cmdCancelConnection.Click
        frmController.UnloadForm(Me)
    End Sub
    ''' <summary>
    ''' Resets only the General tab controls; nothing is written until Apply or Save is clicked.
    ''' </summary>
    Private Sub cmdRestoreDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreDefaults.Click
        Inp_AlertTime.Text = "11:00"
        Inp_SnoozTime.Text = "10"
        Inp_UpcomingEvents.Text = "7"
        Chk_AutoStart.Checked = True
        Chk_AutoUpdate.Checked = True
        Chk_ConfirmExit.Checked = True
        Chk_ShowPopup.Checked = True
        Chk_WeekendCompensation.Checked = True
    End Sub
    ''' <summary>
    ''' Bound to every tab's Save button, so saving from any tab validates and saves all four pages
    ''' together.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click, cmdOnlineSave.Click, cmdSaveSecurity.Click, cmdSaveConnection.Click
        Dim ErrLines() As String
        ErrLines = ValidateConfig(True, True, True, True)
        If ErrLines.Length > 0 Then
            Dim Msg As String
            Dim i As Integer
            Dim UpperMsg As String = String.Empty
            ' For example, a blank alarm time plus mismatched passwords gives "There are errors on
            ' General, Security & Email Page." above the numbered list.
            If GeneralValid = False Or SecurityValid = False Or OnlineValid = False Or ConnectionValid = False Then

                UpperMsg = "There are errors on "
                ' Puts a ", " before every page name except the first one added.
                Dim AddedFirst As Boolean
                AddedFirst = False
                If GeneralValid = False Then
                    UpperMsg &= "General"
                    AddedFirst = True
                End If
                If SecurityValid = False Then
                    If AddedFirst Then UpperMsg &= ", "
                    UpperMsg &= "Security & Email"
                    AddedFirst = True
                End If
                If OnlineValid = False Then
                    If AddedFirst Then UpperMsg &= ", "
                    UpperMsg &= "Online Account"
                    AddedFirst = True
                End If
                If ConnectionValid = False Then
                    If AddedFirst Then UpperMsg &= ", "
                    UpperMsg &= "Connection"
                    AddedFirst = True
                End If
                UpperMsg &= " Page." & vbCrLf & vbCrLf
            End If
            Msg = UpperMsg & "Please correct following errors:" & vbCrLf
            For i = 0 To ErrLines.Length - 1
                Msg += (i + 1) & ". " & ErrLines.GetValue(i) & vbCrLf
            Next
            MsgBox(Msg)
        Else
            ' The results of these three calls are not kept; only the object SavePassword returns
            ' is passed to SaveConfig, with True so the form closes on success.
            SaveGeneral()
            SaveProxy()
            SaveOnlineDetails()
            SaveConfig(SavePassword(), True)
        End If
    End Sub
    Private Sub frmConfigure_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitForm()
    End Sub
#End Region
#Region "Init Control"
    Private Sub InitForm()
        Dim config As ConfigurationDVO
        ' Reads the configuration from the application's startup folder, the same location
        ' SaveConfig writes back to.
        Dim IniHelper As IniUtil = IniUtil.GetInstance(Application.StartupPath)
        config = IniHelper.LoadConfiguration()

        ' General
        Inp_AlertTime.Text = config.AlarmTime
        Inp_SnoozTime.Text = config.SnoozeTime
        Inp_UpcomingEvents.Text = config.UpcomingDays
        Chk_AutoStart.Checked = config.AutoStart
        Chk_AutoUpdate.Checked = config.AutoUpdate
        Chk_ConfirmExit.Checked = config.ConfirmBeforeExit
        Chk_ShowPopup.Checked = config.PopupAlert
        Chk_WeekendCompensation.Checked = config.WeekendCompensation

        ' Security
        If config.Password = "" Then
            Chk_EnableSecurity.Checked = False
        Else
            Chk_EnableSecurity.Checked = True
        End If

        ' Setting Chk_EnableSecurity above fires its CheckedChanged handler, which blanks both
        ' password boxes, so they must be filled after it, as below.
        Grp_Password.Enabled = Chk_EnableSecurity.Checked

        Inp_Password.Text = EncDec.Decrypt(config.Password)
        Inp_ConfirmPassword.Text = EncDec.Decrypt(config.Password)

        ' Online Account
        Inp_Login.Text = config.OnlineLogin
        Inp_LoginPassword.Text = EncDec.Decrypt(config.OnlinePassword)

        ' Proxy
        If config.ProxyServer <> "" Then
            ' Proxy has been configured
            Chk_UseProxy.Checked = True
            Inp_ProxyServer.Text = config.ProxyServer
            Inp_ProxyPort.Text = config.ProxyPort
            Grp_Proxy.Enabled = True
            ' With no stored proxy user, the authentication checkbox and its fields keep the state
            ' they already had.
            If config.ProxyUser <> "" Then
                Chk_ProxyAuthentication.Checked = True
                Inp_ProxyUserName.Text = config.ProxyUser
                Inp_ProxyPassword.Text = EncDec.Decrypt(config.ProxyPassword)
            End If
        Else
            ' No Proxy
            Chk_UseProxy.Checked = False
            Grp_Proxy.Enabled = False
            Inp_ProxyServer.Text = ""
            Inp_ProxyPort.Text = ""
        End If

        ' Email Address
        Inp_UserName.Text = config.UserName
        Inp_UserEmail.Text = config.UserEmail

        ' Re-applies the Run registry entry so it matches the auto-start setting just loaded.
        StartUp()
    End Sub
    ''' <summary>
    ''' Rewrites the entry in the system short-time pattern. Text that CDate cannot read becomes
    ''' empty, and ValidateConfig then reports it as an invalid alarm time.
    ''' </summary>
    Private Sub Inp_AlertTime_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Inp_AlertTime.Validated
        Try
            Inp_AlertTime.Text = FormatDateTime(CDate(Inp_AlertTime.Text), DateFormat.ShortTime)
        Catch ex As Exception
            Inp_AlertTime.Text = ""
        End Try

    End Sub
    ''' <summary>
    ''' Has no body, so it returns False, the default value for a Boolean function.
    ''' </summary>
    Public Function Reload() As Boolean Implements FormParent.Reload

    End Function
#End Region
#Region "Save Config"
    ''' <summary>
    ''' Keeps the HKLM Run entry in step with Chk_AutoStart. The value is the executable path plus "
    ''' -startup". Any failure, such as no write access to the key, lands in ErrHandler and is shown
    ''' as a message box.
    ''' </summary>
    Private Sub StartUp()
        On Error GoTo ErrHandler
        Dim RegKey As RegistryKey
        RegKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
        If Chk_AutoStart.Checked = True Then
            RegKey.SetValue("BirthDayReminder", Application.ExecutablePath & " -startup")
        Else
            ' Deletes only when the value exists, since DeleteValue throws for a missing name.
            If RegKey.GetValue("BirthDayReminder") IsNot Nothing Then
                RegKey.DeleteValue("BirthDayReminder")
            End If
        End If
        RegKey.Close()
        Exit Sub
ErrHandler:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Turning security on or off blanks both password boxes, so the user must type the password
    ''' again before it can be saved.
    ''' </summary>
    Private Sub Chk_EnableSecurity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_EnableSecurity.CheckedChanged
        Grp_Password.Enabled = Chk_EnableSecurity.Checked
        Inp_Password.Text = ""
        Inp_ConfirmPassword.Text = ""
    End Sub
    ''' <summary>
    ''' Checks only the security page, then saves without closing the form.
    ''' </summary>
    Private Sub cmdApplySecurity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApplySecurity.Click
        Dim ErrLines() As String
        ErrLines = ValidateConfig(False, True, False)
        If ErrLines.Length > 0 Then
            Dim Msg As String
            Dim i As Integer
            Msg = "Please correct following errors:" & vbCrLf
            For i = 0 To ErrLines.Length - 1
                Msg += (i + 1) & ". " & ErrLines.GetValue(i) & vbCrLf
            Next
            MsgBox(Msg)
        Else
            SaveConfig(SavePassword(), False)
        End If
    End Sub
    Private Function SavePassword() As ConfigurationDVO
        Dim dvo As ConfigurationDVO
        dvo = ConfigurationDVO.GetInstance()
        ' The password is stored encrypted. With security off it is stored empty, which InitForm
        ' reads as "security disabled". Name and email are saved either way.
        If Chk_EnableSecurity.Checked = True Then
            Dim pass As String
            pass = EncDec.Encrypt(Inp_Password.Text)
            dvo.Password = pass
        Else
            dvo.Password = ""
        End If
        dvo.UserName = Inp_UserName.Text
        dvo.UserEmail = Inp_UserEmail.Text

        Return dvo
    End Function
    Private Function SaveProxy() As ConfigurationDVO
        Dim dvo As ConfigurationDVO
        dvo = ConfigurationDVO.GetInstance()
        If Chk_UseProxy.Checked Then
            dvo.ProxyServer = Inp_ProxyServer.Text
            dvo.ProxyPort = Inp_ProxyPort.Text
            If Chk_ProxyAuthentication.Checked Then
                dvo.ProxyUser = Inp_ProxyUserName.Text
                dvo.ProxyPassword = EncDec.Encrypt(Inp_ProxyPassword.Text)
            Else
                dvo.ProxyUser = ""
                dvo.ProxyPassword = ""
            End If
        Else
            dvo.ProxyServer = ""
            dvo.ProxyPort = 0
        End If
        Return dvo
    End Function
    Private Function SaveGeneral() As ConfigurationDVO
        Dim dvo As ConfigurationDVO
        dvo = ConfigurationDVO.GetInstance()
        dvo.AlarmTime = Inp_AlertTime.Text
        dvo.SnoozeTime = Inp_SnoozTime.Text
        dvo.UpcomingDays = Inp_UpcomingEvents.Text
        dvo.PopupAlert = Chk_ShowPopup.Checked
        dvo.WeekendCompensation = Chk_WeekendCompensation.Checked
        dvo.ConfirmBeforeExit = Chk_ConfirmExit.Checked
        dvo.AutoStart = Chk_AutoStart.Checked
        dvo.AutoUpdate = Chk_AutoUpdate.Checked
        Return dvo
    End Function
    Private Function SaveOnlineDetails() As ConfigurationDVO
        Dim dvo As ConfigurationDVO
        dvo = ConfigurationDVO.GetInstance()
        dvo.OnlineLogin = Inp_Login.Text
        dvo.OnlinePassword = EncDec.Encrypt(Inp_LoginPassword.Text)
        Return dvo
    End Function
    ''' <summary>
    ''' Checks only the General page, then saves with save=False so the form stays open.
    ''' </summary>
    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        Dim ErrLines() As String
        ErrLines = ValidateConfig(True, False, False)
        If ErrLines.Length > 0 Then
            Dim Msg As String
            Dim i As Integer
            Msg = "Please correct following errors:" & vbCrLf
            For i = 0 To ErrLines.Length - 1
                Msg += (i + 1) & ". " & ErrLines.GetValue(i) & vbCrLf
            Next
            MsgBox(Msg)
        Else
            SaveConfig(SaveGeneral(), False)
        End If
    End Sub
    ''' <summary>
    ''' The save argument decides whether a successful write also closes the form: the Save buttons
    ''' pass True and the Apply buttons pass False. The result is reported in the first item of the
    ''' controller's status strip.
    ''' </summary>
    Private Sub SaveConfig(ByVal dvo As ConfigurationDVO, ByVal save As Boolean)
        Dim IniHelper As IniUtil = IniUtil.GetInstance(Application.StartupPath)
        If IniHelper.SaveConfiguration(dvo) Then
            frmController.StatusStrip.Items(0).Text = "Configuration Updated."
            ' Each successful save updates the Run registry entry to match the auto-start
            ' checkbox.
            StartUp()
            If save Then frmController.UnloadForm(Me)
        Else
            frmController.StatusStrip.Items(0).Text = "Failed to update configuration."

        End If
    End Sub
    ''' <summary>
    ''' Returns one message per failed check, in the order the checks run. It returns an empty array
    ''' when everything passes, so callers test Length. Each flag for a checked page starts as True
    ''' and is set to False by that page's failures.
    ''' </summary>
    Private Function ValidateConfig(ByVal validateGeneral As Boolean, ByVal validateSecurity As Boolean, ByVal validateProxy As Boolean, Optional ByVal validateOnline As Boolean = False) As String()
        Dim Str() As String
        Dim Pos As Integer
        GeneralValid = True
        SecurityValid = True
        OnlineValid = True
        ConnectionValid = True
        Str = New String() {}
        Pos = 0
        If validateGeneral Then
            ' if Validating General
            If Inp_AlertTime.Text = "" Then
                ' Grows the array by one slot for each error while keeping earlier entries; Pos is
                ' always the next free index.
                ReDim Preserve Str(Pos)
                Str.SetValue("General - Invalid Alarm Time.", Pos)
                Pos = Pos + 1
                GeneralValid = False
            End If
            If Inp_SnoozTime.Text = "" Then
                ReDim Preserve Str(Pos)
                Str.SetValue("General - Invalid Show Alert For.", Pos)
                Pos = Pos + 1
                GeneralValid = False
            End If
            If Inp_UpcomingEvents.Text = "" Then
                ReDim Preserve Str(Pos)
                Str.SetValue("General - Invalid Upcoming Event days.", Pos)
                Pos = Pos + 1
                GeneralValid = False
            End If

        End If
        If validateSecurity Then
            'if Validating Security
            If Chk_EnableSecurity.Checked And Inp_Password.Text = "" Then
                ReDim Preserve Str(Pos)
                Str.SetValue("Security & Email - Password cannot be blank when security is enabled.", Pos)
                Pos = Pos + 1
                SecurityValid = False
            End If
            ' Compared even when security is off. The CheckedChanged handler blanks both boxes on
            ' each toggle, so they match unless the user typed into them.
            If Inp_Password.Text <> Inp_ConfirmPassword.Text Then
                ReDim Preserve Str(Pos)
                Str.SetValue("Security & Email - Passwords don't match.", Pos)
                Pos = Pos + 1
                SecurityValid = False
            End If
        End If
        If validateProxy Then
            'if Validating Proxy
            If Chk_UseProxy.Checked Then
                If Inp_ProxyServer.Text = "" Or Inp_ProxyPort.Text = "" Then
                    ReDim Preserve Str(Pos)
                    Str.SetValue("Connection - Proxy server details are invalid.", Pos)
                    Pos = Pos + 1
                    ConnectionValid = False
                Else
                    Try
                        Dim i As Integer
                        ' Relies on implicit string-to-Integer conversion: "8080" passes, while
                        ' "abc" throws and is reported as a non-integer port.
                        i = Inp_ProxyPort.Text
                    Catch ex As Exception
                        ReDim Preserve Str(Pos)
                        Str.SetValue("Connection - Port number should be integer.", Pos)
                        Pos = Pos + 1
                        ConnectionValid = False
                    End Try
                End If
                ' The credential check runs whether or not the server and port passed, so both
                ' errors can be listed together.
                If Chk_ProxyAuthentication.Checked Then
                    If Inp_ProxyUserName.Text = "" Or Inp_ProxyPassword.Text = "" Then
                        ReDim Preserve Str(Pos)
                        Str.SetValue("Connection - You have not provided Proxy Credentials.", Pos)
                        Pos = Pos + 1
                        ConnectionValid = False
                    End If
                End If
            End If
        End If
        Return Str
    End Function
    ''' <summary>
    ''' Saves only the online login and encrypted password, and the form stays open.
    ''' </summary>
    Private Sub cmdOnlineApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOnlineApply.Click
        Dim ErrLines() As String
        ErrLines = ValidateConfig(False, False, False, True)
        If ErrLines.Length > 0 Then
            Dim Msg As String
            Dim i As Integer
            Msg = "Please correct following errors:" & vbCrLf
            For i = 0 To ErrLines.Length - 1
                Msg += (i + 1) & ". " & ErrLines.GetValue(i) & vbCrLf
            Next
            MsgBox(Msg)
        Else
            SaveConfig(SaveOnlineDetails(), False)
        End If
    End Sub
    Private Sub Chk_UseProxy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_UseProxy.CheckedChanged
        Grp_Proxy.Enabled = Chk_UseProxy.Checked
        ' Turning the proxy on or off also syncs the authentication group with its own checkbox,
        ' which has its own handler.
        Grp_ProxyAuthentication.Enabled = Chk_ProxyAuthentication.Checked

    End Sub
    Private Sub cmdDetect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDetect.Click
        Dim defaultproxy As WebProxy
        Dim proxy As Uri
        ' Reads the system's default proxy. Address is Nothing when none is set, and both boxes
        ' are then cleared.
        defaultproxy = WebProxy.GetDefaultProxy()
        proxy = defaultproxy.Address
        If Not proxy Is Nothing Then
            Inp_ProxyServer.Text = proxy.Host
            Inp_ProxyPort.Text = proxy.Port
        Else
            Inp_ProxyServer.Text = ""
            Inp_ProxyPort.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Each tab's Enter handler points the form's AcceptButton and CancelButton at that tab's own
    ''' buttons, so Enter and Esc act on the visible page.
    ''' </summary>
    Private Sub Tab_General_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab_General.Enter
        Me.AcceptButton = cmdSave
        Me.CancelButton = cmdCancel
    End Sub
    Private Sub Tab_Security_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab_Security.Enter
        Me.AcceptButton = cmdSaveSecurity
        Me.CancelButton = cmdCancelSecurity
    End Sub
    Private Sub Tab_Online_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab_Online.Enter
        Me.AcceptButton = cmdOnlineSave
        Me.CancelButton = cmdOnlineCancel
    End Sub
    Private Sub Chk_ProxyAuthentication_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_ProxyAuthentication.CheckedChanged
        Grp_ProxyAuthentication.Enabled = Chk_ProxyAuthentication.Checked
    End Sub
    Private Sub Tab_Connection_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab_Connection.Enter
        Me.AcceptButton = cmdSaveConnection
        Me.CancelButton = cmdCancelConnection
    End Sub
    ''' <summary>
    ''' Checks only the Connection page, then saves the proxy settings without closing the form.
    ''' </summary>
    Private Sub cmdApplyConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApplyConnection.Click
        Dim ErrLines() As String
        ErrLines = ValidateConfig(False, False, True)
        If ErrLines.Length > 0 Then
            Dim Msg As String
            Dim i As Integer
            Msg = "Please correct following errors:" & vbCrLf
            For i = 0 To ErrLines.Length - 1
                Msg += (i + 1) & ". " & ErrLines.GetValue(i) & vbCrLf
            Next
            MsgBox(Msg)
        Else
            SaveConfig(SaveProxy(), False)
        End If
    End Sub
#End Region
End Class
