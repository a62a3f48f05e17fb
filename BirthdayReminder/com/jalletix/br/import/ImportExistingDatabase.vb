' Imports events from a SQLite database file through Mono.Data.Sqlite. ParseFile opens the
' connection and reads the BIRTHDAY table once only to count its rows. It then runs the same query
' again and leaves the new reader on the first row. The getters read that row by column ordinal,
' so the SELECT list and the getters must change together, and Cleanup closes the connection.
Option Strict On 
Imports Mono.Data.Sqlite
Imports System.Data.SqlTypes
Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports BirthdayReminderUtil.com.jalletix.br.util
Namespace com.jalletix.br.import
''' <summary>
''' Reads records from an exported Birthday Reminder database through one forward-only reader. The index
''' arguments are ignored: every getter reads the reader's current row, so callers must call
''' MoveNext between records.
''' </summary>
Public Class ImportExistingDatabase
    Implements ImportInterface

    Dim lineArray() As String
    Dim conn As New SqliteConnection
    ''' <summary>
    ''' Reader left open by ParseFile; every getter and MoveNext work on its current row.
    ''' </summary>
    Dim SQlReader As SqliteDataReader


    Public Function GetContactNumber(ByVal index As Integer) As String Implements ImportInterface.GetContactNumber
        ' Ordinal 4 is ContactNo; a NULL gives an empty string, as in the other string getters.
        If (Not SQlReader.GetValue(4).Equals(DBNull.Value)) Then
            Return CType(SQlReader.GetValue(4), String)
        End If
        Return String.Empty
    End Function

    Public Function GetEmailAddress(ByVal index As Integer) As String Implements ImportInterface.GetEmailAddress
        If (Not SQlReader.GetValue(5).Equals(DBNull.Value)) Then
            Return CType(SQlReader.GetValue(5), String)
        End If
        Return String.Empty
    End Function

    Public Function GetEventDate(ByVal index As Integer) As Date Implements ImportInterface.GetEventDate

        ' A NULL date falls back to today.
        If (Not SQlReader.GetValue(3).Equals(DBNull.Value)) Then
            Return CType(SQlReader.GetValue(3), Date)
        End If
        Return Date.Today()
    End Function

    Public Function GetEventName(ByVal index As Integer) As String Implements ImportInterface.GetEventName
        If (Not SQlReader.GetValue(1).Equals(DBNull.Value)) Then
            Return CType(SQlReader.GetValue(1), String)
        End If
        Return String.Empty
    End Function

    Public Function GetEventType(ByVal index As Integer) As String Implements ImportInterface.GetEventType
        If (Not SQlReader.GetValue(2).Equals(DBNull.Value)) Then
            Return CType(SQlReader.GetValue(2), String)
        End If
        Return String.Empty
    End Function

    Public Function GetPhotoPath(ByVal index As Integer) As String Implements ImportInterface.GetPhotoPath
        If (Not SQlReader.GetValue(6).Equals(DBNull.Value)) Then
            Return CType(SQlReader.GetValue(6), String)
        End If
        Return String.Empty
    End Function

    Public Function GetRemindOn(ByVal index As Integer) As Integer Implements ImportInterface.GetRemindOn
        If (Not SQlReader.GetValue(7).Equals(DBNull.Value)) Then
            Return CType(SQlReader.GetValue(7), Integer)
        End If
        Return 0
    End Function

    Public Function GetShowHint(ByVal index As Integer) As Boolean Implements ImportInterface.GetShowHint
        ' AndAlso stops at a NULL, so a missing ShowHint is False and never reaches the Boolean
        ' conversion. UseYear, at ordinal 8, works the same way.
        Return (Not SQlReader.GetValue(9).Equals(DBNull.Value)) AndAlso CType(SQlReader.GetValue(9), Boolean)
    End Function

    Public Function GetUseYear(ByVal index As Integer) As Boolean Implements ImportInterface.GetUseYear
        Return (Not SQlReader.GetValue(8).Equals(DBNull.Value)) AndAlso CType(SQlReader.GetValue(8), Boolean)
    End Function

    Public Function GetPhotoImage(ByVal index As Integer) As Byte() Implements ImportInterface.GetPhotoImage

        If (Not SQlReader.GetValue(10).Equals(DBNull.Value)) Then
            Return CType(SQlReader.GetValue(10), Byte())
        End If
        Return Nothing
    End Function

    Public Function ParseFile(ByVal fileName As String) As Integer Implements ImportInterface.ParseFile

        Dbopen(fileName)
        ' The ordinals are 0 PersonId, 1 Name, 2 EventType, 3 Date, 4 ContactNo, 5 Email, 6 Photo,
        ' 7 RemindOn, 8 UseYear, 9 ShowHint and 10 Image; no getter reads PersonId.
        Dim SQlQuery As String = "SELECT PersonId, Name, EventType, [Date], ContactNo, Email, Photo, RemindOn, UseYear, ShowHint, Image FROM BIRTHDAY"
        Dim command As New SqliteCommand(SQlQuery, conn)
        SQlReader = command.ExecuteReader
        Dim count As Integer = 0
        While SQlReader.Read()
            count += 1
        End While
        ' The reader is forward-only and the counting pass used it up, so it is closed and the
        ' command is run again.
        SQlReader.Close()
        SQlReader = Nothing
        SQlReader = command.ExecuteReader()
        ' Starting on the first row lets callers read record 0 before any MoveNext, and with 3
        ' rows two MoveNext calls reach the last one. With no rows the count is 0 and there is no
        ' current row for the getters to read.
        SQlReader.Read() 'Move to the first record

        Return count
    End Function

    Public Function Cleanup() As Boolean Implements ImportInterface.Cleanup
        lineArray = Nothing
        Dbclose()
        Return True
    End Function

    Private Function GetTokens(ByVal CSVstr As String) As String()
        'Call this function to get the elements in the commma separated line
        CSVstr = CSVstr.Replace("""", "")
        Return CSVstr.Split(","c)
    End Function

    Public Sub Dbopen(ByVal fileName As String)
        ' The file name is the Data Source of the connection string.
        conn.ConnectionString = "Data Source=" + fileName
        conn.Open()
    End Sub
    Public Sub Dbclose()
        If Not conn Is Nothing Then
            ' Only an open connection is closed and disposed; once conn is Nothing, later calls do
            ' nothing.
            If conn.State = ConnectionState.Open Then
                conn.Close()
                conn.Dispose()
                conn = Nothing
            End If
        End If
    End Sub
    Public Sub MoveNext() Implements ImportInterface.MoveNext
        ' The result of Read is ignored, so moving past the last row is not reported here.
        SQlReader.Read()
    End Sub


End Class
End Namespace
