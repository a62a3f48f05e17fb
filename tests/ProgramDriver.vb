Imports System.Reflection
Imports Birthday_Reminder
Imports BirthdayReminderUtil.com.jalletix.br.dvo
Imports BirthdayReminderUtil.com.jalletix.br.util

''' <summary>
''' Starts Birthday Reminder's main form as the program does, and answers its dialogs the way a
''' user fills them in and clicks their buttons.
''' </summary>
Public Module ProgramDriver
    Private ReadOnly answers As New Queue(Of Func(Of Form, Boolean))
    Private answerTimer As Timer

    ''' <summary>The texts of the dialogs answered so far: a message box's message, else the
    ''' dialog's labels.</summary>
    Public ReadOnly Messages As New List(Of String)

    Public ReadOnly Property Main() As frmController
        Get
            Return Birthday_Reminder.My.MyProject.Forms.frmController
        End Get
    End Property

    ''' <summary>
    ''' Saves the settings (no update check, and a proxy that refuses, unless configure says
    ''' otherwise), then shows the main form behind the trial dialog, answered with "Continue
    ''' Unregistered" (answering queues the answers to the dialogs after it). The test host has
    ''' command-line arguments, so the program starts as with -startup, in the tray; open then
    ''' opens it from the tray menu.
    ''' </summary>
    Public Function StartProgram(Optional ByVal configure As Action(Of ConfigurationDVO) = Nothing, Optional ByVal open As Boolean = True, Optional ByVal answering As Action = Nothing) As frmController
        Dim ini As IniUtil = IniUtil.GetInstance(DataFolder)
        Dim config As ConfigurationDVO = ini.LoadConfiguration()
        config.AutoUpdate = False
        config.Password = ""
        config.ProxyServer = "127.0.0.1"
        config.ProxyPort = 9
        If configure IsNot Nothing Then configure(config)
        ini.SaveConfiguration(config)
        ResetEvents()
        Messages.Clear()
        answers.Clear()
        answerTimer = New Timer()
        answerTimer.Interval = 50
        AddHandler answerTimer.Tick, AddressOf AnswerDialog
        answerTimer.Start()
        Answer("Continue Unregistered")
        If answering IsNot Nothing Then answering()
        Main.Show()
        WaitUntil(Function() Not Main.Visible)
        If open Then Main.OpenBirthdayReminderToolStripMenuItem.PerformClick()
        Pump()
        Return Main
    End Function

    Public Sub StopProgram()
        If answerTimer Is Nothing Then Return
        answerTimer.Dispose()
        answerTimer = Nothing
        Main.applicationUpdate = True
        Main.NotifyIcon.Visible = False
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            frm.Close()
        Next
        Main.Dispose()
        Pump()
    End Sub

    ''' <summary>Queues the buttons to click on the next dialogs, in order.</summary>
    Public Sub Answer(ByVal ParamArray buttons As String())
        For Each text As String In buttons
            Dim buttonText As String = text
            answers.Enqueue(Function(frm) Click(frm, buttonText))
        Next
    End Sub

    ''' <summary>Queues the next dialog of type T: fill fills it in, then the button is clicked.</summary>
    Public Sub Answer(Of T As Form)(ByVal fill As Action(Of T), ByVal button As String)
        answers.Enqueue(Function(frm)
                            If Not TypeOf frm Is T Then Return False
                            fill(CType(frm, T))
                            Return Click(frm, button)
                        End Function)
    End Sub

    ''' <summary>Queues the next file dialog: the file name is typed in and Open or Save clicked.</summary>
    Public Sub AnswerFile(ByVal path As String)
        answers.Enqueue(Function(frm)
                            Dim name As ComboBox = AllControls(frm).OfType(Of ComboBox)().FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                            If name Is Nothing Then Return False
                            name.Text = path
                            Return Click(frm, "Open") OrElse Click(frm, "Save")
                        End Function)
    End Sub

    ''' <summary>Pumps messages until the condition holds; fails after twenty seconds.</summary>
    Public Sub WaitUntil(ByVal condition As Func(Of Boolean))
        Dim deadline As Date = Date.Now.AddSeconds(20)
        While Not condition()
            If Date.Now > deadline Then Throw New TimeoutException()
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>
    ''' Waits for a worker of a screen to finish: its buttons come back on, and it still writes
    ''' its last log line after that.
    ''' </summary>
    Public Sub WaitForWorker(ByVal button As Button)
        WaitUntil(Function() button.Enabled)
        Dim settled As Date = Date.Now.AddMilliseconds(300)
        While Date.Now < settled
            Application.DoEvents()
        End While
    End Sub

    ''' <summary>The screen shown in the main form's MDI area.</summary>
    Public Function Screen(Of T As Form)() As T
        Return CType(GetType(frmController).GetField("currentDisplayedForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Main), T)
    End Function

    ''' <summary>Raises a control's Click as a mouse click does.</summary>
    Public Sub ClickOn(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {EventArgs.Empty})
        Pump()
    End Sub

    Private Sub AnswerDialog(ByVal sender As Object, ByVal e As EventArgs)
        If answers.Count = 0 Then Return
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().Reverse()
            If frm.Visible AndAlso answers.Peek()(frm) Then
                answers.Dequeue()
                Return
            End If
        Next
    End Sub

    Private Function Click(ByVal frm As Form, ByVal buttonText As String) As Boolean
        Dim button As Button = AllControls(frm).OfType(Of Button)().FirstOrDefault(Function(b) b.Visible AndAlso b.Text.Replace("&", "") = buttonText)
        If button Is Nothing Then Return False
        Dim message As FieldInfo = frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Messages.Add(If(message IsNot Nothing, CStr(message.GetValue(frm)), String.Join(vbCrLf, AllControls(frm).OfType(Of Label)().Where(Function(l) l.Visible).Select(Function(l) l.Text))))
        frm.BeginInvoke(New MethodInvoker(AddressOf button.PerformClick))
        Return True
    End Function

    Private Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) New Control() {c}.Concat(AllControls(c)))
    End Function
End Module
