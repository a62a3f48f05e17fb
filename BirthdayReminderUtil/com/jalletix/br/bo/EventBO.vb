' Holds one reminder event's details (person id, name, type, date, contact details, photo path and
' bytes, reminder setting, year and hint flags) and is also the entry point for loading and
' storing events. The query, list, save and delete methods each fetch the EventDAO instance from
' GetInstance and forward the call. They return whatever object, array or Boolean the DAO
' produces. CreateUsingDVO builds a new EventBO from an AddUpdateDVO, and Save or AddList then
' persists it. Instances share no state; each call obtains the DAO afresh.
Imports BirthdayReminderUtil.com.jalletix.br.dvo
Imports BirthdayReminderUtil.com.jalletix.br.dao

Namespace com.jalletix.br.bo
Public Class EventBO
    ''' <summary>
    ''' Key that GetEventById hands to the DAO lookup; CreateUsingDVO copies it from the DVO's
    ''' PersonId.
    ''' </summary>
    Private _personId As Integer
    Private _name, _eventType As String
    ''' <summary>
    ''' When _useYear is False, this holds the month and day moved into the year current at
    ''' CreateUsingDVO time, not the year the user entered.
    ''' </summary>
    Private _eventDate As Date
    Private _contactNumber, _emailAddress As String
    Private _photoPath As String
    ''' <summary>
    ''' Copied unchanged from the DVO's RemindMe; no range is checked in this class.
    ''' </summary>
    Private _remindOn As Integer
    Private _useYear, _showHint As Boolean
    ''' <summary>
    ''' Image bytes, kept apart from _photoPath, which gets the DVO's Photo string. The array
    ''' reference is stored as given, so later changes to that array by the caller show here too.
    ''' </summary>
    Private _photo As Byte()

    Public Property personId() As Integer
        Get
            Return _personId
        End Get
        Set(ByVal Value As Integer)
            _personId = Value
        End Set
    End Property

    Public Property eventName() As String
        Get
            Return _name
        End Get
        Set(ByVal Value As String)
            _name = Value
        End Set
    End Property

    Public Property eventType() As String
        Get
            Return _eventType
        End Get
        Set(ByVal Value As String)
            _eventType = Value
        End Set
    End Property

    Public Property eventDate() As Date
        Get
            Return _eventDate
        End Get
        Set(ByVal Value As Date)
            _eventDate = Value
        End Set
    End Property

    Public Property contactNumber() As String
        Get
            Return _contactNumber
        End Get
        Set(ByVal Value As String)
            _contactNumber = Value
        End Set
    End Property

    Public Property emailAddress() As String
        Get
            Return _emailAddress
        End Get
        Set(ByVal Value As String)
            _emailAddress = Value
        End Set
    End Property

    Public Property photoPath() As String
        Get
            Return _photoPath
        End Get
        Set(ByVal Value As String)
            _photoPath = Value
        End Set
    End Property

    Public Property remindOn() As Integer
        Get
            Return _remindOn
        End Get
        Set(ByVal Value As Integer)
            _remindOn = Value
        End Set
    End Property

    Public Property useYear() As Boolean
        Get
            Return _useYear
        End Get
        Set(ByVal Value As Boolean)
            _useYear = Value
        End Set
    End Property

    Public Property showHint() As Boolean
        Get
            Return _showHint
        End Get
        Set(ByVal Value As Boolean)
            _showHint = Value
        End Set
    End Property

    Public Property Photo() As Byte()
        Get
            Return _photo
        End Get
        Set(ByVal Value As Byte())
            _photo = Value
        End Set
    End Property

    ''' <summary>
    ''' The "Exiting" trace is written before the DAO call runs, so it appears in the log even when
    ''' the query afterwards throws; the other forwarding methods follow the same order.
    ''' </summary>
    Public Shared Function GetEventListForDate(ByVal eventDate As Date) As EventBO()
        Trace.TraceInformation("Entering GetEventListForDate()")
        Dim ed As EventDAO = EventDAO.GetInstance
        Trace.TraceInformation("Exiting GetEventListForDate()")
        Return ed.getEventBOListForDate(eventDate)
    End Function

    Public Shared Function GetUpcomingEvents(ByVal days As Integer) As EventBO()
        Trace.TraceInformation("Entering GetUpcomingEvents()")
        Dim ed As EventDAO = EventDAO.GetInstance
        Trace.TraceInformation("Exiting GetUpcomingEvents()")
        Return ed.GetUpcomingEvents(days)
    End Function

    ''' <summary>
    ''' Same DAO query as the overload above, with an explicit start date dt passed along with the
    ''' day count.
    ''' </summary>
    Public Shared Function GetUpcomingEvents(ByVal dt As DateTime, ByVal days As Integer) As EventBO()
        Trace.TraceInformation("Entering GetUpcomingEvents()")
        Dim ed As EventDAO = EventDAO.GetInstance
        Trace.TraceInformation("Exiting GetUpcomingEvents()")
        Return ed.GetUpcomingEvents(dt, days)
    End Function

    Public Shared Function GetCalendarEvents(ByVal dt As DateTime) As EventBO()
        Trace.TraceInformation("Entering GetCalendarEvents()")
        Dim ed As EventDAO = EventDAO.GetInstance
        Trace.TraceInformation("Exiting GetCalendarEvents()")
        Return ed.GetCalendarEvents(dt)
    End Function

    ''' <summary>
    ''' Returns an array built by the DAO from both the name and the date, unlike GetEventByName,
    ''' which returns a single object.
    ''' </summary>
    Public Shared Function GetSearchedEvents(ByVal name As String, ByVal dt As Date) As EventBO()
        Trace.TraceInformation("Entering GetSearchedEvents()")
        Dim ed As EventDAO = EventDAO.GetInstance
        Trace.TraceInformation("Exiting GetSearchedEvents()")
        Return ed.GetSearchedEvents(name, dt)
    End Function

    Public Shared Function GetAllEvents() As EventBO()
        Trace.TraceInformation("Entering GetAllEvents()")
        Dim ed As EventDAO = EventDAO.GetInstance
        Trace.TraceInformation("Exiting GetAllEvents()")
        Return ed.GetAllEvents()
    End Function

    ''' <summary>
    ''' Only builds the object; nothing is stored until Save or AddList is called on the result.
    ''' </summary>
    Public Shared Function CreateUsingDVO(ByVal dvo As AddUpdateDVO) As EventBO
        Dim boObj As New EventBO
        boObj.personId = dvo.PersonId
        boObj.eventType = dvo.EventType
        boObj.eventName = dvo.EventName
        ' The flag picks between keeping the entered year and replacing it, and the same flag is
        ' stored in useYear below.
        If dvo.UseEventYear Then
            boObj.eventDate = dvo.EventDate
        Else
            ' Without the year, the month and day move into the current year, so a stored 15 March
            ' becomes 15 March of this year, and 29 February becomes 28 February in other years.
            boObj.eventDate = dvo.EventDate.AddYears(DatePart(DateInterval.Year, Today) - dvo.EventDate.Year)
        End If
        boObj.emailAddress = dvo.EventEmailAddress
        boObj.contactNumber = dvo.ContactNumber
        boObj.photoPath = dvo.Photo
        boObj.remindOn = dvo.RemindMe
        ' Saving the flag lets later readers tell a real year from a substituted one: with
        ' UseEventYear False, a 1990 date comes back carrying the current year instead.
        boObj.useYear = dvo.UseEventYear
        boObj.showHint = dvo.ShowHint
        boObj.Photo = dvo.PhotoImage
        Return boObj
    End Function

    ''' <summary>
    ''' The caller decides the operation. True routes to UpdateEvent and False to AddEvent, and the
    ''' DAO's Boolean is returned unchanged.
    ''' </summary>
    Public Function Save(ByVal update As Boolean) As Boolean
        Trace.TraceInformation("Entering Save()")
        Dim ed As EventDAO = EventDAO.GetInstance
        Trace.TraceInformation("Exiting Save()")
        ' Concatenation turns the Boolean into the text "True" or "False" in the trace.
        Trace.TraceInformation("Update is: " & update)
        If update Then
            Return ed.UpdateEvent(Me)
        Else
            Return ed.AddEvent(Me)
        End If
    End Function

    ''' <summary>
    ''' Passes the whole array in a single DAO call. The trace lines use the Save() label, so in
    ''' logs this call reads like Save.
    ''' </summary>
    Public Shared Function AddList(ByVal boList As EventBO()) As Boolean
        Trace.TraceInformation("Entering Save()")
        Dim ed As EventDAO = EventDAO.GetInstance
        Trace.TraceInformation("Exiting Save()")
        Return ed.AddEventList(boList)
    End Function

    ''' <summary>
    ''' Like AddList, but forwards to UpdateEventList, and its trace lines also read Save().
    ''' </summary>
    Public Shared Function UpdateList(ByVal boList As EventBO()) As Boolean
        Trace.TraceInformation("Entering Save()")
        Dim ed As EventDAO = EventDAO.GetInstance
        Trace.TraceInformation("Exiting Save()")
        Return ed.UpdateEventList(boList)
    End Function

    ''' <summary>
    ''' Hands the whole object, not only its id, to DeleteEvent and returns its Boolean result.
    ''' </summary>
    Public Function Delete() As Boolean
        Trace.TraceInformation("Entering Delete()")
        Dim ed As EventDAO = EventDAO.GetInstance
        Trace.TraceInformation("Exiting Delete()")
        Return ed.DeleteEvent(Me)
    End Function

    ''' <summary>
    ''' The argument goes straight to getEventBO, and the single EventBO that call returns is passed
    ''' back.
    ''' </summary>
    Public Shared Function GetEventById(ByVal personId As Integer) As EventBO
        Trace.TraceInformation("Entering GetEventById()")
        Dim ed As EventDAO = EventDAO.GetInstance
        Trace.TraceInformation("Exiting GetEventById()")
        Return ed.getEventBO(personId)
    End Function

    ''' <summary>
    ''' Returns one object from getEventByName, where GetSearchedEvents returns an array.
    ''' </summary>
    Public Shared Function GetEventByName(ByVal name As String) As EventBO
        Trace.TraceInformation("Entering GetEventByName()")
        Dim ed As EventDAO = EventDAO.GetInstance
        Trace.TraceInformation("Exiting GetEventByName()")
        Return ed.getEventByName(name)
    End Function
End Class
End Namespace
