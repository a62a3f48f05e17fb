' Builds a spreadsheet through Excel automation. Initialise adds a workbook, WriteHeader fills row
' 1 with titles, and each WriteBO fills the next row. SaveFile saves the active workbook and quits
' Excel. Header and rows share the same column constants, so they line up. SaveFile clears the
' Excel reference, so one instance serves one export.
Imports BirthdayReminderUtil.com.jalletix.br.bo

Namespace com.jalletix.br.export
Public Class ExcelExport : Implements ExportInterface

    Dim excelApp As New Excel.Application
    ''' <summary>
    ''' This is the next row to fill. It starts at 2 because row 1 holds the header.
    ''' </summary>
    Dim counter As Integer = 2

    Public Sub Initialise(ByVal fileName As String) Implements ExportInterface.Initialise
        excelApp.Workbooks.Add()

    End Sub

    Public Function SaveFile(ByVal fileName As String) As Boolean Implements ExportInterface.SaveFile
        On Error GoTo ErrorHandle

        excelApp.ActiveWorkbook.SaveAs(fileName, , , , , , Excel.XlSaveAsAccessMode.xlNoChange)
        excelApp.Quit()
        excelApp = Nothing
        Return True
ErrorHandle:
        Return False
    End Function

    Public Sub WriteBO(ByVal bo As EventBO) Implements ExportInterface.WriteBO
        If bo.eventName IsNot Nothing Then
            excelApp.Cells(counter, modules.Constants.NAME_COLUMN).FormulaR1C1 = bo.eventName
        End If
        If bo.eventType IsNot Nothing Then
            excelApp.Cells(counter, modules.Constants.EVENT_TYPE_COLUMN).FormulaR1C1 = bo.eventType
        End If
        ' The date is written as day/month/year text, e.g. 5 March 2000 becomes 05/03/2000.
        ' Missing text fields leave their cells blank.
        excelApp.Cells(counter, modules.Constants.BIRTHDATE_COLUMN).FormulaR1C1 = bo.eventDate.ToString("dd/MM/yyyy")
        If bo.contactNumber IsNot Nothing Then
            excelApp.Cells(counter, modules.Constants.CELL_NO_COLUMN).FormulaR1C1 = bo.contactNumber
        End If
        If bo.emailAddress IsNot Nothing Then
            excelApp.Cells(counter, modules.Constants.EMAIL_COLUMN).FormulaR1C1 = bo.emailAddress
        End If

        counter = counter + 1

    End Sub

    Public Sub WriteHeader() Implements ExportInterface.WriteHeader
        excelApp.Cells(1, modules.Constants.NAME_COLUMN).FormulaR1C1 = "Name"
        excelApp.Cells(1, modules.Constants.EVENT_TYPE_COLUMN).FormulaR1C1 = "Event"
        excelApp.Cells(1, modules.Constants.BIRTHDATE_COLUMN).FormulaR1C1 = "Date"
        excelApp.Cells(1, modules.Constants.CELL_NO_COLUMN).FormulaR1C1 = "Contact No."
        excelApp.Cells(1, modules.Constants.EMAIL_COLUMN).FormulaR1C1 = "Email"
    End Sub
End Class
End Namespace
