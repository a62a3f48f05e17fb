''' <summary>
''' Turns the greeting's rich text into HTML for the e-mail, through RtfPipe.
''' </summary>
Public Class RTFtoHTML
    Public Property Rtf As String

    Public ReadOnly Property Html() As String
        Get
            Return RtfPipe.Rtf.ToHtml(Rtf)
        End Get
    End Property
End Class
