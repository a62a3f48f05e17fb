Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports BirthdayReminderUtil.com.jalletix.br.util
Imports BirthdayReminderUtil.BirthdayReminderDataSetTableAdapters
Namespace com.jalletix.br.dao
''' <summary>
''' Reads gift hints through the generated GIFT table adapter, creating a new adapter in each call,
''' so the methods share no state and need no set-up order.
''' </summary>
Public Class GiftHintDAO
    Public Function GetGiftIdeaCount() As Integer
        Dim adapter As New BirthdayReminderDataSetTableAdapters.GIFTTableAdapter

        ' The adapter's scalar count is converted to Integer before it is returned.
        Return CType(adapter.GetGiftHintCount(), Integer)
    End Function
    ''' <summary>
    ''' Returns the first row's description, or an empty string when the adapter gives back no
    ''' row.
    ''' </summary>
    Public Function GetGiftHint(ByVal rowId As Integer) As String
        Dim adapter As New BirthdayReminderDataSetTableAdapters.GIFTTableAdapter
        Dim result As String = ""

        Dim resultSet As BirthdayReminderDataSet.GIFTDataTable = adapter.GetGiftHintDesc(rowId)
        If resultSet IsNot Nothing AndAlso resultSet.Count > 0 Then
            ' When several rows come back for the id, only the first one's description is used.
            result = resultSet(0).GiftDesc
        End If
        Return result

    End Function
End Class
End Namespace
