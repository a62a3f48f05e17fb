Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports BirthdayReminderUtil.com.jalletix.br.dvo
Imports BirthdayReminderUtil.com.jalletix.br.util
Imports BirthdayReminderUtil.BirthdayReminderDataSetTableAdapters

''' <summary>
''' A new instance runs before each test, so the constructor calls ReloadEvents and resets the
''' shared configuration first.
''' </summary>
Public Class EventTests
    Public Sub New()
        ReloadEvents()
        ' The configuration is one shared instance and the weekend test switches compensation off,
        ' so it is set back to True here.
        IniUtil.GetInstance(DataFolder).GetConfiguration().WeekendCompensation = True
    End Sub

    <Fact>
    Public Sub AddedUpdatedAndDeletedEventsReachTheDatabaseWithTheirIds()
        Dim one As EventBO = NewEvent("Store One", New Date(1980, 3, 4))
        Assert.True(one.Save(False))
        Dim list As EventBO() = {NewEvent("Store Two", New Date(1990, 5, 6)), NewEvent("Store Three", New Date(2000, 7, 8))}
        ' The test covers each write path: a single insert, a list insert, an update of the first
        ' event and a delete of the first list item.
        Assert.True(EventBO.AddList(list))
        one.contactNumber = "555-0101"
        Assert.True(one.Save(True))
        Assert.True(list(0).Delete())

        ReloadEvents()
        Dim stored As EventBO = EventBO.GetEventById(one.personId)
        Assert.Equal("Store One", stored.eventName)
        Assert.Equal("555-0101", stored.contactNumber)
        Assert.Equal(New Date(1980, 3, 4), stored.eventDate)
        Assert.Equal("Store Three", EventBO.GetEventById(list(1).personId).eventName)
        Assert.Null(EventBO.GetEventByName("Store Two"))
        ' The deleted row is checked in the table directly, not only through EventBO lookups.
        Assert.Equal(0, New BIRTHDAYTableAdapter().GetEventByPersonId(list(0).personId).Count)
    End Sub

    <Fact>
    Public Sub ANewEventAfterDeletingTheNewestGetsTheIdTheDatabaseGives()
        Dim newest As EventBO = NewEvent("Deleted Newest", New Date(1970, 1, 2))
        newest.Save(False)
        newest.Delete()
        ReloadEvents()
        Dim added As EventBO = NewEvent("After Delete", New Date(1971, 2, 3))
        added.Save(False)

        ' The deleted newest id is not reused: the new id is larger, and an update by that id
        ' later reaches the right row.
        Assert.True(added.personId > newest.personId)
        Dim row As BirthdayReminderUtil.BirthdayReminderDataSet.BIRTHDAYDataTable = New BIRTHDAYTableAdapter().GetEventByPersonId(added.personId)
        Assert.Equal("After Delete", row(0).Name)
        added.contactNumber = "555-0199"
        added.Save(True)
        ReloadEvents()
        Assert.Equal("555-0199", EventBO.GetEventById(added.personId).contactNumber)
    End Sub

    <Fact>
    Public Sub TodaysEventsAreThoseDueForAReminder()
        NewEvent("Due Today", Date.Today).Save(False)
        NewEvent("Due In Window", InYear(3), 3).Save(False)
        NewEvent("Not Yet Due", InYear(3), 1).Save(False)

        Dim today As String() = Names(New BirthdayReminderUtil.EventUtil().GetTodaysEvents())
        Assert.Contains("Due Today", today)
        ' An event three days ahead, with 3 as NewEvent's third argument, is expected today only
        ' while that date still falls in the current year.
        Assert.Equal(Date.Today.AddDays(3).Year = Date.Today.Year, today.Contains("Due In Window"))
        Assert.DoesNotContain("Not Yet Due", today)
    End Sub

    <Fact>
    Public Sub AWeekendEventIsRemindedEarlierOnlyWithWeekendCompensation()
        ' This gives the days until the next Saturday, with Sunday as 0: on a Wednesday (3), (6 -
        ' 3 + 7) Mod 7 = 3.
        Dim saturday As Date = Date.Today.AddDays((6 - Date.Today.DayOfWeek + 7) Mod 7)
        ' The test needs a Saturday still ahead in this year, so it does nothing when today is
        ' Saturday or that Saturday falls in the next year.
        If saturday = Date.Today Or saturday.Year <> Date.Today.Year Then Return
        ' One day beyond the reminder window, on a Saturday.
        NewEvent("Weekend Event", saturday, (saturday - Date.Today).Days - 1).Save(False)
        Dim config As ConfigurationDVO = IniUtil.GetInstance(DataFolder).GetConfiguration()

        config.WeekendCompensation = True
        ' On a Wednesday, for example, Saturday is 3 days off and the third argument is 2, so only
        ' compensation makes the event due now.
        Assert.Contains("Weekend Event", Names(EventBO.GetUpcomingEvents(0)))
        config.WeekendCompensation = False
        Assert.DoesNotContain("Weekend Event", Names(EventBO.GetUpcomingEvents(0)))

        ' Nearer than its reminder, it is due on its own day only, not on every weekday before.
        config.WeekendCompensation = True
        NewEvent("Near Weekend Event", saturday, 30).Save(False)
        Assert.DoesNotContain("Near Weekend Event", Names(EventBO.GetUpcomingEvents(Date.Today, 0)))
    End Sub

    <Fact>
    Public Sub EventsOn29FebruaryAndEarlyJanuaryAreFoundInEveryYear()
        Dim dvo As New AddUpdateDVO
        dvo.EventName = "Leap Day"
        dvo.EventType = "Birthday"
        dvo.EventDate = New Date(2000, 2, 29)
        EventBO.CreateUsingDVO(dvo).Save(False)
        NewEvent("Leap Year Born", New Date(2004, 2, 29)).Save(False)
        NewEvent("New Year Born", New Date(1990, 1, 1), 365).Save(False)
        ReloadEvents()

        ' February of the current year must show both 29 February events, even in a year without
        ' that day.
        Dim february As String() = Names(EventBO.GetCalendarEvents(New Date(Date.Today.Year, 2, 1)))
        Assert.Contains("Leap Day", february)
        Assert.Contains("Leap Year Born", february)
        ' For 180 days only a non-Nothing result is required.
        Assert.NotNull(EventBO.GetUpcomingEvents(180))
        ' A reminder window that reaches into January of next year.
        Assert.Contains("New Year Born", Names(EventBO.GetUpcomingEvents(0)))
    End Sub

    <Fact>
    Public Sub UpcomingEventsSpanTheDaysAndTheReminderEitherSide()
        NewEvent("Upcoming Soon", InYear(5)).Save(False)
        NewEvent("Upcoming Past", InYear(-5)).Save(False)
        NewEvent("Upcoming Reminded", InYear(9), 2).Save(False)
        NewEvent("Upcoming Far", InYear(9)).Save(False)
        NewEvent("Upcoming Today", Date.Today).Save(False)

        ' With 7 days, events 5 days ahead and 5 days back are expected. One 9 days ahead is
        ' expected only when NewEvent gets 2 as its third argument. Today's event is not expected.
        Dim upcoming As String() = Names(New BirthdayReminderUtil.EventUtil().GetUpcomingEvents(7))
        Assert.Contains("Upcoming Soon", upcoming)
        Assert.Contains("Upcoming Past", upcoming)
        Assert.Contains("Upcoming Reminded", upcoming)
        Assert.DoesNotContain("Upcoming Far", upcoming)
        Assert.DoesNotContain("Upcoming Today", upcoming)
    End Sub

    <Fact>
    Public Sub CalendarAndSearchFindEventsByMonthNameAndType()
        NewEvent("Calendar Zelda", New Date(1985, 8, 14)).Save(False)
        NewEvent("Calendar Yann", New Date(1986, 9, 2), eventType:="Anniversary").Save(False)

        Dim august As String() = Names(EventBO.GetCalendarEvents(New Date(Date.Today.Year, 8, 1)))
        Assert.Contains("Calendar Zelda", august)
        Assert.DoesNotContain("Calendar Yann", august)
        ' Search is expected to match part of a word in any case, against the name, the type or
        ' the month name.
        Assert.Equal({"Calendar Zelda"}, Names(EventBO.GetSearchedEvents("zeld", Nothing)))
        Assert.Contains("Calendar Yann", Names(EventBO.GetSearchedEvents("anniv", Nothing)))
        Assert.DoesNotContain("Calendar Zelda", Names(EventBO.GetSearchedEvents("anniv", Nothing)))
        Dim september As String() = Names(EventBO.GetSearchedEvents("Septem", Nothing))
        Assert.Contains("Calendar Yann", september)
        Assert.DoesNotContain("Calendar Zelda", september)
        ' Calendar lookup goes by month, so the 1985 date also shows in August of next year.
        Assert.Contains("Calendar Zelda", Names(EventBO.GetCalendarEvents(New Date(Date.Today.Year + 1, 8, 1))))
    End Sub

    <Fact>
    Public Sub GiftHintComesFromTheGiftTable()
        Dim hint As String = New BirthdayReminderUtil.EventUtil().GetGiftHint("Anyone")
        Dim adapter As New GIFTTableAdapter()
        Dim hints As New List(Of String)
        ' The loop expects each id from 1 to the count to have a row; a missing id makes row 0
        ' fail.
        For id As Integer = 1 To CInt(adapter.GetGiftHintCount())
            hints.Add(adapter.GetGiftHintDesc(id)(0).GiftDesc)
        Next
        Assert.NotEmpty(hints)
        Assert.Contains(hint, hints)
        ' An id past the count gives an empty string.
        Assert.Equal("", New BirthdayReminderUtil.com.jalletix.br.dao.GiftHintDAO().GetGiftHint(hints.Count + 1))
    End Sub
End Class
