' Writes a contact list as comma-separated text. Initialise creates or overwrites the file and
' keeps the stream open, WriteHeader adds the title line, each WriteBO appends a line, and
' SaveFile closes the stream. Text is ASCII-encoded, so characters outside ASCII become question
' marks.
Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports System.Text
Imports System.IO

Namespace com.jalletix.br.export
Public Class GmailExport : Implements ExportInterface
    Dim file As FileStream
    Dim count As Integer = 0

    Public Sub Initialise(ByVal fileName As String) Implements ExportInterface.Initialise
        Dim fi As New FileInfo(fileName)
        file = fi.Create
    End Sub

    Public Function SaveFile(ByVal fileName As String) As Boolean Implements ExportInterface.SaveFile
        On Error GoTo ErrorHandle
        ' The fileName argument is unused, because output goes to the stream opened in Initialise.
        file.Close()
        file = Nothing
        Return True
ErrorHandle:
        Return False
    End Function

    Public Sub WriteBO(ByVal bo As EventBO) Implements ExportInterface.WriteBO
        Dim str As String = ""

        str &= """" & bo.eventName & """"
        str &= ","
        str &= bo.emailAddress
        ' The name and the notes are quoted so a comma in them stays in one column, e.g.
        ' "Birthday: 01/02/2000".
        str &= ",""" & bo.eventType & ": " & bo.eventDate.ToShortDateString & """"
        str &= vbNewLine

        Dim ascii As New ASCIIEncoding
        file.Write(ascii.GetBytes(str), 0, ascii.GetByteCount(str))
        count = count + ascii.GetByteCount(str)
    End Sub

    Public Sub WriteHeader() Implements ExportInterface.WriteHeader

        Dim str As String = "Name,E-mail,Notes" & vbNewLine
        Dim ascii As New ASCIIEncoding
        ' count is used as the offset into the header's bytes, so the whole header is only written
        ' when count is still zero.
        file.Write(ascii.GetBytes(str), count, ascii.GetByteCount(str))
        count = count + ascii.GetByteCount(str)


    End Sub
End Class
End Namespace
