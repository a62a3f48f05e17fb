' Keeps an in-memory DataTable of every event loaded from the BIRTHDAY database table and answers
' date and name queries from it, while add, update and delete calls write to the database through
' the generated table adapter and then mirror the change in that cache. GetInstance must be called
' first, because it builds the cache's columns. LoadAllEvents must then run before queries return
' anything, and before new ids are issued, since it also seeds the id counter. Each cache row
' holds the EventBO itself plus its name, type, date and this year's anniversary, which the query
' methods compare against today or a given date.
Imports System.Data
Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports BirthdayReminderUtil.com.jalletix.br.util
Imports BirthdayReminderUtil.BirthdayReminderDataSetTableAdapters
Namespace com.jalletix.br.dao
Public Class EventDAO

    ''' <summary>
    ''' Single shared instance, created lazily by GetInstance.
    ''' </summary>
    Private Shared _instance As EventDAO

    ''' <summary>
    ''' Cache of all events: EventId (the primary key), EventName, EventType, EventDate, CheckDate
    ''' (the anniversary moved into the current year) and the EventBO object in column BO.
    ''' </summary>
    Private _allEvents As DataTable
    ''' <summary>
    ''' Highest id issued so far; LoadAllEvents seeds it and each read of NewEventId raises it by
    ''' one.
    ''' </summary>
    Private _NewEventId As Integer = 0

    Public Shared Function GetInstance() As EventDAO
        If _instance Is Nothing Then
            _instance = New EventDAO
            _instance._allEvents = New DataTable("EVENTS")
            ' No type is given for EventId, so it is a String column; that is why every Select
            ' filter quotes the id, as in EventId='42'.
            Dim dc As DataColumn = _instance._allEvents.Columns.Add("EventId")
            dc.Unique = True
            _instance._allEvents.PrimaryKey = New DataColumn() {dc}
            _instance._allEvents.Columns.Add("EventName")
            _instance._allEvents.Columns.Add("EventType")
            _instance._allEvents.Columns.Add("EventDate", System.Type.GetType("System.DateTime"))
            _instance._allEvents.Columns.Add("CheckDate", System.Type.GetType("System.DateTime"))
            _instance._allEvents.Columns.Add("BO", System.Type.GetType("BirthdayReminderUtil.com.jalletix.br.bo.EventBO"))

        End If
        Return _instance
    End Function


    ''' <summary>
    ''' Returns a new, empty EventBO when no row has this id, never Nothing; the column is read as
    ''' "bo" because DataTable column lookup falls back to a case-insensitive match.
    ''' </summary>
    Public Function getEventBO(ByVal personId As Integer) As EventBO
        Dim eventBO As New EventBO
        Dim rows As DataRow() = _allEvents.Select("EventId='" + personId.ToString + "'")

        If rows IsNot Nothing AndAlso rows.Length > 0 Then
            eventBO = rows(0).Item("bo")
        End If
        Return eventBO
    End Function

    Public Function getEventByName(ByVal name As String) As EventBO
        Dim result As EventBO = Nothing
        ' Doubling single quotes keeps a name like O'Neil a literal inside the quoted filter
        ' expression; returns Nothing when no name matches.
        name = name.Replace("'", "''")
        Dim rows As DataRow() = _allEvents.Select("EventName='" + name + "'")

        If rows IsNot Nothing AndAlso rows.Length > 0 Then
            result = rows(0).Item("bo")
        End If
        Return result
    End Function


    ''' <summary>
    ''' Copies one typed database row into a new EventBO; the counterpart of CopyBO, except that
    ''' PersonId is read here but never written there.
    ''' </summary>
    Private Function MapDBColumesToBO(ByVal resultSet As BirthdayReminderDataSet.BIRTHDAYDataTable, ByVal index As Integer) As EventBO
        Dim result As New EventBO
        result.personId = resultSet(index).PersonId
        result.eventName = resultSet(index).Name
        result.eventType = resultSet(index).EventType
        result.contactNumber = resultSet(index).ContactNo
        result.eventDate = resultSet(index)._Date
        result.emailAddress = resultSet(index).Email
        result.photoPath = resultSet(index).Photo
        result.remindOn = resultSet(index).RemindOn
        result.useYear = resultSet(index).UseYear
        result.showHint = resultSet(index).ShowHint
        result.Photo = resultSet(index).Image
        Return result
    End Function

    Public Function getEventBOListForDate(ByVal eventDate As DateTime) As BirthdayReminderUtil.com.jalletix.br.bo.EventBO()
        Dim eventBOList As EventBO() = Nothing

        ' Returns Nothing, not an empty array, when no cached anniversary falls on eventDate.
        ' CheckDate holds this year's anniversary, so eventDate is moved into this year.
        Dim rows As DataRow() = _allEvents.Select("CheckDate='" + eventDate.AddYears(Date.Today.Year - eventDate.Year) + "'")
        If rows IsNot Nothing AndAlso rows.Length > 0 Then
            ReDim eventBOList(rows.Length - 1)
            For i As Integer = 0 To rows.Length - 1
                eventBOList(i) = rows(i).Item("bo")
            Next

        End If

        Return eventBOList
    End Function

    Public Function GetUpcomingEvents(ByVal days As Integer) As BirthdayReminderUtil.com.jalletix.br.bo.EventBO()
        Dim eventBO As New EventBO
        Dim eventBOList As EventBO() = Nothing
        Dim index As Integer = 0

        Dim rows As DataRow() = _allEvents.Select()
        For Each row As DataRow In rows
            eventBO = row.Item("bo")
            ' Moves the anniversary into the current year, so dt1 is days until it: negative once
            ' it has passed, except for today's reminders, which look on into next year.
            Dim eDate As Date = eventBO.eventDate.AddYears(Date.Today.Year - eventBO.eventDate.Year)
            ' Example with days = 0: an anniversary on 3 January is already past on 20 December,
            ' so it is moved to next year and dt1 becomes 14 days instead of a negative number.
            If days = 0 And eDate < Date.Today Then eDate = eventBO.eventDate.AddYears(Date.Today.Year + 1 - eventBO.eventDate.Year)
            Dim dt1 As TimeSpan = (eDate - Date.Today)
            ' DayOfWeek 6 is Saturday and 0 is Sunday.
            Dim nextWeekday As Boolean = (eDate.DayOfWeek = 6 Or eDate.DayOfWeek = 0)
            Dim todayweekend As Boolean = (Date.Today.DayOfWeek = 6 Or Date.Today.DayOfWeek = 0)
            ' True when the anniversary lies one or two days beyond the reminder window: with
            ' remindOn 2 and an anniversary on Saturday, a Wednesday gives dt1 = 3 and 3 - 2 = 1,
            ' so the event is listed early when WeekendCompensation is on and today is a weekday.
            Dim weekendCompensation As Boolean = (((dt1.Days - eventBO.remindOn) < 3) And ((dt1.Days - eventBO.remindOn) > 0))
            ' Days = 0 lists reminders due now: anniversaries from today up to remindOn days
            ' ahead. Other values list a wider window on both sides.
            If days = 0 Then
                If dt1.Days <= eventBO.remindOn And dt1.Days >= 0 Then
                    ReDim Preserve eventBOList(index)
                    eventBOList.SetValue(eventBO, index)
                    index += 1
                ElseIf nextWeekday And weekendCompensation And IniUtil.GetInstance("").GetConfiguration().WeekendCompensation And Not todayweekend Then
                    ReDim Preserve eventBOList(index)
                    eventBOList.SetValue(eventBO, index)
                    index += 1
                End If
            Else
                ' Math.Abs lets anniversaries already passed this year count too: with days 7 and
                ' remindOn 3, one five days ago gives 5 <= 10 and is listed. Today's own
                ' anniversary is left out.
                If ((Math.Abs(dt1.Days) <= (days + eventBO.remindOn)) And Math.Abs(dt1.Days) <> 0) Then
                    ReDim Preserve eventBOList(index)
                    eventBOList.SetValue(eventBO, index)
                    index += 1
                End If
            End If
        Next
        Trace.TraceInformation("Found " & index & " upcoming events")
        Return eventBOList

    End Function

    ''' <summary>
    ''' Anniversaries are placed in dt's year.
    ''' </summary>
    Public Function GetCalendarEvents(ByVal dt As DateTime) As BirthdayReminderUtil.com.jalletix.br.bo.EventBO()
        ' The window runs from dt through dt plus the length of dt's month, inclusive. For dt = 1
        ' February 2024, maxdays is 29, so 1 March still matches.
        Dim maxdays As Integer = Date.DaysInMonth(dt.Year, dt.Month)
        Dim eventBO As New EventBO
        Dim eventBOList As EventBO() = Nothing
        Dim index As Integer = 0

        Dim rows As DataRow() = _allEvents.Select()
        For Each row As DataRow In rows
            eventBO = row.Item("bo")
            Dim eDate As Date = eventBO.eventDate.AddYears(dt.Year - eventBO.eventDate.Year)
            Dim dt1 As TimeSpan = (eDate - dt)
            If dt1.Days <= maxdays And dt1.Days >= 0 Then
                ReDim Preserve eventBOList(index)
                eventBOList.SetValue(eventBO, index)
                index += 1
            End If
        Next
        Trace.TraceInformation("Found " & index & " calendar events")
        Return eventBOList

    End Function

    ''' <summary>
    ''' Measures from the given dt rather than from today, but still places each anniversary in
    ''' today's year. Here dt1 is positive once the anniversary lies before dt.
    ''' </summary>
    Public Function GetUpcomingEvents(ByVal dt As DateTime, ByVal days As Integer) As BirthdayReminderUtil.com.jalletix.br.bo.EventBO()
        Dim eventBO As New EventBO
        Dim eventBOList As EventBO() = Nothing
        Dim index As Integer = 0

        Dim rows As DataRow() = _allEvents.Select()
        For Each row As DataRow In rows
            eventBO = row.Item("bo")
            Dim eDate As Date = eventBO.eventDate.AddYears(Date.Today.Year - eventBO.eventDate.Year)
            Dim dt1 As TimeSpan = dt - eDate
            If days = 0 Then
                ' With days = 0 only an exact distance matches, so the event fires on the single
                ' day that is remindOn days from its anniversary in either direction.
                If Math.Abs(dt1.Days) = eventBO.remindOn Then
                    ReDim Preserve eventBOList(index)
                    eventBOList.SetValue(eventBO, index)
                    index += 1
                ElseIf ((eDate.DayOfWeek = 6 Or eDate.DayOfWeek = 0) And ((-dt1.Days - eventBO.remindOn) < 3) And ((-dt1.Days - eventBO.remindOn) > 0) And IniUtil.GetInstance("").GetConfiguration().WeekendCompensation) Then
                    If Not (Date.Today.DayOfWeek = 6 Or Date.Today.DayOfWeek = 0) Then
                        ReDim Preserve eventBOList(index)
                        eventBOList.SetValue(eventBO, index)
                        index += 1
                    End If
                End If
            Else
                If ((Math.Abs(dt1.Days) <= (days + eventBO.remindOn)) And Math.Abs(dt1.Days) <> 0) Then
                    ReDim Preserve eventBOList(index)
                    eventBOList.SetValue(eventBO, index)
                    index += 1
                End If
            End If
        Next
        Trace.TraceInformation("Found " & index & " upcoming events")
        Return eventBOList

    End Function

    ''' <summary>
    ''' Both filters must pass. Name is matched case-insensitively as a substring of the event type,
    ''' of the event name, or of a month name; dt matches when the anniversary in the current year
    ''' falls on that day.
    ''' </summary>
    Public Function GetSearchedEvents(ByVal name As String, ByVal dt As DateTime) As BirthdayReminderUtil.com.jalletix.br.bo.EventBO()
        Dim eventBO As New EventBO
        Dim eventBOList As EventBO() = Nothing
        Dim index As Integer = 0
        Dim nameCheck As Boolean = False
        Dim dateCheck As Boolean
        Dim months As String() = {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"}

        Dim rows As DataRow() = _allEvents.Select()
        For Each row As DataRow In rows
            eventBO = row.Item("bo")

            nameCheck = False
            If name IsNot Nothing Then
                If eventBO.eventType.ToUpper().Contains(name.ToUpper()) Then
                    nameCheck = True
                End If

                ' For purposes of the search the name is considered to be a month
                ' when event is month is present in the search criteria 
                ' Perform Upper and Contains on month and name to get a wild card search
                ' apart from perfect matches. 
                Try
                    ' A partial month such as "ju" matches both June and July, so events dated in
                    ' either month pass even if their name and type do not contain the text.
                    For i As Integer = 0 To UBound(months)
                        If months(i).ToUpper().Contains(name.ToUpper()) Then
                            If eventBO.eventDate.Month = (i + 1) Then
                                nameCheck = True
                            End If
                        End If
                    Next
                Catch ex As Exception

                End Try
                If eventBO.eventName.ToUpper().Contains(name.ToUpper()) Then
                    nameCheck = True
                End If
            Else
                ' A Nothing name disables the name filter; an empty string has the same effect,
                ' since Contains("") is True.
                nameCheck = True
            End If

            ' A Date set to Nothing equals Date.MinValue, so passing that disables the date
            ' filter.
            If dt <> Nothing Then
                Dim eDate As Date = eventBO.eventDate.AddYears(Date.Today.Year - eventBO.eventDate.Year)
                Dim dt1 As TimeSpan = dt - eDate
                If Math.Abs(dt1.Days) = 0 Then
                    dateCheck = True
                Else
                    dateCheck = False
                End If
            Else
                dateCheck = True
            End If

            If dateCheck And nameCheck Then
                ReDim Preserve eventBOList(index)
                eventBOList.SetValue(eventBO, index)
                index += 1
            End If

        Next
        Return eventBOList
    End Function

    'Return TRUE if the value is success else false
    Public Function AddEvent(ByVal bo As EventBO) As Boolean
        Dim adapter As New BirthdayReminderUtil.BirthdayReminderDataSetTableAdapters.BIRTHDAYTableAdapter
        Dim resultSet As New BirthdayReminderDataSet.BIRTHDAYDataTable
        Dim row As BirthdayReminderDataSet.BIRTHDAYRow
        row = resultSet.NewBIRTHDAYRow()
        row = Me.CopyBO(bo, row)
        resultSet.AddBIRTHDAYRow(row)
        adapter.Update(resultSet)
        Trace.TraceInformation("Inserted Event in database")
        ' Each read of NewEventId issues the next id: after LoadAllEvents sees 41 as the last id,
        ' the first add gets 42.
        bo.personId = NewEventId

        If resultSet IsNot Nothing Then
            _allEvents.Rows.Add(New Object() {bo.personId, bo.eventName, bo.eventType, bo.eventDate, bo.eventDate.AddYears(Date.Today.Year - bo.eventDate.Year), bo})
        End If
        Return True
    End Function
    Public Function AddEventList(ByVal boList As EventBO()) As Boolean
        Dim adapter As New BirthdayReminderUtil.BirthdayReminderDataSetTableAdapters.BIRTHDAYTableAdapter
        Dim resultSet As New BirthdayReminderDataSet.BIRTHDAYDataTable

        ' AcceptChanges marks the fetched rows unchanged, so the single Update at the end sends
        ' only the rows added in the loop.
        resultSet = adapter.GetEventByPersonId(0)
        resultSet.AcceptChanges()
        ' Nothing entries are skipped. Cache rows are added inside the loop, before the database
        ' Update runs.
        For Each bo As EventBO In boList
            If bo IsNot Nothing Then
                resultSet.AddBIRTHDAYRow(bo.eventName, bo.eventType, bo.eventDate, bo.contactNumber, bo.emailAddress, bo.photoPath, bo.remindOn, bo.useYear, bo.showHint, bo.Photo)
                Trace.TraceInformation("Inserted Event in database")
                bo.personId = NewEventId
                _allEvents.Rows.Add(New Object() {bo.personId, bo.eventName, bo.eventType, bo.eventDate, bo.eventDate.AddYears(Date.Today.Year - bo.eventDate.Year), bo})
            End If
        Next
        adapter.Update(resultSet)

        Return True
    End Function
    Public Function UpdateEventList(ByVal boList As EventBO()) As Boolean
        Dim adapter As New BirthdayReminderUtil.BirthdayReminderDataSetTableAdapters.BIRTHDAYTableAdapter
        Dim resultSet As BirthdayReminderDataSet.BIRTHDAYDataTable

        ' Loads the whole table once so that FindByPersonId can locate each object's row without a
        ' query per item.
        resultSet = adapter.GetAllEvents()
        For Each bo As EventBO In boList
            If bo IsNot Nothing Then
                Dim rows As DataRow() = _allEvents.Select("EventId='" + bo.personId.ToString + "'")
                ' An object whose id is not in the cache takes the database id of the first row
                ' with the same name and type.
                If rows.Length = 0 Then
                    Dim row As BirthdayReminderDataSet.BIRTHDAYRow = adapter.GetEventByNameType(bo.eventName, bo.eventType)(0)
                    bo.personId = row.PersonId
                End If
                Dim row1 As BirthdayReminderDataSet.BIRTHDAYRow = resultSet.FindByPersonId(bo.personId)
                row1 = Me.CopyBO(bo, row1)

                Trace.TraceInformation("Updated Event in database")
                Dim row2 As DataRow = _allEvents.Rows.Find(bo.personId)
                With row2
                    .BeginEdit()
                    .Item("EventName") = bo.eventName
                    .Item("EventType") = bo.eventType
                    .Item("EventDate") = bo.eventDate
                    ' CheckDate is rebuilt from today's year with the event's month and day,
                    ' matching what the add and load paths store.
                    .Item("CheckDate") = New DateTime(Date.Today.Year, bo.eventDate.Month, bo.eventDate.Day)
                    .Item("bo") = bo
                    ' AcceptChanges keeps the cache row unchanged so later edits start from a
                    ' committed state.
                    .AcceptChanges()
                End With
            End If
        Next

        adapter.Update(resultSet)
        Return True
    End Function

    Public Function UpdateEvent(ByVal bo As EventBO) As Boolean
        Trace.TraceInformation("Person Id: " & bo.personId)
        Dim adapter As New BirthdayReminderUtil.BirthdayReminderDataSetTableAdapters.BIRTHDAYTableAdapter
        Dim resultSet As New BirthdayReminderDataSet.BIRTHDAYDataTable
        Dim row1 As BirthdayReminderDataSet.BIRTHDAYRow

        Dim rows As DataRow() = _allEvents.Select("EventId='" + bo.personId.ToString + "'")
        ' A known id fetches just that row; otherwise the first row with the same name and type is
        ' used, and its PersonId is copied back into the object.
        If rows.Length <> 0 Then
            resultSet = adapter.GetEventByPersonId(bo.personId)
            row1 = resultSet.FindByPersonId(bo.personId)
        Else
            resultSet = adapter.GetEventByNameType(bo.eventName, bo.eventType)
            row1 = resultSet(0)
            bo.personId = row1.PersonId
        End If
        row1 = Me.CopyBO(bo, row1)
        adapter.Update(resultSet)
        Trace.TraceInformation("Updated Event in database")
        Dim row As DataRow = _allEvents.Rows.Find(bo.personId)
        With row
            .BeginEdit()
            .Item("EventName") = bo.eventName
            .Item("EventType") = bo.eventType
            .Item("EventDate") = bo.eventDate
            .Item("CheckDate") = New DateTime(Date.Today.Year, bo.eventDate.Month, bo.eventDate.Day)
            .Item("bo") = bo
            .AcceptChanges()
        End With
        Return True
    End Function

    Public Function DeleteEvent(ByVal bo As EventBO) As Boolean
        Trace.TraceInformation("Person Id: " & bo.personId)
        Dim adapter As New BirthdayReminderUtil.BirthdayReminderDataSetTableAdapters.BIRTHDAYTableAdapter
        Dim resultSet As New BirthdayReminderDataSet.BIRTHDAYDataTable

        ' The row is deleted in the database first, then removed from the cache by its primary
        ' key.
        resultSet = adapter.GetEventByPersonId(bo.personId)
        Dim row As BirthdayReminderDataSet.BIRTHDAYRow = resultSet.FindByPersonId(bo.personId)
        row.Delete()
        adapter.Update(resultSet)

        _allEvents.Rows.Remove(_allEvents.Rows.Find(bo.personId))
        Trace.TraceInformation("Deleted Event from database")
        Return True
    End Function

    ''' <summary>
    ''' Writes every field except PersonId, which stays the database key, and returns the same row
    ''' so callers can assign it in one step.
    ''' </summary>
    Private Function CopyBO(ByVal bo As EventBO, ByVal row As BirthdayReminderDataSet.BIRTHDAYRow) As BirthdayReminderDataSet.BIRTHDAYRow
        row.Name = bo.eventName
        row.EventType = bo.eventType
        row._Date = bo.eventDate
        row.ContactNo = bo.contactNumber
        row.Email = bo.emailAddress
        row.Photo = bo.photoPath
        row.RemindOn = bo.remindOn
        row.UseYear = bo.useYear
        row.ShowHint = bo.showHint
        row.Image = bo.Photo
        Return row
    End Function

    ''' <summary>
    ''' Builds the cache from all database rows; AddYears moves a 29 February date to 28 February in
    ''' non-leap years. A second call on the same instance adds EventIds already present, which the
    ''' primary key rejects with an exception.
    ''' </summary>
    Public Function LoadAllEvents() As Boolean
        Dim eventBO As EventBO
        Dim adapter As New BirthdayReminderDataSetTableAdapters.BIRTHDAYTableAdapter
        Dim oneDaySet As BirthdayReminderDataSet.BIRTHDAYDataTable = adapter.GetAllEvents()

        If oneDaySet IsNot Nothing Then
            For i As Integer = 0 To (oneDaySet.Count() - 1)
                eventBO = MapDBColumesToBO(oneDaySet, i)
                _allEvents.Rows.Add(New Object() {eventBO.personId, eventBO.eventName, eventBO.eventType, eventBO.eventDate, eventBO.eventDate.AddYears(Date.Today.Year - eventBO.eventDate.Year), eventBO})
            Next
        End If

        ' Seeds the id counter from the highest id in the database, so the next NewEventId read
        ' yields one more.
        _NewEventId = adapter.GetLastPersonId()
        oneDaySet.Dispose()
        adapter.Dispose()
        Return True
    End Function

    Public Function GetAllEvents() As BirthdayReminderUtil.com.jalletix.br.bo.EventBO()
        Dim index As Integer = 0
        Dim rows As DataRow() = _allEvents.Select()
        ' Unlike the query methods, an empty cache gives a zero-length array here, because the
        ' upper bound becomes -1.
        Dim boList(rows.Length - 1) As EventBO
        For Each row As DataRow In rows
            boList.SetValue(row.Item("bo"), index)
            index += 1
        Next
        Return boList
    End Function

    ''' <summary>
    ''' Reading this property has a side effect: each Get raises the counter, so reading it twice
    ''' skips an id.
    ''' </summary>
    Public ReadOnly Property NewEventId() As Integer
        Get
            _NewEventId += 1
            Return _NewEventId
        End Get

    End Property
End Class
End Namespace
