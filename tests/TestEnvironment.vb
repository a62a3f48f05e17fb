Imports System.Reflection
Imports BirthdayReminderUtil.com.jalletix.br.dao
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
        GetType(EventDAO).GetField("_instance", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
        EventDAO.GetInstance().LoadAllEvents()
    End Sub

    Public Sub Pump()
        For i As Integer = 1 To 20
            Application.DoEvents()
        Next
    End Sub
End Module
