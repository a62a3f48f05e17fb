' Lets the user pick a greeting picture from a greetings folder beside the executable, write a
' rich-text message, and send both by e-mail through a web service. Load fills the picture list
' and fills in the recipient and subject from the instance store. The Send handler copies the
' form's values into fields and starts a worker thread running SendMail. SendMail reads the
' picture file, converts the RTF to HTML, calls the service, then restores the UI through
' Invoke-based helpers. The other handlers keep the formatting toolbar and the selected text's
' font in step.
Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports BirthdayReminderUtil.com.jalletix.br.dao
Imports BirthdayReminderUtil.com.jalletix.br.dvo
Imports System.IO

Public Class frmSendGreeting
    ''' <summary>
    ''' cmdSend_Click fills these fields on the UI thread and SendMail reads them on the worker
    ''' thread. listKey holds the selected item's image key, which Load sets to the picture's full
    ''' path.
    ''' </summary>
    Dim greetingCount As Integer = 0
    Dim listKey As String = String.Empty
    Dim RTFMessage As String
    Public ToAddress As String
    Dim Subject As String
    ''' <summary>
    ''' inst is the shared instance store; Load reads its GeneralPurposeString and then clears it.
    ''' </summary>
    Dim inst As com.jalletix.br.datastore.InstanceStore = com.jalletix.br.datastore.InstanceStore.GetInstance

    Private Sub frmSendGreeting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        List_GreetingList.Items.Clear()
        List_Img.Images.Clear()
        Dim currEvent As EventBO
        ' Only .jpg files in the greetings subfolder of the startup directory are listed.
        Dim Dir As New DirectoryInfo(Application.StartupPath & "\greetings")

        ' Add the various greeting files to the image list
        Dim Files() As FileInfo = Dir.GetFiles("*.jpg")
        For Each File As FileInfo In Files
            Dim img As Image = Image.FromFile(File.FullName)
            ' The full path serves as image key, item key and item image key, so
            ' SelectedItems(0).ImageKey later gives the path SendMail opens; the item text shows
            ' only the file name.
            Call List_Img.Images.Add(File.FullName, img)
            List_GreetingList.Items.Add(File.FullName, File.Name, File.FullName)
            img = Nothing
            File = Nothing
        Next
        Dir = Nothing
        Files = Nothing

        List_GreetingList.LargeImageList = List_Img
        List_GreetingList.View = View.LargeIcon

        currEvent = com.jalletix.br.datastore.InstanceStore.GetInstance.CurrentEvent
        ' set 'to' address
        If Not String.IsNullOrEmpty(inst.GeneralPurposeString) Then
            ' A non-empty GeneralPurposeString becomes the recipient and is cleared, so it applies
            ' to this opening only; in that case the subject is not filled.
            Inp_To.Text = inst.GeneralPurposeString
            inst.GeneralPurposeString = ""
        Else
            Inp_To.Text = currEvent.emailAddress
            ' Otherwise the current event gives the address, and the subject becomes "Happy "
            ' followed by the event type, a space and the event name.
            Inp_Subject.Text = "Happy " + currEvent.eventType + " " + currEvent.eventName
        End If

    End Sub

    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click

        Dim send As Threading.Thread

        ' Send and Cancel stay disabled until EnableButtons runs at the end of SendMail, so the
        ' form cannot be closed and a second send cannot start while the worker runs.
        cmdSend.Enabled = False
        cmdCancel.Enabled = False
        SendMailProgress.Visible = True
        Lab_Status.Visible = True

        ' Control values are copied into fields because SendMail runs on another thread; when
        ' several items are selected, only the first is used.
        greetingCount = List_GreetingList.SelectedItems.Count
        If greetingCount > 0 Then
            listKey = List_GreetingList.SelectedItems(0).ImageKey
        End If
        RTFMessage = Inp_Message.Rtf
        ToAddress = Inp_To.Text
        Subject = Inp_Subject.Text

        ' This call is on the UI thread, so HideLabel sets the status text directly.
        HideLabel("Sending Greeting...")

        Me.Cursor = Cursors.WaitCursor
        ' SendMail runs on a new thread so the form stays responsive during the service call.
        send = New Threading.Thread(AddressOf SendMail)
        send.Start()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmController.UnloadForm(Me)
    End Sub

    Private Sub cmdForegroundColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ForeGround.Visible = True
    End Sub

    Private Sub Inp_Message_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Inp_Message.SelectionChanged
        SetButtons()

    End Sub

    Private Sub Inp_Message_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Inp_Message.TextChanged
        SetButtons()
    End Sub

    Private Sub cmdItalics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBold.Click, cmdItalics.Click, cmdUnderline.Click
        SetFont()
    End Sub

    Private Sub SetFont()
        Try
            Dim fHold As Font
            Dim fstyle As Integer = 0
            ' The sum matches the FontStyle flag values Bold = 1, Italic = 2, Underline = 4; for
            ' example, bold and underline give 5.
            If cmdBold.Checked Then fstyle += 1
            If cmdItalics.Checked Then fstyle += 2
            If cmdUnderline.Checked Then fstyle += 4
            ' SelectionFont is Nothing when the selection mixes fonts; the resulting exception is
            ' swallowed and the text keeps its formatting.
            fHold = New Font(Inp_Message.SelectionFont, fstyle)
            Inp_Message.SelectionFont = fHold
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetButtons()
        Try
            ' Copies the selection's font onto the toolbar; when SelectionFont is Nothing the
            ' first line throws and nothing is updated.
            Me.cmdBold.Checked = Me.Inp_Message.SelectionFont.Bold
            Me.cmdItalics.Checked = Me.Inp_Message.SelectionFont.Italic
            Me.cmdUnderline.Checked = Me.Inp_Message.SelectionFont.Underline
            ' The size is written in the list's item format, e.g. 12 becomes "12 pt".
            Me.Opt_FontSize.SelectedItem = Me.Inp_Message.SelectionFont.SizeInPoints.ToString & " pt"
            Me.cmdFontSelect.Text = Me.Inp_Message.SelectionFont.FontFamily.Name
        Catch ex As Exception

        End Try

    End Sub
    Private Sub ForeGround_ColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForeGround.ColorChanged
        ' SetFont runs after the colour is set so the toolbar's bold, italic and underline state
        ' is applied to the selection again.
        Inp_Message.SelectionColor = ForeGround.Color
        Call SetFont()
    End Sub

    Private Sub Background_ColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Background.ColorChanged
        Inp_Message.SelectionBackColor = Background.Color
        Call SetFont()
    End Sub

    Private Sub Opt_FontSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_FontSize.SelectedIndexChanged
        ' A size must already be selected. "24 pt" splits to "24", which parses to 24. As in
        ' SetFont, a selection that spans several fonts is left unchanged.
        If Inp_Message.SelectionFont Is Nothing Then Exit Sub
        Dim font As Font = New Font(Inp_Message.SelectionFont.FontFamily, Single.Parse(Opt_FontSize.SelectedItem.Split(" ")(0)), GetFontStyle(), GraphicsUnit.Point)
        Inp_Message.SelectionFont = font
    End Sub

    Private Sub MenuArial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuArial.Click
        SetTextFont("Arial")
    End Sub

    Private Sub MenuTimesNewRoman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTimesNewRoman.Click
        SetTextFont("Times New Roman")
    End Sub

    Private Sub cmdCourierNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCourierNew.Click
        SetTextFont("Courier New")
    End Sub

    Private Sub MenuGeorgia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuGeorgia.Click
        SetTextFont("Georgia")
    End Sub

    Private Sub MenuVerdana_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuVerdana.Click
        SetTextFont("Verdana")
    End Sub

    Private Sub SetTextFont(ByVal Name As String)
        ' Opt_FontSize must have an item selected: "12 pt" splits at the space to "12", which
        ' gives the size. The style comes from the toggle buttons through GetFontStyle.
        Dim font As Font = New Font(Name, Single.Parse(Opt_FontSize.SelectedItem.Split(" ")(0)), GetFontStyle(), GraphicsUnit.Point)
        cmdFontSelect.Text = Name
        Inp_Message.SelectionFont = font
        Call SetFont()
    End Sub

    ''' <summary>
    ''' Uses the same 1/2/4 encoding as SetFont; the Integer is passed where a FontStyle is
    ''' expected.
    ''' </summary>
    Private Function GetFontStyle() As Integer
        Dim ans As Integer = 0

        If cmdBold.Checked Then ans += 1
        If cmdItalics.Checked Then ans += 2
        If cmdUnderline.Checked Then ans += 4
        Return ans
    End Function

    ''' <summary>
    ''' UpdateLog, HideLabel and EnableButtons each call themselves again through Me.Invoke when run
    ''' off the UI thread, so SendMail can update controls; Invoke blocks the worker until the UI
    ''' thread has run the call.
    ''' </summary>
    Public Delegate Sub SetProgressCallback()
    Private Sub UpdateLog()

        If Me.SendMailProgress.InvokeRequired Then
            Dim d As New SetProgressCallback(AddressOf UpdateLog)
            Me.Invoke(d)
        Else
            ' Only hides the progress indicator; nothing is logged.
            Me.SendMailProgress.Visible = False
        End If
    End Sub

    Public Delegate Sub HideLabelCallback(ByVal txt As String)
    Private Sub HideLabel(ByVal txt As String)

        ' The progress control's InvokeRequired is checked for the label too, as both belong to
        ' the same form thread.
        If Me.SendMailProgress.InvokeRequired Then
            Dim d As New HideLabelCallback(AddressOf HideLabel)
            Me.Invoke(d, New Object() {txt})
        Else
            Me.Lab_Status.Text = txt
        End If
    End Sub

    Public Delegate Sub SetEnableButtonsCallback()
    Private Sub EnableButtons()
        If Me.cmdCancel.InvokeRequired Then
            Dim d As New SetEnableButtonsCallback(AddressOf EnableButtons)
            Me.Invoke(d)
        Else
            Me.cmdCancel.Enabled = True
            Me.Cursor = Cursors.Default
        End If

        ' From the worker thread each block invokes the whole method, so the UI thread sets both
        ' buttons twice; repeating the assignments changes nothing.
        If Me.cmdSend.InvokeRequired Then
            Dim d As New SetEnableButtonsCallback(AddressOf EnableButtons)
            Me.Invoke(d)
        Else
            Me.cmdSend.Enabled = True
        End If

    End Sub

    Private Sub SendMail()
        Dim listImage As String = ""
        Dim messageContent As MemoryStream
        Dim service As com.welnerio.www.Service
        Dim UIStatus As String = "Greeting Sent Successfully."
        Dim config As BirthdayReminderUtil.com.jalletix.br.dvo.ConfigurationDVO

        ' Get listImage
        If greetingCount > 0 Then
            listImage = listKey
        Else
            MsgBox("Please select a greeting to send.")
            Call EnableButtons()
            Call UpdateLog()
            Call HideLabel("")
            Exit Sub
        End If

        config = BirthdayReminderUtil.com.jalletix.br.dvo.ConfigurationDVO.GetInstance
        If config.UserEmail = "" Or config.UserName = "" Then
            MsgBox("You must configure your Name and Email Address." & vbNewLine & "Go to Option | Configuration | Security & Email")
            Call EnableButtons()
            Call UpdateLog()
            Call HideLabel("")
            Exit Sub
        End If

        messageContent = Nothing
        ' get list image...
        If listImage <> "" Then
            Dim file As FileStream = New FileStream(listImage, FileMode.Open, FileAccess.Read)
            ' A VB array bound is the upper index, so aux holds file.Length + 1 bytes; only the
            ' first file.Length bytes are read and copied into the memory stream.
            Dim aux(file.Length) As Byte
            file.Read(aux, 0, file.Length)
            messageContent = New MemoryStream(file.Length)
            messageContent.Write(aux, 0, file.Length)
            file.Close()
        End If

        ' The RTF captured on the UI thread is converted to HTML to form the mail body.
        Dim rtfHtml As Birthday_Reminder.RTFtoHTML = New Birthday_Reminder.RTFtoHTML()
        rtfHtml.Rtf = RTFMessage

        service = New Birthday_Reminder.com.welnerio.www.Service
        Try
            ' Any exception from the proxy lookup or the service call becomes a status text that
            ' carries the exception message.
            service.Proxy = com.jalletix.br.modules.OnlineUtil.GetProxyDetails
            UIStatus = service.SendEmail(config.UserName, config.UserEmail, ToAddress, Subject, rtfHtml.Html, messageContent.ToArray())
        Catch ex As Exception
            UIStatus = "Failed to send greeting because, " + ex.Message
        End Try

        ' Only the exact reply "Email Sent Successfully." counts as success and is shown in the
        ' status label. Any other reply or error text appears in a message box, and the label
        ' shows a general failure.
        If UIStatus <> "Email Sent Successfully." Then
            MsgBox(UIStatus)
            UIStatus = "Failed to send greeting."
        End If

        ' Re-enables the buttons, resets the cursor, hides the progress indicator and shows the
        ' outcome, each step run on the UI thread.
        Call EnableButtons()
        Call UpdateLog()
        Call HideLabel(UIStatus)
    End Sub

    Private Sub cmdLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoad.Click
        ' Each time, the dialog starts in the application folder with an empty file name.
        OpenFileDialog1.Filter = "Rich Text (*.rtf)|*.rtf"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.InitialDirectory = Application.StartupPath
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' LoadFile with only a path reads the file as RTF and replaces the whole message.
            Inp_Message.LoadFile(OpenFileDialog1.FileName)
            Lab_Status.Text = "File Loaded"
            Lab_Status.Visible = True
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveFileDialog1.Filter = "Rich Text (*.rtf)|*.rtf"
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' SaveFile with only a path writes the message as RTF, including its formatting.
            Inp_Message.SaveFile(SaveFileDialog1.FileName)
            Lab_Status.Text = "File Saved"
            Lab_Status.Visible = True
        End If
    End Sub
End Class
