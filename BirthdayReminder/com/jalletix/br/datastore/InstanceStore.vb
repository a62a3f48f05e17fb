Imports BirthdayReminderUtil.com.jalletix.br.bo

Namespace com.jalletix.br.datastore
''' <summary>
''' What the screens hand on to each other: the event being worked on, today's events and the one
''' displayed, and a string for the next screen (the addresses for Send Greeting).
''' </summary>
Public Class InstanceStore
    Private Shared _instance As InstanceStore

    Public Property CurrentEvent As EventBO
    Public Property TodaysEvents As EventBO()
    Public Property CurrentDisplayedEvent As Integer
    Public Property GeneralPurposeString As String

    Public Shared Function GetInstance() As InstanceStore
        If _instance Is Nothing Then
            _instance = New InstanceStore
        End If
        Return _instance
    End Function
End Class
End Namespace
