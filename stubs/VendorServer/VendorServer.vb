' Stand-in for the vendor's web servers, which cannot be reached here: the SOAP service
' com.welnerio.www.Service (online events, e-mail greetings, licences) and the plain pages of the
' version, download, update and event-list hosts. It listens on 127.0.0.1 at the port given on
' its command line and works as an HTTP proxy: its clients send it absolute URLs, so it sees the
' host and the path of every request.
'
' Usage: VendorServer PORT [FOLDER]
' FOLDER (default: "vendor" beside this program) holds the pages as pages\<host>\<path>; every
' e-mail sent is written to FOLDER\outbox as a message file. Online events are kept in memory,
' per user id. As a licence server it refuses every registration and deactivation.
Imports System.Net
Imports System.Net.Sockets
Imports System.Xml.Linq

Module VendorServer
    Private ReadOnly ns As XNamespace = "http://www.welnerio.com/birthday_reminder"
    Private ReadOnly soapNs As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly accounts As New Dictionary(Of String, List(Of XElement))
    Private folder As String
    Private mailCount As Integer

    Sub Main(ByVal args As String())
        folder = If(args.Length > 1, args(1), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "vendor"))
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Console.WriteLine("Vendor server on 127.0.0.1:" & args(0) & ", pages in " & folder)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub(state) Serve(client))
        Loop
    End Sub

    '--------------------------------------------------
    'Name       : Serve
    'Purpose    : Reads one request (request line, headers, a body of Content-Length bytes) and
    '           : answers it: a POST is a SOAP call, anything else a page.
    '--------------------------------------------------
    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim request As String() = ReadLine(stream).Split(" "c)
            If request.Length < 2 Then Return
            Dim headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim line As String = ReadLine(stream)
            While line <> ""
                headers(line.Substring(0, line.IndexOf(":"c))) = line.Substring(line.IndexOf(":"c) + 1).Trim()
                line = ReadLine(stream)
            End While
            If headers.ContainsKey("Expect") Then Send(stream, "100 Continue", "", New Byte() {})
            Dim body(If(headers.ContainsKey("Content-Length"), Integer.Parse(headers("Content-Length")), 0) - 1) As Byte
            Dim read As Integer = 0
            While read < body.Length
                read += stream.Read(body, read, body.Length - read)
            End While
            Try
                If request(0) = "POST" Then
                    Dim answer As String = SoapCall(XDocument.Parse(Text.Encoding.UTF8.GetString(body)))
                    Send(stream, "200 OK", "text/xml; charset=utf-8", Text.Encoding.UTF8.GetBytes(answer))
                Else
                    Send(stream, "200 OK", "text/html", Page(New Uri(request(1)), headers))
                End If
            Catch ex As IO.IOException
                Send(stream, "404 Not Found", "text/html", Text.Encoding.UTF8.GetBytes("Not Found"))
            End Try
        End Using
    End Sub

    Private Function ReadLine(ByVal stream As NetworkStream) As String
        Dim line As New Text.StringBuilder()
        Dim c As Integer = stream.ReadByte()
        While c >= 0 AndAlso c <> 10
            If c <> 13 Then line.Append(ChrW(c))
            c = stream.ReadByte()
        End While
        Return line.ToString()
    End Function

    Private Sub Send(ByVal stream As NetworkStream, ByVal status As String, ByVal contentType As String, ByVal content As Byte())
        Dim head As String = "HTTP/1.1 " & status & vbCrLf
        If contentType <> "" Then head &= "Content-Type: " & contentType & vbCrLf & "Content-Length: " & content.Length & vbCrLf & "Connection: close" & vbCrLf
        Dim bytes As Byte() = Text.Encoding.ASCII.GetBytes(head & vbCrLf)
        stream.Write(bytes, 0, bytes.Length)
        stream.Write(content, 0, content.Length)
    End Sub

    '--------------------------------------------------
    'Name       : Page
    'Purpose    : The file pages\<host>\<path>. eventlist.asp gives the events of the country
    '           : whose code is in Accept-Language (eventlist\<code>.txt beside it), and
    '           : update-config.xml lists the files of the components folder beside it.
    '--------------------------------------------------
    Private Function Page(ByVal url As Uri, ByVal headers As Dictionary(Of String, String)) As Byte()
        Dim path As String = IO.Path.Combine(IO.Path.Combine(folder, "pages"), IO.Path.Combine(url.Host, Uri.UnescapeDataString(url.AbsolutePath).TrimStart("/"c)))
        Select Case IO.Path.GetFileName(path)
            Case "eventlist.asp"
                Dim code As String = If(headers.ContainsKey("Accept-Language"), IO.Path.GetFileName(headers("Accept-Language")), "")
                path = IO.Path.Combine(IO.Path.Combine(IO.Path.GetDirectoryName(path), "eventlist"), code & ".txt")
            Case "update-config.xml"
                Dim components As New IO.DirectoryInfo(IO.Path.Combine(IO.Path.GetDirectoryName(path), "components"))
                Dim config As New XElement("Product", New XElement("BirthdayReminder", New XElement("Components",
                    New XAttribute("url", New Uri(url, "components/").ToString()),
                    From file In components.GetFiles() Select New XElement("Component", New XAttribute("name", file.Name), New XAttribute("size", file.Length)))))
                Return Text.Encoding.UTF8.GetBytes(config.ToString())
        End Select
        Return IO.File.ReadAllBytes(path)
    End Function

    '--------------------------------------------------
    'Name       : SoapCall
    'Purpose    : Answers a call of the service as its generated client sends it (document
    '           : literal, wrapped): <Method><Argument>...</Argument></Method>.
    '--------------------------------------------------
    Private Function SoapCall(ByVal request As XDocument) As String
        Dim method As XElement = request.Root.Element(soapNs + "Body").Elements().First()
        Dim arg As Func(Of String, String) = Function(name) CStr(method.Element(ns + name))
        Dim result As Object
        SyncLock accounts
            Select Case method.Name.LocalName
                Case "AddEvents"
                    Dim events As List(Of XElement) = Account(arg("UserId"))
                    Dim added As XElement() = method.Element(ns + "boList").Elements(ns + "EventBO").ToArray()
                    For Each bo As XElement In added
                        events.RemoveAll(Function(e) SameEvent(e, CStr(bo.Element(ns + "eventType")), CStr(bo.Element(ns + "eventName"))))
                        events.Add(bo)
                    Next
                    result = added.Length & " events saved."
                Case "GetEvents"
                    ' No events: no result, which the client reads as Nothing.
                    Dim events As List(Of XElement) = Account(arg("UserId"))
                    result = If(events.Count = 0, Nothing, CObj(events.ToArray()))
                Case "DeleteEvent"
                    Dim removed As Integer = Account(arg("UserId")).RemoveAll(Function(e) SameEvent(e, arg("EventType"), arg("EventName")))
                    result = If(removed > 0, "Event deleted.", "Exception: No such event.")
                Case "SendEmail"
                    result = SendEmail(arg)
                Case Else
                    ' RegisterCopy and DeactivateLicense: the licence server refuses.
                    result = "false"
            End Select
        End SyncLock
        Dim response As New XElement(ns + (method.Name.LocalName & "Response"))
        If result IsNot Nothing Then response.Add(New XElement(ns + (method.Name.LocalName & "Result"), result))
        Return New XDocument(New XElement(soapNs + "Envelope", New XElement(soapNs + "Body", response))).ToString()
    End Function

    Private Function Account(ByVal userId As String) As List(Of XElement)
        If Not accounts.ContainsKey(userId) Then accounts(userId) = New List(Of XElement)
        Return accounts(userId)
    End Function

    Private Function SameEvent(ByVal bo As XElement, ByVal eventType As String, ByVal eventName As String) As Boolean
        Return CStr(bo.Element(ns + "eventType")) = eventType AndAlso CStr(bo.Element(ns + "eventName")) = eventName
    End Function

    '--------------------------------------------------
    'Name       : SendEmail
    'Purpose    : Writes the greeting as a MIME message file into the outbox: the HTML message
    '           : and the greeting image as its attachment.
    '--------------------------------------------------
    Private Function SendEmail(ByVal arg As Func(Of String, String)) As String
        Dim boundary As String = "greeting-" & Guid.NewGuid().ToString("N")
        Dim mail As New Text.StringBuilder()
        mail.AppendLine("From: " & arg("FromName") & " <" & arg("FromAddress") & ">")
        mail.AppendLine("To: " & arg("ToAddress"))
        mail.AppendLine("Subject: " & arg("Subject"))
        mail.AppendLine("MIME-Version: 1.0")
        mail.AppendLine("Content-Type: multipart/mixed; boundary=""" & boundary & """")
        mail.AppendLine()
        mail.AppendLine("--" & boundary)
        mail.AppendLine("Content-Type: text/html; charset=utf-8")
        mail.AppendLine()
        mail.AppendLine(arg("Message"))
        mail.AppendLine("--" & boundary)
        mail.AppendLine("Content-Type: image/jpeg; name=""greeting.jpg""")
        mail.AppendLine("Content-Disposition: attachment; filename=""greeting.jpg""")
        mail.AppendLine("Content-Transfer-Encoding: base64")
        mail.AppendLine()
        mail.AppendLine(Convert.ToBase64String(Convert.FromBase64String(arg("Attachment")), Base64FormattingOptions.InsertLineBreaks))
        mail.AppendLine("--" & boundary & "--")
        Dim outbox As String = IO.Path.Combine(folder, "outbox")
        IO.Directory.CreateDirectory(outbox)
        mailCount += 1
        IO.File.WriteAllText(IO.Path.Combine(outbox, Date.Now.ToString("yyyyMMdd-HHmmss") & "-" & mailCount & ".eml"), mail.ToString())
        Return "Email Sent Successfully."
    End Function
End Module
