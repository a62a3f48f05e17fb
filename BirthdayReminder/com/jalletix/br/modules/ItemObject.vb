' A key-value pair for combo boxes. ToString returns Key, so the list shows the key, while Value
' carries the object behind it.
Namespace com.jalletix.br.modules
''' <summary>
'''  Generic class to handle key-value pair to be displayed in the Combobox
''' </summary>
''' <remarks></remarks>
Public Class ItemObject
    Private _key As String
    Private _value As Object

    Public Property Key() As String
        Get
            Return _key
        End Get
        Set(ByVal Value As String)
            _key = Value
        End Set
    End Property

    Public Property Value() As Object
        Get
            Return _value
        End Get
        Set(ByVal Value As Object)
            _value = Value
        End Set
    End Property
    Public Sub New(ByVal key As String, ByVal value As Object)
        Me.Key = key
        Me.Value = value
    End Sub
    ''' <summary>
    ''' Both fields start as empty strings, so Value holds a String until it is set.
    ''' </summary>
    Public Sub New()
        Me.Key = String.Empty
        Me.Value = String.Empty
    End Sub
    Public Overrides Function ToString() As String
        Return Key
    End Function
    ''' <summary>
    ''' The hash comes from the key text, so a Nothing key makes this throw.
    ''' </summary>
    Public Overrides Function GetHashCode() As Integer
        Return Me.ToString().GetHashCode()
    End Function
End Class
End Namespace
