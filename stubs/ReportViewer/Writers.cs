// Stands in for the PDF and EMF rendering extensions of Microsoft.Reporting.WinForms: writes laid-out pages as PDF (Helvetica) and as EMF.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.Drawing.Text;
using System.Globalization;
using System.IO;
using System.Text;

namespace Microsoft.Reporting.WinForms
{
    internal static class PdfWriter
    {
        // Croatian letters that WinAnsiEncoding lacks are put on codes it leaves unused.
        private const string Differences = "[127 /dcroat 129 /Ccaron 141 /ccaron 143 /Cacute 144 /cacute 157 /Dcroat]";
        private static readonly Dictionary<char, int> Codes = new Dictionary<char, int> {
            {'đ',127},{'Č',129},{'č',141},{'Ć',143},{'ć',144},{'Đ',157},{'€',128},{'Š',138},{'š',154},{'Ž',142},{'ž',158},
            {'–',150},{'—',151},{'„',132},{'“',147},{'”',148},{'‘',145},{'’',146},{'…',133},{'•',149} };

        private static string Str(string s)
        {
            var sb = new StringBuilder("(");
            foreach (char c in s)
            {
                // Any character outside printable ASCII, Latin-1 and the Codes table prints as
                // '?', and text uses the standard Helvetica fonts without embedding them. The real
                // PDF renderer embeds the report's fonts, so such characters keep their glyphs.
                int code = c >= 32 && c < 127 || c >= 160 && c <= 255 ? c : Codes.TryGetValue(c, out int k) ? k : '?';
                if (code == '(' || code == ')' || code == '\\') sb.Append('\\').Append((char)code);
                else if (code < 127) sb.Append((char)code);
                else sb.Append('\\').Append(Convert.ToString(code, 8).PadLeft(3, '0'));
            }
            return sb.Append(')').ToString();
        }

        private static string N(float f) => f.ToString("0.##", CultureInfo.InvariantCulture);

        public static byte[] Write(List<Page> pages)
        {
            var latin = Encoding.GetEncoding("ISO-8859-1");
            var ms = new MemoryStream();
            var offsets = new List<long>();
            void Obj(string body)
            {
                offsets.Add(ms.Position);
                var b = latin.GetBytes((offsets.Count) + " 0 obj\n" + body + "\nendobj\n");
                ms.Write(b, 0, b.Length);
            }
            var head = latin.GetBytes("%PDF-1.4\n%\xE2\xE3\xCF\xD3\n");
            ms.Write(head, 0, head.Length);
            // 1 catalog, 2 pages, 3/4 fonts, then per page: page object and its content stream.
            var kids = new StringBuilder();
            for (int i = 0; i < pages.Count; i++) kids.Append(5 + 2 * i).Append(" 0 R ");
            Obj("<< /Type /Catalog /Pages 2 0 R >>");
            Obj("<< /Type /Pages /Kids [" + kids + "] /Count " + pages.Count + " >>");
            string enc = "/Encoding << /Type /Encoding /BaseEncoding /WinAnsiEncoding /Differences " + Differences + " >>";
            Obj("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica " + enc + " >>");
            Obj("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica-Bold " + enc + " >>");
            for (int i = 0; i < pages.Count; i++)
            {
                var p = pages[i];
                var c = new StringBuilder();
                foreach (var l in p.Lines) c.Append("0.5 w ").Append(N(l.X1)).Append(' ').Append(N(p.Height - l.Y1)).Append(" m ").Append(N(l.X2)).Append(' ').Append(N(p.Height - l.Y2)).Append(" l S\n");
                foreach (var t in p.Texts)
                    c.Append("BT /").Append(t.Bold ? "F2 " : "F1 ").Append(N(t.Size)).Append(" Tf ").Append(N(t.X)).Append(' ').Append(N(p.Height - t.Y)).Append(" Td ").Append(Str(t.Text)).Append(" Tj ET\n");
                string content = c.ToString();
                Obj("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " + N(p.Width) + " " + N(p.Height) + "] /Resources << /Font << /F1 3 0 R /F2 4 0 R >> >> /Contents " + (6 + 2 * i) + " 0 R >>");
                Obj("<< /Length " + latin.GetByteCount(content) + " >>\nstream\n" + content + "\nendstream");
            }
            long xref = ms.Position;
            var tail = new StringBuilder("xref\n0 " + (offsets.Count + 1) + "\n0000000000 65535 f \n");
            foreach (var o in offsets) tail.Append(o.ToString("D10")).Append(" 00000 n \n");
            tail.Append("trailer\n<< /Size " + (offsets.Count + 1) + " /Root 1 0 R >>\nstartxref\n" + xref + "\n%%EOF\n");
            var tb = latin.GetBytes(tail.ToString());
            ms.Write(tb, 0, tb.Length);
            return ms.ToArray();
        }
    }

    /// <summary>
    /// Writes a page as an Enhanced Metafile. The page is drawn on a bitmap and its dark pixels are
    /// written as filled rectangles (EMR_POLYPOLYGON16), the records Mono's libgdiplus plays back
    /// when the printing code wraps the stream in a Metafile.
    /// </summary>
    internal static class EmfWriter
    {
        private const int Dpi = 150;
        // Mono's libgdiplus plays an EMF onto a printer page (Display units, drawn in points) at
        // 72/100 of the size it gives on a bitmap; the reference device in the header states the
        // resolution that makes the page fill the printed page.
        private const double PrintDpi = Dpi * 0.72;

        public static Bitmap Draw(Page page, int dpi)
        {
            var bmp = new Bitmap((int)Math.Ceiling(page.Width / 72f * dpi), (int)Math.Ceiling(page.Height / 72f * dpi), PixelFormat.Format24bppRgb);
            bmp.SetResolution(dpi, dpi);
            float k = dpi / 72f;   // points to pixels; drawn in pixels, since Mono's Graphics ignores the bitmap's resolution
            using (var g = Graphics.FromImage(bmp))
            {
                g.Clear(Color.White);
                g.TextRenderingHint = TextRenderingHint.SingleBitPerPixelGridFit;
                using (var pen = new Pen(Color.Black, Math.Max(1f, 0.5f * k)))
                    foreach (var l in page.Lines) g.DrawLine(pen, l.X1 * k, l.Y1 * k, l.X2 * k, l.Y2 * k);
                var fonts = new Dictionary<string, Font>();
                foreach (var t in page.Texts)
                {
                    var style = t.Bold ? FontStyle.Bold : FontStyle.Regular;
                    string key = t.Size + style.ToString();
                    if (!fonts.TryGetValue(key, out var f)) fonts[key] = f = new Font("Helvetica", t.Size * k, style, GraphicsUnit.Pixel);
                    float ascent = t.Size * k * f.FontFamily.GetCellAscent(style) / f.FontFamily.GetEmHeight(style);
                    if (t.Width > 0) g.SetClip(new RectangleF(t.X * k, t.Y * k - ascent, t.Width * k, t.Size * 2 * k));
                    g.DrawString(t.Text, f, Brushes.Black, t.X * k, t.Y * k - ascent, StringFormat.GenericTypographic);
                    if (t.Width > 0) g.ResetClip();
                }
                foreach (var f in fonts.Values) f.Dispose();
            }
            return bmp;
        }

        /// <summary>
        /// Text ends up as pixel rectangles at 150 dpi, so the output carries no text records and
        /// is only as sharp as that raster. The real EMF renderer records text and lines as GDI
        /// drawing calls.
        /// </summary>
        public static void Write(Page page, Stream output)
        {
            int w, h;
            var rects = new List<Rectangle>();
            using (var bmp = Draw(page, Dpi))
            {
                w = bmp.Width; h = bmp.Height;
                var data = bmp.LockBits(new Rectangle(0, 0, w, h), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb);
                var px = new byte[data.Stride * h];
                System.Runtime.InteropServices.Marshal.Copy(data.Scan0, px, 0, px.Length);
                bmp.UnlockBits(data);
                // Runs of dark pixels per row; a run equal to one in the row above extends that rectangle.
                var open = new Dictionary<long, Rectangle>();
                for (int y = 0; y <= h; y++)
                {
                    var seen = new HashSet<long>();
                    for (int x = 0; y < h && x < w; x++)
                    {
                        if (!Dark(px, data.Stride, x, y)) continue;
                        int x0 = x;
                        while (x + 1 < w && Dark(px, data.Stride, x + 1, y)) x++;
                        long key = ((long)x0 << 32) | (uint)x;
                        seen.Add(key);
                        open[key] = open.TryGetValue(key, out var r) && r.Bottom == y ? new Rectangle(r.X, r.Y, r.Width, r.Height + 1) : new Rectangle(x0, y, x - x0 + 1, 1);
                    }
                    var closed = new List<long>();
                    foreach (var kv in open) if (!seen.Contains(kv.Key)) { rects.Add(kv.Value); closed.Add(kv.Key); }
                    foreach (var k in closed) open.Remove(k);
                }
            }

            var records = new MemoryStream();
            var rw = new BinaryWriter(records);
            int count = 0;
            void Record(int type, params int[] values) { rw.Write(type); rw.Write(8 + 4 * values.Length); foreach (var v in values) rw.Write(v); count++; }
            Record(39, 1, 0, 0, 0);   // EMR_CREATEBRUSHINDIRECT: solid black
            Record(37, 1);            // EMR_SELECTOBJECT
            for (int i = 0; i < rects.Count; i += 2000)
            {
                int n = Math.Min(2000, rects.Count - i);
                rw.Write(91); rw.Write(8 + 16 + 8 + 4 * n + 16 * n);   // EMR_POLYPOLYGON16
                rw.Write(0); rw.Write(0); rw.Write(w - 1); rw.Write(h - 1);
                rw.Write(n); rw.Write(4 * n);
                for (int j = 0; j < n; j++) rw.Write(4);
                for (int j = i; j < i + n; j++)
                {
                    var r = rects[j];
                    rw.Write((short)r.Left); rw.Write((short)r.Top); rw.Write((short)r.Right); rw.Write((short)r.Top);
                    rw.Write((short)r.Right); rw.Write((short)r.Bottom); rw.Write((short)r.Left); rw.Write((short)r.Bottom);
                }
                count++;
            }
            Record(14, 0, 16, 20);    // EMR_EOF
            rw.Flush();

            var o = new BinaryWriter(output);
            int mmW = (int)Math.Round(w * 25.4 / PrintDpi), mmH = (int)Math.Round(h * 25.4 / PrintDpi);
            o.Write(1); o.Write(88);                                   // EMR_HEADER
            o.Write(0); o.Write(0); o.Write(w - 1); o.Write(h - 1);     // bounds (device pixels)
            o.Write(0); o.Write(0); o.Write((int)(w * 2540L / Dpi)); o.Write((int)(h * 2540L / Dpi)); // frame (0.01 mm)
            o.Write(0x464D4520); o.Write(0x10000); o.Write(88 + (int)records.Length); o.Write(count + 1);
            o.Write((short)2); o.Write((short)0); o.Write(0); o.Write(0); o.Write(0);
            o.Write(w); o.Write(h); o.Write(mmW); o.Write(mmH);         // reference device
            o.Write(records.ToArray());
            o.Flush();
        }

        private static bool Dark(byte[] px, int stride, int x, int y)
        {
            int i = y * stride + x * 3;
            return px[i] + px[i + 1] + px[i + 2] < 384;
        }
    }
}
