Imports System.Reflection
Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports BirthdayReminderUtil.com.jalletix.br.dao
Imports BirthdayReminderUtil.com.jalletix.br.dvo
Imports BirthdayReminderUtil.com.jalletix.br.util

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One data folder for the whole test run: the database and the ini file live in a temporary
''' folder, as they live beside the program.
''' </summary>
Public Module TestEnvironment
    Public ReadOnly DataFolder As String = CreateDataFolder()

    Private Function CreateDataFolder() As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "br-tests-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        AppDomain.CurrentDomain.SetData("DataDirectory", folder)
        IniUtil.GetInstance(folder)
        ReloadEvents()
        Return folder
    End Function

    ''' <summary>
    ''' What a new run of the program does: a new event cache filled from the database.
    ''' </summary>
    Public Sub ReloadEvents()
        ResetEvents()
        EventDAO.GetInstance().LoadAllEvents()
    End Sub

    ''' <summary>
    ''' An empty event cache, as a new run of the program starts with.
    ''' </summary>
    Public Sub ResetEvents()
        GetType(EventDAO).GetField("_instance", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
    End Sub

    ''' <summary>Saves events in the store, as an earlier run of the program did.</summary>
    Public Sub Saved(ByVal ParamArray events As EventBO())
        ReloadEvents()
        For Each bo As EventBO In events
            bo.Save(False)
        Next
    End Sub

    Public Function NewEvent(ByVal name As String, ByVal eventDate As Date, Optional ByVal remindOn As Integer = 0, Optional ByVal eventType As String = "Birthday") As EventBO
        Dim dvo As New AddUpdateDVO
        dvo.EventName = name
        dvo.EventType = eventType
        dvo.EventDate = eventDate
        dvo.UseEventYear = True
        dvo.RemindMe = remindOn
        dvo.EventEmailAddress = name & "@example.org"
        Return EventBO.CreateUsingDVO(dvo)
    End Function

    Public Function Names(ByVal events As EventBO()) As String()
        If events Is Nothing Then Return New String() {}
        Return events.Select(Function(e) e.eventName).ToArray()
    End Function

    ''' <summary>A date this year, days away from today, on the side that stays in this year.</summary>
    Public Function InYear(ByVal days As Integer) As Date
        If Date.Today.AddDays(days).Year <> Date.Today.Year Then days = -days
        Return Date.Today.AddDays(days)
    End Function

    Public Sub Pump()
        For i As Integer = 1 To 20
            Application.DoEvents()
        Next
    End Sub
End Module
