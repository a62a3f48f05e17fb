Imports Mono.Data.Sqlite

Namespace BirthdayReminderDataSetTableAdapters
''' <summary>
''' Reads and writes the BIRTHDAY table of Database\birthday.mdb, an SQLite file in the data
''' directory (the program's folder unless the AppDomain's "DataDirectory" says otherwise).
''' </summary>
Public Class BIRTHDAYTableAdapter
    Inherits System.ComponentModel.Component

    Private Const SELECT_EVENTS As String = "SELECT PersonId, Name, EventType, [Date], ContactNo, Email, Photo, RemindOn, UseYear, ShowHint, Image FROM BIRTHDAY"
    Private Shared ReadOnly DATA_COLUMNS As String() = {"Name", "EventType", "Date", "ContactNo", "Email", "Photo", "RemindOn", "UseYear", "ShowHint", "Image"}

    '--------------------------------------------------
    'Name       : CreateConnection
    'Purpose    : Opens the database, making it from Database\birthday.sql beside the program
    '           : when the file is missing.
    'Returns    : The open connection
    '--------------------------------------------------
    Friend Shared Function CreateConnection() As SqliteConnection
        Dim folder As String = CStr(AppDomain.CurrentDomain.GetData("DataDirectory"))
        If String.IsNullOrEmpty(folder) Then folder = AppDomain.CurrentDomain.BaseDirectory
        Dim file As String = IO.Path.Combine(IO.Path.Combine(folder, "Database"), "birthday.mdb")
        Dim script As String = Nothing
        If Not IO.File.Exists(file) Then
            script = IO.File.ReadAllText(IO.Path.Combine(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database"), "birthday.sql"))
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(file))
        End If
        Dim conn As New SqliteConnection("Data Source=" & file)
        conn.Open()
        If script IsNot Nothing Then
            Using cmd As New SqliteCommand(script, conn)
                cmd.ExecuteNonQuery()
            End Using
        End If
        Return conn
    End Function

    Private Function Fill(ByVal sql As String, ByVal ParamArray values As Object()) As BirthdayReminderDataSet.BIRTHDAYDataTable
        Dim table As New BirthdayReminderDataSet.BIRTHDAYDataTable
        Using conn As SqliteConnection = CreateConnection(), cmd As New SqliteCommand(sql, conn), adapter As New SqliteDataAdapter(cmd)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            adapter.Fill(table)
        End Using
        Return table
    End Function

    Public Function GetAllEvents() As BirthdayReminderDataSet.BIRTHDAYDataTable
        Return Fill(SELECT_EVENTS)
    End Function

    Public Function GetEventByPersonId(ByVal personId As Integer) As BirthdayReminderDataSet.BIRTHDAYDataTable
        Return Fill(SELECT_EVENTS & " WHERE PersonId = @p0", personId)
    End Function

    Public Function GetEventByNameType(ByVal name As String, ByVal eventType As String) As BirthdayReminderDataSet.BIRTHDAYDataTable
        Return Fill(SELECT_EVENTS & " WHERE Name = @p0 AND EventType = @p1", name, eventType)
    End Function

    '--------------------------------------------------
    'Name       : GetLastPersonId
    'Purpose    : The last id the table gave out, also when that row has since been deleted
    'Returns    : The id, or 0 before the first insert
    '--------------------------------------------------
    Public Function GetLastPersonId() As Integer
        Using conn As SqliteConnection = CreateConnection(), cmd As New SqliteCommand("SELECT seq FROM sqlite_sequence WHERE name = @name", conn)
            cmd.Parameters.AddWithValue("@name", "BIRTHDAY")
            Dim last As Object = cmd.ExecuteScalar()
            If last Is Nothing OrElse IsDBNull(last) Then Return 0
            Return CInt(last)
        End Using
    End Function

    '--------------------------------------------------
    'Name       : Update
    'Purpose    : Writes the table's added, changed and deleted rows. New rows get their id from
    '           : the database, in the order they stand in the table.
    'Returns    : The number of rows written
    '--------------------------------------------------
    Public Function Update(ByVal dataTable As BirthdayReminderDataSet.BIRTHDAYDataTable) As Integer
        Using conn As SqliteConnection = CreateConnection(), adapter As New SqliteDataAdapter()
            adapter.InsertCommand = MapCommand(conn, "INSERT INTO BIRTHDAY (Name, EventType, [Date], ContactNo, Email, Photo, RemindOn, UseYear, ShowHint, Image) VALUES (@Name, @EventType, @Date, @ContactNo, @Email, @Photo, @RemindOn, @UseYear, @ShowHint, @Image)", DATA_COLUMNS)
            adapter.UpdateCommand = MapCommand(conn, "UPDATE BIRTHDAY SET Name = @Name, EventType = @EventType, [Date] = @Date, ContactNo = @ContactNo, Email = @Email, Photo = @Photo, RemindOn = @RemindOn, UseYear = @UseYear, ShowHint = @ShowHint, Image = @Image WHERE PersonId = @PersonId", DATA_COLUMNS)
            adapter.UpdateCommand.Parameters.Add(New SqliteParameter("@PersonId", DbType.Int32, "PersonId") With {.SourceVersion = DataRowVersion.Original})
            adapter.DeleteCommand = MapCommand(conn, "DELETE FROM BIRTHDAY WHERE PersonId = @PersonId", New String() {})
            adapter.DeleteCommand.Parameters.Add(New SqliteParameter("@PersonId", DbType.Int32, "PersonId") With {.SourceVersion = DataRowVersion.Original})
            Return adapter.Update(dataTable)
        End Using
    End Function

    Private Shared Function MapCommand(ByVal conn As SqliteConnection, ByVal sql As String, ByVal columns As String()) As SqliteCommand
        Dim cmd As New SqliteCommand(sql, conn)
        cmd.UpdatedRowSource = UpdateRowSource.None
        For Each column As String In columns
            cmd.Parameters.Add(New SqliteParameter("@" & column) With {.SourceColumn = column})
        Next
        Return cmd
    End Function
End Class
End Namespace
