Namespace com.jalletix.br.factory
''' <summary>
''' The screens behind the one displayed, the last one on top. It holds a limited number; Push
''' throws when it is full.
''' </summary>
Public Class FormStack
    Private Const MAX_FORMS As Integer = 10
    Private ReadOnly forms As New Stack(Of Form)

    Public Sub Push(ByVal frm As Form)
        If forms.Count >= MAX_FORMS Then
            Throw New InvalidOperationException("Too many screens are open.")
        End If
        forms.Push(frm)
    End Sub

    Public Function Pop() As Form
        Return forms.Pop()
    End Function

    Public Function IsEmpty() As Boolean
        Return forms.Count = 0
    End Function
End Class
End Namespace
