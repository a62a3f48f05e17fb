Namespace com.jalletix.br.import
''' <summary>
'''  Class which implements the ImportInterface for yahoo import.
''' </summary>
''' <remarks></remarks>
Public Class YahooImport
    Implements ImportInterface

    ''' <summary>
    ''' Raw CSV lines as read. Element 0 is the header, so contact index i is at element i + 1. The
    ''' last element stays Nothing because each ReDim leaves one spare slot.
    ''' </summary>
    Private lineArray As String()

    ''' <summary>
    '''  Releases respurces used during import
    ''' </summary>
    ''' <returns>false</returns>
    ''' <remarks>
    ''' </remarks>
    Public Function Cleanup() As Boolean Implements ImportInterface.Cleanup
        ' Get calls read lineArray, so ParseFile must run again after this.
        lineArray = Nothing
        Return True
    End Function
    ''' <summary>
    '''  Gets the contactNumber of the beneficiary at a given index. This would be the number on which the beneficiary would be wished on his/her event. This could be the mobile, home or work number. 
    ''' </summary>
    ''' <param name="index">Gets the index in the list of all contacts in the yahoo exported file</param>
    ''' <returns>A string which is contains the series of digits in the contact number. Returns empty string if no number is found at the index</returns>
    ''' <remarks></remarks>
    Public Function GetContactNumber(ByVal index As Integer) As String Implements ImportInterface.GetContactNumber
        Dim tokens As String()
        ' Tokens follow the header order: 8 is Home, 9 Work, 12 Mobile, 13 Other and 15 Primary.
        tokens = GetTokens(CStr(lineArray.GetValue(index + 1)))
        ' Fewer than 16 tokens means the Primary column is absent, so no number is returned.
        If tokens.Length > 15 Then
            Dim temp As String
            temp = CStr(tokens.GetValue(15))
            If temp = "mobile" Then
                Return CStr(tokens.GetValue(12))
            End If
            If temp = "work" Then
                Return CStr(tokens.GetValue(9))
            End If
            If temp = "home" Then
                Return CStr(tokens.GetValue(8))
            End If
            ' A Primary value other than mobile, work or home falls back to the Other column.
            Return CStr(tokens.GetValue(13))
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    '''  Gets the email address of the beneficiary at a given index. This could be one or more email addresses for the beneficiaries. 
    ''' </summary>
    ''' <param name="index">Gets the index in the list of all contacts in the yahoo exported file</param>
    ''' <returns>A string which is contains the the email address of the beneficiary. Returns empty string if no email is found at the index</returns>
    ''' <remarks></remarks>
    Public Function GetEmailAddress(ByVal index As Integer) As String Implements ImportInterface.GetEmailAddress
        Dim line As String
        Dim tokens As String()
        line = CStr(lineArray.GetValue(index + 1))
        tokens = GetTokens(line)
        Dim email As String
        ' Column 4 is Email. This line needs at least 5 tokens and the fallback below at least 8,
        ' or GetValue throws.
        email = CStr(tokens.GetValue(4))
        If email = "" Then
            ' Builds the address from the Yahoo! ID column, so an empty ID yields "@yahoo.com".
            email = CStr(tokens.GetValue(7) & "@yahoo.com")
        End If
        Return email
    End Function

    ''' <summary>
    '''   Gets the event date of the beneficiary at the given index.
    ''' </summary>
    ''' <param name="index">Gets the index in the list of all contacts in the yahoo exported file</param>
    ''' <returns>A Date object containing the day and the month of the event of the beneficiary.</returns>
    ''' <remarks></remarks>
    Public Function GetEventDate(ByVal index As Integer) As Date Implements ImportInterface.GetEventDate
        Dim tokens As String()
        tokens = GetTokens(CStr(lineArray.GetValue(index + 1)))
        ' Column 32 is Birthday and 33 is Anniversary, and Birthday wins when both are filled. A
        ' missing, empty or unparsable date gives today.
        If tokens.Length > 32 Then
            Dim mydate As String
            mydate = CStr(tokens.GetValue(32))
            If mydate <> "" Then
                Dim dateVar As Date = Date.Today()
                Try
                    ' Parsing follows the current culture, so "03/04/1990" is 3 April or 4 March
                    ' depending on the machine.
                    dateVar = Date.Parse(mydate)
                Catch e As Exception
                    dateVar = Date.Today()
                End Try
                Return dateVar
            Else
                mydate = If(tokens.Length > 33, CStr(tokens.GetValue(33)), "")
                If mydate <> "" Then
                    Dim dateVar As Date = Date.Today()
                    Try
                        dateVar = Date.Parse(mydate)
                    Catch e As Exception
                        dateVar = Date.Today()
                    End Try
                    Return dateVar
                End If
                Return Date.Today()
            End If
        Else
            Return Date.Today()
        End If

    End Function

    ''' <summary>
    '''  Gets the event name or title of the beneficiary at a given index. This would usually be the complete name of the beneficiary.
    ''' </summary>
    ''' <param name="index">Gets the index in the list of all contacts in the yahoo exported file</param>
    ''' <returns>A string which is contains the complete name of the beneficiary. Returns empty string if no name is found at the index</returns>
    ''' <remarks></remarks>
    Public Function GetEventName(ByVal index As Integer) As String Implements ImportInterface.GetEventName
        Dim eventName As String
        Dim tokens As String()
        tokens = GetTokens(CStr(lineArray.GetValue(index + 1)))
        ' Column 0 is First and 2 is Last, and Middle is not used. Trim drops the space when
        ' either part is empty, and both empty give "".
        eventName = CStr(tokens.GetValue(0) & " " & tokens.GetValue(2))
        eventName = eventName.Trim()
        Return eventName
    End Function

    ''' <summary>
    '''  Gets the event type of the beneficiary at a given index. This could be Birthday or Anniversary. 
    ''' </summary>
    ''' <param name="index">Gets the index in the list of all contacts in the yahoo exported file</param>
    ''' <returns>A string which specifies the type of the event.</returns>
    ''' <remarks></remarks>
    Public Function GetEventType(ByVal index As Integer) As String Implements ImportInterface.GetEventType
        Dim tokens As String()
        tokens = GetTokens(CStr(lineArray.GetValue(index + 1)))
        ' Only a non-empty Anniversary column makes the type Anniversary. Everything else,
        ' including short lines, is Birthday.
        If tokens.Length > 33 Then
            Dim type As String
            type = CStr(tokens.GetValue(33))
            If type <> "" Then
                Return "Anniversary"
            Else
                Return "Birthday"
            End If
        Else
            Return "Birthday"
        End If
    End Function
    ''' <summary>
    ''' The photo path is not available in Yahoo!. so it returns a blank string
    ''' </summary>
    ''' <param name="index">Gets the index in the list of all contacts in the yahoo exported file</param>
    ''' <returns>A blank string</returns>
    ''' <remarks></remarks>
    Public Function GetPhotoPath(ByVal index As Integer) As String Implements ImportInterface.GetPhotoPath
        Return ""
    End Function

    ''' <summary>
    '''  Not applicable. Hence returns 0
    ''' </summary>
    ''' <param name="index">Gets the index in the list of all contacts in the yahoo exported file</param>
    ''' <returns>a 0 (zero)</returns>
    ''' <remarks></remarks>
    Public Function GetRemindOn(ByVal index As Integer) As Integer Implements ImportInterface.GetRemindOn
        Return 0
    End Function
    ''' <summary>
    '''  Not used. Always returns true
    ''' </summary>
    ''' <param name="index">Gets the index in the list of all contacts in the yahoo exported file</param>
    ''' <returns>a true</returns>
    ''' <remarks></remarks>
    Public Function GetShowHint(ByVal index As Integer) As Boolean Implements ImportInterface.GetShowHint
        Return True
    End Function

    ''' <summary>
    '''  Not used. Hence returns true
    ''' </summary>
    ''' <param name="index">Gets the index in the list of all contacts in the yahoo exported file</param>
    ''' <returns>Always returns true.</returns>
    ''' <remarks></remarks>
    Public Function GetUseYear(ByVal index As Integer) As Boolean Implements ImportInterface.GetUseYear
        Return True
    End Function

    ''' <summary>
    ''' Parses the yahoo export file and stores the file in the memory. 
    ''' </summary>
    ''' <param name="fileName">Gets full path of the yahoo export file</param>
    ''' <returns>Returns number of entries/nodes. Returns -1 if the exported file is empty</returns>
    ''' <remarks>All import providers will store the exported file in memory for easy access.</remarks>
    Public Function ParseFile(ByVal fileName As String) As Integer Implements ImportInterface.ParseFile
        Dim file As IO.FileInfo
        file = New IO.FileInfo(fileName)

        Dim streamReader As IO.StreamReader
        streamReader = file.OpenText()
        Dim count As Integer
        count = 1
        Do
            Dim line As String
            line = streamReader.ReadLine()
            ' ReadLine gives Nothing at end of file, which compares equal to "" here. Reading
            ' therefore stops there, and also at the first blank line even if rows follow it.
            If line <> "" Then
                ' The header must match the Yahoo! export exactly, because every getter reads
                ' columns by position.
                If (count = 1 And Not (line = "First,Middle,Last,Nickname,Email,Category,Distribution Lists,Yahoo! ID,Home,Work,Pager,Fax,Mobile,Other,Yahoo! Phone,Primary,Alternate Email 1,Alternate Email 2,Personal Website,Business Website,Title,Company,Work Address,Work City,Work County,Work PIN Code,Work Country,Home Address,Home Town,Home County,Home PIN Code,Home Country,Birthday,Anniversary,Custom 1,Custom 2,Custom 3,Custom 4,Comments,Messenger ID1,Messenger ID2,Messenger ID3,Messenger ID4,Messenger ID5,Messenger ID6,Messenger ID7,Messenger ID8,Messenger ID9,Skype ID,IRC ID,ICQ ID,Google ID,MSN ID,AIM ID,QQ ID")) Then
                    streamReader.Close()
                    Err.Raise(6000, "YahooImport", "Invalid Yahoo! CSV File. Please export a proper file from Yahoo!. Make sure you use Yahoo! CSV format to export.")
                End If
                ' Grows the array by one per line. The upper bound count leaves a spare slot for
                ' the next line.
                ReDim Preserve lineArray(count)
                lineArray.SetValue(line, count - 1)
                count = count + 1
            Else
                streamReader.Close()
                streamReader = Nothing
            End If

        Loop While Not streamReader Is Nothing
        ' count is one past the number of stored lines, header included. For example, a header
        ' plus 3 contacts ends with count 5 and returns 3. A header alone returns 0 and an empty
        ' file returns -1.
        Return count - 2
    End Function

    Private Function GetTokens(ByVal CSVstr As String) As String()
        ' Splits on every comma outside quotes, and removes the quotes.
        Dim tokens As New List(Of String), token As String = "", quoted As Boolean = False
        For Each c As Char In CSVstr
            If c = """"c Then
                quoted = Not quoted
            ElseIf c = ","c And Not quoted Then
                tokens.Add(token)
                token = ""
            Else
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
    ''' Values are read by index, so there is no cursor to advance.
    ''' </summary>
    Public Sub MoveNext() Implements ImportInterface.MoveNext

    End Sub

End Class
End Namespace
