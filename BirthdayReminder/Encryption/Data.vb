Namespace Encryption
''' <summary>
''' Bytes to encrypt or decrypted, made from text (UTF-8) or from hexadecimal.
''' </summary>
Public Class Data
    Private _bytes As Byte()

    Public Sub New()
        _bytes = New Byte() {}
    End Sub

    Public Sub New(ByVal text As String)
        _bytes = System.Text.Encoding.UTF8.GetBytes(text)
    End Sub

    Friend Sub New(ByVal bytes As Byte())
        _bytes = bytes
    End Sub

    Friend ReadOnly Property Bytes() As Byte()
        Get
            Return _bytes
        End Get
    End Property

    '--------------------------------------------------
    'Name       : Hex
    'Purpose    : Sets the bytes from hexadecimal text, two digits a byte
    '--------------------------------------------------
    Public WriteOnly Property Hex() As String
        Set(ByVal value As String)
            Dim bytes(value.Length \ 2 - 1) As Byte
            For i As Integer = 0 To bytes.Length - 1
                bytes(i) = Convert.ToByte(value.Substring(i * 2, 2), 16)
            Next
            _bytes = bytes
        End Set
    End Property

    Public Function ToHex() As String
        Return BitConverter.ToString(_bytes).Replace("-", "")
    End Function

    Public Overrides Function ToString() As String
        Return System.Text.Encoding.UTF8.GetString(_bytes)
    End Function
End Class
End Namespace
