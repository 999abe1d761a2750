// Stand-in for Infragistics.Documents.Excel (Workbook, Worksheet, rows, cells, cell format and font): an in-memory workbook saved as .xlsx through ClosedXML.
using System;
using System.Drawing;
using System.IO;
using ClosedXML.Excel;

namespace Infragistics.Documents.Excel
{
    /// <summary>
    /// Save always writes .xlsx here, while a Workbook made with Infragistics's parameterless
    /// constructor uses the older Excel 97-2003 format and is saved in that format.
    /// </summary>
    public class Workbook
    {
        internal readonly XLWorkbook Book = new XLWorkbook();
        public Workbook() { Worksheets = new WorksheetCollection(this); }
        public WorksheetCollection Worksheets { get; }
        /// <summary>Writes the workbook as an Office Open XML spreadsheet, whatever the file's extension.</summary>
        public void Save(string fileName)
        {
            if (Book.Worksheets.Count == 0) Book.Worksheets.Add("Sheet1");
            using (var ms = new MemoryStream()) { Book.SaveAs(ms); File.WriteAllBytes(fileName, ms.ToArray()); }
        }
    }

    public class WorksheetCollection
    {
        readonly Workbook book;
        internal WorksheetCollection(Workbook b) { book = b; }
        public Worksheet Add(string name) => new Worksheet(book, book.Book.Worksheets.Add(SafeName(name)));
        /// <summary>
        /// Infragistics throws on a sheet name that is empty, too long or contains these
        /// characters; this stub instead uses Sheet1, turns each such character into '_' and cuts
        /// the name to 31 characters, so "Q1/Q2" becomes "Q1_Q2".
        /// </summary>
        static string SafeName(string n)
        {
            n = string.IsNullOrEmpty(n) ? "Sheet1" : n;
            foreach (var c in new[] { ':', '\\', '/', '?', '*', '[', ']' }) n = n.Replace(c, '_');
            return n.Length > 31 ? n.Substring(0, 31) : n;
        }
    }

    public class Worksheet
    {
        internal readonly IXLWorksheet Sheet;
        internal Worksheet(Workbook b, IXLWorksheet s) { Workbook = b; Sheet = s; Rows = new WorksheetRowCollection(this); }
        public Workbook Workbook { get; }
        public string Name => Sheet.Name;
        public WorksheetRowCollection Rows { get; }
    }

    public class WorksheetRowCollection
    {
        readonly Worksheet sheet;
        internal WorksheetRowCollection(Worksheet s) { sheet = s; }
        public WorksheetRow this[int index] => new WorksheetRow(sheet, index);
    }

    public class WorksheetRow
    {
        internal WorksheetRow(Worksheet s, int index) { Index = index; Cells = new WorksheetCellCollection(s, index); }
        public int Index { get; }
        public WorksheetCellCollection Cells { get; }
    }

    public class WorksheetCellCollection
    {
        readonly Worksheet sheet; readonly int row;
        internal WorksheetCellCollection(Worksheet s, int r) { sheet = s; row = r; }
        public WorksheetCell this[int index] => new WorksheetCell(sheet.Sheet.Cell(row + 1, index + 1));
    }

    public class Cell
    {
        internal readonly IXLCell X;
        internal Cell(IXLCell x) { X = x; }
        public object Value { get => ToObject(X.Value); set => X.Value = ToXL(value); }
        internal static XLCellValue ToXL(object v)
        {
            switch (v)
            {
                case null: case DBNull _: return Blank.Value;
                case string s: return s;
                case bool b: return b;
                case DateTime d: return d;
                case TimeSpan t: return t;
                case char c: return c.ToString();
                case byte _: case sbyte _: case short _: case ushort _: case int _: case uint _: case long _: case ulong _: case float _: case double _: case decimal _:
                    return Convert.ToDouble(v);
                default: return Convert.ToString(v);
            }
        }
        static object ToObject(XLCellValue v) => v.IsBlank ? null : v.IsNumber ? v.GetNumber() : v.IsBoolean ? v.GetBoolean() : v.IsDateTime ? v.GetDateTime() : (object)v.ToString();
    }

    public class WorksheetCell : Cell
    {
        internal WorksheetCell(IXLCell x) : base(x) { }
        public IWorksheetCellFormat CellFormat => new CellFormat(X.Style);
    }

    public interface IWorksheetCellFormat
    {
        IWorkbookFont Font { get; }
    }

    public class CellFormat : IWorksheetCellFormat
    {
        readonly IXLStyle style;
        internal CellFormat(IXLStyle s) { style = s; }
        public IWorkbookFont Font => new WorkbookFont(style.Font);
    }

    public interface IWorkbookFont
    {
        Color Color { get; set; }
        /// <summary>Font height in twips (1/20 point).</summary>
        int Height { get; set; }
    }

    class WorkbookFont : IWorkbookFont
    {
        readonly IXLFont f;
        internal WorkbookFont(IXLFont font) { f = font; }
        public Color Color { get => f.FontColor.Color; set => f.FontColor = XLColor.FromColor(value); }
        public int Height { get => (int)(f.FontSize * 20); set => f.FontSize = value / 20.0; }
    }
}
