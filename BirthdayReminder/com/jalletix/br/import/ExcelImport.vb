' Reads events from an Excel workbook through an Excel instance that is started when the object is
' created. ParseFile opens the workbook, checks the row-1 headers and counts the data rows. Each
' getter then reads one cell of row index + 3 on the active sheet, using the column numbers in
' modules.Constants. Cleanup quits Excel and must be called when the caller is done, because
' nothing else releases the instance.
Namespace com.jalletix.br.import
Public Class ExcelImport
    Implements ImportInterface

    Private excelApp As Excel.Application

    Public Sub New()
        excelApp = New Excel.Application()
    End Sub


    Public Function Cleanup() As Boolean Implements ImportInterface.Cleanup
        If Not excelApp Is Nothing Then
            excelApp.Quit()
            excelApp = Nothing
        End If
        Return True
    End Function

    Public Function GetContactNumber(ByVal index As Integer) As String Implements ImportInterface.GetContactNumber
        ' Index 0 maps to row 3, the first data row, so row 2 is never read.
        Return CType(excelApp.Cells(index + 3, modules.Constants.CELL_NO_COLUMN).FormulaR1C1, String)
    End Function

    Public Function GetEmailAddress(ByVal index As Integer) As String Implements ImportInterface.GetEmailAddress
        Return CType(excelApp.Cells(index + 3, modules.Constants.EMAIL_COLUMN).FormulaR1C1, String)
    End Function

    Public Function GetEventDate(ByVal index As Integer) As Date Implements ImportInterface.GetEventDate
        Dim strEventDate As String = CType(excelApp.Cells(index + 3, modules.Constants.BIRTHDATE_COLUMN).FormulaR1C1, String)
        Dim eventDate As Date = Date.Today

        If Not strEventDate = "" Then


            ' Text that does not parse as a date is taken as a day count from the base, so a cell
            ' holding 3 gives the base plus 2 days. Text that is neither a date nor a number makes
            ' the Integer conversion throw out of this method.
            Try
                eventDate = Date.Parse(strEventDate)
            Catch ex As Exception
                'Convert to short date
                Dim dt As New Date(1899, 12, 31)
                eventDate = dt.AddDays(CType(strEventDate, Integer) - 1)
            End Try
            Return eventDate
        End If
        ' An empty cell gives the current date and time, not just today's date.
        Return System.DateTime.Now
    End Function

    Public Function GetEventName(ByVal index As Integer) As String Implements ImportInterface.GetEventName
        Return CType(excelApp.Cells(index + 3, modules.Constants.NAME_COLUMN).FormulaR1C1, String)
    End Function

    Public Function GetEventType(ByVal index As Integer) As String Implements ImportInterface.GetEventType
        Return CType(excelApp.Cells(index + 3, modules.Constants.EVENT_TYPE_COLUMN).FormulaR1C1, String)
    End Function

    ''' <summary>
    ''' Photo, reminder, hint and year settings are not in the sheet, so every row gets the same
    ''' fixed values.
    ''' </summary>
    Public Function GetPhotoPath(ByVal index As Integer) As String Implements ImportInterface.GetPhotoPath
        Return ""
    End Function

    Public Function GetRemindOn(ByVal index As Integer) As Integer Implements ImportInterface.GetRemindOn
        Return 0
    End Function

    Public Function GetShowHint(ByVal index As Integer) As Boolean Implements ImportInterface.GetShowHint
        Return True
    End Function

    Public Function GetUseYear(ByVal index As Integer) As Boolean Implements ImportInterface.GetUseYear
        Return True
    End Function

    Public Function ParseFile(ByVal fileName As String) As Integer Implements ImportInterface.ParseFile
        excelApp.Workbooks.Open(fileName)
        ' Rows are counted from 3 until the first empty name cell. With names in rows 3 to 5 and
        ' row 6 empty, i stops at 6 and 3 is returned. A gap in the name column ends the count
        ' even if rows below it are filled.
        If (ValidateExcelSheet(excelApp)) Then

            Dim i As Integer = 3
            Dim strEventName As String = CType(excelApp.Cells(i, modules.Constants.NAME_COLUMN).FormulaR1C1, String)
            While (Not strEventName = "")
                i += 1
                strEventName = CType(excelApp.Cells(i, modules.Constants.NAME_COLUMN).FormulaR1C1, String)
            End While
            Return i - 3
        Else
            ' An invalid sheet raises error 6000, and the opened workbook stays in Excel until
            ' Cleanup quits it.
            Err.Raise(6000, "ExcelImport", "Invalid Excel file. Please use 'Create Import Template' to get the correct format.")
        End If
    End Function

    Private Function ValidateExcelSheet(ByVal excelApp As Excel.Application) As Boolean
        ' Any error while reading the header cells jumps to EH, so the sheet is reported invalid
        ' instead of throwing.
        On Error GoTo EH
        Dim strHdrContactNumber As String
        Dim strHdrEventName As String
        Dim strHdrEventDate As String
        Dim strHdrEventType As String
        Dim strHdrEmail As String

        ' Row 1 must hold exactly Name, Event, Date, Contact No. and Email in the configured
        ' columns, and any single mismatch returns False.
        strHdrEventName = CType(excelApp.Cells(1, modules.Constants.NAME_COLUMN).FormulaR1C1, String)
        strHdrEventType = CType(excelApp.Cells(1, modules.Constants.EVENT_TYPE_COLUMN).FormulaR1C1, String)
        strHdrEventDate = CType(excelApp.Cells(1, modules.Constants.BIRTHDATE_COLUMN).FormulaR1C1, String)
        strHdrContactNumber = CType(excelApp.Cells(1, modules.Constants.CELL_NO_COLUMN).FormulaR1C1, String)
        strHdrEmail = CType(excelApp.Cells(1, modules.Constants.EMAIL_COLUMN).FormulaR1C1, String)

        '===============Checking the Headers================================
        If (Not strHdrEventName = "Name") Or _
                Not (strHdrEventType = "Event") Or _
                Not (strHdrEventDate = "Date") Or _
                Not (strHdrContactNumber = "Contact No.") Or _
                Not (strHdrEmail = "Email") Then
            Return False
        End If


        Return True
EH:
        Return False
    End Function

    Public Function GetPhotoImage(ByVal index As Integer) As Byte() Implements ImportInterface.GetPhotoImage
        Return Nothing
    End Function

    ''' <summary>
    ''' Rows are addressed by index, so there is no cursor to advance.
    ''' </summary>
    Public Sub MoveNext() Implements ImportInterface.MoveNext

    End Sub
End Class
End Namespace
