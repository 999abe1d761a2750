// Stand-in for Infragistics.Win.UltraWinChart.UltraChart: column, bar, line and pie charts of a bound DataTable/DataView drawn with System.Drawing (on screen and as Image).
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.Win.UltraWinChart
{
    public class UltraChart : Control
    {
        DataTable bound; Bitmap last;
        public UltraChart() { DoubleBuffered = true; ResizeRedraw = true; BackColor = Color.White; }
        protected override Size DefaultSize => new Size(400, 300);

        public ChartType ChartType { get; set; }
        public object DataSource { get; set; }
        public AxisAppearance Axis { get; } = new AxisAppearance();
        public BorderAppearance Border { get; } = new BorderAppearance();
        public PaintElementColorModel ColorModel { get; } = new PaintElementColorModel();
        public DataAppearance Data { get; } = new DataAppearance();
        public LegendAppearance Legend { get; } = new LegendAppearance();
        public ColumnChartAppearance ColumnChart { get; } = new ColumnChartAppearance();
        public LineChartAppearance LineChart { get; } = new LineChartAppearance();
        public PieChartAppearance PieChart { get; } = new PieChartAppearance();
        public DoughnutChartAppearance DoughnutChart { get; } = new DoughnutChartAppearance();
        public TitleAppearance TitleTop { get; } = new TitleAppearance();
        public TitleAppearance TitleBottom { get; } = new TitleAppearance();

        /// <summary>Reads the data source (a DataView in its sort order) into the table the chart draws.</summary>
        public void DataBind() { bound = ToTable(DataSource); Invalidate(); }
        static DataTable ToTable(object src) => src is DataView v ? v.ToTable() : src is DataTable t ? t : src is DataSet s && s.Tables.Count > 0 ? s.Tables[0] : null;

        /// <summary>The chart drawn at the control's current size with the current settings.</summary>
        public Image Image { get { last?.Dispose(); return last = Render(Math.Max(1, Width), Math.Max(1, Height)); } }

        protected override void OnPaint(PaintEventArgs e) { base.OnPaint(e); using (var b = Render(Math.Max(1, ClientSize.Width), Math.Max(1, ClientSize.Height))) e.Graphics.DrawImage(b, 0, 0); }

        // ---- data ----
        static bool IsNumeric(DataColumn c) => Type.GetTypeCode(c.DataType) >= TypeCode.SByte && Type.GetTypeCode(c.DataType) <= TypeCode.Decimal;
        class Series { public string Name; public double[] Values; }

        /// <summary>Row labels (categories) and numeric series, honouring IncludeColumn, the row-label column and SwapRowsAndColumns.</summary>
        void Extract(out List<object> cats, out List<Series> series)
        {
            cats = new List<object>(); series = new List<Series>();
            var t = bound ?? ToTable(DataSource); if (t == null) return;
            var cols = t.Columns.Cast<DataColumn>().Where(c => !Data.include.TryGetValue(c.ColumnName, out var inc) || inc).ToList();
            DataColumn label = Data.UseRowLabelsColumn && Data.RowLabelsColumn >= 0 && Data.RowLabelsColumn < t.Columns.Count ? t.Columns[Data.RowLabelsColumn] : cols.FirstOrDefault(c => !IsNumeric(c));
            var nums = cols.Where(c => c != label && IsNumeric(c)).ToList();
            var rows = t.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted).ToList();
            for (int i = 0; i < rows.Count; i++) cats.Add(label == null ? (object)(i + 1) : rows[i][label]);
            foreach (var c in nums) series.Add(new Series { Name = c.ColumnName, Values = rows.Select(r => r[c] == DBNull.Value ? 0.0 : Convert.ToDouble(r[c])).ToArray() });
            bool columnsAreCategories = ChartType == ChartType.LineChart ? !Data.SwapRowsAndColumns : Data.SwapRowsAndColumns;
            if (columnsAreCategories && ChartType != ChartType.PieChart)
            {
                var ser = series;
                var s2 = cats.Select((c, i) => new Series { Name = Convert.ToString(c), Values = ser.Select(s => s.Values[i]).ToArray() }).ToList();
                cats = ser.Select(s => (object)s.Name).ToList(); series = s2;
            }
        }

        static readonly Regex Token = new Regex("<(ITEM_LABEL|SERIES_LABEL|DATA_VALUE|PERCENT_VALUE)(?::([^>]*))?>");
        static string Fmt(object v, string f) => v is IFormattable x ? x.ToString(string.IsNullOrEmpty(f) ? null : f, CultureInfo.CurrentCulture) : Convert.ToString(v);
        static string Label(string format, object item, double value, double percent) => Token.Replace(format, m =>
            m.Groups[1].Value == "DATA_VALUE" ? Fmt(value, m.Groups[2].Value) : m.Groups[1].Value == "PERCENT_VALUE" ? Fmt(percent, m.Groups[2].Success ? m.Groups[2].Value : "0.##") : Fmt(item, m.Groups[2].Value));

        Color ColorAt(int i, int n)
        {
            // ModelStyle is never read: any begin or end colour gives a linear blend, and the
            // fixed six-colour palette is used when both are empty, whereas the library's chart
            // picks colours by the chosen model.
            Color a = ColorModel.ColorBegin, b = ColorModel.ColorEnd;
            if (a.IsEmpty && b.IsEmpty) { var pal = new[] { Color.SteelBlue, Color.Orange, Color.SeaGreen, Color.IndianRed, Color.MediumPurple, Color.Goldenrod }; return Color.FromArgb(ColorModel.AlphaLevel, pal[i % pal.Length]); }
            if (a.IsEmpty) a = b; if (b.IsEmpty) b = a;
            double t = n <= 1 ? 0 : (double)i / (n - 1);
            return Color.FromArgb(ColorModel.AlphaLevel, (int)(a.R + (b.R - a.R) * t), (int)(a.G + (b.G - a.G) * t), (int)(a.B + (b.B - a.B) * t));
        }

        // ---- drawing ----
        static void DrawRotated(Graphics g, string s, Font f, Color c, PointF at, int angle, ContentAlignment anchor)
        {
            var sz = g.MeasureString(s, f);
            var st = g.Save();
            g.TranslateTransform(at.X, at.Y); g.RotateTransform(angle);
            float x = anchor == ContentAlignment.MiddleRight ? -sz.Width : anchor == ContentAlignment.TopCenter ? -sz.Width / 2 : 0;
            float y = anchor == ContentAlignment.TopCenter ? 0 : -sz.Height / 2;
            using (var b = new SolidBrush(c)) g.DrawString(s, f, b, x, y);
            g.Restore(st);
        }
        static SizeF Extent(Graphics g, string s, Font f, int angle)
        {
            var sz = g.MeasureString(s, f); double r = Math.Abs(angle) * Math.PI / 180;
            return new SizeF((float)(sz.Width * Math.Cos(r) + sz.Height * Math.Sin(r)), (float)(sz.Width * Math.Sin(r) + sz.Height * Math.Cos(r)));
        }
        static double NiceStep(double range, int ticks) { double raw = range / Math.Max(1, ticks), mag = Math.Pow(10, Math.Floor(Math.Log10(raw))); double n = raw / mag; return (n <= 1 ? 1 : n <= 2 ? 2 : n <= 5 ? 5 : 10) * mag; }

        Bitmap Render(int w, int h)
        {
            var bmp = new Bitmap(w, h);
            using (var g = Graphics.FromImage(bmp))
            {
                g.SmoothingMode = SmoothingMode.AntiAlias; g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
                g.Clear(BackColor.IsEmpty ? Color.White : BackColor);
                if (BackgroundImage != null) g.DrawImage(BackgroundImage, 0, 0, w, h);
                Extract(out var cats, out var series);
                // TitleTop and TitleBottom are never drawn or read in this stub, while the
                // library's chart draws its top and bottom titles when they are visible.
                var plot = new Rectangle(8, 8, w - 17, h - 17);
                if (cats.Count == 0 || series.Count == 0) { using (var b = new SolidBrush(ForeColor)) g.DrawString("No data", Font, b, plot); }
                else
                {
                    bool byCategory = series.Count == 1;
                    int n = byCategory ? cats.Count : series.Count;
                    if (Legend.Visible && ChartType != ChartType.PieChart) plot = DrawLegend(g, plot, byCategory ? cats.Select(Convert.ToString).ToList() : series.Select(s => s.Name).ToList());
                    if (ChartType == ChartType.PieChart) DrawPie(g, plot, cats, series[0]);
                    else DrawAxes(g, plot, cats, series, byCategory, n);
                }
                using (var p = new Pen(Border.Color)) g.DrawRectangle(p, 0, 0, w - 1, h - 1);
            }
            return bmp;
        }

        Rectangle DrawLegend(Graphics g, Rectangle plot, List<string> names)
        {
            int lw = Math.Max(40, plot.Width * Math.Max(1, Legend.SpanPercentage) / 100);
            // Only Left is honoured: Top, Bottom and Right all give a strip on the right whose
            // width is SpanPercentage of the plot (25 of a 384 px plot gives 96 px), whereas the
            // library's chart lays a Top or Bottom legend across the chart.
            var r = Legend.Location == LegendLocation.Left ? new Rectangle(plot.X, plot.Y, lw, plot.Height) : new Rectangle(plot.Right - lw, plot.Y, lw, plot.Height);
            using (var fill = new SolidBrush(Color.FromArgb(Legend.AlphaLevel, Color.White))) g.FillRectangle(fill, r);
            using (var p = new Pen(Legend.BorderColor, Math.Max(1, Legend.BorderThickness))) g.DrawRectangle(p, r);
            float y = r.Y + 4, lh = Font.GetHeight(g) + 2;
            for (int i = 0; i < names.Count && y + lh < r.Bottom; i++, y += lh)
            {
                using (var b = new SolidBrush(ColorAt(i, names.Count))) g.FillRectangle(b, r.X + 4, y + 2, lh - 4, lh - 4);
                using (var b = new SolidBrush(Legend.FontColor)) g.DrawString(names[i], Font, b, new RectangleF(r.X + lh + 2, y, r.Width - lh - 4, lh));
            }
            return Legend.Location == LegendLocation.Left ? new Rectangle(r.Right + 6, plot.Y, plot.Width - lw - 6, plot.Height) : new Rectangle(plot.X, plot.Y, plot.Width - lw - 6, plot.Height);
        }

        /// <summary>Column, bar and line charts: a value axis with grid lines and a category axis with the row labels.</summary>
        void DrawAxes(Graphics g, Rectangle plot, List<object> cats, List<Series> series, bool byCategory, int n)
        {
            bool bar = ChartType == ChartType.BarChart, line = ChartType == ChartType.LineChart;
            AxisItem catAxis = bar ? Axis.Y : Axis.X, valAxis = bar ? Axis.X : Axis.Y;
            string catFmt = catAxis.Labels.ItemFormatString ?? "<ITEM_LABEL>", valFmt = valAxis.Labels.ItemFormatString ?? "<DATA_VALUE:0.##>";
            double min = Math.Min(0, series.Min(s => s.Values.DefaultIfEmpty(0).Min())), max = Math.Max(0, series.Max(s => s.Values.DefaultIfEmpty(0).Max()));
            if (max == min) max = min + 1;
            // The range is always computed from the data with zero included, in about five rounded
            // steps, whatever RangeType and TickmarkStyle say; the library's chart takes a custom
            // range and interval from the axis when these are set.
            double step = NiceStep(max - min, 5); min = Math.Floor(min / step) * step; max = Math.Ceiling(max / step) * step;
            var ticks = new List<double>(); for (double v = min; v <= max + step / 2; v += step) ticks.Add(v);
            var catText = cats.Select(c => Label(catFmt, c, 0, 0)).ToList();
            var valText = ticks.Select(v => Label(valFmt, v, v, 0)).ToList();
            int catAngle = catAxis.Labels.Angle, valAngle = valAxis.Labels.Angle;
            if (bar && Math.Abs(catAngle) == 90) catAngle = 0;
            if (!bar && Math.Abs(valAngle) == 90) valAngle = 0;
            float catExt = !catAxis.Visible || !catAxis.Labels.Visible ? 0 : catText.Max(s => bar ? Extent(g, s, Font, catAngle).Width : Extent(g, s, Font, catAngle).Height);
            float valExt = !valAxis.Visible || !valAxis.Labels.Visible ? 0 : valText.Max(s => bar ? Extent(g, s, Font, valAngle).Height : Extent(g, s, Font, valAngle).Width);
            catExt = Math.Min(catExt, (bar ? plot.Width : plot.Height) / 2f); valExt = Math.Min(valExt, (bar ? plot.Height : plot.Width) / 2f);
            var area = bar ? new RectangleF(plot.X + catExt + 6, plot.Y, plot.Width - catExt - 6, plot.Height - valExt - 6)
                           : new RectangleF(plot.X + valExt + 6, plot.Y + 8, plot.Width - valExt - 6, plot.Height - catExt - 14);
            if (area.Width < 4 || area.Height < 4) return;
            Func<double, float> vpos = v => bar ? area.X + (float)((v - min) / (max - min)) * area.Width : area.Bottom - (float)((v - min) / (max - min)) * area.Height;
            using (var gp = new Pen(valAxis.MajorGridLines.Color)) using (var vb = new SolidBrush(valAxis.Labels.FontColor))
                for (int i = 0; i < ticks.Count; i++)
                {
                    float p = vpos(ticks[i]);
                    if (valAxis.MajorGridLines.Visible) { if (bar) g.DrawLine(gp, p, area.Y, p, area.Bottom); else g.DrawLine(gp, area.X, p, area.Right, p); }
                    if (valExt > 0) { if (bar) DrawRotated(g, valText[i], Font, valAxis.Labels.FontColor, new PointF(p, area.Bottom + 4), valAngle, valAngle == 0 ? ContentAlignment.TopCenter : ContentAlignment.MiddleRight); else DrawRotated(g, valText[i], Font, valAxis.Labels.FontColor, new PointF(area.X - 4, p), valAngle, ContentAlignment.MiddleRight); }
                }
            float slot = (bar ? area.Height : area.Width) / cats.Count;
            using (var ap = new Pen(Color.Gray)) { g.DrawLine(ap, area.X, area.Bottom, area.Right, area.Bottom); g.DrawLine(ap, area.X, area.Y, area.X, area.Bottom); }
            for (int i = 0; i < cats.Count; i++)
            {
                float c = (bar ? area.Y : area.X) + slot * (i + 0.5f);
                if (catExt > 0) { if (bar) DrawRotated(g, catText[i], Font, catAxis.Labels.FontColor, new PointF(area.X - 4, c), catAngle, ContentAlignment.MiddleRight); else DrawRotated(g, catText[i], Font, catAxis.Labels.FontColor, new PointF(c, area.Bottom + 4), catAngle, catAngle == 0 ? ContentAlignment.TopCenter : ContentAlignment.MiddleRight); }
            }
            float zero = vpos(Math.Max(min, Math.Min(max, 0)));
            if (line)
            {
                for (int s = 0; s < series.Count; s++)
                    using (var p = new Pen(ColorAt(s, series.Count), Math.Max(1, LineChart.Thickness)))
                    {
                        var pts = series[s].Values.Select((v, i) => new PointF(area.X + slot * (i + 0.5f), vpos(v))).ToArray();
                        if (pts.Length > 1) g.DrawLines(p, pts);
                        using (var b = new SolidBrush(p.Color)) foreach (var q in pts) g.FillEllipse(b, q.X - 3, q.Y - 3, 6, 6);
                    }
                return;
            }
            float bw = slot * 0.8f / series.Count;
            for (int i = 0; i < cats.Count; i++)
                for (int s = 0; s < series.Count; s++)
                {
                    float p = vpos(series[s].Values[i]), o = (bar ? area.Y : area.X) + slot * i + slot * 0.1f + bw * s;
                    var r = bar ? new RectangleF(Math.Min(zero, p), o, Math.Abs(p - zero), bw) : new RectangleF(o, Math.Min(zero, p), bw, Math.Abs(p - zero));
                    if (r.Width <= 0 || r.Height <= 0) continue;
                    var col = ColorAt(byCategory ? i : s, n);
                    using (var b = new SolidBrush(col)) g.FillRectangle(b, r);
                    using (var pen = new Pen(ControlPaint.Dark(col))) g.DrawRectangle(pen, r.X, r.Y, r.Width, r.Height);
                }
        }

        void DrawPie(Graphics g, Rectangle plot, List<object> cats, Series s)
        {
            var items = cats.Select((c, i) => new { Label = c, Value = Math.Max(0, s.Values[i]) }).Where(x => x.Value > 0).ToList();
            double total = items.Sum(x => x.Value); if (total <= 0) return;
            if (PieChart.OthersCategoryPercent > 0)
            {
                var small = items.Where(x => x.Value / total * 100 < PieChart.OthersCategoryPercent).ToList();
                if (small.Count > 1) { items = items.Except(small).ToList(); items.Add(new { Label = (object)"Others", Value = small.Sum(x => x.Value) }); }
            }
            var lab = PieChart.Labels; var font = lab.Font ?? Font;
            string fmt = lab.Format == PieLabelFormat.Custom && !string.IsNullOrEmpty(lab.FormatString) ? lab.FormatString : "<ITEM_LABEL>";
            var texts = items.Select(x => Label(fmt, x.Label, x.Value, x.Value / total * 100)).ToList();
            var ext = texts.Select(t => g.MeasureString(t, font)).ToList();
            float mw = ext.Max(e => e.Width), mh = ext.Max(e => e.Height);
            float rad = Math.Max(10, Math.Min(plot.Width / 2f - mw - 12, plot.Height / 2f - mh - 8));
            var ctr = new PointF(plot.X + plot.Width / 2f, plot.Y + plot.Height / 2f);
            float a = -90;
            using (var lp = new Pen(lab.LeaderLineColor)) using (var tb = new SolidBrush(lab.FontColor))
                for (int i = 0; i < items.Count; i++)
                {
                    float sweep = (float)(items[i].Value / total * 360);
                    var col = ColorAt(i, items.Count);
                    using (var b = new SolidBrush(col)) g.FillPie(b, ctr.X - rad, ctr.Y - rad, 2 * rad, 2 * rad, a, sweep);
                    g.DrawPie(Pens.White, ctr.X - rad, ctr.Y - rad, 2 * rad, 2 * rad, a, sweep);
                    double m = (a + sweep / 2) * Math.PI / 180; float cx = (float)Math.Cos(m), cy = (float)Math.Sin(m);
                    var p1 = new PointF(ctr.X + cx * rad, ctr.Y + cy * rad); var p2 = new PointF(ctr.X + cx * (rad + 10), ctr.Y + cy * (rad + 10));
                    g.DrawLine(lp, p1, p2);
                    g.DrawString(texts[i], font, tb, cx >= 0 ? p2.X + 2 : p2.X - ext[i].Width - 2, p2.Y - ext[i].Height / 2);
                    a += sweep;
                }
        }
    }
}
