// Stand-in for Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter and ExportStartedEventArgs: writes a grid's visible columns, rows and sums into a worksheet.
using System;
using System.ComponentModel;
using System.Linq;
using ClosedXML.Excel;
using Infragistics.Documents.Excel;

namespace Infragistics.Win.UltraWinGrid.ExcelExport
{
    public class ExportStartedEventArgs : EventArgs
    {
        public ExportStartedEventArgs(UltraGridLayout layout, Worksheet sheet) { Layout = layout; CurrentWorksheet = sheet; }
        public UltraGridLayout Layout { get; }
        public Worksheet CurrentWorksheet { get; }
        public bool Cancel { get; set; }
    }

    public class UltraGridExcelExporter : Component
    {
        public UltraGridExcelExporter() { }
        public UltraGridExcelExporter(IContainer container) { container?.Add(this); }
        public event EventHandler<ExportStartedEventArgs> ExportStarted;

        /// <summary>Exports into a new workbook and saves it at <paramref name="fileName"/>.</summary>
        public Workbook Export(UltraGrid grid, string fileName)
        {
            var wb = new Workbook();
            Export(grid, wb.Worksheets.Add("Sheet1"), 0, 0);
            wb.Save(fileName);
            return wb;
        }


        /// <summary>Writes the header row at (row, column) (zero-based), the rows below it and a row of the band's sums.</summary>
        public Workbook Export(UltraGrid grid, Worksheet worksheet, int startRow, int startColumn)
        {
            var args = new ExportStartedEventArgs(grid.DisplayLayout, worksheet);
            ExportStarted?.Invoke(this, args);
            if (args.Cancel) return null;
            grid.UpdateData();
            // Only the first band's top-level rows are written, flattened from any grouping,
            // whereas the real exporter also writes child bands and group-by rows.
            var band = grid.DisplayLayout.Bands[0];
            var cols = band.Columns.List.Where(c => !c.Hidden && (c.Col == null || c.Col.Visible)).OrderBy(c => c.Col?.DisplayIndex ?? c.Header.VisiblePosition).ToList();
            var ws = worksheet.Sheet;
            int r = startRow + 1;
            for (int j = 0; j < cols.Count; j++)
            {
                var h = ws.Cell(r, startColumn + 1 + j);
                h.Value = cols[j].Header.Caption; h.Style.Font.Bold = true; h.Style.Fill.BackgroundColor = XLColor.LightGray;
                ws.Column(startColumn + 1 + j).Width = Math.Max(4, cols[j].Width / 7.0);
            }
            foreach (var row in grid.Rows.GetFilteredInNonGroupByRows())
            {
                r++;
                for (int j = 0; j < cols.Count; j++)
                {
                    var col = cols[j]; var v = row.Cells[col].Value; var cell = ws.Cell(r, startColumn + 1 + j);
                    if (col.ValueList != null && v != null && !(v is DBNull)) { cell.Value = grid.FormatValue(col, v); continue; }
                    cell.Value = Cell.ToXL(v);
                    if (v is DateTime) cell.Style.DateFormat.Format = string.IsNullOrEmpty(col.Format) ? "dd.mm.yyyy" : col.Format.ToLowerInvariant();
                    else if (!string.IsNullOrEmpty(col.Format) && cell.Value.IsNumber && col.Format.IndexOfAny(new[] { '#', '0' }) >= 0) cell.Style.NumberFormat.Format = col.Format;
                }
            }
            if (band.Summaries.Count > 0)
            {
                r++;
                foreach (var s in band.Summaries.List)
                {
                    int j = cols.IndexOf(s.SourceColumn);
                    if (j < 0) continue;
                    var cell = ws.Cell(r, startColumn + 1 + j);
                    cell.Value = Cell.ToXL(s.Value); cell.Style.Font.Bold = true;
                    if (!string.IsNullOrEmpty(s.DisplayFormat)) { var f = s.DisplayFormat; int a = f.IndexOf(':'), b = f.LastIndexOf('}'); if (a >= 0 && b > a) cell.Style.NumberFormat.Format = f.Substring(a + 1, b - a - 1); }
                }
            }
            return worksheet.Workbook;
        }
    }
}
