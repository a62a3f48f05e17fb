' Downloads a list of popular events from a fixed web service and imports them. ParseFile fetches
' the whole response and splits it on # into records. Each getter splits record index, with no
' header offset, on commas after removing its quotes. Type, name and email come from fields 0 to
' 2, and day, month and year come from fields 3 to 5.
Imports BirthdayReminderUtil.com.jalletix.br.util
Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports System.IO
Imports System.Net
Namespace com.jalletix.br.import
Public Class PopularEventImport
    Implements ImportInterface

    Dim lineArray() As String
    Public Function GetContactNumber(ByVal index As Integer) As String Implements ImportInterface.GetContactNumber
        Return "-Not Available-"
    End Function

    Public Function GetEmailAddress(ByVal index As Integer) As String Implements ImportInterface.GetEmailAddress
        Return GetTokens(CType(lineArray.GetValue(index), String)).GetValue(2).ToString.Trim
    End Function

    Public Function GetEventDate(ByVal index As Integer) As Date Implements ImportInterface.GetEventDate
        Dim line As String = lineArray.GetValue(index)

        Dim tokens() As String = GetTokens(line)
        ' Integer.Parse accepts surrounding spaces. A non-numeric part throws FormatException, and
        ' a day or month out of range throws from the Date constructor.
        Dim year As Integer = Integer.Parse(tokens.GetValue(5))
        Dim month As Integer = Integer.Parse(tokens.GetValue(4))
        Dim day As Integer = Integer.Parse(tokens.GetValue(3))
        Dim eventdate As Date = New Date(year, month, day)
        Return eventdate
    End Function

    Public Function GetEventName(ByVal index As Integer) As String Implements ImportInterface.GetEventName
        Return GetTokens(CType(lineArray.GetValue(index), String)).GetValue(1).ToString.Trim
    End Function

    Public Function GetEventType(ByVal index As Integer) As String Implements ImportInterface.GetEventType
        Return GetTokens(CType(lineArray.GetValue(index), String)).GetValue(0).ToString.Trim
    End Function

    Public Function GetPhotoPath(ByVal index As Integer) As String Implements ImportInterface.GetPhotoPath
        Return ""
    End Function

    Public Function GetRemindOn(ByVal index As Integer) As Integer Implements ImportInterface.GetRemindOn
        ' Every record gets the same reminder, hint and year settings.
        Return 1
    End Function

    Public Function GetShowHint(ByVal index As Integer) As Boolean Implements ImportInterface.GetShowHint
        Return False
    End Function

    Public Function GetUseYear(ByVal index As Integer) As Boolean Implements ImportInterface.GetUseYear
        Return False
    End Function

    Public Function ParseFile(ByVal fileName As String) As Integer Implements ImportInterface.ParseFile
        Dim myHttWebRequest As HttpWebRequest = _
        CType(WebRequest.Create("http://www.eventlist.example/birthday_reminder/eventlist.asp"), HttpWebRequest)
        ' Here fileName is not a file: it is sent as the value of the Accept-Language request
        ' header.
        myHttWebRequest.Headers.Set(HttpRequestHeader.AcceptLanguage, fileName)

        'Now getting the webresponse from the webrequest
        Dim myHttpWebResponse As HttpWebResponse = _
            CType(myHttWebRequest.GetResponse(), HttpWebResponse)
        'Use the response to read from the web server - get the response 
        Dim myResponseStream As Stream = myHttpWebResponse.GetResponseStream()
        Dim myStreamReader As New StreamReader(myResponseStream)
        Dim strResult As String
        strResult = myStreamReader.ReadToEnd
        myHttpWebResponse.Close()

        ' The count is the number of #-separated pieces, so an empty body still gives 1 and a body
        ' ending in # gives an empty last piece.
        lineArray = strResult.Split("#")
        Return lineArray.Length
    End Function

    Public Function Cleanup() As Boolean Implements ImportInterface.Cleanup
        lineArray = Nothing
        Return True
    End Function

    Private Function GetTokens(ByVal CSVstr As String) As String()
        CSVstr = CSVstr.Replace("""", "")
        ' Quotes are removed first, so every comma separates fields, including commas that were
        ' inside quotes.
        Return CSVstr.Split(",")
    End Function

    Public Function GetPhotoImage(ByVal index As Integer) As Byte() Implements ImportInterface.GetPhotoImage
        Return Nothing
    End Function

    ''' <summary>
    ''' Records are addressed by index, so there is no cursor to advance.
    ''' </summary>
    Public Sub MoveNext() Implements ImportInterface.MoveNext

    End Sub
End Class
End Namespace
