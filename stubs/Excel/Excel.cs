// Stand-in for Microsoft Excel's COM interop (Microsoft.Office.Interop.Excel), which needs Excel
// itself. Only the members ExcelImport, ExcelExport and CreateTemplate call: the workbook's cells
// are kept in memory and real .xls files are read and written through NPOI.
using System;
using System.Globalization;
using System.IO;
using NPOI.HSSF.UserModel;
using NPOI.SS.UserModel;
using NPOI.SS.Util;

namespace Microsoft.Office.Interop.Excel
{
    public enum XlSaveAsAccessMode
    {
        xlNoChange = 1
    }

    public class Application
    {
        private readonly Workbooks workbooks = new Workbooks();

        public Workbooks Workbooks { get { return workbooks; } }
        public Workbook ActiveWorkbook { get { return workbooks.Active; } }
        public bool Visible { get; set; }

        /// <summary>The cells of the active sheet; index it as Cells(row, column).</summary>
        public Range Cells { get { return new Range(ActiveSheet, null, null); } }

        /// <summary>The columns of the active sheet; index it as Columns("C:C").</summary>
        public Range Columns { get { return new Range(ActiveSheet, null, null); } }

        private ISheet ActiveSheet
        {
            get
            {
                if (workbooks.Active == null) throw new InvalidOperationException("No workbook is open.");
                return workbooks.Active.Sheet;
            }
        }

        public void Quit() { }
    }

    public class ApplicationClass : Application { }

    public class Workbooks
    {
        internal Workbook Active { get; private set; }

        public Workbook Add()
        {
            var book = new HSSFWorkbook();
            book.CreateSheet("Sheet1");
            return Active = new Workbook(book);
        }

        public Workbook Open(string Filename)
        {
            using (var file = File.OpenRead(Filename))
                return Active = new Workbook(new HSSFWorkbook(file));
        }
    }

    public class Workbook
    {
        private readonly HSSFWorkbook book;

        internal Workbook(HSSFWorkbook book) { this.book = book; }

        internal ISheet Sheet { get { return book.GetSheetAt(book.ActiveSheetIndex); } }

        public void SaveAs(object Filename, object FileFormat = null, object Password = null, object WriteResPassword = null,
            object ReadOnlyRecommended = null, object CreateBackup = null, XlSaveAsAccessMode AccessMode = XlSaveAsAccessMode.xlNoChange)
        {
            using (var file = File.Create(Convert.ToString(Filename)))
                book.Write(file);
        }
    }

    /// <summary>A cell, a column, or the whole sheet when neither is set.</summary>
    public class Range
    {
        private readonly ISheet sheet;
        private readonly int? row;
        private readonly int? column;

        internal Range(ISheet sheet, int? row, int? column)
        {
            this.sheet = sheet;
            this.row = row;
            this.column = column;
        }

        /// <summary>Cells(row, column) with 1-based numbers, or Columns("C:C").</summary>
        public Range this[object RowIndex, object ColumnIndex = null]
        {
            get
            {
                string text = RowIndex as string;
                if (text != null)
                    return new Range(sheet, null, CellReference.ConvertColStringToIndex(text.Split(':')[0]));
                return new Range(sheet, Convert.ToInt32(RowIndex) - 1, Convert.ToInt32(ColumnIndex) - 1);
            }
        }

        /// <summary>The cell's content as text: "" when empty, numbers in invariant form.</summary>
        public object FormulaR1C1
        {
            get
            {
                IRow sheetRow = sheet.GetRow(row.Value);
                ICell cell = sheetRow == null ? null : sheetRow.GetCell(column.Value);
                if (cell == null) return "";
                switch (cell.CellType)
                {
                    case CellType.Numeric: return cell.NumericCellValue.ToString(CultureInfo.InvariantCulture);
                    case CellType.Boolean: return cell.BooleanCellValue ? "TRUE" : "FALSE";
                    case CellType.Formula: return "=" + cell.CellFormula;
                    default: return cell.StringCellValue;
                }
            }
            set
            {
                IRow sheetRow = sheet.GetRow(row.Value) ?? sheet.CreateRow(row.Value);
                ICell cell = sheetRow.GetCell(column.Value) ?? sheetRow.CreateCell(column.Value);
                cell.SetCellValue(Convert.ToString(value, CultureInfo.InvariantCulture));
            }
        }

        /// <summary>Sets the number format of a column's cells.</summary>
        public object NumberFormat
        {
            set
            {
                IWorkbook book = sheet.Workbook;
                ICellStyle style = book.CreateCellStyle();
                style.DataFormat = book.CreateDataFormat().GetFormat(Convert.ToString(value));
                sheet.SetDefaultColumnStyle(column.Value, style);
            }
        }
    }
}
