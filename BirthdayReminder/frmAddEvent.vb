Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports BirthdayReminderUtil.com.jalletix.br.dvo

''' <summary>
''' Adds the event in InstanceStore.CurrentEvent when its personId is 0, else updates it.
''' </summary>
Public Class frmAddEvent
    ''' <summary>
    ''' Shared with the screen that opens this one, which must set CurrentEvent first. Load reads
    ''' its fields without a null check.
    ''' </summary>
    Private inst As com.jalletix.br.datastore.InstanceStore = com.jalletix.br.datastore.InstanceStore.GetInstance
    ''' <summary>
    ''' These two fields carry the chosen photo from ShowPhoto to cmdSave_Click. They start as the
    ''' event's own photo and change only when a file is picked.
    ''' </summary>
    Private photoPath As String
    Private photoImage As Byte()

    Private Sub frmAddEvent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim bo As EventBO = inst.CurrentEvent
        If bo.personId <> 0 Then Lab_Title.Text = "Update Event"
        ' A new event with no type yet defaults to "Birthday".
        Opt_EventType.Text = If(String.IsNullOrEmpty(bo.eventType), "Birthday", bo.eventType)
        Inp_Name.Text = bo.eventName
        Inp_Date.Value = bo.eventDate
        Chk_UseYear.Checked = bo.useYear
        Inp_Email.Text = bo.emailAddress
        Inp_ContactNumber.Text = bo.contactNumber
        ' NumericUpDown.Value throws outside its range, so the stored value is clamped to 0 and
        ' Maximum. With a Maximum of 30, 45 becomes 30 and -2 becomes 0.
        Inp_RemindOn.Value = Math.Min(Math.Max(bo.remindOn, 0), CInt(Inp_RemindOn.Maximum))
        Chk_ShowHint.Checked = bo.showHint
        ShowPhoto(bo.photoPath, bo.Photo)
    End Sub

    Private Sub ShowPhoto(ByVal path As String, ByVal image As Byte())
        photoPath = path
        photoImage = image
        If image IsNot Nothing Then
            ' The stream is left open because the image keeps reading from it. When there are no
            ' bytes, the picture box keeps whatever it already shows.
            Img_Photo.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(image))
        End If
    End Sub

    Private Sub cmdPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPhoto.Click
        ' Cleared so the dialog does not offer the previously picked file.
        OpenPhoto.FileName = ""
        If OpenPhoto.ShowDialog() = DialogResult.OK Then
            ' The whole file is read into memory and saved with the event, alongside its path.
            ShowPhoto(OpenPhoto.FileName, IO.File.ReadAllBytes(OpenPhoto.FileName))
        End If
    End Sub

    '--------------------------------------------------
    'Name       : cmdSave_Click
    'Parameters : ByVal sender As System.Object, ByVal e As System.EventArgs
    'Purpose    : Saves the event, then redraws the calendar and goes back to the screen below,
    '           : which reloads.
    '--------------------------------------------------
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The name is the only required entry; a name of only spaces counts as empty.
        If Inp_Name.Text.Trim() = "" Then
            MsgBox("Please enter the name.")
            Return
        End If
        Dim dvo As New AddUpdateDVO
        ' A PersonId of 0 makes Save insert; any other id makes it update that event.
        dvo.PersonId = inst.CurrentEvent.personId
        dvo.EventType = Opt_EventType.Text
        dvo.EventName = Inp_Name.Text.Trim()
        ' .Date drops the picker's time of day.
        dvo.EventDate = Inp_Date.Value.Date
        dvo.UseEventYear = Chk_UseYear.Checked
        dvo.EventEmailAddress = Inp_Email.Text
        dvo.ContactNumber = Inp_ContactNumber.Text
        ' Val reads the leading number of the text: "7" gives 7 and "abc" gives 0. CInt then
        ' rounds any fraction.
        dvo.RemindMe = CInt(Val(Inp_RemindOn.Text)) 'Mono's NumericUpDown keeps typed digits in Text only
        dvo.ShowHint = Chk_ShowHint.Checked
        dvo.Photo = photoPath
        dvo.PhotoImage = photoImage
        Dim bo As EventBO = EventBO.CreateUsingDVO(dvo)
        ' When Save returns False, the form stays open with the entries intact.
        If bo.Save(dvo.PersonId <> 0) Then
            inst.CurrentEvent = bo
            ' Redraws the calendar from the first day of the month it already shows, so the saved
            ' event appears without the month changing.
            frmController.LoadCalendar(New Date(frmController.BirthdayCalendar.CurrentYear, frmController.BirthdayCalendar.CurrentMonth, 1))
            frmController.StatusStrip.Items(0).Text = "Event saved successfully."
            ' Unloading comes last, after the calendar and status bar are updated.
            frmController.UnloadForm(Me)
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmController.UnloadForm(Me)
    End Sub
End Class
