Imports System.Net
Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports BirthdayReminderUtil.com.jalletix.br.dvo

Namespace com.jalletix.br.modules
''' <summary>
''' Web pages and the online service, reached through the configured proxy with the configured
''' online login.
''' </summary>
Public Class OnlineUtil

    ''' <summary>
    ''' Sends a plain GET through the configured proxy and returns the whole body as text. Network
    ''' and HTTP errors are not caught here and reach the caller as exceptions.
    ''' </summary>
    Public Shared Function GetDataFromURLUsingGET(ByVal url As String) As String
        Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
        request.Method = "GET"
        request.KeepAlive = False
        request.Proxy = GetProxyDetails()
        ' The response and the reader are both disposed on return, which closes the connection
        ' that KeepAlive = False keeps from being reused.
        Using response As WebResponse = request.GetResponse(), reader As New IO.StreamReader(response.GetResponseStream())
            Return reader.ReadToEnd()
        End Using
    End Function

    '--------------------------------------------------
    'Name       : GetProxyDetails
    'Purpose    : The proxy of the Connection settings
    'Returns    : The proxy, or Nothing when none is configured
    '--------------------------------------------------
    Public Shared Function GetProxyDetails() As WebProxy
        Dim config As ConfigurationDVO = ConfigurationDVO.GetInstance()
        ' An empty ProxyServer returns Nothing. HttpWebRequest.Proxy = Nothing then means a direct
        ' connection, not the system's default proxy.
        If config.ProxyServer = "" Then Return Nothing
        Dim proxy As New WebProxy(config.ProxyServer, config.ProxyPort)
        If config.ProxyUser <> "" Then
            ' Credentials are set only when a proxy user is configured. The password is stored
            ' encrypted, and EncDec.Decrypt gives "" when it cannot decrypt it, so a bad stored
            ' value sends an empty password instead of failing here.
            proxy.Credentials = New NetworkCredential(config.ProxyUser, EncDec.Decrypt(config.ProxyPassword))
        End If
        Return proxy
    End Function

    ''' <summary>
    ''' Each call makes a new service client with the current proxy settings, so changed connection
    ''' settings apply from the next call on.
    ''' </summary>
    Private Shared Function CreateService() As com.welnerio.www.Service
        Dim onlineService As New com.welnerio.www.Service
        onlineService.Proxy = GetProxyDetails()
        Return onlineService
    End Function

    Public Shared Function GetOnlineEvents() As EventBO()
        Dim config As ConfigurationDVO = ConfigurationDVO.GetInstance()
        Dim onlineEvents As com.welnerio.www.EventBO() = CreateService().GetEvents(config.OnlineLogin, EncDec.Decrypt(config.OnlinePassword))
        ' A Nothing reply is passed on as Nothing, not as an empty array, so callers must check
        ' for it.
        If onlineEvents Is Nothing Then Return Nothing
        ' ConvertAll maps each online event through ToLocal, keeping the count and order.
        Return Array.ConvertAll(onlineEvents, AddressOf ToLocal)
    End Function

    Public Shared Function SaveOnlineEvent(ByVal boList As EventBO()) As String
        Dim config As ConfigurationDVO = ConfigurationDVO.GetInstance()
        ' Returns the service's reply string unchanged. boList must not be Nothing, because
        ' ConvertAll throws on a null array.
        Return CreateService().AddEvents(Array.ConvertAll(boList, AddressOf ToOnline), config.OnlineLogin, EncDec.Decrypt(config.OnlinePassword))
    End Function

    Public Shared Function DeleteEvent(ByVal eventType As String, ByVal eventName As String) As String
        Dim config As ConfigurationDVO = ConfigurationDVO.GetInstance()
        Return CreateService().DeleteEvent(eventType, eventName, config.OnlineLogin, EncDec.Decrypt(config.OnlinePassword))
    End Function

    ''' <summary>
    ''' ToLocal and ToOnline copy the same eleven fields in opposite directions. A field added to
    ''' EventBO must go into both, or it is lost on the way to or from the account.
    ''' </summary>
    Private Shared Function ToLocal(ByVal online As com.welnerio.www.EventBO) As EventBO
        Dim bo As New EventBO
        bo.personId = online.personId
        bo.eventName = online.eventName
        bo.eventType = online.eventType
        bo.eventDate = online.eventDate
        bo.contactNumber = online.contactNumber
        bo.emailAddress = online.emailAddress
        bo.photoPath = online.photoPath
        bo.remindOn = online.remindOn
        bo.useYear = online.useYear
        bo.showHint = online.showHint
        bo.Photo = online.Photo
        Return bo
    End Function

    Private Shared Function ToOnline(ByVal bo As EventBO) As com.welnerio.www.EventBO
        Dim online As New com.welnerio.www.EventBO
        online.personId = bo.personId
        online.eventName = bo.eventName
        online.eventType = bo.eventType
        online.eventDate = bo.eventDate
        online.contactNumber = bo.contactNumber
        online.emailAddress = bo.emailAddress
        online.photoPath = bo.photoPath
        online.remindOn = bo.remindOn
        online.useYear = bo.useYear
        online.showHint = bo.showHint
        online.Photo = bo.Photo
        Return online
    End Function
End Class
End Namespace
