' Collects events in memory and uploads them in one batch through SaveFile.
Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports Birthday_Reminder.com.jalletix.br.modules

Namespace com.jalletix.br.export
Public Class OnlineExport : Implements ExportInterface

    Dim boList() As EventBO
    Dim Length As Integer

    Public Sub Initialise(ByVal fileName As String) Implements ExportInterface.Initialise
        'Create New Instance of EventBO Array
        boList = New EventBO(0) {}
        Length = 0
    End Sub

    Public Function SaveFile(ByVal fileName As String) As Boolean Implements ExportInterface.SaveFile
        Dim status As String = OnlineUtil.SaveOnlineEvent(boList)
        ' A status containing "Exception" is thrown as an error, so SaveFile never returns False.
        If status.Contains("Exception") Then
            Throw New Exception(status)
        End If
        Return True
    End Function

    Public Sub WriteBO(ByVal bo As EventBO) Implements ExportInterface.WriteBO
        ' After n writes the array has exactly n slots. The first write keeps slot 0, and the
        ' second grows the array to two slots.
        ReDim Preserve boList(Length)
        boList(Length) = bo
        Length = Length + 1
    End Sub

    Public Sub WriteHeader() Implements ExportInterface.WriteHeader

    End Sub
End Class
End Namespace
