Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports BirthdayReminderUtil.com.jalletix.br.dao

''' <summary>
''' The event lookups the program's screens use: today's reminders, the upcoming list, gift hints.
''' </summary>
Public Class EventUtil
    Private Shared ReadOnly hintPicker As New Random()

    '--------------------------------------------------
    'Name       : GetTodaysEvents
    'Purpose    : The events due for a reminder today
    'Returns    : The events, or Nothing when there are none
    '--------------------------------------------------
    Public Function GetTodaysEvents() As EventBO()
        Return EventBO.GetUpcomingEvents(0)
    End Function

    Public Function GetUpcomingEvents(ByVal days As Integer) As EventBO()
        Return EventBO.GetUpcomingEvents(days)
    End Function

    '--------------------------------------------------
    'Name       : GetGiftHint
    'Parameters : ByVal name As String
    'Purpose    : A gift hint for the named person, picked at random from the GIFT table, so
    '           : each call may give another one
    'Returns    : The hint, or "" when the table is empty
    '--------------------------------------------------
    Public Function GetGiftHint(ByVal name As String) As String
        Dim dao As New GiftHintDAO
        Dim count As Integer = dao.GetGiftIdeaCount()
        If count = 0 Then Return ""
        Return dao.GetGiftHint(hintPicker.Next(1, count + 1))
    End Function

    Public Function GetEventById(ByVal id As Integer) As EventBO
        Return EventBO.GetEventById(id)
    End Function
End Class
