''' <summary>
''' Asked before exiting when "confirm before exit" is set: Yes exits.
''' </summary>
Public Class frmConfirmExit
    Inherits QuestionForm

    Public Sub New()
        MyBase.New("Exit Birthday Reminder?", "Do you really want to exit Birthday Reminder? It will not remind you of your events until you start it again.")
    End Sub
End Class
