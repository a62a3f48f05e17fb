' Holds one event's values, including its type, name, date, year flag, email, contact number,
' photo, reminder days, hint flag, person id and image bytes, as plain read-write properties. Each
' property stores exactly what it is given, with no checks or conversions.
Namespace com.jalletix.br.dvo
Public Class AddUpdateDVO
    Private _eventType As String
    Private _eventName As String
    Private _eventDate As Date
    Private _useEventYear As Boolean
    Private _eventEmailAddress As String
    Private _contactNumber As String
    Private _photo As String
    ''' <summary>
    ''' Stored as given, with no range check: zero and negative values are kept unchanged.
    ''' </summary>
    Private _remindMe As Integer
    Private _showHint As Boolean
    ''' <summary>
    ''' Defaults to 0 until set.
    ''' </summary>
    Private _personId As Integer
    ''' <summary>
    ''' Kept separately from _photo, which is a string, so setting one property never changes the
    ''' other.
    ''' </summary>
    Private _PhotoImage As Byte()

    Public Property EventType() As String
        Get
            Return _eventType
        End Get
        Set(ByVal value As String)
            _eventType = value
        End Set
    End Property

    Public Property EventName() As String
        Get
            Return _eventName
        End Get
        Set(ByVal value As String)
            _eventName = value
        End Set
    End Property

    ''' <summary>
    ''' An unset date holds Date.MinValue, the same value a Visual Basic Date takes from Nothing.
    ''' </summary>
    Public Property EventDate() As Date
        Get
            Return _eventDate
        End Get
        Set(ByVal value As Date)
            _eventDate = value
        End Set
    End Property

    Public Property UseEventYear() As Boolean
        Get
            Return _useEventYear
        End Get
        Set(ByVal value As Boolean)
            _useEventYear = value
        End Set
    End Property

    Public Property EventEmailAddress() As String
        Get
            Return _eventEmailAddress
        End Get
        Set(ByVal value As String)
            _eventEmailAddress = value
        End Set
    End Property

    Public Property ContactNumber() As String
        Get
            Return _contactNumber
        End Get
        Set(ByVal value As String)
            _contactNumber = value
        End Set
    End Property

    Public Property Photo() As String
        Get
            Return _photo
        End Get
        Set(ByVal value As String)
            _photo = value
        End Set
    End Property
    Public Property RemindMe() As Integer
        Get
            Return _remindMe
        End Get
        Set(ByVal value As Integer)
            _remindMe = value
        End Set
    End Property

    Public Property ShowHint() As Boolean
        Get
            Return _showHint
        End Get
        Set(ByVal value As Boolean)
            _showHint = value
        End Set
    End Property

    Public Property PersonId() As Integer
        Get
            Return _personId
        End Get
        Set(ByVal value As Integer)
            _personId = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored array itself rather than a copy, so changes made by a caller are seen
    ''' here.
    ''' </summary>
    Public Property PhotoImage() As Byte()
        Get
            Return _PhotoImage
        End Get
        Set(ByVal Value As Byte())
            _PhotoImage = Value
        End Set
    End Property


End Class
End Namespace
