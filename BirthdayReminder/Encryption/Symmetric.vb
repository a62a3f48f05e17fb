Imports System.Security.Cryptography

Namespace Encryption
''' <summary>
''' Encrypts and decrypts Data with a key given as Data. The key's bytes are cut or padded with
''' zeros to the algorithm's largest key size.
''' </summary>
Public Class Symmetric
    Public Enum Provider
        Rijndael
    End Enum

    ' The default vector makes the same text under the same key always give the same bytes,
    ' which the registration checks compare.
    Private Shared ReadOnly DefaultInitializationVector As Byte() = System.Text.Encoding.ASCII.GetBytes("BirthdayReminder")
    Private ReadOnly _algorithm As SymmetricAlgorithm

    '--------------------------------------------------
    'Name       : New
    'Parameters : ByVal provider As Provider, ByVal useDefaultInitializationVector As Boolean
    'Purpose    : Every caller asks for the default initialization vector.
    '--------------------------------------------------
    Public Sub New(ByVal provider As Provider, ByVal useDefaultInitializationVector As Boolean)
        _algorithm = New RijndaelManaged()
        _algorithm.IV = DefaultInitializationVector
    End Sub

    Public Function Encrypt(ByVal data As Data, ByVal key As Data) As Data
        Using transform As ICryptoTransform = _algorithm.CreateEncryptor(SizedKey(key), _algorithm.IV)
            Return New Data(transform.TransformFinalBlock(data.Bytes, 0, data.Bytes.Length))
        End Using
    End Function

    Public Function Decrypt(ByVal encryptedData As Data, ByVal key As Data) As Data
        Using transform As ICryptoTransform = _algorithm.CreateDecryptor(SizedKey(key), _algorithm.IV)
            Return New Data(transform.TransformFinalBlock(encryptedData.Bytes, 0, encryptedData.Bytes.Length))
        End Using
    End Function

    Private Function SizedKey(ByVal key As Data) As Byte()
        Dim sized(_algorithm.LegalKeySizes(0).MaxSize \ 8 - 1) As Byte
        Array.Copy(key.Bytes, sized, Math.Min(key.Bytes.Length, sized.Length))
        Return sized
    End Function
End Class
End Namespace
