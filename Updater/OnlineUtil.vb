Imports System
Imports System.Net
Imports System.Text


''' <summary>
''' Keeps the proxy settings in shared fields, so every request in the process uses whatever values
''' were last assigned; GetProxyDetails turns them into a WebProxy for each request.
''' </summary>
Public Class OnlineUtil
    Public Shared ProxyServer As String
    Public Shared ProxyPort As String
    Public Shared ProxyUser As String
    Public Shared ProxyPassword As String
    Public Shared Function GetDataFromURLUsingGET(ByVal url As String) As String
        Dim file As System.Net.HttpWebRequest
        file = Net.WebRequest.Create(url)
        With file
            .Method = "GET"
            .KeepAlive = False
            .Proxy = GetProxyDetails()
        End With


        Dim filestream As System.Net.HttpWebResponse
        filestream = file.GetResponse

        Dim source As System.IO.Stream
        source = filestream.GetResponseStream

        ' The array holds 10001 bytes, and the loop fills it until the response ends or the array
        ' is full, so a longer response is cut at 10001 bytes.
        Dim bytes(10000) As Byte
        Dim len As Integer, numBytesToRead As Integer
        numBytesToRead = bytes.Length
        len = 0
        While numBytesToRead > 0
            Dim n As Integer

            n = source.Read(bytes, len, numBytesToRead)

            ' Break when the end of the file is reached.
            If n = 0 Then
                Exit While
            End If

            len += n
            numBytesToRead -= n

        End While
        filestream.Close()

        Dim out As String
        ' ASCII decoding turns any byte above 127 into a question mark.
        out = System.Text.Encoding.ASCII.GetString(bytes, 0, len)
        file = Nothing
        Return out
    End Function

    Public Shared Function GetProxyDetails() As System.Net.WebProxy
        ' In Visual Basic, Nothing compares equal to an empty string, so an unset server also
        ' gives Nothing, and the request then goes out without a proxy.
        If ProxyServer <> "" Then
            Dim proxy As New WebProxy
            proxy.Address = New Uri("http://" & ProxyServer & ":" & ProxyPort)
            If ProxyUser <> "" Then
                proxy.Credentials = New NetworkCredential(ProxyUser, ProxyPassword)
            End If
            Return proxy
        Else
            Return Nothing
        End If
    End Function
End Class
