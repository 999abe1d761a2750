// Stand-in for Infragistics.UltraChart.Shared.Styles enums and Infragistics.UltraChart.Resources.Appearance settings objects (axis, labels, legend, colour model, data) used by the chart.
using System.Collections.Generic;
using System.Drawing;

namespace Infragistics.UltraChart.Shared.Styles
{
    /// <summary>
    /// This stub has only four chart types, while the library's ChartType has many more, such as
    /// area and scatter charts.
    /// </summary>
    public enum ChartType { ColumnChart, BarChart, LineChart, PieChart }
    public enum TextOrientation { Horizontal, VerticalLeftFacing, VerticalRightFacing, Custom }
    public enum AxisTickStyle { Percentage, DataInterval, Smart }
    public enum LineDrawStyle { Solid, Dash, Dot, DashDot }
    public enum AxisRangeType { Automatic, Custom }
    public enum PieLabelFormat { None, Custom }
    public enum AxisLabelLayoutBehaviors { None, Auto }
    public enum AxisSeriesLabelFormat { None, SeriesLabel, Custom }
    public enum LegendLocation { Left, Right, Top, Bottom }
    public enum ColorModels { LinearRange, CustomLinear }
}

namespace Infragistics.UltraChart.Resources.Appearance
{
    using Infragistics.UltraChart.Shared.Styles;

    public class ChartTextCollection : List<object> { }
    public class TitleAppearance { public bool Visible { get; set; } = true; }
    public class BorderAppearance { public Color Color { get; set; } = Color.Gray; }
    public class ScrollScaleAppearance { public bool Visible { get; set; } }
    public class GridlinesAppearance { public Color Color { get; set; } = Color.Gainsboro; public bool Visible { get; set; } = true; }
    public class LabelStyle { public TextOrientation Orientation { get; set; } public int RotationAngle { get; set; } }
    public class AxisLabelLayoutAppearance { public AxisLabelLayoutBehaviors Behavior { get; set; } }
    public class SeriesLabelsAppearance { public AxisSeriesLabelFormat Format { get; set; } public bool Visible { get; set; } }
    public class ColumnChartAppearance { public ChartTextCollection ChartText { get; } = new ChartTextCollection(); }
    public class LineChartAppearance { public ChartTextCollection ChartText { get; } = new ChartTextCollection(); public int Thickness { get; set; } = 2; }

    public class AxisLabelAppearance
    {
        public bool Visible { get; set; } = true;
        public Color FontColor { get; set; } = Color.DimGray;
        public string ItemFormatString { get; set; }
        public TextOrientation Orientation { get; set; }
        /// <summary>
        /// VerticalAlign, Layout and SeriesLabels are kept but never read by the chart in this
        /// stub; the library's chart applies them when it places axis labels.
        /// </summary>
        public StringAlignment VerticalAlign { get; set; } = StringAlignment.Center;
        public LabelStyle LabelStyle { get; } = new LabelStyle();
        public AxisLabelLayoutAppearance Layout { get; } = new AxisLabelLayoutAppearance();
        public SeriesLabelsAppearance SeriesLabels { get; } = new SeriesLabelsAppearance();
        internal int Angle => Orientation == TextOrientation.VerticalLeftFacing ? -90 : Orientation == TextOrientation.VerticalRightFacing ? 90 : Orientation == TextOrientation.Custom ? LabelStyle.RotationAngle : 0;
    }

    public class AxisItem
    {
        public bool Visible { get; set; } = true;
        public AxisLabelAppearance Labels { get; } = new AxisLabelAppearance();
        public GridlinesAppearance MajorGridLines { get; } = new GridlinesAppearance();
        public AxisRangeType RangeType { get; set; }
        public AxisTickStyle TickmarkStyle { get; set; }
        public ScrollScaleAppearance ScrollScale { get; } = new ScrollScaleAppearance();
    }

    public class AxisAppearance { public AxisItem X { get; } = new AxisItem(); public AxisItem Y { get; } = new AxisItem(); }

    public class LegendAppearance
    {
        public bool Visible { get; set; }
        public LegendLocation Location { get; set; } = LegendLocation.Right;
        public int SpanPercentage { get; set; } = 25;
        /// <summary>
        /// Margins and BorderStyle are never read here, so the legend always gets a solid border
        /// and no margins, unlike the library's chart, which applies both.
        /// </summary>
        public Infragistics.Win.Margins Margins { get; } = new Infragistics.Win.Margins();
        public LineDrawStyle BorderStyle { get; set; }
        public int BorderThickness { get; set; } = 1;
        public byte AlphaLevel { get; set; } = 150;
        public Color BorderColor { get; set; } = Color.Navy;
        public Color FontColor { get; set; } = Color.Black;
    }

    public class PaintElementColorModel
    {
        public ColorModels ModelStyle { get; set; }
        public Color ColorBegin { get; set; }
        public Color ColorEnd { get; set; }
        public byte AlphaLevel { get; set; } = 150;
    }

    public class PieLabelAppearance
    {
        public PieLabelFormat Format { get; set; }
        public string FormatString { get; set; } = "<ITEM_LABEL>";
        public Font Font { get; set; }
        public Color FontColor { get; set; } = Color.Black;
        public Color LeaderLineColor { get; set; } = Color.Black;
    }

    public class PieChartAppearance { public PieLabelAppearance Labels { get; } = new PieLabelAppearance(); public double OthersCategoryPercent { get; set; } = 3; }
    public class DoughnutChartAppearance { public PieLabelAppearance Labels { get; } = new PieLabelAppearance(); }

    /// <summary>Which columns of the bound table are plotted, and which gives the row labels.</summary>
    public class DataAppearance
    {
        internal readonly Dictionary<string, bool> include = new Dictionary<string, bool>(System.StringComparer.OrdinalIgnoreCase);
        public void IncludeColumn(string columnName, bool include) => this.include[columnName ?? ""] = include;
        public bool UseRowLabelsColumn { get; set; }
        public int RowLabelsColumn { get; set; } = -1;
        public bool SwapRowsAndColumns { get; set; }
    }
}
