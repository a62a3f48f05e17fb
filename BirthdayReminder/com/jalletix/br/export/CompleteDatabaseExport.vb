' Exports by copying the application's database file to the path given to Initialise, so header
' and row writes do nothing.
Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports System.IO

Namespace com.jalletix.br.export
Public Class CompleteDatabaseExport : Implements ExportInterface

    Dim file As String
    Dim count As Integer = 0

    Public Sub Initialise(ByVal fileName As String) Implements ExportInterface.Initialise
        file = fileName
    End Sub

    Public Function SaveFile(ByVal fileName As String) As Boolean Implements ExportInterface.SaveFile
        On Error GoTo ErrorHandle

        Dim fileWithPath As New FileInfo(Application.StartupPath & "\Database\birthday.mdb")
        ' CopyTo without an overwrite flag fails when the target exists, and any error here makes
        ' SaveFile return False.
        fileWithPath.CopyTo(file)
        Return True
ErrorHandle:
        Return False
    End Function

    Public Sub WriteBO(ByVal bo As EventBO) Implements ExportInterface.WriteBO

    End Sub

    Public Sub WriteHeader() Implements ExportInterface.WriteHeader

    End Sub
End Class
End Namespace
