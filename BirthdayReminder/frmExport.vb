' Exports every stored event through an exporter object supplied by frmController, after the user
' picks a target file. Clicking Export disables both buttons and runs ExportContact on a worker
' thread. ExportContact calls the exporter as Initialise, WriteHeader, WriteBO per event, then
' SaveFile. Progress text and button re-enabling go through UpdateLog and EnableButtons, which
' marshal onto the UI thread.
Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports Birthday_Reminder.com.jalletix.br.export

Public Class frmExport
    Implements FormParent


    Dim instance As ExportInterface

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Clearing the shared filter makes a later Browse fall back to the CSV filter unless a
        ' caller sets it again.
        frmController.exportFilter = ""
        frmController.UnloadForm(Me)

    End Sub

    Public Function Reload() As Boolean Implements FormParent.Reload
        Return False
    End Function

    Private Function CheckDuplicateName(ByVal name As String) As EventBO
        CheckDuplicateName = EventBO.GetEventByName(name)
    End Function

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click

        If frmController.exportFilter = "" Then
            CommonDialog.Filter = "CSV (*.csv)|*.csv"
        Else
            CommonDialog.Filter = frmController.exportFilter
        End If

        CommonDialog.Title = "Select a file to Export"
        CommonDialog.FileName = Inp_FileName.Text
        CommonDialog.InitialDirectory = Inp_FileName.Text
        CommonDialog.ShowDialog()
        Inp_FileName.Text = CommonDialog.FileName
    End Sub

    Delegate Sub SetTextCallback(ByVal [text] As String)
    ''' <summary>
    ''' Appends by putting the caret at the end and replacing the empty selection; calls from the
    ''' worker re-enter this method on the UI thread through Invoke.
    ''' </summary>
    Private Sub UpdateLog(ByVal text As String)
        If Me.Inp_Log.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf UpdateLog)
            Me.Invoke(d, New Object() {text})
        Else
            Me.Inp_Log.SelectionStart = Len(Inp_Log.Text)
            Me.Inp_Log.SelectedText = text
        End If
    End Sub

    Delegate Sub SetEnableButtonsCallback()
    ''' <summary>
    ''' A worker-thread call invokes the whole method on the UI thread, which enables both buttons
    ''' there.
    ''' </summary>
    Private Sub EnableButtons()
        If Me.cmdCancel.InvokeRequired Then
            Dim d As New SetEnableButtonsCallback(AddressOf EnableButtons)
            Me.Invoke(d)
        Else
            Me.cmdCancel.Enabled = True
        End If

        If Me.cmdExport.InvokeRequired Then
            Dim d As New SetEnableButtonsCallback(AddressOf EnableButtons)
            Me.Invoke(d)
        Else
            Me.cmdExport.Enabled = True
        End If

    End Sub

    Private Sub ExportContact()
        ' Any error jumps to the handler, skipping the remaining writes and SaveFile.
        On Error GoTo errorhandling
        Dim temp As EventBO

        UpdateLog("Opening File..." + Me.Inp_FileName.Text + vbNewLine)
        instance.Initialise(Me.Inp_FileName.Text)
        instance.WriteHeader()

        Dim eventList As EventBO() = EventBO.GetAllEvents()

        For Each temp In eventList
            ' Entries that are Nothing in the returned array are skipped.
            If IsNothing(temp) = False Then
                UpdateLog("Writting " + temp.eventName + vbNewLine)
                instance.WriteBO(temp)
            End If
        Next

        instance.SaveFile(Me.Inp_FileName.Text)
        UpdateLog("Saved file " + Me.Inp_FileName.Text + vbNewLine)

' Execution also falls through to here after a normal save, so buttons come back either way.
errorhandling:
        EnableButtons()
        UpdateLog(Err.Description + vbNewLine)

    End Sub

    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        Dim thread As New System.Threading.Thread(AddressOf ExportContact)
        ' The worker reads this field when it runs, so it must be set before Start.
        Me.instance = frmController.exportClass

        Me.cmdCancel.Enabled = False
        Me.cmdExport.Enabled = False
        thread.Start()
    End Sub

    Private Sub frmExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Lab_Title.Text = "Export " & frmController.exportType

        ' The online export needs no file, so the file controls are turned off.
        If frmController.exportType = "To Online Account" Then
            Me.Inp_FileName.Enabled = False
            Me.cmdBrowse.Enabled = False
            Me.Lab_FileName.Enabled = False
        End If

    End Sub
End Class
