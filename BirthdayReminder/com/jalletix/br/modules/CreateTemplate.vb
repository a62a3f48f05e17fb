' Builds a sample import spreadsheet in Excel. CreateImportTemplate asks the user for a path
' through the main form's save dialog, stores that path and the form in fields, and then starts a
' background thread running ExportTemplate. ExportTemplate drives Excel to add a workbook, write a
' header row and one example row, save it, and show it. It reports progress to the form's status
' bar by marshalling calls back to the UI thread, so both fields must be set before the thread
' starts.
Imports System.Diagnostics
Namespace com.jalletix.br.modules
''' <summary>
''' Class to facilitate users to create an import template to import their events
''' </summary>
''' <remarks></remarks>
Public Class CreateTemplate

    Dim templateName As String

    ''' <summary>
    ''' The main form, taken on the UI thread: ExportTemplate sets its status and cursor through
    ''' Invoke.
    ''' </summary>
    Dim controller As frmController

    ''' <summary>
    ''' Matches SetStatus's signature so that Invoke can pass both arguments to the UI thread.
    ''' </summary>
    Private Delegate Sub SetStatusCallback(ByVal text As String, ByVal cursor As Cursor)

    ''' <summary>
    ''' Runs only on the UI thread through Invoke: it sets the first status strip item and the form
    ''' cursor.
    ''' </summary>
    Private Sub SetStatus(ByVal text As String, ByVal cursor As Cursor)
        controller.StatusStrip.Items.Item(0).Text = text
        controller.Cursor = cursor
    End Sub

    ''' <summary>
    ''' Saves default template on file. Default template has some columns and sample data filled
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CreateImportTemplate()
        frmController.TemplateDialog.Filter = "Excel Sheet|*.xls"
        frmController.TemplateDialog.Title = "Select path for Import Template"
        frmController.TemplateDialog.ShowDialog()
        templateName = frmController.TemplateDialog.FileName
        controller = frmController
        ' An empty file name stops here, and no thread is started.
        If (templateName <> "") Then
            frmController.StatusStrip.Items.Item(0).Text = "Creating Template..."
            Dim newThread As Threading.Thread = New Threading.Thread(New Threading.ThreadStart(AddressOf ExportTemplate))
            newThread.Start()
            ' This runs right after Start, before the thread has done its work; the thread's own
            ' Invoke calls later overwrite this text.
            frmController.StatusStrip.Items.Item(0).Text = "Template created at " + templateName
        End If
    End Sub
    Private Sub ExportTemplate()
        ' Any error jumps to errH, which logs the error, closes Excel if it was started, and shows
        ' the message in the status bar with the normal cursor.
        On Error GoTo errH
        controller.Invoke(New SetStatusCallback(AddressOf SetStatus), "Creating Template...", Cursors.WaitCursor)

        Dim xlApp As Excel.Application = New Excel.ApplicationClass
        Trace.TraceInformation("Template name: " + templateName)
        Dim XlBook As Excel.Workbook = xlApp.Workbooks.Add

        ' Column C is BIRTHDATE_COLUMN (3), so the date cells get the General number format.
        xlApp.Columns("C:C", System.Reflection.Missing.Value).NumberFormat = "General"
        xlApp.Cells(1, Constants.NAME_COLUMN).FormulaR1C1 = "Name"
        xlApp.Cells(1, Constants.EVENT_TYPE_COLUMN).FormulaR1C1 = "Event"
        xlApp.Cells(1, Constants.BIRTHDATE_COLUMN).FormulaR1C1 = "Date"
        xlApp.Cells(1, Constants.CELL_NO_COLUMN).FormulaR1C1 = "Contact No."
        xlApp.Cells(1, Constants.EMAIL_COLUMN).FormulaR1C1 = "Email"
        ' Row 1 holds the headers and row 2 holds the example data.
        xlApp.Cells(2, Constants.NAME_COLUMN).FormulaR1C1 = "Example Name (Please don't delete this row)"
        xlApp.Cells(2, Constants.EVENT_TYPE_COLUMN).FormulaR1C1 = "Birthday"
        xlApp.Cells(2, Constants.BIRTHDATE_COLUMN).FormulaR1C1 = "01/01/2006"
        xlApp.Cells(2, Constants.CELL_NO_COLUMN).FormulaR1C1 = "989000000"
        xlApp.Cells(2, Constants.EMAIL_COLUMN).FormulaR1C1 = "support@reminders.example"

        XlBook.SaveAs(templateName)
        ' Excel is made visible only after a successful save, and it is left open for the user.
        xlApp.Visible = True
        Trace.TraceInformation("Completed everything")
        controller.Invoke(New SetStatusCallback(AddressOf SetStatus), "Template created at " + templateName, Cursors.Default)
        Exit Sub
errH:
        Trace.TraceWarning(Err.Description)
        ' xlApp is still Nothing if the error happened before Excel was created, so Quit is
        ' skipped.
        If xlApp IsNot Nothing Then xlApp.Quit()
        controller.Invoke(New SetStatusCallback(AddressOf SetStatus), Err.Description, Cursors.Default)
    End Sub

End Class
End Namespace
