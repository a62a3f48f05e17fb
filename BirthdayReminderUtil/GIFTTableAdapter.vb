Imports Mono.Data.Sqlite

Namespace BirthdayReminderDataSetTableAdapters
''' <summary>
''' Reads the gift hints of the GIFT table in the same database as BIRTHDAYTableAdapter.
''' </summary>
Public Class GIFTTableAdapter
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Each call opens its own connection through BIRTHDAYTableAdapter.CreateConnection. The count
    ''' comes back as the raw ExecuteScalar object, and the caller must convert it.
    ''' </summary>
    Public Function GetGiftHintCount() As Object
        Using conn As SqliteConnection = BIRTHDAYTableAdapter.CreateConnection(), cmd As New SqliteCommand("SELECT COUNT(*) FROM GIFT", conn)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Returns an empty table, not an error, when no gift has the given id.
    ''' </summary>
    Public Function GetGiftHintDesc(ByVal giftId As Integer) As BirthdayReminderDataSet.GIFTDataTable
        Dim table As New BirthdayReminderDataSet.GIFTDataTable
        Using conn As SqliteConnection = BIRTHDAYTableAdapter.CreateConnection(), cmd As New SqliteCommand("SELECT GiftID, GiftDesc FROM GIFT WHERE GiftID = @GiftID", conn), adapter As New SqliteDataAdapter(cmd)
            ' The parameter must be added before Fill, because the adapter runs this command
            ' inside Fill.
            cmd.Parameters.AddWithValue("@GiftID", giftId)
            adapter.Fill(table)
        End Using
        Return table
    End Function
End Class
End Namespace
