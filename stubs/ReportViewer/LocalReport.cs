// Stands in for Microsoft.Reporting.WinForms.LocalReport and its data types: keeps data sources and parameters, renders them as tables to PDF or EMF.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Drawing.Printing;
using System.Globalization;
using System.IO;
using System.Text;
using System.Text.RegularExpressions;

namespace Microsoft.Reporting.WinForms
{
    public delegate Stream CreateStreamCallback(string name, string extension, Encoding encoding, string mimeType, bool willSeek);

    public enum ProcessingMode { Local, Remote }

    /// <summary>Kept for callers that declare arrays of it; this stand-in raises no warnings.</summary>
    public sealed class Warning { }

    public sealed class ReportDataSource
    {
        public string Name { get; set; }
        public object Value { get; set; }
    }

    public sealed class ReportDataSourceCollection : Collection<ReportDataSource> { }

    public sealed class ReportParameter
    {
        public ReportParameter(string name, string value) { Name = name; Values.Add(value); }
        /// <summary>visible only concerns the viewer's parameter prompt, which this stand-in does not have.</summary>
        public ReportParameter(string name, string value, bool visible) : this(name, value) { }
        internal string Name { get; }
        internal List<string> Values { get; } = new List<string>();
    }

    /// <summary>Page settings of the report. Without a report definition every report is A4 portrait.</summary>
    public sealed class ReportPageSettings
    {
        internal ReportPageSettings(PaperSize paper, Margins margins, bool landscape) { PaperSize = paper; Margins = margins; IsLandscape = landscape; }
        public PaperSize PaperSize { get; }
        public Margins Margins { get; }
        public bool IsLandscape { get; }
    }

    /// <summary>The base of the local report: what callers read through a Report reference.</summary>
    public abstract class Report
    {
        public abstract string DisplayName { get; set; }
    }

    public sealed class LocalReport : Report, IDisposable
    {
        private readonly List<ReportParameter> parameters = new List<ReportParameter>();
        private string displayName;

        public ReportDataSourceCollection DataSources { get; } = new ReportDataSourceCollection();
        /// <summary>This stand-in renders on demand and holds nothing to release.</summary>
        public void Dispose() { }
        public string ReportEmbeddedResource { get; set; }
        public string ReportPath { get; set; }
        public bool EnableExternalImages { get; set; }

        /// <summary>Defaults to the report's own name (the template name without namespace and extension).</summary>
        public override string DisplayName
        {
            get
            {
                if (!string.IsNullOrEmpty(displayName)) return displayName;
                string n = ReportEmbeddedResource ?? (ReportPath == null ? "" : Path.GetFileName(ReportPath.Replace('\\', '/')));
                if (n.EndsWith(".rdlc", StringComparison.OrdinalIgnoreCase)) n = n.Substring(0, n.Length - 5);
                if (ReportEmbeddedResource != null && n.Contains(".")) n = n.Substring(n.LastIndexOf('.') + 1);
                return n == "" ? "Report" : n;
            }
            set { displayName = value; }
        }

        /// <summary>A parameter set again replaces the earlier value of the same name.</summary>
        public void SetParameters(IEnumerable<ReportParameter> newParameters)
        {
            foreach (var p in newParameters)
            {
                parameters.RemoveAll(o => string.Equals(o.Name, p.Name, StringComparison.OrdinalIgnoreCase));
                parameters.Add(p);
            }
        }

        internal IList<ReportParameter> Parameters => parameters;

        public ReportPageSettings GetDefaultPageSettings() =>
            new ReportPageSettings(new PaperSize("A4", 827, 1169) { RawKind = (int)PaperKind.A4 }, new Margins(50, 50, 50, 50), false);

        /// <summary>"PDF": the whole report as one PDF document.</summary>
        public byte[] Render(string format, string deviceInfo, out string mimeType, out string encoding, out string fileNameExtension, out string[] streams, out Warning[] warnings)
        {
            if (!string.Equals(format, "PDF", StringComparison.OrdinalIgnoreCase)) throw new NotSupportedException("Rendering format not supported: " + format);
            mimeType = "application/pdf"; encoding = null; fileNameExtension = "pdf"; streams = new string[0]; warnings = new Warning[0];
            return PdfWriter.Write(Layout(deviceInfo));
        }

        /// <summary>"Image": one EMF stream per page, asked for from createStream in page order.</summary>
        public void Render(string format, string deviceInfo, CreateStreamCallback createStream, out Warning[] warnings)
        {
            if (!string.Equals(format, "Image", StringComparison.OrdinalIgnoreCase)) throw new NotSupportedException("Rendering format not supported: " + format);
            string output = DeviceValue(deviceInfo, "OutputFormat") ?? "EMF";
            if (!string.Equals(output, "EMF", StringComparison.OrdinalIgnoreCase)) throw new NotSupportedException("Image output format not supported: " + output);
            warnings = new Warning[0];
            var pages = Layout(deviceInfo);
            for (int i = 0; i < pages.Count; i++)
            {
                Stream s = createStream(i == 0 ? DisplayName : DisplayName + "_" + (i + 1), "EMF", null, "image/x-emf", true);
                EmfWriter.Write(pages[i], s);
            }
        }

        private List<Page> Layout(string deviceInfo)
        {
            var ps = GetDefaultPageSettings();
            float w = ps.PaperSize.Width * 0.72f, h = ps.PaperSize.Height * 0.72f;
            float ml = ps.Margins.Left * 0.72f, mr = ps.Margins.Right * 0.72f, mt = ps.Margins.Top * 0.72f, mb = ps.Margins.Bottom * 0.72f;
            w = Length(deviceInfo, "PageWidth", w); h = Length(deviceInfo, "PageHeight", h);
            ml = Length(deviceInfo, "MarginLeft", ml); mr = Length(deviceInfo, "MarginRight", mr);
            mt = Length(deviceInfo, "MarginTop", mt); mb = Length(deviceInfo, "MarginBottom", mb);
            return PageLayout.Build(this, w, h, ml, mt, mr, mb);
        }

        private static string DeviceValue(string deviceInfo, string element)
        {
            if (string.IsNullOrEmpty(deviceInfo)) return null;
            var m = Regex.Match(deviceInfo, "<" + element + ">\\s*([^<]*?)\\s*</" + element + ">", RegexOptions.IgnoreCase);
            return m.Success ? m.Groups[1].Value : null;
        }

        /// <summary>A device-info length (in, cm, mm or pt) in points; the fallback when absent.</summary>
        private static float Length(string deviceInfo, string element, float fallback)
        {
            var v = DeviceValue(deviceInfo, element);
            if (v == null) return fallback;
            var m = Regex.Match(v, @"^([0-9.]+)\s*(in|cm|mm|pt)?$", RegexOptions.IgnoreCase);
            if (!m.Success) return fallback;
            float n = float.Parse(m.Groups[1].Value, CultureInfo.InvariantCulture);
            switch (m.Groups[2].Value.ToLowerInvariant())
            {
                case "cm": return n * 72f / 2.54f;
                case "mm": return n * 72f / 25.4f;
                case "pt": return n;
                default: return n * 72f;
            }
        }
    }
}
