// Stand-in for Infragistics.Win.UltraWinGrid RowsCollection, UltraGridRow, UltraGridGroupByRow, CellsCollection, UltraGridCell, Selected and SelectedRowsCollection (rows over the bound list's items).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinGrid
{
    public class RowsCollection : IEnumerable
    {
        readonly UltraGrid grid;
        internal RowsCollection(UltraGrid g) { grid = g; }
        public UltraGridRow this[int index] => grid.RowAt(index) ?? throw new IndexOutOfRangeException();
        public int Count => grid.ListCount;
        public bool AddRowModifiedByUser { get; set; }
        public UltraGridRow TemplateAddRow => grid.TemplateRow;
        /// <summary>
        /// Expand and collapse do nothing in this stub; Infragistics expands or collapses the rows,
        /// and their descendants when recursive is true.
        /// </summary>
        public void CollapseAll(bool recursive) { }
        public void ExpandAll(bool recursive) { }
        /// <summary>The data rows that are neither hidden nor filtered out.</summary>
        public UltraGridRow[] GetFilteredInNonGroupByRows() => All().Where(r => !r.Hidden && !r.FilteredOut).ToArray();
        /// <summary>
        /// The row type and both bands are ignored, and the band-0 rows come back every time;
        /// Infragistics enumerates the rows of the given type across the given bands.
        /// </summary>
        public IEnumerable GetRowEnumerator(GridRowType type, UltraGridBand band, UltraGridBand lowestBand) => All().ToList();
        internal IEnumerable<UltraGridRow> All() { for (int i = 0; i < grid.ListCount; i++) yield return grid.RowAt(i); }
        public IEnumerator GetEnumerator() => All().ToList().GetEnumerator();
    }

    public class UltraGridRow
    {
        internal readonly UltraGrid Grid;
        internal object Item;              // list object (DataRowView ...), null for the template add row
        internal bool IsTemplate;
        internal bool FilteredOut;
        internal readonly Dictionary<string, object> UnboundValues = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        CellsCollection cells; Appearance appearance;
        internal UltraGridRow(UltraGrid g, object item, bool template = false) { Grid = g; Item = item; IsTemplate = template; }
        public object ListObject => Item;
        /// <summary>
        /// Every row reports band 0 here, while an Infragistics row reports the band it belongs to.
        /// </summary>
        public UltraGridBand Band => Grid.DisplayLayout.Bands[0];
        public int Index => IsTemplate ? -1 : Grid.IndexOf(this);
        public CellsCollection Cells => cells ?? (cells = new CellsCollection(this));
        public Appearance Appearance { get => appearance ?? Appearance.Swap(ref appearance, null, Grid.AppearanceChanged); set => Appearance.Swap(ref appearance, value, Grid.AppearanceChanged); }
        internal Appearance PeekAppearance => appearance;
        internal DataGridViewRow DgvRow { get { if (IsTemplate) return Grid.Dgv.AllowUserToAddRows ? Grid.Dgv.Rows[Grid.Dgv.NewRowIndex] : null; int i = Index; return i >= 0 && i < Grid.Dgv.Rows.Count ? Grid.Dgv.Rows[i] : null; } }
        public bool IsAddRow => IsTemplate || Item is DataRowView v && v.IsNew;
        /// <summary>
        /// This is false for every row in this stub, while Infragistics gives true for group-by
        /// rows.
        /// </summary>
        public bool IsGroupByRow => false;
        internal bool HiddenFlag;
        public bool Hidden { get => HiddenFlag; set { HiddenFlag = value; Grid.SyncRowVisible(this); } }
        public int Height { get => DgvRow?.Height ?? 0; set { var r = DgvRow; if (r != null) r.Height = value; } }
        public bool Selected
        {
            get => DgvRow?.Selected ?? false;
            set { var r = DgvRow; if (r != null && r.Selected != value) r.Selected = value; }
        }
        public bool Activate() { Grid.ActiveRow = this; return Grid.ActiveRow == this; }
        /// <summary>
        /// displayPrompt is ignored, so no confirmation is ever asked for; Infragistics prompts
        /// before deleting when it is true.
        /// </summary>
        public bool Delete(bool displayPrompt = true) => Grid.DeleteRow(this);
        /// <summary>
        /// This gives null in this stub; Infragistics returns the requested child row.
        /// </summary>
        public UltraGridRow GetChild(ChildRow which) => null;
        public void PerformAutoSize() { var i = Index; if (i >= 0 && i < Grid.Dgv.Rows.Count) Grid.Dgv.AutoResizeRow(i); }
        /// <summary>
        /// This does nothing in this stub; Infragistics moves the row to its place in the current
        /// sort order.
        /// </summary>
        public void RefreshSortPosition() { }
        internal void Refresh() => Grid.Dgv.InvalidateRow(Math.Max(0, Index));
    }

    /// <summary>Group-by rows are not built (the grid shows group-by as a plain sort); the type is here for the handlers.</summary>
    public class UltraGridGroupByRow : UltraGridRow
    {
        internal UltraGridGroupByRow(UltraGrid g) : base(g, null) { }
        public UltraGridColumn Column { get; internal set; }
        public string Description { get; set; }
        public object Value { get; internal set; }
        /// <summary>
        /// These are all of the grid's rows, not only the rows in this group as in Infragistics.
        /// </summary>
        public RowsCollection Rows => Grid.Rows;
    }

    public class CellsCollection : IEnumerable
    {
        readonly UltraGridRow row;
        readonly Dictionary<UltraGridColumn, UltraGridCell> cells = new Dictionary<UltraGridColumn, UltraGridCell>();
        internal CellsCollection(UltraGridRow r) { row = r; }
        public UltraGridCell this[string key] => this[row.Band.Columns[key]];
        public UltraGridCell this[int index] => this[row.Band.Columns[index]];
        public UltraGridCell this[UltraGridColumn col] { get { if (!cells.TryGetValue(col, out var c)) cells[col] = c = new UltraGridCell(row, col); return c; } }
        internal UltraGridCell Peek(UltraGridColumn col) => cells.TryGetValue(col, out var c) ? c : null;
        public int Count => row.Band.Columns.Count;
        public bool Exists(string key) => row.Band.Columns.Exists(key);
        public IEnumerator GetEnumerator() => row.Band.Columns.List.Select(c => this[c]).ToList().GetEnumerator();
    }

    public class UltraGridCell
    {
        Appearance appearance; Activation? activation;
        internal UltraGridCell(UltraGridRow row, UltraGridColumn col) { Row = row; Column = col; }
        public UltraGridRow Row { get; }
        public UltraGridColumn Column { get; }
        public UltraGridBand Band => Column.Band;
        public object Tag { get; set; }
        public bool IgnoreRowColActivation { get; set; }
        /// <summary>
        /// This is false for every cell in this stub; Infragistics gives true for cells of the
        /// filter row.
        /// </summary>
        public bool IsFilterRowCell => false;
        public Appearance Appearance { get => appearance ?? Appearance.Swap(ref appearance, null, Row.Grid.AppearanceChanged); set => Appearance.Swap(ref appearance, value, Row.Grid.AppearanceChanged); }
        internal Appearance PeekAppearance => appearance;
        public Activation Activation { get => activation ?? Column.CellActivation; set { activation = value; Row.Grid.Dgv.InvalidateRow(Math.Max(0, Row.Index)); } }
        internal bool HasActivation => activation.HasValue;
        public IValueList ValueListResolved => Column.ValueList;
        public bool IsInEditMode => Row.Grid.Dgv.IsCurrentCellInEditMode && Row.Grid.ActiveCell == this;
        public bool DataChanged => IsInEditMode && Row.Grid.Dgv.IsCurrentCellDirty;
        public bool Selected
        {
            get => DgvCell?.Selected ?? false;
            set { var c = DgvCell; if (c != null) c.Selected = value; }
        }
        public bool Activated { get => Row.Grid.ActiveCell == this; set { if (value) Activate(); } }
        public bool Activate() { Row.Grid.ActiveCell = this; return Row.Grid.ActiveCell == this; }
        internal DataGridViewCell DgvCell { get { var r = Row.DgvRow; return r == null || Column.Col == null || Column.Col.DataGridView == null ? null : r.Cells[Column.Col.Index]; } }
        /// <summary>The cell's data: read from and written to the bound list item (unbound columns keep it in the row).</summary>
        public object Value { get => Row.Grid.GetCellValue(Row, Column); set => Row.Grid.SetCellValue(Row, Column, value, true); }
        /// <summary>The value as displayed: formatted with the column's Format or shown through its value list.</summary>
        public string Text
        {
            get
            {
                if (IsInEditMode && Row.Grid.Dgv.EditingControl != null) return Row.Grid.Dgv.EditingControl.Text;
                return Row.Grid.FormatValue(Column, Value);
            }
        }
    }

    public class Selected
    {
        internal Selected(UltraGrid g) { Rows = new SelectedRowsCollection(g); }
        public SelectedRowsCollection Rows { get; }
    }

    public class SelectedRowsCollection : IEnumerable
    {
        readonly UltraGrid grid;
        internal SelectedRowsCollection(UltraGrid g) { grid = g; }
        List<UltraGridRow> Current() => grid.Dgv.SelectedRows.Cast<DataGridViewRow>().Where(r => !r.IsNewRow).OrderBy(r => r.Index).Select(r => grid.RowAt(r.Index)).ToList();
        public UltraGridRow this[int index] => Current()[index];
        public int Count => Current().Count;
        public IEnumerator GetEnumerator() => Current().GetEnumerator();
    }
}
