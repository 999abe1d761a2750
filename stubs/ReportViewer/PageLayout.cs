// Stands in for the report renderer of Microsoft.Reporting.WinForms: lays the parameters and data sources out as plain text tables on pages.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Text;

namespace Microsoft.Reporting.WinForms
{
    /// <summary>A line of text on a page: x and baseline y in points from the top left.</summary>
    internal sealed class TextOp { public float X, Y, Size, Width; public bool Bold; public string Text; }
    internal sealed class LineOp { public float X1, Y1, X2, Y2; }

    internal sealed class Page
    {
        public float Width, Height;
        public readonly List<TextOp> Texts = new List<TextOp>();
        public readonly List<LineOp> Lines = new List<LineOp>();
    }

    internal static class ReportData
    {
        /// <summary>A data source value (DataTable, DataView, BindingSource, list of objects or rows) as a DataTable.</summary>
        public static DataTable ToTable(object value)
        {
            if (value is DataTable t) return t;
            if (value is DataView v) return v.ToTable();
            if (value is IListSource ls && !(value is DataSet)) value = ls.GetList();
            var result = new DataTable();
            if (!(value is IEnumerable items) || value is string) return result;
            PropertyDescriptorCollection props = null;
            foreach (var item in items)
            {
                if (item == null) continue;
                if (props == null)
                {
                    props = TypeDescriptor.GetProperties(item);
                    foreach (PropertyDescriptor p in props) result.Columns.Add(p.Name, typeof(object));
                }
                result.Rows.Add(props.Cast<PropertyDescriptor>().Select(p => p.GetValue(item) ?? DBNull.Value).ToArray());
            }
            return result;
        }

        public static string Format(object v)
        {
            switch (v)
            {
                case null: return "";
                case DBNull _: return "";
                case byte[] b: return "[" + b.Length + " bytes]";
                // Dates always come out as dd.MM.yyyy, or dd.MM.yyyy HH:mm when there is a time of
                // day, and other values use the current culture. The real renderer instead uses
                // the Format and Language that each report textbox sets.
                case DateTime d: return d.TimeOfDay == TimeSpan.Zero ? d.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture) : d.ToString("dd.MM.yyyy HH:mm", CultureInfo.InvariantCulture);
                default: return Convert.ToString(v, CultureInfo.CurrentCulture);
            }
        }

        /// <summary>Very long single values (mostly Base64 images passed as parameters) are shortened.</summary>
        public static string Shorten(string s) =>
            s != null && s.Length > 300 && s.IndexOf(' ') < 0 ? s.Substring(0, 40) + "... (" + s.Length + " characters)" : s ?? "";
    }

    internal static class PageLayout
    {
        // Helvetica advance widths (1/1000 em) of the printable ASCII characters 32..126.
        private static readonly short[] Widths = {
            278,278,355,556,556,889,667,191,333,333,389,584,278,333,278,278,556,556,556,556,556,556,556,556,556,556,
            278,278,584,584,584,556,1015,667,667,722,722,667,611,778,722,278,500,667,556,833,722,778,667,778,722,667,
            611,722,667,944,667,667,611,278,278,278,469,556,333,556,556,500,556,556,278,556,556,222,222,500,222,833,
            556,556,556,556,333,500,278,556,500,722,500,500,500,334,260,334,584 };

        public static float TextWidth(string s, float size, bool bold)
        {
            float w = 0;
            foreach (char c0 in s)
            {
                char c = c0 < 127 ? c0 : c0.ToString().Normalize(NormalizationForm.FormD)[0];
                w += c >= 32 && c < 127 ? Widths[c - 32] : char.IsUpper(c) ? 722 : 556;
            }
            return w * size / 1000f * (bold ? 1.08f : 1f);
        }

        private static string Fit(string s, float width, float size, bool bold)
        {
            s = s.Replace('\r', ' ').Replace('\n', ' ').Replace('\t', ' ');
            while (s.Length > 0 && TextWidth(s, size, bold) > width) s = s.Substring(0, s.Length - 1);
            return s;
        }

        /// <summary>Breaks text into lines no wider than width (at spaces where possible).</summary>
        private static IEnumerable<string> Wrap(string text, float width, float size)
        {
            foreach (var para in text.Replace("\r\n", "\n").Split('\n'))
            {
                string rest = para;
                do
                {
                    int n = rest.Length;
                    while (n > 1 && TextWidth(rest.Substring(0, n), size, false) > width) n--;
                    if (n < rest.Length) { int sp = rest.LastIndexOf(' ', n - 1, n); if (sp > 0) n = sp + 1; }
                    yield return rest.Substring(0, n).TrimEnd();
                    rest = rest.Substring(n);
                } while (rest.Length > 0);
            }
        }

        private sealed class Builder
        {
            public readonly List<Page> Pages = new List<Page>();
            public float W, H, Left, Top, Right, Bottom, Y;
            public Page Current;
            public void NewPage() { Current = new Page { Width = W, Height = H }; Pages.Add(Current); Y = Top; }
            /// <summary>Moves down by height, starting a new page when the line does not fit.</summary>
            public bool Advance(float height)
            {
                bool broke = false;
                if (Y + height > H - Bottom && Y > Top) { NewPage(); broke = true; }
                Y += height;
                return broke;
            }
            /// <summary>Text at x on the current line; width, where given, is the cell it must stay in.</summary>
            public void Text(float x, string s, float size, bool bold = false, float width = 0) =>
                Current.Texts.Add(new TextOp { X = x, Y = Y, Size = size, Bold = bold, Text = s, Width = width });
            public void Rule(float x1, float x2, float y) => Current.Lines.Add(new LineOp { X1 = x1, Y1 = y, X2 = x2, Y2 = y });
        }

        /// <summary>
        /// The report definition is ignored entirely. Each page holds the display name, a
        /// name/value list of the parameters, and each data source dumped as a table of all its
        /// columns, with columns that do not fit side by side moved into further bands. The real
        /// LocalReport lays out the RDLC report named by ReportEmbeddedResource or ReportPath, with
        /// its own page size, expressions and formatting.
        /// </summary>
        public static List<Page> Build(LocalReport report, float w, float h, float left, float top, float right, float bottom)
        {
            var b = new Builder { W = w, H = h, Left = left, Top = top, Right = right, Bottom = bottom };
            b.NewPage();
            float avail = w - left - right;
            b.Advance(16); b.Text(left, Fit(report.DisplayName, avail, 14, true), 14, true);
            b.Advance(4);

            if (report.Parameters.Count > 0)
            {
                b.Advance(13); b.Text(left, "Parameters", 10, true);
                float nameW = Math.Min(avail * 0.35f, report.Parameters.Max(p => TextWidth(p.Name ?? "", 8, false)) + 8);
                foreach (var p in report.Parameters)
                {
                    string value = ReportData.Shorten(string.Join(", ", p.Values));
                    bool first = true;
                    foreach (var line in Wrap(value, avail - nameW, 8))
                    {
                        b.Advance(10);
                        if (first) b.Text(left, Fit(p.Name ?? "", nameW - 4, 8, false), 8, false, nameW - 2);
                        if (line.Length > 0) b.Text(left + nameW, line, 8);
                        first = false;
                    }
                }
                b.Advance(6);
            }

            foreach (var ds in report.DataSources)
            {
                var table = ReportData.ToTable(ds.Value);
                b.Advance(16); b.Text(left, Fit((ds.Name ?? "") + " (" + table.Rows.Count + ")", avail, 10, true), 10, true);
                if (table.Columns.Count == 0) continue;
                var cells = table.Rows.Cast<DataRow>().Select(r => r.ItemArray.Select(ReportData.Format).ToArray()).ToList();
                var widths = new float[table.Columns.Count];
                for (int c = 0; c < widths.Length; c++)
                {
                    float cw = TextWidth(table.Columns[c].ColumnName, 8, true);
                    foreach (var r in cells) cw = Math.Max(cw, TextWidth(r[c], 8, false));
                    widths[c] = Math.Min(cw + 6, avail * 0.45f);
                }
                // Columns that do not fit beside each other go into a further band below.
                for (int first = 0; first < widths.Length;)
                {
                    int last = first; float bandW = widths[first];
                    while (last + 1 < widths.Length && bandW + widths[last + 1] <= avail) bandW += widths[++last];
                    Action header = () =>
                    {
                        b.Advance(11); float x = left;
                        for (int c = first; c <= last; c++) { b.Text(x, Fit(table.Columns[c].ColumnName, widths[c] - 4, 8, true), 8, true, widths[c] - 2); x += widths[c]; }
                        b.Rule(left, left + bandW, b.Y + 2.5f); b.Y += 2;
                    };
                    header();
                    foreach (var r in cells)
                    {
                        if (b.Advance(10)) { b.Y -= 10; header(); b.Y += 10; }
                        float x = left;
                        for (int c = first; c <= last; c++) { b.Text(x, Fit(r[c], widths[c] - 4, 8, false), 8, false, widths[c] - 2); x += widths[c]; }
                    }
                    b.Advance(6);
                    first = last + 1;
                }
            }
            return b.Pages;
        }
    }
}
