' Imports contacts from a Gmail CSV export whose header reads Name, E-mail, Notes. ParseFile loads
' the file into lineArray, one entry per record, and keeps the header at entry 0. Every getter
' therefore reads entry index + 1 and splits it with GetTokens. The name and email come from the
' first two fields, and the event date is pulled from a Birthday line inside Notes.
Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports BirthdayReminderUtil.com.jalletix.br.util
Imports System.io
Namespace com.jalletix.br.import
Public Class GmailImport
    Implements ImportInterface

    ''' <summary>
    ''' Raw records, header first; filled by ParseFile and cleared by Cleanup.
    ''' </summary>
    Dim lineArray() As String
    Public Function GetContactNumber(ByVal index As Integer) As String Implements ImportInterface.GetContactNumber
        Return String.Empty
    End Function

    Public Function GetEmailAddress(ByVal index As Integer) As String Implements ImportInterface.GetEmailAddress
        ' The line is split on every comma outside quotes, and the quotes are stripped.
        Return GetTokens(CType(lineArray.GetValue(index + 1), String)).GetValue(1)
    End Function

    Public Function GetEventDate(ByVal index As Integer) As Date Implements ImportInterface.GetEventDate
        Dim strNotes As String = GetTokens(CType(lineArray.GetValue(index + 1), String)).GetValue(2)

        If (Not strNotes = "") Then
            strNotes = strNotes.Replace("""", "")

            ' The first line in Notes that starts with Birthday and whose text after the colon is
            ' not 0/0/00 decides the date; the text after the colon is trimmed and parsed.
            ' Unparseable text gives today, and so does a Notes field with no usable Birthday
            ' line.
            Dim line() As String = strNotes.Split(ControlChars.CrLf)
            Dim ctr As Integer = 0
            For ctr = 0 To line.Length - 1
                If line(ctr).Trim.StartsWith("Birthday") Then
                    Dim tokens() As String = line(ctr).Trim.Split(":")
                    If Not tokens(1).Trim = "0/0/00" Then
                        Dim eventDate As Date = Date.Today
                        Try
                            eventDate = Date.Parse(tokens(1).Trim)
                        Catch ex As Exception
                            eventDate = Date.Today
                        End Try

                        Return eventDate
                    End If
                End If
            Next
        End If
        Return Date.Today
    End Function

    Public Function GetEventName(ByVal index As Integer) As String Implements ImportInterface.GetEventName
        Return GetTokens(CType(lineArray.GetValue(index + 1), String)).GetValue(0)
    End Function

    Public Function GetEventType(ByVal index As Integer) As String Implements ImportInterface.GetEventType
        ' Every Gmail contact is imported as a birthday.
        Return "Birthday"
    End Function

    Public Function GetPhotoPath(ByVal index As Integer) As String Implements ImportInterface.GetPhotoPath
        Return ""
    End Function

    Public Function GetRemindOn(ByVal index As Integer) As Integer Implements ImportInterface.GetRemindOn
        Return 0
    End Function

    Public Function GetShowHint(ByVal index As Integer) As Boolean Implements ImportInterface.GetShowHint
        Return True
    End Function

    Public Function GetUseYear(ByVal index As Integer) As Boolean Implements ImportInterface.GetUseYear
        Return True
    End Function

    Public Function ParseFile(ByVal fileName As String) As Integer Implements ImportInterface.ParseFile
        Dim fileInfo1 As New FileInfo(fileName)
        Dim objstreamreader As StreamReader
        Dim line As String
        objstreamreader = fileInfo1.OpenText
        Dim ctr = 1
        Do

            line = objstreamreader.ReadLine
            ' ReadLine returns Nothing at end of file, which VB compares equal to an empty string,
            ' so reading stops at the end or at the first blank line, whichever comes first.
            If Not line = "" Then

                ' Only the first line is checked: with its quotes removed it must read exactly
                ' Name,E-mail,Notes, otherwise the reader is closed and error 6000 is raised.
                If ctr = 1 Then
                    line = line.Replace("""", "")
                    If Not line = "Name,E-mail,Notes" Then
                        objstreamreader.Close()
                        Err.Raise(6000, "GmailImport", "Invalid Gmail CSV File. Please export a proper file from gmail")
                    End If
                End If
                ' Redimensioning to upper bound ctr leaves one spare slot after the entry stored
                ' below.
                ReDim Preserve lineArray(ctr)
                ' A Notes field that opens with a quote but does not close on this line spans
                ' several physical lines. These are joined with CrLf until a line ends with a
                ' quote, or the file ends.
                If IsMultilineString(line) Then
                    While Not IsEndingLine(line) And objstreamreader.Peek() >= 0
                        line += ControlChars.CrLf
                        line += objstreamreader.ReadLine
                    End While

                End If
                lineArray(ctr - 1) = line
                ' After the header and three contacts ctr is 5, so ParseFile returns 5 - 2 = 3.
                ctr += 1
            Else
                objstreamreader.Close()
                objstreamreader = Nothing
            End If

        Loop While Not objstreamreader Is Nothing

        'Return the actual number of contacts. No need to count the first line thats why returning the count as a number less than 2

        Return ctr - 2
    End Function

    Public Function Cleanup() As Boolean Implements ImportInterface.Cleanup
        lineArray = Nothing
        Return True
    End Function

    Private Function GetTokens(ByVal CSVstr As String, Optional ByVal replaceQuote As Boolean = True) As String()
        Dim tokens As New List(Of String), token As String = "", quoted As Boolean = False
        For Each c As Char In CSVstr
            If c = """"c Then quoted = Not quoted
            If c = ","c And Not quoted Then
                tokens.Add(token)
                token = ""
            ElseIf Not (replaceQuote And c = """"c) Then
                token &= c
            End If
        Next
        tokens.Add(token)
        Return tokens.ToArray()
    End Function

    Public Function GetPhotoImage(ByVal index As Integer) As Byte() Implements ImportInterface.GetPhotoImage
        Return Nothing
    End Function

    ''' <summary>
    ''' Records are addressed by index, so there is no cursor to advance.
    ''' </summary>
    Public Sub MoveNext() Implements ImportInterface.MoveNext

    End Sub

    Public Function IsMultilineString(ByVal strLine As String) As Boolean
        ' Quotes are kept here so that the Notes field shows whether it opens with a quote that
        ' this line never closes.
        Dim strNotes As String = GetTokens(strLine, False).GetValue(2)
        If strNotes.StartsWith("""") Then
            If strNotes.EndsWith("""") Then
                Return False
            Else
                Return True
            End If
        End If
        Return False
    End Function

    Public Function IsEndingLine(ByVal strLine As String) As Boolean
        ' The check is made on the whole joined record, so the first physical line that ends in a
        ' quote ends the Notes field.
        If strLine.EndsWith("""") Then
            Return True
        End If
        Return False

    End Function
End Class
End Namespace
