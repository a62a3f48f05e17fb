Namespace com.jalletix.br.dvo
''' <summary>
''' The program's settings, one shared instance. A new instance holds the defaults that
''' frmConfigure's "Restore Defaults" sets; the passwords are kept as EncDec encrypts them.
''' </summary>
Public Class ConfigurationDVO
    Private Shared _instance As ConfigurationDVO

    Public Property AlarmTime As String = "11:00"
    Public Property SnoozeTime As Integer = 10
    Public Property UpcomingDays As Integer = 7
    Public Property PopupAlert As Boolean = True
    Public Property WeekendCompensation As Boolean = True
    Public Property ConfirmBeforeExit As Boolean = True
    Public Property AutoStart As Boolean = True
    Public Property AutoUpdate As Boolean = True
    Public Property Password As String = ""
    Public Property UserName As String = ""
    Public Property UserEmail As String = ""
    Public Property OnlineLogin As String = ""
    Public Property OnlinePassword As String = ""
    Public Property ProxyServer As String = ""
    Public Property ProxyPort As Integer = 0
    Public Property ProxyUser As String = ""
    Public Property ProxyPassword As String = ""

    Friend Sub New()
    End Sub

    Public Shared Function GetInstance() As ConfigurationDVO
        If _instance Is Nothing Then
            _instance = New ConfigurationDVO
        End If
        Return _instance
    End Function
End Class
End Namespace
