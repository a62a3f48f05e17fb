''' <summary>
''' Asked when the server has another version: Yes updates now.
''' </summary>
Public Class frmUpdate
    Inherits QuestionForm

    Public Sub New()
        MyBase.New("Update Available", "A new version of Birthday Reminder is available. Do you want to update now?")
    End Sub
End Class
