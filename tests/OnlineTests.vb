Imports System.Net
Imports Birthday_Reminder
Imports Birthday_Reminder.com.jalletix.br.modules
Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports BirthdayReminderUtil.com.jalletix.br.dvo

''' <summary>
''' The online jobs of the program and the Updater, against the vendor server stand-in.
''' </summary>
Public Class OnlineTests
    Implements IClassFixture(Of VendorServerProcess), IDisposable

    ''' <summary>
    ''' IClassFixture builds one server for the whole class, so pages a test writes stay there for
    ''' the tests after it.
    ''' </summary>
    Private ReadOnly server As VendorServerProcess

    Public Sub New(ByVal server As VendorServerProcess)
        Me.server = server
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        StopProgram()
        AppDomain.CurrentDomain.SetData("DataDirectory", DataFolder)
    End Sub

    ''' <summary>Starts the program with its proxy at the server and the given online login.</summary>
    Private Sub StartOnline(ByVal login As String, Optional ByVal configure As Action(Of ConfigurationDVO) = Nothing)
        ' All the program's web calls go through the server's port as its proxy. The password is
        ' stored through EncDec.Encrypt. configure runs last, so a test can override any of these
        ' settings.
        StartProgram(Sub(c)
                         c.ProxyServer = "127.0.0.1"
                         c.ProxyPort = server.Port
                         c.OnlineLogin = login
                         c.OnlinePassword = EncDec.Encrypt("secret")
                         c.UserName = "Tess Sender"
                         c.UserEmail = "tess@example.org"
                         If configure IsNot Nothing Then configure(c)
                     End Sub)
    End Sub

    Private Shared Function Online(ByVal name As String) As EventBO
        ' The online events are fetched again on each call. Nothing comes back when the name is
        ' absent, which is what the Assert.Null checks rely on.
        Return OnlineUtil.GetOnlineEvents().FirstOrDefault(Function(e) e.eventName = name)
    End Function

    <Fact>
    Public Sub ExportedEventsComeIntoAnotherDatabaseAndADeleteReachesTheAccount()
        ' Uma is dated with InYear so that she appears in the upcoming events grid, where she is
        ' later selected for deletion.
        Saved(NewEvent("Online Uma", InYear(2)), NewEvent("Online Vic", New Date(1975, 6, 1)))
        StartOnline("export.user")
        Main.OnlineAccountToolStripMenuItem.PerformClick()
        Dim export As frmExport = Screen(Of frmExport)()
        ' No file name is typed: this export goes to the online account.
        export.cmdExport.PerformClick()
        WaitForWorker(export.cmdExport)
        Assert.Equal(New Date(1975, 6, 1), Online("Online Vic").eventDate)
        ' The program is stopped before the data folder changes, so the restart opens another
        ' database under the same login.
        StopProgram()

        AppDomain.CurrentDomain.SetData("DataDirectory", IO.Path.Combine(DataFolder, "other"))
        StartOnline("export.user")
        ' This confirms the other database starts without Uma, so she can only arrive through the
        ' online import.
        Assert.Null(EventBO.GetEventByName("Online Uma"))
        Main.MyOnlineEventsToolStripMenuItem.PerformClick()
        Dim import As frmImport = Screen(Of frmImport)()
        import.cmdImport.PerformClick()
        WaitForWorker(import.cmdImport)
        Assert.Equal(New Date(1975, 6, 1), EventBO.GetEventByName("Online Vic").eventDate)
        import.cmdCancel.PerformClick()

        Dim mainScreen As frmMain = Screen(Of frmMain)()
        mainScreen.Grid_UpcomingEvents.SelectedIndex = mainScreen.Grid_UpcomingEvents.FindString("It's Birthday of Online Uma")
        ' Two confirmations follow the delete, and both are answered Yes. They are queued before
        ' the click because the dialogs block it.
        Answer("Yes", "Yes")
        mainScreen.DeleteEventToolStripMenuItem.PerformClick()
        Assert.Null(EventBO.GetEventByName("Online Uma"))
        ' The delete reached the account as well, and removed only Uma.
        Assert.Null(Online("Online Uma"))
        Assert.NotNull(Online("Online Vic"))
    End Sub

    <Fact>
    Public Sub SynchronizeAddsBothWaysAndSettlesDifferencesByTheChosenRule()
        Dim both As EventBO = NewEvent("Sync Both", New Date(1960, 3, 3))
        both.contactNumber = "222"
        Saved(NewEvent("Sync Local Only", New Date(1961, 4, 4)), both)
        StartOnline("sync.user")
        Dim onlineBoth As EventBO = NewEvent("Sync Both", New Date(1960, 3, 3))
        onlineBoth.contactNumber = "111"
        ' This gives three cases: a local-only event, an online-only event, and Sync Both with
        ' contact 222 on the local side and 111 online.
        OnlineUtil.SaveOnlineEvent({NewEvent("Sync Online Only", New Date(1962, 5, 5)), onlineBoth})

        Main.SynchronizeEvents.PerformClick()
        Dim sync As frmSynchronize = Screen(Of frmSynchronize)()
        Dim run As Action = Sub()
                                sync.cmdSync.PerformClick()
                                WaitForWorker(sync.cmdSync)
                            End Sub
        sync.Rad_Prompt.Checked = True
        ' Under the prompt rule, the compare form must show Sync Both, the one event that differs.
        ' Keep Local pushes 222 online.
        Answer(Of frmCompareEvents)(Sub(f) Assert.Equal("Sync Both", f.onlineBO.eventName), "Keep Local")
        run()
        Assert.NotNull(EventBO.GetEventByName("Sync Online Only"))
        Assert.NotNull(Online("Sync Local Only"))
        Assert.Equal("222", Online("Sync Both").contactNumber)

        ' The rounds build on each other. The online value changes to 333 and "update local" pulls
        ' it in. Then the local value changes to 444 and "update remote" pushes it out.
        onlineBoth.contactNumber = "333"
        OnlineUtil.SaveOnlineEvent({onlineBoth})
        sync.Rad_UpdateLocal.Checked = True
        run()
        Assert.Equal("333", EventBO.GetEventByName("Sync Both").contactNumber)

        Dim localBoth As EventBO = EventBO.GetEventByName("Sync Both")
        localBoth.contactNumber = "444"
        ' The changed local contact is saved before the next run, so the "update remote" rule has
        ' a local difference to push.
        localBoth.Save(True)
        sync.Rad_UpdateRemote.Checked = True
        run()
        Assert.Equal("444", Online("Sync Both").contactNumber)
    End Sub

    <Fact>
    Public Sub AGreetingReachesTheOutboxWithItsImageAndSender()
        Saved(NewEvent("Greet Gwen", InYear(1)))
        StartOnline("greet.user")
        Dim mainScreen As frmMain = Screen(Of frmMain)()
        mainScreen.Grid_UpcomingEvents.SelectedIndex = mainScreen.Grid_UpcomingEvents.FindString("It's Birthday of Greet Gwen")
        mainScreen.SendGreetingToolStripMenuItem.PerformClick()
        Dim send As frmSendGreeting = Screen(Of frmSendGreeting)()
        Dim sendNow As Action = Sub()
                                    send.cmdSend.PerformClick()
                                    WaitForWorker(send.cmdSend)
                                End Sub
        ' The OK is queued before Send, because the warning box blocks the click.
        Answer("OK")
        sendNow()
        Assert.Equal("Please select a greeting to send.", Messages.Last())

        ' List items are keyed by the image's full path, so the blank greeting is found by that
        ' key.
        send.List_GreetingList.Items(send.List_GreetingList.Items.IndexOfKey(IO.Path.Combine(Application.StartupPath, "greetings", "blank.jpg"))).Selected = True
        send.Inp_Message.Text = "Happy birthday, Gwen!"
        sendNow()
        Assert.Equal("Email Sent Successfully.", send.Lab_Status.Text)
        ' The largest file name in the outbox is taken as the newest mail.
        Dim mail As String = IO.File.ReadAllText(IO.Directory.GetFiles(IO.Path.Combine(server.Folder, "outbox")).Max())
        Assert.Contains("From: Tess Sender <tess@example.org>", mail)
        Assert.Contains("To: Greet Gwen@example.org", mail)
        Assert.Contains("Subject: Happy Birthday Greet Gwen", mail)
        Assert.Matches("<p[^>]*>Happy birthday, Gwen!</p>", mail)
        Dim image As String = Convert.ToBase64String(IO.File.ReadAllBytes(IO.Path.Combine(Application.StartupPath, "greetings", "blank.jpg")))
        ' Only the first 60 encoded characters are compared, so line wrapping further into the
        ' encoded body does not matter.
        Assert.Contains(image.Substring(0, 60), mail)

        ' Clearing the sender's email must stop the send with the configuration message.
        ConfigurationDVO.GetInstance().UserEmail = ""
        Answer("OK")
        sendNow()
        Assert.StartsWith("You must configure your Name and Email Address.", Messages.Last())
    End Sub

    <Fact>
    Public Sub PopularEventsOfTheChosenCountryAreImported()
        ' The page lists two countries, separated by '#', each as name:code.
        IO.File.WriteAllText(server.Page("www.eventfeed.example", "birthday_reminder/SupportedCountries.asp"), "India:en-in#Testland:xx-tl")
        ' Each entry reads type, name, an empty field, day, month and year. So "12,5,1990" must
        ' import as 12 May 1990.
        IO.File.WriteAllText(server.Page("www.eventlist.example", "birthday_reminder/eventlist/xx-tl.txt"), "Festival,Testland Founding Day,,12,5,1990#Festival,Testland Harvest,,3,10,2001")
        ' What http_proxy gives the program: PopularEventImport sets no proxy of its own.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", server.Port)
        ' Finally clears the default proxy, so later web requests in the process stop going
        ' through the server.
        Try
            StartOnline("popular.user")
            Main.PopularEventsOnlineToolStripMenuItem.PerformClick()
            Dim import As frmImport = Screen(Of frmImport)()
            Assert.Equal(2, import.Opt_Country.Items.Count)
            ' The selected value xx-tl names the event list page that the import fetches.
            import.Opt_Country.SelectedValue = "xx-tl"
            import.cmdImport.PerformClick()
            WaitForWorker(import.cmdImport)
            Dim founding As EventBO = EventBO.GetEventByName("Testland Founding Day")
            Assert.Equal("Festival", founding.eventType)
            Assert.Equal(New Date(1990, 5, 12), founding.eventDate)
            Assert.NotNull(EventBO.GetEventByName("Testland Harvest"))
            import.cmdCancel.PerformClick()

            ' The country list is built again after the configured proxy port changes. The test
            ' expects three entries, not the two the page lists.
            ConfigurationDVO.GetInstance().ProxyPort = 9
            Main.PopularEventsOnlineToolStripMenuItem.PerformClick()
            Assert.Equal(3, Screen(Of frmImport)().Opt_Country.Items.Count)
        Finally
            WebRequest.DefaultWebProxy = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub UpdateCheckAndAboutCompareWithTheServersVersions()
        Dim updater As String = IO.Path.Combine(Application.StartupPath, "Updater.exe")
        Dim version As String = FileVersionInfo.GetVersionInfo(updater).ProductVersion
        ' The updater's own version is served back, so the check finds no newer updater and
        ' reports that the program is up to date.
        IO.File.WriteAllText(server.Page("www.vendor.example", "birthday_reminder/updaterversion.asp"), version)
        StartOnline("update.user")
        Answer("OK")
        Main.CheckForUpdateToolStripMenuItem.PerformClick()
        Assert.Equal("You are running latest version of Birthday Reminder", Messages.Last())

        ' A newer current version is served under both host names. The dialog that follows is
        ' answered No.
        IO.File.WriteAllText(server.Page("www.vendor.example", "birthday_reminder/CurrentVersion.asp"), "9.0.0")
        IO.File.WriteAllText(server.Page("www.updates.example", "birthday_reminder/CurrentVersion.asp"), "9.0.0")
        Answer("No")
        Main.CheckForUpdateToolStripMenuItem.PerformClick()
        Assert.Contains("A new version of Birthday Reminder is available.", Messages.Last())
        Answer("OK")
        Main.AboutBirthdayReminderToolStripMenuItem.PerformClick()
        Assert.Contains("New version (9.0.0) is available.", Messages.Last())

        ' A higher updater version makes the check download the updater. Its two dialogs are
        ' answered Yes and then No.
        IO.File.WriteAllText(server.Page("www.vendor.example", "birthday_reminder/updaterversion.asp"), "9.9.9")
        Dim before As Date = IO.File.GetLastWriteTime(updater)
        Answer("Yes", "No")
        Main.CheckForUpdateToolStripMenuItem.PerformClick()
        ' A later write time and the same bytes as the served file together show that the file was
        ' replaced.
        Assert.True(IO.File.GetLastWriteTime(updater) > before)
        Assert.Equal(IO.File.ReadAllBytes(server.Page("www.vendor.example", "downloads/Updater.exe")), IO.File.ReadAllBytes(updater))
        ' The shared server would otherwise keep announcing 9.0.0 to the tests that run after this
        ' one.
        IO.File.WriteAllText(server.Page("www.vendor.example", "birthday_reminder/CurrentVersion.asp"), "1.0.0")
    End Sub

    <Fact>
    Public Sub TheUpdaterDownloadsEveryComponentIntoItsFolder()
        ' The updater copy runs from its own folder, and the components are expected to land
        ' beside it.
        Dim folder As String = IO.Path.Combine(DataFolder, "update-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        IO.File.Copy(IO.Path.Combine(Application.StartupPath, "Updater.exe"), IO.Path.Combine(folder, "Updater.exe"))
        Dim components As String = IO.Path.Combine(server.Folder, "pages", "www.welnerio.com", "birthday_reminder", "components")
        IO.File.WriteAllText(IO.Path.Combine(components, "readme.txt"), "What is new in this update.")
        ' New Byte(20000) holds 20001 bytes, so the download is checked with more than a token
        ' amount of data.
        IO.File.WriteAllBytes(IO.Path.Combine(components, "greetings.dat"), New Byte(20000) {})
        ' The updater runs under xvfb-run and mono, with a proxy host and port aimed at the server
        ' and an empty proxy user and password.
        Dim start As New ProcessStartInfo("xvfb-run", "-a mono """ & IO.Path.Combine(folder, "Updater.exe") & """ -proxyhost:127.0.0.1 -proxyport:" & server.Port & " -proxyuser: -proxypassword:")
        start.UseShellExecute = False
        Using updater As Process = Process.Start(start)
            Try
                ' The wait gives up after 60 seconds. Finally kills the process if it is still
                ' running, so it does not outlive the test.
                Assert.True(updater.WaitForExit(60000))
            Finally
                If Not updater.HasExited Then updater.Kill()
            End Try
        End Using
        ' The updater's own web client is pointed at the server, to show the readme is served
        ' under that address.
        Updater.OnlineUtil.ProxyServer = "127.0.0.1"
        Updater.OnlineUtil.ProxyPort = CStr(server.Port)
        Assert.Equal("What is new in this update.", Updater.OnlineUtil.GetDataFromURLUsingGET("http://www.welnerio.com/birthday_reminder/components/readme.txt"))
        Assert.NotEmpty(IO.Directory.GetFiles(components))
        ' Every served component must match, byte for byte, its copy in the updater's folder.
        For Each component As String In IO.Directory.GetFiles(components)
            Assert.Equal(IO.File.ReadAllBytes(component), IO.File.ReadAllBytes(IO.Path.Combine(folder, IO.Path.GetFileName(component))))
        Next
    End Sub

    <Fact>
    Public Sub TheLicenceServerRefusesRegistrationAndDeactivation()
        StartOnline("licence.user")
        Dim service As New com.welnerio.www.Service()
        ' The service takes the program's proxy details, so its calls go through the server.
        service.Proxy = OnlineUtil.GetProxyDetails()
        Assert.False(service.RegisterCopy("Una", "una@example.org", EncDec.GetComputerId(), "0000-0000-0000-0000"))
        Assert.False(service.DeactivateLicense("Una", "una@example.org", EncDec.GetComputerId(), "0000-0000-0000-0000"))
        ' After both calls are refused, the copy must still count as not the full version.
        Assert.False(EncDec.IsFullVersion())
    End Sub
End Class
