Namespace Encryption
''' <summary>
''' A hash algorithm of the chosen provider. The registration forms create one; nothing hashes
''' through it yet.
''' </summary>
Public Class Hash
    Public Enum Provider
        SHA512
    End Enum

    Private ReadOnly _provider As Provider

    Public Sub New(ByVal provider As Provider)
        _provider = provider
    End Sub
End Class
End Namespace
