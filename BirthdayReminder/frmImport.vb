' Imports events from a chosen file, or for popular events from a chosen country, through an
' import object supplied by frmController. The Import button copies the inputs into fields,
' disables both buttons and starts a worker thread running importContact. That method parses the
' source and sorts its rows into new and existing events by name. It saves both lists and enables
' the buttons again. UpdateLog and EnableButtons hand their work to the UI thread when the worker
' calls them. On load, frmController.importType decides which inputs are shown; for popular events
' the country list comes from a web address or from a fixed fallback list.
Imports Birthday_Reminder.com.jalletix.br.modules.OnlineUtil
Public Class frmImport
    Implements FormParent
    Public Delegate Sub SetTextCallback(ByVal [text] As String)
    Public Delegate Sub SetEnableButtonsCallback()
    Private instance As com.jalletix.br.import.ImportInterface
    ''' <summary>
    ''' Set on the UI thread before the worker starts, so importContact reads these fields instead
    ''' of the controls.
    ''' </summary>
    Private ImportFile As String
    Private SelectedCountryText As String
    Private SelectedCountryValue As String
    Private CountryList() As String
    ''' <summary>
    ''' Each entry is "display name:value" and is split on ":" in LoadCountries; this list is used
    ''' only when the online fetch throws.
    ''' </summary>
    Private StaticCountryList() As String = {"India:en-in", "United States:en-us", "United Kingdom:en-gb"}

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Reloads the calendar at the first day of the month it currently shows, and clears
        ' importFilter so the next Browse falls back to the CSV filter.
        Dim newDate As New Date(frmController.BirthdayCalendar.CurrentYear, frmController.BirthdayCalendar.CurrentMonth, 1)
        frmController.LoadCalendar(newDate)
        frmController.importFilter = ""
        frmController.UnloadForm(Me)
    End Sub

    ''' <summary>
    ''' The body is empty, so this always returns False.
    ''' </summary>
    Public Function Reload() As Boolean Implements FormParent.Reload

    End Function

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        ImportFile = Inp_FileName.Text
        SelectedCountryText = Opt_Country.Text
        SelectedCountryValue = Opt_Country.SelectedValue
        ' The thread is created before instance is assigned, but it is started only afterwards, so
        ' importContact sees the current import object.
        Dim t As New System.Threading.Thread(AddressOf importContact)
        instance = frmController.importClass
        ' The buttons stay disabled while the thread runs. Both the success path and the
        ' ImportFailed path enable them again.
        cmdCancel.Enabled = False
        cmdImport.Enabled = False
        t.Start()
    End Sub

    ''' <summary>
    ''' importContact treats a Nothing result as "no stored event with this name" and adds the row
    ''' as new.
    ''' </summary>
    Private Function CheckDuplicateName(ByVal name As String) As BirthdayReminderUtil.com.jalletix.br.bo.EventBO

        Dim eventBO As BirthdayReminderUtil.com.jalletix.br.bo.EventBO = Nothing
        eventBO = BirthdayReminderUtil.com.jalletix.br.bo.EventBO.GetEventByName(name)

        Return eventBO
    End Function

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        'The file type filter as shown in the Open and Save dialog boxes
        If frmController.importFilter = "" Then
            CommonDialog.Filter = "CSV (*.csv)|*.csv"
        Else
            CommonDialog.Filter = frmController.importFilter
        End If

        'The title displayed in the dialog box's title bar
        CommonDialog.Title = "Select a file to import"
        'The default file name displayed in the File name box
        CommonDialog.FileName = Inp_FileName.Text
        'The initial folder to display in the dialog
        CommonDialog.InitialDirectory = Inp_FileName.Text
        'Display dialog box
        CommonDialog.ShowDialog()
        'Save the selected file name
        Inp_FileName.Text = CommonDialog.FileName

    End Sub

    'This method will make sure that if we are called from different thread then we do correct invoke
    Private Sub UpdateLog(ByVal text As String)

        If Inp_Log.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf UpdateLog)
            Me.Invoke(d, New Object() {text})
        Else
            ' Moving the caret to the end makes the SelectedText assignment append the text
            ' instead of replacing anything.
            Inp_Log.SelectionStart = Len(Inp_Log.Text)
            Inp_Log.SelectedText = text
        End If

    End Sub

    Private Sub EnableButtons()

        ' From the worker, each block invokes the whole method on the UI thread, and that call
        ' enables both buttons.
        If cmdCancel.InvokeRequired Then
            Dim d As New SetEnableButtonsCallback(AddressOf EnableButtons)
            Me.Invoke(d)
        Else
            cmdCancel.Enabled = True
        End If

        If cmdImport.InvokeRequired Then
            Dim d As New SetEnableButtonsCallback(AddressOf EnableButtons)
            Me.Invoke(d)
        Else
            cmdImport.Enabled = True
        End If

    End Sub

    Private Sub importContact()

        ' Errors while opening or parsing the source go to ImportFailed, which cleans up, enables
        ' the buttons again and logs the message.
        On Error GoTo ImportFailed
        Dim total As Integer
        Dim errors As Integer = 0
        Dim name As String
        ' Only the "Popular Events" mode hides Inp_FileName, so only that mode passes the country
        ' value to ParseFile.
        If Inp_FileName.Visible() Then
            UpdateLog("Opening File..." & ImportFile & ControlChars.NewLine)
            total = instance.ParseFile(ImportFile)
        Else
            UpdateLog("Getting Popular Events for " & SelectedCountryText & ControlChars.NewLine)
            total = instance.ParseFile(SelectedCountryValue)
        End If

        Dim i As Integer = 0
        Dim j As Integer = 0
        ' Both arrays start with one empty slot, and ReDim Preserve only grows them as rows
        ' arrive; with three new rows, j goes 0, 1, 2 and ends at 3, filling indices 0 to 2. With
        ' no new rows, AddList still receives the one Nothing slot.
        Dim eventBos(0) As BirthdayReminderUtil.com.jalletix.br.bo.EventBO
        Dim eventBos_update(0) As BirthdayReminderUtil.com.jalletix.br.bo.EventBO
        Dim k As Integer = 0
        Dim eventBO As BirthdayReminderUtil.com.jalletix.br.bo.EventBO
        Dim exists As Boolean


        ' total is the row count from ParseFile; with zero the loop body never runs and the "no
        ' events" message follows.
        For i = 0 To total - 1
            ' An error on one row jumps to RowFailed, which logs it, counts it and goes on with the
            ' next row. Errors raised before the loop go to ImportFailed instead.
            On Error GoTo RowFailed
            name = instance.GetEventName(i)
            If name <> "" Then
                eventBO = CheckDuplicateName(name)
                If eventBO Is Nothing Then
                    eventBO = New BirthdayReminderUtil.com.jalletix.br.bo.EventBO()
                    UpdateLog("Adding " & name & ControlChars.NewLine)
                    exists = False
                Else
                    UpdateLog("Updating " & name & ControlChars.NewLine)
                    exists = True
                End If

                ' Every field is copied from the row, so an update replaces all of the stored
                ' event's values, not just the changed ones.
                eventBO.eventName = instance.GetEventName(i)
                eventBO.eventType = instance.GetEventType(i)
                eventBO.eventDate = instance.GetEventDate(i)
                eventBO.contactNumber = instance.GetContactNumber(i)
                eventBO.emailAddress = instance.GetEmailAddress(i)
                eventBO.photoPath = instance.GetPhotoPath(i)
                eventBO.remindOn = instance.GetRemindOn(i)
                eventBO.showHint = instance.GetShowHint(i)
                eventBO.useYear = instance.GetUseYear(i)
                eventBO.Photo = instance.GetPhotoImage(i)

                If (Not exists) Then
                    ReDim Preserve eventBos(j)
                    eventBos(j) = eventBO
                    j = j + 1
                Else
                    ReDim Preserve eventBos_update(k)
                    eventBos_update(k) = eventBO
                    k = k + 1
                End If
                instance.MoveNext()

                ' Continue For skips the RowFailed lines below, which run only when an error jumps
                ' there.
                eventBO = Nothing
                Continue For
            Else
                UpdateLog("Failed to add contact '" & instance.GetEmailAddress(i) & "' due to blank name" & ControlChars.NewLine)
                errors = errors + 1
                Continue For
            End If
RowFailed:
            UpdateLog("Failed..." & Err.Description & ControlChars.NewLine)
            errors = errors + 1
            ' Resume ends the handling of this error, so an error in a later row comes to RowFailed
            ' too.
            Resume NextRow
NextRow:
        Next


        UpdateLog("Saving to database..." & ControlChars.NewLine)
        BirthdayReminderUtil.com.jalletix.br.bo.EventBO.AddList(eventBos)
        BirthdayReminderUtil.com.jalletix.br.bo.EventBO.UpdateList(eventBos_update)

        instance.Cleanup()
        EnableButtons()

        ' j and k are the counts of added and updated events; rows with blank names or errors are
        ' not part of either.
        If (j = 0 And k = 0) Then
            UpdateLog("There are no events in the file." & ControlChars.NewLine)
        Else
            UpdateLog("Import Added " & j & " Events and Updated " & k & " Events" & ControlChars.NewLine)

        End If
        Exit Sub

ImportFailed:
        ' Does the same cleanup and button reset as the success path, but logs only the error text
        ' and saves nothing.
        instance.Cleanup()
        EnableButtons()

        UpdateLog(Err.Description & ControlChars.NewLine)


    End Sub

    Private Sub frmImport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' importType picks the mode: "Popular Events" shows the country list, "My Online Events"
        ' keeps the file box visible but disabled, and any other type is plain file import.
        Lab_Title.Text = "Import " & frmController.importType
        If frmController.importType = "Popular Events" Then
            Lab_FileName.Text = "Choose Country"
            Inp_FileName.Visible = False
            Opt_Country.Visible = True
            cmdBrowse.Visible = False
            LoadCountries()
        ElseIf frmController.importType = "My Online Events" Then
            Inp_FileName.Enabled = False
            Opt_Country.Visible = False
            cmdBrowse.Enabled = False
            Lab_FileName.Enabled = False
        Else
            Opt_Country.Visible = False
        End If
    End Sub

    Private Sub LoadCountries()

        Dim dataTable As DataTable
        Opt_Country.Items.Clear()

        Try

            ' The response is split on "#" into entries of the same "name:value" form as
            ' StaticCountryList.
            CountryList = GetDataFromURLUsingGET("http://www.eventfeed.example/birthday_reminder/SupportedCountries.asp").Split("#")

        Catch ex As Exception
            ' Any exception, such as a failed request, falls back to the fixed list.
            CountryList = StaticCountryList
        End Try

        dataTable = New DataTable
        dataTable.Columns.Add("DisplayMember")
        dataTable.Columns.Add("ValueMember")
        ' Only the first two ":"-separated parts of an entry are used, as display text and value.
        For Each country As String In CountryList
            ' An entry without ":" is skipped.
            If country.Contains(":") Then dataTable.Rows.Add(country.Split(":")(0), country.Split(":")(1))
        Next
        Opt_Country.DisplayMember = "DisplayMember"
        Opt_Country.ValueMember = "ValueMember"
        Opt_Country.DataSource = dataTable
        ' Selects "en-in" as the default, which matches the value of the first fallback entry.
        Opt_Country.SelectedValue = "en-in"

    End Sub

End Class
