' Writes birthday and anniversary events to a comma-separated file laid out in Yahoo's contact
' import format. Initialise opens the stream that every other method writes to. WriteHeader writes
' the column-name row, WriteBO appends one row per event, and SaveFile closes the stream, so
' callers must keep that order.
Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports System.IO
Imports System.Text
Imports System.Resources
Imports BirthdayReminderUtil.com.jalletix.br.util
Namespace com.jalletix.br.export
Public Class YahooExport
    Implements ExportInterface
    Dim file As FileStream

    Public Sub Initialise(ByVal fileName As String) Implements ExportInterface.Initialise
        Dim fileInfo1 As New FileInfo(fileName)

        ' FileMode.Create truncates an existing file, so its earlier contents are lost.
        file = fileInfo1.Open(FileMode.Create, FileAccess.Write)
    End Sub
    Public Function SaveFile(ByVal fileName As String) As Boolean Implements ExportInterface.SaveFile
        Try
            ' The fileName argument is not used; the stream opened by Initialise is what gets
            ' closed, and any error while closing returns False instead of throwing.
            file.Close()
            file = Nothing
            Return True
        Catch
        End Try
        Return False
    End Function

    Public Sub WriteBO(ByVal bo As BirthdayReminderUtil.com.jalletix.br.bo.EventBO) Implements ExportInterface.WriteBO
        ' The leading empty fields put the name under First, the email under Email, the number
        ' under Mobile and the word mobile under Primary, matching WriteHeader's column order.
        Dim tstring As String = """"
        tstring += bo.eventName
        tstring += """"
        tstring += ",,,,"
        tstring += bo.emailAddress
        tstring += ",,,,,,,,"
        'A contact number on Yahoo Export file is the mobile property
        tstring += bo.contactNumber
        tstring += ",,,mobile,,,,,,,,,,,,,,,,,"

        ' An anniversary gets one extra comma, so its date lands one column after a birthday's,
        ' following the header's Birthday,Anniversary order. Any other event type writes no date.
        If (bo.eventType = "Birthday") Then
            tstring += CStr(bo.eventDate)

        ElseIf (bo.eventType = "Anniversary") Then
            tstring += ","
            tstring += CStr(bo.eventDate)
        End If

        tstring += ControlChars.CrLf

        ' ASCIIEncoding turns each non-ASCII character into a question mark.
        Dim myEncoder As New ASCIIEncoding()
        Dim strBytes() As Byte = myEncoder.GetBytes(tstring)
        file.Write(strBytes, 0, myEncoder.GetByteCount(tstring))
    End Sub

    Public Sub WriteHeader() Implements ExportInterface.WriteHeader
        Dim tstring As String = "First,Middle,Last,Nickname,Email,Category,Distribution Lists,Yahoo! ID,Home,Work,Pager,Fax,Mobile,Other,Yahoo! Phone,Primary,Alternate Email 1,Alternate Email 2,Personal Website,Business Website,Title,Company,Work Address,Work City,Work County,Work PIN Code,Work Country,Home Address,Home Town,Home County,Home PIN Code,Home Country,Birthday,Anniversary,Custom 1,Custom 2,Custom 3,Custom 4,Comments,Messenger ID1,Messenger ID2,Messenger ID3,Messenger ID4,Messenger ID5,Messenger ID6,Messenger ID7,Messenger ID8,Messenger ID9,Skype ID,IRC ID,ICQ ID,Google ID,MSN ID,AIM ID,QQ ID" + ControlChars.CrLf
        Dim myEncoder As New ASCIIEncoding()
        Dim strBytes() As Byte = myEncoder.GetBytes(tstring)
        file.Write(strBytes, 0, myEncoder.GetByteCount(tstring))
    End Sub
End Class
End Namespace
