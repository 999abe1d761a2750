// Stand-in for Infragistics.Win.UltraWinGrid UltraGridLayout, UltraGridOverride, bands, columns, headers, summaries, sorted columns, groups, filters, AddNewBox and GroupByBox.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Infragistics.Win.UltraWinScrollBar;

namespace Infragistics.Win.UltraWinGrid
{
    public class UltraGridLayout
    {
        internal readonly UltraGrid Grid;
        Appearance appearance, captionAppearance; AutoFitStyle autoFit; DefaultableBoolean captionVisible;
        internal UltraGridLayout(UltraGrid grid) { Grid = grid; Bands = new BandsCollection(this); Override = new UltraGridOverride(grid); UIElement = new GridUIElement(grid); }
        public BandsCollection Bands { get; }
        public UltraGridOverride Override { get; }
        public AddNewBox AddNewBox { get; } = new AddNewBox();
        public GroupByBox GroupByBox { get; } = new GroupByBox();
        public UIElement UIElement { get; }
        public ValueListsCollection ValueLists { get; } = new ValueListsCollection();
        public ScrollBarLook ScrollBarLook { get; set; } = new ScrollBarLook();
        public Appearance Appearance { get => appearance ?? Appearance.Swap(ref appearance, null, Grid.AppearanceChanged); set => Appearance.Swap(ref appearance, value, Grid.AppearanceChanged); }
        public Appearance CaptionAppearance { get => captionAppearance ?? Appearance.Swap(ref captionAppearance, null, Grid.AppearanceChanged); set => Appearance.Swap(ref captionAppearance, value, Grid.AppearanceChanged); }
        internal Appearance PeekAppearance => appearance;
        internal Appearance PeekCaptionAppearance => captionAppearance;
        public DefaultableBoolean CaptionVisible { get => captionVisible; set { captionVisible = value; Grid.UpdateChrome(); } }
        public AutoFitStyle AutoFitStyle { get => autoFit; set { autoFit = value; Grid.ApplyColumns(); } }
        public int InterBandSpacing { get; set; }
        public Color RowConnectorColor { get; set; }
        public RowConnectorStyle RowConnectorStyle { get; set; }
        public Scrollbars Scrollbars { get; set; }
        public ScrollBounds ScrollBounds { get; set; }
        public bool UseFixedHeaders { get; set; }
        public ViewStyleBand ViewStyleBand { get; set; }
    }

    public class UltraGridOverride
    {
        readonly UltraGrid grid;
        Appearance activeCell, activeRow, cardArea, cell, filterOp, filterRow, header, rowAlt, row, rowSel, selRow, summary;
        AllowAddNew allowAddNew; DefaultableBoolean allowDelete, allowRowFiltering, rowSelectors; CellClickAction cellClick; HeaderClickAction headerClick;
        FilterUIType filterUI; SelectType selRowType, selCellType; int defaultRowHeight; AllowColSizing colSizing; DefaultableBoolean wrapHeader;
        internal UltraGridOverride(UltraGrid g) { grid = g; }
        Appearance Get(ref Appearance f) { if (f == null) Appearance.Swap(ref f, null, grid.AppearanceChanged); return f; }
        void Set(ref Appearance f, Appearance v) => Appearance.Swap(ref f, v, grid.AppearanceChanged);
        internal Appearance Peek(string which) => which == "row" ? row : which == "alt" ? rowAlt : which == "sel" ? selRow : which == "active" ? activeRow : which == "cell" ? cell : which == "header" ? header : which == "summary" ? summary : which == "rowsel" ? rowSel : null;
        public Appearance ActiveCellAppearance { get => Get(ref activeCell); set => Set(ref activeCell, value); }
        public Appearance ActiveRowAppearance { get => Get(ref activeRow); set => Set(ref activeRow, value); }
        public Appearance CardAreaAppearance { get => Get(ref cardArea); set => Set(ref cardArea, value); }
        public Appearance CellAppearance { get => Get(ref cell); set => Set(ref cell, value); }
        public Appearance FilterOperatorAppearance { get => Get(ref filterOp); set => Set(ref filterOp, value); }
        public Appearance FilterRowAppearance { get => Get(ref filterRow); set => Set(ref filterRow, value); }
        public Appearance HeaderAppearance { get => Get(ref header); set => Set(ref header, value); }
        public Appearance RowAlternateAppearance { get => Get(ref rowAlt); set => Set(ref rowAlt, value); }
        public Appearance RowAppearance { get => Get(ref row); set => Set(ref row, value); }
        public Appearance RowSelectorAppearance { get => Get(ref rowSel); set => Set(ref rowSel, value); }
        public Appearance SelectedRowAppearance { get => Get(ref selRow); set => Set(ref selRow, value); }
        public Appearance SummaryValueAppearance { get => Get(ref summary); set => Set(ref summary, value); }
        public AllowAddNew AllowAddNew { get => allowAddNew; set { allowAddNew = value; grid.ApplyBehaviour(); } }
        public DefaultableBoolean AllowDelete { get => allowDelete; set { allowDelete = value; grid.ApplyBehaviour(); } }
        public DefaultableBoolean AllowRowFiltering { get => allowRowFiltering; set { allowRowFiltering = value; grid.UpdateChrome(); } }
        public FilterUIType FilterUIType { get => filterUI; set { filterUI = value; grid.UpdateChrome(); } }
        public DefaultableBoolean RowSelectors { get => rowSelectors; set { rowSelectors = value; grid.ApplyBehaviour(); } }
        public CellClickAction CellClickAction { get => cellClick; set { cellClick = value; grid.ApplyBehaviour(); } }
        public HeaderClickAction HeaderClickAction { get => headerClick; set { headerClick = value; grid.ApplyColumns(); } }
        public SelectType SelectTypeRow { get => selRowType; set { selRowType = value; grid.ApplyBehaviour(); } }
        public SelectType SelectTypeCell { get => selCellType; set { selCellType = value; grid.ApplyBehaviour(); } }
        public SelectType SelectTypeCol { get; set; }
        public int DefaultRowHeight { get => defaultRowHeight; set { defaultRowHeight = value; grid.ApplyBehaviour(); } }
        public int MinRowHeight { get; set; }
        public AllowColSizing AllowColSizing { get => colSizing; set { colSizing = value; grid.ApplyBehaviour(); } }
        public DefaultableBoolean WrapHeaderText { get => wrapHeader; set { wrapHeader = value; grid.ApplyBehaviour(); } }
        public AllowColMoving AllowColMoving { get; set; }
        public AllowColSwapping AllowColSwapping { get; set; }
        public AllowRowSummaries AllowRowSummaries { get; set; }
        public UIElementBorderStyle BorderStyleCell { get; set; }
        public UIElementBorderStyle BorderStyleHeader { get; set; }
        public UIElementBorderStyle BorderStyleRowSelector { get; set; }
        public UIElementBorderStyle BorderStyleSummaryValue { get; set; }
        public UIElementBorderStyle BorderStyleTemplateAddRow { get; set; }
        public int CellSpacing { get; set; }
        public FilterClearButtonLocation FilterClearButtonLocation { get; set; }
        public FilterOperandStyle FilterOperandStyle { get; set; }
        public FilterOperatorDefaultValue FilterOperatorDefaultValue { get; set; }
        public FilterOperatorLocation FilterOperatorLocation { get; set; }
        public int FilterRowSpacingAfter { get; set; }
        public int FilterRowSpacingBefore { get; set; }
        public FixedRowSortOrder FixedRowSortOrder { get; set; }
        public GroupByRowExpansionStyle GroupByRowExpansionStyle { get; set; }
        public RowSelectorHeaderStyle RowSelectorHeaderStyle { get; set; }
        public int RowSelectorWidth { get; set; }
        public RowSizing RowSizing { get; set; }
        public int RowSpacingAfter { get; set; }
        public int RowSpacingBefore { get; set; }
        public SummaryDisplayAreas SummaryDisplayArea { get; set; }
        public DefaultableBoolean SummaryFooterCaptionVisible { get; set; }
        public TipStyle TipStyleCell { get; set; }
    }

    public class AddNewBox
    {
        public UIElementBorderStyle BorderStyle { get; set; }
        public UIElementBorderStyle ButtonConnectorStyle { get; set; }
        public UIElementButtonStyle ButtonStyle { get; set; }
        public string Prompt { get; set; }
    }

    public class GroupByBox
    {
        /// <summary>
        /// The group-by box starts hidden in this stub, whereas Infragistics shows it until Hidden
        /// is set to true.
        /// </summary>
        public bool Hidden { get; set; } = true;
        public string Prompt { get; set; }
    }

    public class RowScrollRegion
    {
        readonly UltraGrid grid;
        internal RowScrollRegion(UltraGrid g) { grid = g; }
        public UltraGridRow FirstRow
        {
            get { var i = grid.Dgv.FirstDisplayedScrollingRowIndex; return i < 0 ? null : grid.Rows[i]; }
            set { if (value != null && value.Index >= 0 && value.Index < grid.Dgv.RowCount && grid.Dgv.Rows[value.Index].Visible) grid.Dgv.FirstDisplayedScrollingRowIndex = value.Index; }
        }
    }

    public class BandsCollection : IEnumerable
    {
        readonly UltraGridLayout layout;
        internal readonly List<UltraGridBand> List = new List<UltraGridBand>();
        internal BandsCollection(UltraGridLayout l) { layout = l; List.Add(new UltraGridBand(l, 0, "")); }
        public UltraGridBand this[int index] => List[index];
        public int Count => List.Count;
        public BandEnumerator GetEnumerator() => new BandEnumerator(List);
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
        /// <summary>Keeps band 0 and adds one band per child relation of the bound table (their columns only; child rows are not shown).</summary>
        internal void SetChildBands(IEnumerable<KeyValuePair<string, PropertyDescriptorCollection>> children)
        {
            List.RemoveRange(1, List.Count - 1);
            foreach (var c in children) { var b = new UltraGridBand(layout, List.Count, c.Key); b.Columns.Sync(c.Value); List.Add(b); }
        }
    }

    public class BandEnumerator : IEnumerator
    {
        readonly List<UltraGridBand> list; int i = -1;
        internal BandEnumerator(List<UltraGridBand> l) { list = l; }
        public UltraGridBand Current => list[i];
        object IEnumerator.Current => Current;
        public bool MoveNext() => ++i < list.Count;
        public void Reset() => i = -1;
    }

    public class UltraGridBand
    {
        internal readonly UltraGridLayout Layout_;
        int colHeaderLines = 1; bool colHeadersVisible = true;
        internal UltraGridBand(UltraGridLayout layout, int index, string key)
        {
            Layout_ = layout; Index = index; Key = key; Columns = new ColumnsCollection(this); Summaries = new SummarySettingsCollection(this);
            SortedColumns = new SortedColumnsCollection(this); ColumnFilters = new ColumnFiltersCollection(this); Groups = new GroupsCollection(this);
        }
        internal UltraGrid Grid => Layout_.Grid;
        public int Index { get; }
        public string Key { get; internal set; }
        public UltraGridLayout Layout => Layout_;
        public ColumnsCollection Columns { get; }
        public SummarySettingsCollection Summaries { get; }
        public SortedColumnsCollection SortedColumns { get; }
        public ColumnFiltersCollection ColumnFilters { get; }
        public GroupsCollection Groups { get; }
        UltraGridOverride own;
        /// <summary>
        /// Band 0 hands back the layout's own Override object, so settings made through either one
        /// are the same settings; in Infragistics each band has an override of its own, and it
        /// takes precedence over the layout's.
        /// </summary>
        public UltraGridOverride Override => Index == 0 ? Layout_.Override : own ?? (own = new UltraGridOverride(Grid));
        /// <summary>
        /// Only band 0 passes a change on to the grid; for any other band the value is stored and
        /// nothing more, whereas Infragistics applies header lines to every band.
        /// </summary>
        public int ColHeaderLines { get => colHeaderLines; set { colHeaderLines = value; if (Index == 0) Grid.ApplyBehaviour(); } }
        /// <summary>
        /// As with ColHeaderLines, only band 0 shows or hides its headers; Infragistics does this
        /// for every band.
        /// </summary>
        public bool ColHeadersVisible { get => colHeadersVisible; set { colHeadersVisible = value; if (Index == 0) Grid.Dgv.ColumnHeadersVisible = value; } }
        public int GroupHeaderLines { get; set; }
        public bool GroupHeadersVisible { get; set; }
        public bool HeaderVisible { get; set; }
        /// <summary>Adds a new row to the bound list and makes it the active row.</summary>
        public UltraGridRow AddNew() => Index == 0 ? Grid.AddNewRow() : null;
    }

    public class ColumnsCollection : IEnumerable
    {
        internal readonly UltraGridBand Band;
        internal readonly List<UltraGridColumn> List = new List<UltraGridColumn>();
        internal ColumnsCollection(UltraGridBand band) { Band = band; }
        public UltraGridColumn this[string key] => Find(key) ?? throw new ArgumentException("Key not found: " + key, nameof(key));
        public UltraGridColumn this[int index] => List[index];
        public int Count => List.Count;
        public bool Exists(string key) => Find(key) != null;
        internal UltraGridColumn Find(string key) => key == null ? null : List.FirstOrDefault(c => string.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase));
        /// <summary>Adds an unbound column; its values live in the grid rows.</summary>
        public UltraGridColumn Add(string key) => Add(key, key);
        public UltraGridColumn Add(string key, string caption)
        {
            var c = Find(key);
            if (c != null) return c;
            c = new UltraGridColumn(Band, key, null) { Unbound = true };
            c.Header.Caption = caption;
            List.Add(c); Band.Grid.ColumnsChanged(Band);
            return c;
        }
        public ColumnEnumerator GetEnumerator() => new ColumnEnumerator(List);
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
        /// <summary>Makes the bound columns match the list's properties; columns whose key stays keep their settings.</summary>
        internal void Sync(PropertyDescriptorCollection props)
        {
            var old = List.ToList(); List.Clear();
            foreach (PropertyDescriptor p in props)
            {
                if (typeof(IList).IsAssignableFrom(p.PropertyType) && p.PropertyType != typeof(byte[])) continue; // child relation
                var c = old.FirstOrDefault(o => !o.Unbound && string.Equals(o.Key, p.Name, StringComparison.OrdinalIgnoreCase));
                if (c == null) c = new UltraGridColumn(Band, p.Name, p); else c.Property = p;
                List.Add(c);
            }
            List.AddRange(old.Where(o => o.Unbound));
        }
    }

    public class ColumnEnumerator : IEnumerator
    {
        readonly List<UltraGridColumn> list; int i = -1;
        internal ColumnEnumerator(List<UltraGridColumn> l) { list = l; }
        public UltraGridColumn Current => list[i];
        object IEnumerator.Current => Current;
        public bool MoveNext() => ++i < list.Count;
        public void Reset() => i = -1;
    }

    public class ColumnHeader
    {
        readonly UltraGridColumn col; string caption; int visiblePosition = -1; Appearance appearance;
        internal ColumnHeader(UltraGridColumn c) { col = c; }
        public string Caption { get => caption ?? col.Key; set { caption = value; col.Apply(); } }
        public int VisiblePosition { get => visiblePosition < 0 ? col.Index : visiblePosition; set { visiblePosition = value; col.Band.Grid.ApplyOrder(); } }
        internal bool PositionSet => visiblePosition >= 0;
        public Appearance Appearance { get => appearance ?? Appearance.Swap(ref appearance, null, (s, e) => col.Apply()); set => Appearance.Swap(ref appearance, value, (s, e) => col.Apply()); }
        internal Appearance PeekAppearance => appearance;
        public bool Fixed { get; set; }
        public TextOrientationInfo TextOrientation { get; set; }
    }

    public class UltraGridColumn
    {
        internal readonly UltraGridBand Band_;
        internal PropertyDescriptor Property;
        internal bool Unbound;
        internal DataGridViewColumn Col;
        bool hidden; int width; string format; Activation activation; ColumnStyle style; IValueList valueList; Appearance cellAppearance;
        DefaultableBoolean multiLine; Type dataType; SortIndicator sortIndicator;
        internal UltraGridColumn(UltraGridBand band, string key, PropertyDescriptor p) { Band_ = band; Key = key; Property = p; Header = new ColumnHeader(this); }
        internal UltraGrid Grid => Band_.Grid;
        public string Key { get; }
        public UltraGridBand Band => Band_;
        public int Index => Band_.Columns.List.IndexOf(this);
        public ColumnHeader Header { get; }
        public UltraGridLayout Layout => Band_.Layout_;
        public bool Hidden { get => hidden; set { hidden = value; Apply(); } }
        public int Width { get => width > 0 ? width : Col?.Width ?? 100; set { width = value; Apply(); } }
        internal bool WidthSet => width > 0;
        public string Format { get => format; set { format = value; Apply(); } }
        public Activation CellActivation { get => activation; set { activation = value; Apply(); } }
        public ColumnStyle Style { get => style; set { if (style == value) return; style = value; Grid.ColumnsChanged(Band_); } }
        public IValueList ValueList
        {
            get => valueList;
            set
            {
                if (valueList is ValueList o) o.ValueListItems.Changed -= ItemsChanged;
                valueList = value; listText = null;
                if (value is ValueList n) n.ValueListItems.Changed += ItemsChanged;
                Grid.ColumnsChanged(Band_);
            }
        }
        void ItemsChanged(object s, EventArgs e) { listText = null; Grid.Dgv.Invalidate(); }
        Dictionary<string, string> listText;
        /// <summary>The value list's display text for a data value (looked up by the value's text), or null.</summary>
        internal string ListText(object value)
        {
            if (!(valueList is ValueList vl)) return null;
            if (listText == null) { listText = new Dictionary<string, string>(); foreach (var it in vl.ValueListItems) { var k = Convert.ToString(it.DataValue); if (k != null && !listText.ContainsKey(k)) listText[k] = it.DisplayText; } }
            return listText.TryGetValue(Convert.ToString(value) ?? "", out var t) ? t : null;
        }
        public Appearance CellAppearance { get => cellAppearance ?? Appearance.Swap(ref cellAppearance, null, Grid.AppearanceChanged); set => Appearance.Swap(ref cellAppearance, value, Grid.AppearanceChanged); }
        internal Appearance PeekCellAppearance => cellAppearance;
        public DefaultableBoolean CellMultiLine { get => multiLine; set { multiLine = value; Apply(); } }
        public Type DataType { get => dataType ?? Property?.PropertyType ?? typeof(object); set { bool img = IsImage; dataType = value; if (IsImage != img) Grid.ColumnsChanged(Band_); } }
        /// <summary>A column of images (Image, Bitmap) shows its values as images.</summary>
        internal bool IsImage => typeof(Image).IsAssignableFrom(DataType);
        public SortIndicator SortIndicator
        {
            get => sortIndicator;
            set { sortIndicator = value; if (value == SortIndicator.Ascending || value == SortIndicator.Descending) Band_.SortedColumns.Add(Key, value == SortIndicator.Descending); }
        }
        internal void SetSortIndicator(SortIndicator s) => sortIndicator = s;
        public Win.AutoCompleteMode AutoCompleteMode { get; set; }
        public AutoSuggestFilterMode AutoSuggestFilterMode { get; set; }
        public DefaultableBoolean AutoSizeEdit { get; set; }
        public ColumnAutoSizeMode AutoSizeMode { get; set; }
        public CellDisplayStyle CellDisplayStyle { get; set; }
        public ExcludeFromColumnChooser ExcludeFromColumnChooser { get; set; }
        public DefaultableBoolean HiddenWhenGroupBy { get; set; }
        internal bool IsButton => style == ColumnStyle.Button || style == ColumnStyle.EditButton;
        internal bool IsCombo => valueList != null && style != ColumnStyle.Button;
        /// <summary>
        /// Column changes reach the grid only for band 0, so settings on child-band columns are
        /// stored but not shown, unlike Infragistics, where every band's columns display their
        /// settings.
        /// </summary>
        internal void Apply() { if (Band_.Index == 0) Grid.ApplyColumn(this); }
    }

    public class SummarySettings
    {
        readonly UltraGridBand band; Appearance appearance; string displayFormat;
        internal SummarySettings(UltraGridBand b, string key, SummaryType type, UltraGridColumn col, SummaryPosition pos) { band = b; Key = key; SummaryType = type; SourceColumn = col; SummaryPosition = pos; }
        public string Key { get; }
        public SummaryType SummaryType { get; set; }
        public UltraGridColumn SourceColumn { get; set; }
        public SummaryPosition SummaryPosition { get; set; }
        public string DisplayFormat { get => displayFormat; set { displayFormat = value; band.Grid.Footer.Invalidate(); } }
        public Appearance Appearance { get => appearance ?? Appearance.Swap(ref appearance, null, (s, e) => band.Grid.Footer.Invalidate()); set => Appearance.Swap(ref appearance, value, (s, e) => band.Grid.Footer.Invalidate()); }
        /// <summary>The summary computed over the rows that are not filtered out.</summary>
        public object Value
        {
            get
            {
                var vals = band.Grid.Rows.Cast<UltraGridRow>().Where(r => !r.Hidden && !r.FilteredOut).Select(r => r.Cells[SourceColumn.Key].Value)
                    .Where(v => v != null && !(v is DBNull)).ToList();
                decimal D(object v) { try { return Convert.ToDecimal(v); } catch { return 0m; } }
                switch (SummaryType)
                {
                    case SummaryType.Count: return vals.Count;
                    case SummaryType.Average: return vals.Count == 0 ? 0m : vals.Sum(D) / vals.Count;
                    case SummaryType.Maximum: return vals.Count == 0 ? (object)null : vals.Max(D);
                    case SummaryType.Minimum: return vals.Count == 0 ? (object)null : vals.Min(D);
                    default: return vals.Sum(D);
                }
            }
        }
        internal string Text { get { var v = Value; try { return string.Format(string.IsNullOrEmpty(displayFormat) ? "{0}" : displayFormat, v); } catch (FormatException) { return Convert.ToString(v); } } }
    }

    public class SummarySettingsCollection : IEnumerable
    {
        readonly UltraGridBand band;
        internal readonly List<SummarySettings> List = new List<SummarySettings>();
        internal SummarySettingsCollection(UltraGridBand b) { band = b; }
        public SummarySettings this[string key] => List.FirstOrDefault(s => string.Equals(s.Key, key, StringComparison.OrdinalIgnoreCase)) ?? throw new ArgumentException("Key not found: " + key);
        public SummarySettings this[int index] => List[index];
        public int Count => List.Count;
        public bool Exists(string key) => List.Any(s => string.Equals(s.Key, key, StringComparison.OrdinalIgnoreCase));
        public SummarySettings Add(string key, SummaryType type, UltraGridColumn col, SummaryPosition pos)
        {
            var s = new SummarySettings(band, key, type, col, pos); List.Add(s); band.Grid.UpdateChrome(); return s;
        }
        public SummarySettings Add(SummaryType type, UltraGridColumn col) => Add(null, type, col, SummaryPosition.UseSummaryPositionColumn);
        public void Clear() { List.Clear(); band.Grid.UpdateChrome(); }
        public IEnumerator GetEnumerator() => List.GetEnumerator();
    }

    public class SortedColumnsCollection : IEnumerable
    {
        readonly UltraGridBand band;
        internal readonly List<UltraGridColumn> List = new List<UltraGridColumn>();
        internal SortedColumnsCollection(UltraGridBand b) { band = b; }
        public UltraGridColumn this[int index] => List[index];
        public int Count => List.Count;
        /// <summary>Sorts the rows by this column (group-by is shown as a plain sort).</summary>
        public UltraGridColumn Add(string key, bool descending, bool groupBy = false)
        {
            var c = band.Columns[key];
            List.Remove(c); List.Add(c);
            c.SetSortIndicator(descending ? SortIndicator.Descending : SortIndicator.Ascending);
            band.Grid.ApplySort();
            return c;
        }
        public void Clear() { foreach (var c in List) c.SetSortIndicator(SortIndicator.None); List.Clear(); band.Grid.ApplySort(); }
        public IEnumerator GetEnumerator() => List.GetEnumerator();
    }

    public class ColumnFiltersCollection
    {
        readonly UltraGridBand band;
        internal ColumnFiltersCollection(UltraGridBand b) { band = b; }
        public void ClearAllFilters() => band.Grid.ClearFilters();
    }

    public class GroupsCollection : IEnumerable
    {
        readonly UltraGridBand band;
        readonly List<UltraGridGroup> list = new List<UltraGridGroup>();
        internal GroupsCollection(UltraGridBand b) { band = b; }
        public UltraGridGroup Add(string key) { var g = new UltraGridGroup(key); list.Add(g); return g; }
        public void Clear() => list.Clear();
        public bool Exists(string key) => IndexOf(key) >= 0;
        public int IndexOf(string key) => list.FindIndex(g => g.Key == key);
        public UltraGridGroup this[object keyOrIndex] => keyOrIndex is string s ? list[IndexOf(s)] : list[Convert.ToInt32(keyOrIndex)];
        public int Count => list.Count;
        public IEnumerator GetEnumerator() => list.GetEnumerator();
    }

    /// <summary>A column group: kept as data (the grid shows a flat header).</summary>
    public class UltraGridGroup
    {
        internal UltraGridGroup(string key) { Key = key; }
        public string Key { get; }
        public GroupColumnsCollection Columns { get; } = new GroupColumnsCollection();
        public GroupHeader Header { get; } = new GroupHeader();
    }

    public class GroupColumnsCollection : IEnumerable
    {
        readonly List<UltraGridColumn> list = new List<UltraGridColumn>();
        public void Add(UltraGridColumn c) => list.Add(c);
        public int Count => list.Count;
        public IEnumerator GetEnumerator() => list.GetEnumerator();
    }

    public class GroupHeader { public string Caption { get; set; } }
}
