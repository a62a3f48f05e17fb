Imports Birthday_Reminder
Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports Microsoft.Office.Interop

''' <summary>
''' Import and export through files, as frmImport and frmExport run them from the Events menu.
''' </summary>
Public Class ImportExportTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own folder under DataFolder, because xUnit builds a new instance of the
    ''' class for every test. Templates, sheets, CSV files and the second database all live there,
    ''' so no test sees another test's files.
    ''' </summary>
    Private ReadOnly folder As String = IO.Path.Combine(DataFolder, "files-" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' The folder has to exist before the Excel SaveAs calls, File.WriteAllText and the export
    ''' screens write into it.
    ''' </summary>
    Public Sub New()
        IO.Directory.CreateDirectory(folder)
    End Sub

    ''' <summary>
    ''' Some tests point DataDirectory at other folders through OtherDatabase or the complete
    ''' export. Putting it back to DataFolder after stopping the program means the next test opens
    ''' the shared database again.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        StopProgram()
        AppDomain.CurrentDomain.SetData("DataDirectory", DataFolder)
    End Sub

    ''' <summary>Runs an import of the file from the menu item; returns the import log.</summary>
    Private Shared Function Import(ByVal menu As ToolStripMenuItem, ByVal file As String) As String
        ' The steps have to run in this order. The menu click puts frmImport in the main form's
        ' MDI area, where Screen finds it. WaitForWorker then holds until the button is enabled
        ' again and the last log line is written. The log is read before Cancel closes the form.
        menu.PerformClick()
        Dim form As frmImport = Screen(Of frmImport)()
        form.Inp_FileName.Text = file
        form.cmdImport.PerformClick()
        WaitForWorker(form.cmdImport)
        Dim log As String = form.Inp_Log.Text
        form.cmdCancel.PerformClick()
        Return log
    End Function

    ''' <summary>
    ''' Export follows the same steps as Import, on frmExport. The log it returns holds the "Saved
    ''' file" line that the tests look for.
    ''' </summary>
    Private Shared Function Export(ByVal menu As ToolStripMenuItem, ByVal file As String) As String
        menu.PerformClick()
        Dim form As frmExport = Screen(Of frmExport)()
        form.Inp_FileName.Text = file
        form.cmdExport.PerformClick()
        WaitForWorker(form.cmdExport)
        Dim log As String = form.Inp_Log.Text
        form.cmdCancel.PerformClick()
        Return log
    End Function

    ''' <summary>
    ''' The program is stopped before DataDirectory changes, so that StartProgram opens a different
    ''' database under this test's folder. Data seen there can only have come through the file just
    ''' exported.
    ''' </summary>
    Private Sub OtherDatabase()
        StopProgram()
        AppDomain.CurrentDomain.SetData("DataDirectory", IO.Path.Combine(folder, "other"))
        StartProgram()
    End Sub

    <Fact>
    Public Sub TheExcelTemplateIsWrittenAndAFilledInSheetImported()
        ' The event is saved before the program starts, with contact 1. The sheet's second row has
        ' the same name and contact 2, so the import reports it as the one update beside Yara's
        ' one addition.
        Dim existing As EventBO = NewEvent("Xls Existing", New Date(1970, 1, 30))
        existing.contactNumber = "1"
        Saved(existing)
        StartProgram()
        Dim template As String = IO.Path.Combine(folder, "template.xls")
        ' The save dialog blocks the menu click. It is answered from the queue by the timer in
        ' ProgramDriver, so the answer has to be queued first.
        AnswerFile(template)
        Main.CreateMicrosoftExcelImportTemplateToolStripMenuItem.PerformClick()
        ' Waiting for the default cursor alone is not enough: the template file must also exist
        ' before Excel opens it.
        WaitUntil(Function() Main.Cursor Is Cursors.Default AndAlso IO.File.Exists(template))
        Assert.Equal("Template created at " & template, Main.StatusStrip.Items(0).Text)

        Dim excel As New Excel.Application()
        excel.Workbooks.Open(template)
        Assert.Equal({"Name", "Event", "Date", "Contact No.", "Email"}, Enumerable.Range(1, 5).Select(Function(c) CStr(excel.Cells(1, c).FormulaR1C1)).ToArray())
        Assert.Equal("Example Name (Please don't delete this row)", excel.Cells(2, 1).FormulaR1C1)
        ' Rows are written from sheet row 3 (r + 3), because row 2 holds the example row that must
        ' not be deleted. For example, row index 1 goes to sheet row 4.
        Dim rows As String()() = {New String() {"Xls Yara", "Anniversary", "1990-12-25", "555-0303", "yara@example.org"},
                                  New String() {"Xls Existing", "Birthday", "1970-01-30", "2", ""}}
        For r As Integer = 0 To rows.Length - 1
            For c As Integer = 0 To 4
                excel.Cells(r + 3, c + 1).FormulaR1C1 = rows(r)(c)
            Next
        Next
        Dim filled As String = IO.Path.Combine(folder, "filled.xls")
        excel.ActiveWorkbook.SaveAs(filled)

        Dim log As String = Import(Main.MicrosoftExcelImportSheetToolStripMenuItem, filled)
        Assert.Contains("Import Added 1 Events and Updated 1 Events", log)
        Dim yara As EventBO = EventBO.GetEventByName("Xls Yara")
        Assert.Equal({"Anniversary", "555-0303", "yara@example.org"}, {yara.eventType, yara.contactNumber, yara.emailAddress})
        Assert.Equal(New Date(1990, 12, 25), yara.eventDate)
        ReloadEvents()
        Assert.Equal("2", EventBO.GetEventByName("Xls Existing").contactNumber)

        ' A new workbook whose only header is "Who" does not have the template's columns, so the
        ' importer must reject it.
        excel.Workbooks.Add()
        excel.Cells(1, 1).FormulaR1C1 = "Who"
        Dim wrong As String = IO.Path.Combine(folder, "wrong.xls")
        excel.ActiveWorkbook.SaveAs(wrong)
        Assert.Contains("Invalid Excel file. Please use 'Create Import Template' to get the correct format.", Import(Main.MicrosoftExcelImportSheetToolStripMenuItem, wrong))
    End Sub

    <Fact>
    Public Sub AnExcelExportHoldsEveryEvent()
        Saved(NewEvent("Xls Zeno", New Date(1977, 8, 19)))
        StartProgram()
        Dim file As String = IO.Path.Combine(folder, "export.xls")
        Assert.Contains("Saved file " & file, Export(Main.MicrosoftExcelSheetToolStripMenuItem1, file))

        Dim excel As New Excel.Application()
        excel.Workbooks.Open(file)
        Assert.Equal("Contact No.", excel.Cells(1, 4).FormulaR1C1)
        Dim names As New List(Of String)
        ' Names are read down column 1 from row 2 until the first empty cell. names.Count + 2
        ' turns the next list index into a sheet row, so index 0 is row 2.
        While CStr(excel.Cells(names.Count + 2, 1).FormulaR1C1) <> ""
            names.Add(CStr(excel.Cells(names.Count + 2, 1).FormulaR1C1))
        End While
        ' Both lists are sorted before they are compared, because the export order is not part of
        ' what is checked.
        Assert.Equal(EventBO.GetAllEvents().Select(Function(e) e.eventName).OrderBy(Function(n) n), names.OrderBy(Function(n) n))
        Dim zeno As Integer = names.IndexOf("Xls Zeno") + 2
        ' The date is expected as dd/MM/yyyy. The email is the address NewEvent gives an event:
        ' its name followed by @example.org.
        Assert.Equal({"Birthday", "19/08/1977", "Xls Zeno@example.org"}, {excel.Cells(zeno, 2).FormulaR1C1, excel.Cells(zeno, 3).FormulaR1C1, excel.Cells(zeno, 5).FormulaR1C1})
    End Sub

    <Fact>
    Public Sub GmailCsvIsImportedRowByRowAndExported()
        Dim csv As String = IO.Path.Combine(folder, "gmail.csv")
        ' The rows cover four cases: a quoted note broken over two lines, a row with no name, a
        ' quoted name that contains a comma, and a birthday on the second line of a note. Three of
        ' them can be added, which is why the log reports 3 added and 0 updated.
        IO.File.WriteAllText(csv, "Name,E-mail,Notes" & vbCrLf &
            "Gm Ada,ada@example.org,""Birthday: 1981-02-17" & vbCrLf & "Likes tea""" & vbCrLf &
            ",noname@example.org,Birthday: 1982-03-18" & vbCrLf &
            "Gm Ben,ben@example.org,Birthday: 1983-04-19" & vbCrLf &
            """Gm Cal, Jr."",cal@example.org,""Met in Oslo, Norway" & vbCrLf & "Birthday: 1984-05-20""" & vbCrLf)
        StartProgram()
        Dim log As String = Import(Main.GmailContactsFromCSVToolStripMenuItem, csv)
        Assert.Contains("Adding Gm Ada", log)
        Assert.Contains("Failed to add contact 'noname@example.org' due to blank name", log)
        Assert.Contains("Import Added 3 Events and Updated 0 Events", log)
        Assert.Equal(New Date(1981, 2, 17), EventBO.GetEventByName("Gm Ada").eventDate)
        Assert.Equal("ben@example.org", EventBO.GetEventByName("Gm Ben").emailAddress)
        Assert.Equal("cal@example.org", EventBO.GetEventByName("Gm Cal, Jr.").emailAddress)
        Assert.Equal(New Date(1984, 5, 20), EventBO.GetEventByName("Gm Cal, Jr.").eventDate)
        ' A file cut off inside a note.
        IO.File.WriteAllText(csv, "Name,E-mail,Notes" & vbCrLf & "Gm Dot,dot@example.org,""Birthday: 1985-06-21" & vbCrLf & "Likes")
        ' The quoted note never closes before the end of the file, yet the contact must still be
        ' added.
        Assert.Contains("Adding Gm Dot", Import(Main.GmailContactsFromCSVToolStripMenuItem, csv))

        ' Without the Name, E-mail and Notes header, the file is refused as a whole.
        IO.File.WriteAllText(csv, "First,Last" & vbCrLf & "Gm Cy,cy@example.org" & vbCrLf)
        Assert.Contains("Invalid Gmail CSV File. Please export a proper file from gmail", Import(Main.GmailContactsFromCSVToolStripMenuItem, csv))

        Dim exported As String = IO.Path.Combine(folder, "gmail-export.csv")
        ' The target is first filled with 100000 tildes, which is longer than the export. If the
        ' last line still held a tilde, the old content would not have been cut off.
        IO.File.WriteAllText(exported, New String("~"c, 100000))
        Export(Main.GmailCSVFileToolStripMenuItem, exported)
        Dim lines As String() = IO.File.ReadAllLines(exported)
        Assert.Equal("Name,E-mail,Notes", lines(0))
        Assert.DoesNotContain("~", lines.Last())
        ' The date is written through ToShortDateString, whose form depends on the culture, so the
        ' expected text is built the same way.
        Assert.Contains("""Gm Ben"",ben@example.org,""Birthday: " & New Date(1983, 4, 19).ToShortDateString() & """", lines)
        Assert.Contains("""Gm Cal, Jr."",cal@example.org,""Birthday: " & New Date(1984, 5, 20).ToShortDateString() & """", lines)
    End Sub

    <Fact>
    Public Sub AYahooCsvExportComesBackIntoAnotherDatabase()
        Dim anniversary As EventBO = NewEvent("Yh Dee", New Date(1999, 9, 23), eventType:="Anniversary")
        anniversary.contactNumber = "555-0404"
        ' Three event types go out: Anniversary, the default Birthday and Special Event. They are
        ' checked one by one after the round trip.
        Saved(anniversary, NewEvent("Yh Eli", New Date(1984, 5, 20)), NewEvent("Yh Gus", New Date(1990, 1, 2), eventType:="Special Event"))
        StartProgram()
        Dim csv As String = IO.Path.Combine(folder, "yahoo.csv")
        Export(Main.YahooCSVFileToolStripMenuItem, csv)
        Assert.StartsWith("First,Middle,Last,Nickname,Email", IO.File.ReadAllLines(csv)(0))
        ' Two rows too short to read: each fails, and the rows after them still come in.
        IO.File.AppendAllText(csv, "Yh Broken" & vbCrLf & "Yh Broken Too" & vbCrLf & """Yh Hal"",,,,hal@example.org" & vbCrLf)
        ' A comma inside a quoted home address.
        Dim ivy As String() = New String(32) {}
        ' New String(32) gives 33 columns, indexes 0 to 32. Unset entries join as empty fields, so
        ' the name, the quoted address at 27 and the date at 32 land in their columns.
        ivy(0) = "Yh Ivy"
        ivy(27) = """1 High St, Flat 2"""
        ivy(32) = "1970-06-05"
        IO.File.AppendAllText(csv, String.Join(",", ivy) & vbCrLf)

        ' The import reads into a fresh database, so every event found there came through the CSV
        ' file.
        OtherDatabase()
        Dim log As String = Import(Main.YahooContactsFromCSVToolStripMenuItem, csv)
        ' There must be exactly two failures, one for each short row, while Hal on the row after
        ' them still comes in.
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(log, "Failed\.\.\.").Count)
        Assert.Equal("hal@example.org", EventBO.GetEventByName("Yh Hal").emailAddress)
        ' A type without a date column comes back dated today.
        Assert.Equal(Date.Today, EventBO.GetEventByName("Yh Gus").eventDate)
        Dim dee As EventBO = EventBO.GetEventByName("Yh Dee")
        Assert.Equal({"Anniversary", "555-0404", "Yh Dee@example.org"}, {dee.eventType, dee.contactNumber, dee.emailAddress})
        Assert.Equal(New Date(1999, 9, 23), dee.eventDate)
        Assert.Equal("Birthday", EventBO.GetEventByName("Yh Eli").eventType)
        ' Ivy's date comes from column 32. It only lines up if the comma inside the quoted address
        ' at column 27 does not split a field.
        Assert.Equal({"Birthday", "1970-06-05"}, {EventBO.GetEventByName("Yh Ivy").eventType, EventBO.GetEventByName("Yh Ivy").eventDate.ToString("yyyy-MM-dd")})
        IO.File.WriteAllText(csv, "Name,Email" & vbCrLf)
        ' The header "Name,Email" alone is not accepted as a Yahoo! file.
        Assert.Contains("Invalid Yahoo! CSV File.", Import(Main.YahooContactsFromCSVToolStripMenuItem, csv))
    End Sub

    <Fact>
    Public Sub ACompleteDatabaseExportIsReadBackIntoAnotherDatabase()
        ' The complete export copies the database beside the program, where the program keeps it.
        AppDomain.CurrentDomain.SetData("DataDirectory", IO.Path.Combine(folder, "beside"))
        Dim brd As String = IO.Path.Combine(folder, "all.brd")
        Dim photo As Byte() = IO.File.ReadAllBytes(IO.Path.Combine(Application.StartupPath, "greetings", "blank.jpg"))
        Dim fay As EventBO = NewEvent("Db Fay", New Date(1966, 10, 1))
        fay.Photo = photo
        ' remindOn and showHint are set to values other than the defaults, so the round trip shows
        ' they are carried over.
        fay.remindOn = 4
        fay.showHint = True
        ' The database copied beside the program sits outside this test's folder. Finally removes
        ' it even when an assertion fails.
        Try
            Saved(fay)
            IO.Directory.CreateDirectory(IO.Path.Combine(Application.StartupPath, "Database"))
            ' The event was saved into folder/beside. Its database file is copied to the Database
            ' folder under the startup path, overwriting any file already there.
            IO.File.Copy(IO.Path.Combine(folder, "beside", "Database", "birthday.mdb"), IO.Path.Combine(Application.StartupPath, "Database", "birthday.mdb"), True)
            StartProgram()
            Assert.Contains("Saved file " & brd, Export(Main.CompleteDatabaseToolStripMenuItem, brd))
            Assert.True(IO.File.Exists(brd))
        Finally
            IO.File.Delete(IO.Path.Combine(Application.StartupPath, "Database", "birthday.mdb"))
        End Try

        OtherDatabase()
        Assert.Contains("Import Added 1 Events and Updated 0 Events", Import(Main.ExistingDatabaseToolStripMenuItem, brd))
        Dim imported As EventBO = EventBO.GetEventByName("Db Fay")
        Assert.Equal(New Date(1966, 10, 1), imported.eventDate)
        ' showHint becomes 1 or 0, so both values fit one Integer array.
        Assert.Equal({4, 1}, {imported.remindOn, If(imported.showHint, 1, 0)})
        Assert.Equal(photo, imported.Photo)
    End Sub
End Class
