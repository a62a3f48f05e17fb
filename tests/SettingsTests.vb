Imports BirthdayReminderUtil.com.jalletix.br.dvo
Imports BirthdayReminderUtil.com.jalletix.br.util

Public Class SettingsTests
    ''' <summary>
    ''' The ini file sits in the shared data folder. It is deleted below to test the defaults used
    ''' when no file exists.
    ''' </summary>
    Private ReadOnly iniFile As String = IO.Path.Combine(DataFolder, "BirthdayReminder.ini")

    <Fact>
    Public Sub SavedSettingsComeBackAndDefaultsApplyWithoutAFile()
        Dim ini As IniUtil = IniUtil.GetInstance(DataFolder)
        Dim config As ConfigurationDVO = ini.GetConfiguration()
        config.AlarmTime = "08:30"
        config.UpcomingDays = 12
        config.PopupAlert = False
        config.ProxyServer = "proxy.example"
        config.ProxyPort = 3128
        config.Password = "0A1B2C"
        Assert.True(ini.SaveConfiguration(config))

        ' The in-memory values are changed before loading, so the asserts can only pass if the
        ' saved values come back from the file.
        config.AlarmTime = "00:00"
        config.UpcomingDays = 1
        config.PopupAlert = True
        config.ProxyServer = ""
        config = ini.LoadConfiguration()
        Assert.Equal("08:30", config.AlarmTime)
        Assert.Equal(12, config.UpcomingDays)
        Assert.False(config.PopupAlert)
        Assert.Equal("proxy.example", config.ProxyServer)
        Assert.Equal(3128, config.ProxyPort)
        Assert.Equal("0A1B2C", config.Password)

        ' Without the file, LoadConfiguration gives defaults: 11:00 alarm, snooze 10, 7 upcoming
        ' days, every flag true, and empty password, login and proxy.
        IO.File.Delete(iniFile)
        config = ini.LoadConfiguration()
        Assert.Equal("11:00", config.AlarmTime)
        Assert.Equal(10, config.SnoozeTime)
        Assert.Equal(7, config.UpcomingDays)
        Assert.True(config.PopupAlert And config.WeekendCompensation And config.ConfirmBeforeExit And config.AutoStart And config.AutoUpdate)
        Assert.Equal("", config.Password & config.OnlineLogin & config.ProxyServer)
    End Sub
End Class
