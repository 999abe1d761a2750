// Stands in for the Microsoft.Reporting.WinForms.ReportViewer control: shows the report's parameters and data sources as plain tables.
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace Microsoft.Reporting.WinForms
{
    public enum DisplayMode { Normal, PrintLayout }

    public sealed class RenderingCompleteEventArgs : EventArgs { }

    public delegate void RenderingCompleteEventHandler(object sender, RenderingCompleteEventArgs e);

    public class ReportViewer : UserControl
    {
        private readonly Label title = new Label { Dock = DockStyle.Top, Height = 28, Font = new Font(FontFamily.GenericSansSerif, 12f, FontStyle.Bold), TextAlign = ContentAlignment.MiddleLeft };
        private readonly DataGridView parameterGrid = NewGrid();
        private readonly TabControl sourceTabs = new TabControl { Dock = DockStyle.Fill };
        private bool shown;

        public ReportViewer()
        {
            parameterGrid.Dock = DockStyle.Top;
            parameterGrid.Height = 140;
            parameterGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill;
            Controls.Add(sourceTabs);
            Controls.Add(parameterGrid);
            Controls.Add(title);
        }

        public LocalReport LocalReport { get; } = new LocalReport();
        /// <summary>
        /// Setting Remote has no effect here; the real control then uses its ServerReport from a
        /// report server.
        /// </summary>
        public ProcessingMode ProcessingMode { get; set; } = ProcessingMode.Local;

        public event RenderingCompleteEventHandler RenderingComplete;

        /// <summary>Shows the report as it now stands; both modes show the same tables.</summary>
        public void SetDisplayMode(DisplayMode mode) => ShowReport();

        protected override void OnVisibleChanged(EventArgs e)
        {
            base.OnVisibleChanged(e);
            if (Visible && !shown) ShowReport();
        }

        private static DataGridView NewGrid()
        {
            var grid = new DataGridView
            {
                Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, AllowUserToDeleteRows = false,
                RowHeadersVisible = false, AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells, BackgroundColor = SystemColors.Window
            };
            // Byte columns that hold no picture are shown empty instead of raising an error.
            grid.DataError += (s, e) => e.ThrowException = false;
            return grid;
        }

        private void ShowReport()
        {
            shown = true;
            title.Text = LocalReport.DisplayName;
            var parameters = new DataTable();
            parameters.Columns.Add("Parameter");
            parameters.Columns.Add("Value");
            foreach (var p in LocalReport.Parameters) parameters.Rows.Add(p.Name, ReportData.Shorten(string.Join(", ", p.Values)));
            parameterGrid.DataSource = parameters;
            parameterGrid.Visible = parameters.Rows.Count > 0;

            sourceTabs.TabPages.Clear();
            foreach (var ds in LocalReport.DataSources)
            {
                var page = new TabPage(ds.Name ?? "");
                var grid = NewGrid();
                page.Controls.Add(grid);
                sourceTabs.TabPages.Add(page);
                grid.DataSource = ReportData.ToTable(ds.Value);
            }
            RenderingComplete?.Invoke(this, new RenderingCompleteEventArgs());
        }
    }
}
