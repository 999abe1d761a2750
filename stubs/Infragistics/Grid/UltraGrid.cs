// Stand-in for Infragistics.Win.UltraWinGrid.UltraGrid: a DataGridView bound to the DataSource, with caption, filter row and summary footer, raising the grid's events.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinGrid
{
    /// <summary>Text cell whose edited text the grid turns into the value (value lists, empty = null).</summary>
    class GridTextCell : DataGridViewTextBoxCell
    {
        public override object ParseFormattedValue(object formattedValue, DataGridViewCellStyle cellStyle, TypeConverter formattedValueTypeConverter, TypeConverter valueTypeConverter)
        {
            var grid = DataGridView?.Parent as UltraGrid;
            if (grid != null && ColumnIndex >= 0 && grid.TryParse(ColumnIndex, formattedValue, out var v)) return v;
            return base.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter);
        }
        /// <summary>A value typed into the template add row (the DataGridView's new row, which has no data item) goes to the grid, which starts a row for it.</summary>
        protected override bool SetValue(int rowIndex, object value)
        {
            var grid = DataGridView?.Parent as UltraGrid;
            if (grid != null && rowIndex >= 0 && rowIndex == DataGridView.NewRowIndex && grid.IsBound) return grid.CommitTemplateValue(ColumnIndex, value);
            // an edit that ends with the value it began with updates nothing (Mono would raise CellValueChanged, the grid's AfterCellUpdate)
            if (grid != null && rowIndex >= 0 && !grid.ListPickPending && Equals(GetValue(rowIndex), value)) return true;
            return base.SetValue(rowIndex, value);
        }
    }

    /// <summary>The grid's DataGridView: Enter ends the edit and stays on the row (it does not move down), and reaches the grid's KeyDown also while editing, as Tab does.</summary>
    class GridView : DataGridView
    {
        internal UltraGrid Owner;
        protected override bool ProcessDialogKey(Keys keyData)
        {
            if ((keyData & Keys.KeyCode) == Keys.Enter && (keyData & (Keys.Control | Keys.Alt)) == 0 && Owner != null)
            {
                var e = new KeyEventArgs(keyData);
                Owner.RaiseKeyDown(e);
                if (!e.Handled && IsCurrentCellInEditMode) EndEdit();
                return true;
            }
            if ((keyData & Keys.KeyCode) == Keys.Tab && (keyData & (Keys.Control | Keys.Alt)) == 0 && Owner != null)
            {
                var e = new KeyEventArgs(keyData);
                Owner.RaiseKeyDown(e);
                if (e.Handled) return true;
            }
            return base.ProcessDialogKey(keyData);
        }
        protected override bool ProcessDataGridViewKey(KeyEventArgs e)
        {
            // Mono's OnKeyDown comes here after the KeyDown event also when a handler took the key (the card's own move): it is not moved again
            if (e.Handled) return true;
            if (e.KeyCode == Keys.Enter && !e.Control && !e.Alt) { if (IsCurrentCellInEditMode) EndEdit(); return true; }
            return base.ProcessDataGridViewKey(e);
        }
        /// <summary>
        /// Mono takes the cell to move to before it ends the edit of the current one, and keeps it when the end of the edit rebuilt the rows (a value
        /// typed into the add row starts a row, the grid's handlers commit it): the current cell was then one of a dropped row, which no click or key
        /// could leave. The edit is ended first, so the cell is taken from the rows as they are after it.
        /// </summary>
        protected override bool SetCurrentCellAddressCore(int columnIndex, int rowIndex, bool setAnchorCellAddress, bool validateCurrentCell, bool throughMouseClick)
        {
            if (IsCurrentCellInEditMode && (columnIndex != CurrentCellAddress.X || rowIndex != CurrentCellAddress.Y) && !EndEdit()) return false;
            return base.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick);
        }
        /// <summary>Mono adds a data row as soon as the current cell enters the new row; the template add row makes one only when a value is put into it.</summary>
        protected override void OnUserAddedRow(DataGridViewRowEventArgs e) { if (DataSource == null) base.OnUserAddedRow(e); }
        static readonly System.Reflection.MethodInfo keyPreview = typeof(Control).GetMethod("ProcessKeyPreview", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic);
        /// <summary>
        /// A key pressed in a cell's editor goes first, once, to the key preview of the controls around the grid (a form with KeyPreview: a till
        /// closes its bill on F5), then to the editor unless the form handled it, as in .NET: Mono's DataGridView kept from them each key its editor takes.
        /// </summary>
        protected override bool ProcessKeyPreview(ref Message m)
        {
            if (m.Msg != 0x100 || keyPreviewed || Parent == null || !IsCurrentCellInEditMode || !(EditingControl is IDataGridViewEditingControl ec) || !ec.EditingControlWantsInputKey((Keys)m.WParam.ToInt32() | ModifierKeys, false)) return base.ProcessKeyPreview(ref m);
            var args = new object[] { m };
            var handled = (bool)keyPreview.Invoke(Parent, args);
            m = (Message)args[0];
            return handled;
        }
        bool keyPreviewed;
        /// <summary>A key the view itself got, which the form's key preview has seen, Mono hands on to the cell's editor: it is not previewed again there.</summary>
        protected override bool ProcessKeyEventArgs(ref Message m)
        {
            keyPreviewed = true;
            try { return base.ProcessKeyEventArgs(ref m); } finally { keyPreviewed = false; }
        }
        /// <summary>Mono's OnLeave ends the edit: not where the view does not lose the focus (see UltraGrid.OnLeave).</summary>
        protected override void OnLeave(EventArgs e) { if (Owner == null || !Owner.HoldsFocus(this)) base.OnLeave(e); }
    }

    /// <summary>The drop-down of a value-list cell: a click into it does not take the focus, so the cell's edit goes on until the pick ends it.</summary>
    class DropList : ListBox
    {
        public DropList() { SetStyle(ControlStyles.Selectable, false); }
    }

    public class UltraGrid : UserControl, ISupportInitialize
    {
        internal readonly DataGridView Dgv = new GridView();
        internal readonly Panel Footer = new Panel { Dock = DockStyle.Bottom, Height = 22, Visible = false };
        readonly Panel filterPanel = new Panel { Dock = DockStyle.Top, Height = 22, Visible = false };
        readonly Label caption = new Label { Dock = DockStyle.Top, Height = 20, TextAlign = ContentAlignment.MiddleCenter, Visible = false };
        readonly ListBox dropList = new DropList { Visible = false, IntegralHeight = false, TabStop = false };
        readonly Dictionary<UltraGridColumn, TextBox> filters = new Dictionary<UltraGridColumn, TextBox>();
        readonly Dictionary<object, UltraGridRow> rows = new Dictionary<object, UltraGridRow>();
        readonly Dictionary<Tuple<Appearance, Font>, Font> fonts = new Dictionary<Tuple<Appearance, Font>, Font>();
        Dictionary<object, int> indexMap; IList list; IBindingList bindingList; CurrencyManager cm;
        object dataSource; string dataMember = ""; bool initializing, binding, inInitRow, inCellUpdate, pendingListPick, columnsDirty, filterRowOn, codeEdit, rebuilding, initTemplate, inDataError; int updateDepth;
        UltraGridRow template, lastActiveRow; UltraGridColumn templateCol; object templateValue;

        public UltraGrid()
        {
            ((GridView)Dgv).Owner = this;
            DisplayLayout = new UltraGridLayout(this);
            Rows = new RowsCollection(this); Selected = new Selected(this); ActiveRowScrollRegion = new RowScrollRegion(this);
            Dgv.Dock = DockStyle.Fill; Dgv.AutoGenerateColumns = false; Dgv.AllowUserToAddRows = false; Dgv.AllowUserToDeleteRows = false;
            Dgv.AllowUserToResizeRows = false; Dgv.EnableHeadersVisualStyles = false; Dgv.BackgroundColor = SystemColors.Window;
            Dgv.RowHeadersWidth = 22; Dgv.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect;
            Controls.Add(Dgv); Controls.Add(Footer); Controls.Add(filterPanel); Controls.Add(caption); Controls.Add(dropList);
            dropList.MouseClick += (s, e) => PickFromList(); dropList.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter) PickFromList(); else if (e.KeyCode == Keys.Escape) dropList.Visible = false; };
            Dgv.CellFormatting += OnCellFormatting; Dgv.CellBeginEdit += OnCellBeginEdit;
            Dgv.EditingControlShowing += OnEditingControlShowing; Dgv.CellValueChanged += OnCellValueChanged; Dgv.CellContentClick += OnCellContentClick;
            Dgv.CurrentCellChanged += OnCurrentCellChanged; Dgv.RowValidating += OnRowValidating; Dgv.SelectionChanged += (s, e) => AfterSelectChange?.Invoke(this, new AfterSelectChangeEventArgs(typeof(UltraGridRow)));
            Dgv.DataError += OnDataError; Dgv.CellEndEdit += OnCellEndEdit; Dgv.Sorted += OnSorted;
            Dgv.DataBindingComplete += (s, e) => { foreach (var r in rows.Values) SyncRowVisible(r); ApplyFilters(null, false); };
            Dgv.KeyDown += (s, e) => OnKeyDown(e); Dgv.KeyPress += (s, e) => OnKeyPress(e); Dgv.KeyUp += (s, e) => OnKeyUp(e);
            Dgv.Click += (s, e) => OnClick(e); Dgv.DoubleClick += (s, e) => OnDoubleClick(e); Dgv.GotFocus += (s, e) => OnGotFocus(e);
            Dgv.MouseDown += (s, e) => OnMouseDown(Shift(e)); Dgv.MouseUp += (s, e) => OnMouseUp(Shift(e)); Dgv.MouseClick += (s, e) => OnMouseClick(Shift(e));
            Dgv.MouseDoubleClick += (s, e) => OnMouseDoubleClick(Shift(e)); Dgv.MouseMove += (s, e) => OnMouseMove(Shift(e));
            Dgv.Scroll += (s, e) => LayoutStrips(); Dgv.ColumnWidthChanged += (s, e) => LayoutStrips(); Dgv.ColumnDisplayIndexChanged += (s, e) => LayoutStrips();
            Dgv.Resize += (s, e) => LayoutStrips(); Dgv.Layout += (s, e) => LayoutStrips();
            Footer.Paint += PaintFooter;
        }

        MouseEventArgs Shift(MouseEventArgs e) => new MouseEventArgs(e.Button, e.Clicks, e.X + Dgv.Left, e.Y + Dgv.Top, e.Delta);

        #region public object model
        public UltraGridLayout DisplayLayout { get; }
        public RowsCollection Rows { get; }
        public Selected Selected { get; }
        public RowScrollRegion ActiveRowScrollRegion { get; }
        public DefaultableBoolean UseOsThemes { get; set; }
        public new bool Focused => ContainsFocus;
        public new bool Focus() => Dgv.Focus();
        public override string Text { get => base.Text; set { base.Text = value; UpdateChrome(); } }

        public object DataSource { get => dataSource; set { dataSource = value; Bind(); } }
        public string DataMember { get => dataMember; set { dataMember = value ?? ""; if (dataSource != null) Bind(); } }

        public event EventHandler<InitializeLayoutEventArgs> InitializeLayout;
        public event EventHandler<InitializeRowEventArgs> InitializeRow;
        public event EventHandler<InitializeGroupByRowEventArgs> InitializeGroupByRow;
        public event EventHandler<InitializeTemplateAddRowEventArgs> InitializeTemplateAddRow;
        public event EventHandler<CancelableLogicalPrintPageEventArgs> InitializeLogicalPrintPage;
        public event EventHandler<CellEventArgs> ClickCellButton, AfterCellUpdate, CellChange, AfterCellListCloseUp;
        public event EventHandler AfterCellActivate, AfterRowActivate, AfterExitEditMode;
        public event CancelEventHandler BeforeRowDeactivate;
        public event EventHandler<AfterSelectChangeEventArgs> AfterSelectChange;
        public event EventHandler<AfterRowFilterChangedEventArgs> AfterRowFilterChanged;
        public event EventHandler<BandEventArgs> AfterSortChange;
        public event EventHandler<AfterBandHiddenChangedEventArgs> AfterBandHiddenChanged;
        public event EventHandler<CellDataErrorEventArgs> CellDataError;
        public event EventHandler<ErrorEventArgs> Error;

        public UltraGridRow ActiveRow
        {
            get
            {
                var c = Dgv.CurrentCell;
                if (c == null || c.RowIndex < 0) return null;
                return Dgv.Rows[c.RowIndex].IsNewRow ? TemplateRow : RowAt(c.RowIndex);
            }
            set
            {
                if (value == null) { Try(() => Dgv.CurrentCell = null); return; }
                var r = value.DgvRow;
                if (r == null || !r.Visible) return;
                var ci = HasColumn(Dgv.CurrentCell) && Dgv.Columns[Dgv.CurrentCell.ColumnIndex].Visible ? Dgv.CurrentCell.ColumnIndex : FirstVisibleColumn();
                if (ci >= 0) Try(() => Dgv.CurrentCell = r.Cells[ci]);
            }
        }

        public UltraGridCell ActiveCell
        {
            get
            {
                var c = Dgv.CurrentCell; var row = ActiveRow; var col = HasColumn(c) ? ColumnOf(Dgv.Columns[c.ColumnIndex]) : null;
                return row == null || col == null ? null : row.Cells[col];
            }
            set
            {
                if (value == null) { Try(() => Dgv.CurrentCell = null); return; }
                var c = value.DgvCell;
                // Mono moves the list's position to the add row's index, which the list takes as its last item, and the current cell
                // follows it there: for a cell of the add row the position goes to the last item first, so it stays put
                if (c != null && c.Visible && value.Row.IsTemplate && cm != null && ListCount > 0) Try(() => cm.Position = ListCount - 1);
                if (c != null && c.Visible) Try(() => Dgv.CurrentCell = c);
            }
        }

        /// <summary>Ends the edit in progress and commits the active row to the data source.</summary>
        public void UpdateData()
        {
            Try(() => Dgv.EndEdit());
            Try(() => cm?.EndCurrentEdit());
            SyncRows();
        }

        /// <summary>
        /// The row commit (CommitRow, Update): the active row's changes go to the data source. A cell in edit mode stays in it (ending
        /// the edit takes ExitEditMode), its typed value taken into the row (the tills close a bill with CommitRow and read the lines), so
        /// a cell a move put in edit mode is still in it after the commit; a row started from the add row is then left to the end of that
        /// edit (its commit would have Mono's DataGridView drop its rows and the open edit).
        /// </summary>
        void CommitRow()
        {
            if (!Dgv.IsCurrentCellInEditMode) { UpdateData(); return; }
            Try(() => Dgv.CommitEdit(DataGridViewDataErrorContexts.Commit));
            if (!(Dgv.CurrentRow?.DataBoundItem is DataRowView v && v.IsNew)) Try(() => cm?.EndCurrentEdit());
        }

        /// <summary>
        /// Mono's DataGridView adds a row for each ItemAdded of the list, and a DataView raises one when a new row is added and
        /// again when it is committed: the surplus rows are dropped by a reset of the binding (the active cell is kept).
        /// </summary>
        void SyncRows()
        {
            if (cm == null || binding || Dgv.Rows.Count - (Dgv.AllowUserToAddRows ? 1 : 0) <= ListCount) return;
            var cell = ActiveCell; UltraGridColumn addRowCol = null;
            // the current cell in a row past the list (the add row Mono made a row of) is let go first: reset under it, Mono kept that row alone;
            // a cell of that row (a click on the add row) goes back to the add row
            if (Dgv.CurrentCell != null && Dgv.CurrentCell.RowIndex >= ListCount) { if (cell == null) addRowCol = ColumnOf(Dgv.CurrentCell.OwningColumn); Try(() => Dgv.CancelEdit()); Try(() => Dgv.CurrentCell = null); }
            Try(() => cm.Refresh());
            if (cell != null && !cell.Row.IsTemplate && cell.Row.Index >= 0 && ActiveCell != cell) ActiveCell = cell;
            else if (addRowCol != null) ActiveCell = TemplateRow.Cells[addRowCol];
        }

        public void BeginUpdate() { if (updateDepth++ == 0) Dgv.SuspendLayout(); }
        public void EndUpdate() { if (updateDepth > 0 && --updateDepth == 0) { Dgv.ResumeLayout(); Dgv.Invalidate(); } }
        public void SuspendRowSynchronization() { }
        public void ResumeRowSynchronization() { }
        public new void Refresh() { Dgv.Invalidate(); Footer.Invalidate(); base.Refresh(); }

        public bool PerformAction(UltraGridAction action) => PerformAction(action, false, false);
        public bool PerformAction(UltraGridAction action, bool shift, bool ctrl)
        {
            var cur = Dgv.CurrentCell;
            switch (action)
            {
                case UltraGridAction.ExitEditMode: return !Dgv.IsCurrentCellInEditMode || Dgv.EndEdit();
                case UltraGridAction.EnterEditMode: case UltraGridAction.EnterEditModeAndDropdown: return cur != null && Dgv.BeginEdit(true);
                case UltraGridAction.CommitRow: case UltraGridAction.Update: case UltraGridAction.CommitRowIfCellChangesExist: CommitRow(); return true;
                case UltraGridAction.UndoCell: Dgv.CancelEdit(); return true;
                case UltraGridAction.CancelRowEdit: Dgv.CancelEdit(); Try(() => cm?.CancelCurrentEdit()); return true;
                case UltraGridAction.NextRow: case UltraGridAction.BelowRow: case UltraGridAction.BelowCell: return MoveRow(cur, +1);
                case UltraGridAction.PrevRow: case UltraGridAction.AboveRow: case UltraGridAction.AboveCell: return MoveRow(cur, -1);
                case UltraGridAction.FirstRowInBand: case UltraGridAction.FirstRowInGrid: return GoRow(VisibleRows().FirstOrDefault(), cur);
                case UltraGridAction.LastRowInBand: case UltraGridAction.LastRowInGrid: return GoRow(VisibleRows().LastOrDefault(), cur);
                case UltraGridAction.NextCell: case UltraGridAction.NextCellByTab: return MoveCell(cur, +1);
                case UltraGridAction.PrevCell: case UltraGridAction.PrevCellByTab: return MoveCell(cur, -1);
                case UltraGridAction.AddNew: case UltraGridAction.AddNewRow: case UltraGridAction.AppendRow: return AddNewRow() != null;
                case UltraGridAction.DeleteRows: { var sel = Selected.Rows.Cast<UltraGridRow>().ToList(); if (sel.Count == 0 && ActiveRow != null) sel.Add(ActiveRow); foreach (var r in sel) DeleteRow(r); return sel.Count > 0; }
                case UltraGridAction.SelectAll: Dgv.SelectAll(); return true;
                case UltraGridAction.SelectText: if (Dgv.EditingControl is TextBox tb) tb.SelectAll(); return true;
                case UltraGridAction.ToggleCellSel: if (cur != null) cur.Selected = !cur.Selected; return true;
                case UltraGridAction.DeactivateCell: return Dgv.EndEdit();
                case UltraGridAction.ToggleEditMode: return Dgv.IsCurrentCellInEditMode ? Dgv.EndEdit() : cur != null && Dgv.BeginEdit(true);
                // FirstCellInRow, FirstColInBand, FirstColumn: the cards call them after every move (Tab, arrows, Enter, a cell made active and put
                // in edit): the active cell and its edit stay where the move put them
                default: return true; // ActivateCell, CloseDropDownList, ActivateFixedAddRowCell, AppendCharacter: the state is already there
            }
        }

        public void BeginInit() { initializing = true; }
        public void EndInit() { initializing = false; if (dataSource != null) Bind(); else ApplyBehaviour(); }
        #endregion

        #region binding and rows
        void Bind()
        {
            if (initializing) return;
            binding = true;
            try
            {
                UpdateData();
                if (bindingList != null) bindingList.ListChanged -= OnListChanged;
                rows.Clear(); indexMap = null; template = null; lastActiveRow = null; cm = null; list = null; bindingList = null;
                foreach (var f in filters.Values) f.Text = "";
                object src = dataSource; string member = dataMember;
                if (src is DataViewManager dvm && member == "" && dvm.DataSet.Tables.Count > 0) member = dvm.DataSet.Tables[0].TableName;
                if (src is DataSet ds && member == "" && ds.Tables.Count > 0) member = ds.Tables[0].TableName;
                var band = DisplayLayout.Bands[0];
                // a current cell Mono left behind in a row it dropped cannot be left (Mono's OnCellLeave looks it up by its column, -1, and throws): it is let go in Mono's own field first
                if (Dgv.CurrentCell != null && !HasColumn(Dgv.CurrentCell)) typeof(DataGridView).GetField("currentCell", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic)?.SetValue(Dgv, null);
                Dgv.DataSource = null;
                // without a data source the grid drops its layout: the bound columns go, the unbound stay
                if (src == null) { band.Columns.Sync(new PropertyDescriptorCollection(null)); RebuildColumns(); return; }
                list = ListBindingHelper.GetList(src, member) as IList;
                bindingList = list as IBindingList;
                band.Key = member != "" ? member.Split('.').Last() : (list is DataView dv ? dv.Table?.TableName : list is DataTable dt ? dt.TableName : "") ?? "";
                band.Columns.Sync(ItemProperties(list));
                DisplayLayout.Bands.SetChildBands(ChildBands(src, member));
                band.SortedColumns.List.Clear();
                RebuildColumns();
                Dgv.DataMember = member; Dgv.DataSource = src;
                cm = BindingContext?[src, member] as CurrencyManager;
                if (list == null && cm != null) { list = cm.List; bindingList = list as IBindingList; }
                if (bindingList != null) { TakeChangesOnUiThread(cm, bindingList); bindingList.ListChanged += OnListChanged; }
                columnsDirty = false;
                InitializeLayout?.Invoke(this, new InitializeLayoutEventArgs(DisplayLayout));
                if (columnsDirty) RebuildColumns();
                ApplyColumns(); ApplyOrder(true); ApplyBehaviour();
                if (Dgv.AllowUserToAddRows) { initTemplate = true; try { InitializeTemplateAddRow?.Invoke(this, new InitializeTemplateAddRowEventArgs(TemplateRow)); } finally { initTemplate = false; } }
                for (int i = 0; i < ListCount; i++) RaiseInitializeRow(RowAt(i), false);
            }
            finally { binding = false; UpdateChrome(); }
        }

        static PropertyDescriptorCollection ItemProperties(IList l)
        {
            if (l is ITypedList tl) return tl.GetItemProperties(null);
            if (l != null && l.Count > 0 && l[0] != null) return TypeDescriptor.GetProperties(l[0]);
            var t = l?.GetType().GetInterfaces().FirstOrDefault(i => i.IsGenericType && i.GetGenericTypeDefinition() == typeof(IList<>))?.GetGenericArguments()[0];
            return t != null ? TypeDescriptor.GetProperties(t) : new PropertyDescriptorCollection(null);
        }

        IEnumerable<KeyValuePair<string, PropertyDescriptorCollection>> ChildBands(object src, string member)
        {
            DataTable t = list is DataView v ? v.Table : null;
            if (t == null) yield break;
            foreach (DataRelation rel in t.ChildRelations)
                yield return new KeyValuePair<string, PropertyDescriptorCollection>(rel.RelationName, ((ITypedList)rel.ChildTable.DefaultView).GetItemProperties(null));
        }

        static readonly System.Runtime.CompilerServices.ConditionalWeakTable<CurrencyManager, object> uiThreadManagers = new System.Runtime.CompilerServices.ConditionalWeakTable<CurrencyManager, object>();
        /// <summary>As the grid takes a bound list's changes made on another thread (a worker writing into the shown table), the list's manager, and the DataGridView after it, gets them on the grid's thread.</summary>
        void TakeChangesOnUiThread(CurrencyManager m, IBindingList l)
        {
            var mi = typeof(CurrencyManager).GetMethod("ListChangedHandler", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic);
            if (m == null || m.List != l || mi == null || uiThreadManagers.TryGetValue(m, out _)) return;
            uiThreadManagers.Add(m, null);
            var h = (ListChangedEventHandler)Delegate.CreateDelegate(typeof(ListChangedEventHandler), m, mi);
            l.ListChanged -= h;
            l.ListChanged += (s, e) => { Action take = () => { DropEditOfLeftRow(e); h(s, e); }; if (IsHandleCreated && InvokeRequired) Invoke(take); else take(); };
        }

        /// <summary>
        /// An edit open on a row that left the list (a reset or delete of its rows) ends with the row, its typed value dropped, before the
        /// DataGridView takes the change: Mono's, clearing its rows, ended that edit into the dropped row and, when that failed, kept its
        /// editor and current cell on a row it no longer had.
        /// </summary>
        void DropEditOfLeftRow(ListChangedEventArgs e)
        {
            var r = Dgv.CurrentCellAddress.Y;
            if ((e.ListChangedType != ListChangedType.Reset && e.ListChangedType != ListChangedType.ItemDeleted) || !Dgv.IsCurrentCellInEditMode || r < ListCount || Dgv.Rows[r].IsNewRow) return;
            Try(() => Dgv.CancelEdit()); Try(() => Dgv.CurrentCell = null);
        }

        void OnListChanged(object sender, ListChangedEventArgs e)
        {
            if (IsHandleCreated && InvokeRequired) { Invoke((ListChangedEventHandler)OnListChanged, sender, e); return; }
            if (e.ListChangedType != ListChangedType.ItemChanged) indexMap = null;
            if (binding) return;
            if (e.ListChangedType == ListChangedType.ItemAdded && IsHandleCreated) BeginInvoke((Action)SyncRows);
            if (e.ListChangedType == ListChangedType.ItemAdded && e.NewIndex >= 0 && e.NewIndex < ListCount) RaiseInitializeRow(RowAt(e.NewIndex), false);
            else if (e.ListChangedType == ListChangedType.ItemChanged && e.NewIndex >= 0 && e.NewIndex < ListCount) RaiseInitializeRow(RowAt(e.NewIndex), true);
            else if (e.ListChangedType == ListChangedType.Reset) { var keep = new HashSet<object>(Enumerable.Range(0, ListCount).Select(i => KeyOf(list[i]))); foreach (var k in rows.Keys.Where(k => !keep.Contains(k)).ToList()) rows.Remove(k); }
            else if (e.ListChangedType == ListChangedType.ItemDeleted) { var keep = new HashSet<object>(Enumerable.Range(0, ListCount).Select(i => KeyOf(list[i]))); foreach (var k in rows.Keys.Where(k => !keep.Contains(k)).ToList()) rows.Remove(k); }
            Footer.Invalidate();
        }

        void RaiseInitializeRow(UltraGridRow row, bool reinit)
        {
            if (inInitRow || row == null) return;
            inInitRow = true;
            try { InitializeRow?.Invoke(this, new InitializeRowEventArgs(row, reinit)); } finally { inInitRow = false; }
        }

        static object KeyOf(object item) => item is DataRowView v ? v.Row : item;
        internal int ListCount => list?.Count ?? 0;
        internal UltraGridRow RowAt(int i)
        {
            if (list == null || i < 0 || i >= list.Count) return null;
            var item = list[i]; var k = KeyOf(item);
            if (k == null) return null;
            if (!rows.TryGetValue(k, out var r)) rows[k] = r = new UltraGridRow(this, item);
            else r.Item = item;
            return r;
        }
        internal UltraGridRow RowFromDgvIndex(int i) => i >= 0 && i < Dgv.Rows.Count && Dgv.Rows[i].IsNewRow ? TemplateRow : RowAt(i);
        internal int IndexOf(UltraGridRow row)
        {
            if (list == null || row.Item == null) return -1;
            if (indexMap == null) { indexMap = new Dictionary<object, int>(); for (int i = 0; i < list.Count; i++) { var k = KeyOf(list[i]); if (k != null && !indexMap.ContainsKey(k)) indexMap[k] = i; } }
            return indexMap.TryGetValue(KeyOf(row.Item), out var idx) ? idx : -1;
        }
        internal UltraGridRow TemplateRow => template ?? (template = new UltraGridRow(this, null, true));
        internal bool IsBound => cm != null;
        internal bool ListPickPending => pendingListPick;

        /// <summary>
        /// A value typed into the template add row waits for the end of the edit (the new row has no data item to hold it);
        /// nothing typed makes no row.
        /// </summary>
        internal bool CommitTemplateValue(int columnIndex, object value)
        {
            var col = ColumnOf(Dgv.Columns[columnIndex]);
            if (col != null && !(value == null || value is DBNull || value is string s && s.Length == 0)) { templateCol = col; templateValue = value; }
            return true;
        }

        /// <summary>At the end of an edit of the template add row, a typed value starts a new row that becomes the active row; the cell events follow for it.</summary>
        void OnCellEndEdit(object sender, DataGridViewCellEventArgs e)
        {
            dropList.Visible = false;
            var col = templateCol; var value = templateValue; bool pick = pendingListPick;
            templateCol = null; templateValue = null;
            if (col != null)
            {
                pendingListPick = false;
                var row = AddNewRow(true);
                if (row != null)
                {
                    SetCellValue(row, col, value, false);
                    ActiveCell = row.Cells[col];
                    RaiseAfterCellUpdate(row.Cells[col]);
                    if (pick) AfterCellListCloseUp?.Invoke(this, new CellEventArgs(row.Cells[col]));
                }
            }
            AfterExitEditMode?.Invoke(this, EventArgs.Empty);
            // rows the list gained while the cell was edited (a handler adding one) are made even once the edit is over
            if (IsHandleCreated) BeginInvoke((Action)SyncRows);
        }

        /// <summary>Adds a row to the bound list and makes it the active row; one started from the template add row takes the values its InitializeTemplateAddRow put there.</summary>
        internal UltraGridRow AddNewRow(bool fromTemplate = false)
        {
            if (cm == null) return null;
            UpdateData();
            if (!Try(() => cm.AddNew())) return null;
            SyncRows();
            var row = RowAt(cm.Position);
            if (row == null) return null;
            if (fromTemplate) foreach (var kv in TemplateRow.UnboundValues.ToList()) { var c = DisplayLayout.Bands[0].Columns.Find(kv.Key); if (c != null) SetCellValue(row, c, kv.Value, false); }
            ActiveRow = row; RaiseInitializeRow(row, false);
            return row;
        }

        /// <summary>As in the grid, the template add row a value starts a row from becomes that row (the values code puts into it next go there too); a new template, with its values, takes its place.</summary>
        UltraGridRow Adopt(UltraGridRow t, UltraGridRow nr)
        {
            if (t != template) return nr;
            template = new UltraGridRow(this, null, true);
            foreach (var kv in t.UnboundValues) template.UnboundValues[kv.Key] = kv.Value;
            foreach (var kv in nr.UnboundValues) t.UnboundValues[kv.Key] = kv.Value;
            t.Item = nr.Item; t.IsTemplate = false; rows[KeyOf(nr.Item)] = t;
            return t;
        }

        internal bool DeleteRow(UltraGridRow row)
        {
            int i = row.Index;
            if (i < 0) return false;
            Try(() => Dgv.EndEdit());
            return Try(() => { if (row.Item is DataRowView v) v.Delete(); else list.RemoveAt(i); });
        }

        internal object GetCellValue(UltraGridRow row, UltraGridColumn col)
        {
            if (col.Unbound || row.Item == null || col.Property == null)
                return row.UnboundValues.TryGetValue(col.Key, out var v) ? v : null;
            return col.Property.GetValue(row.Item);
        }

        internal void SetCellValue(UltraGridRow row, UltraGridColumn col, object value, bool raise)
        {
            if (row.IsTemplate && !col.Unbound)
            {   // a value put into the template add row starts a new row; an emptied one makes none (an open editor is cleared);
                // one its InitializeTemplateAddRow puts there stays the template's value until the user starts a row from it
                if (initTemplate) { row.UnboundValues[col.Key] = value; return; }
                if (value == null || value is DBNull || value is string s0 && s0.Length == 0)
                {
                    if (row.Cells[col].IsInEditMode) { codeEdit = true; try { Dgv.EditingControl.Text = ""; } finally { codeEdit = false; } }
                    return;
                }
                var nr = AddNewRow(true);
                if (nr == null) return;
                row = Adopt(row, nr);
            }
            if (col.Unbound || col.Property == null) { row.UnboundValues[col.Key] = value; row.Refresh(); }
            else
            {
                bool table = row.Item is DataRowView;
                if (value == null || value is DBNull || value is string s && s.Length == 0 && col.DataType != typeof(string)) value = table ? DBNull.Value : null;
                else if (col.DataType != typeof(object) && !col.DataType.IsInstanceOfType(value))
                    value = Convert.ChangeType(value, Nullable.GetUnderlyingType(col.DataType) ?? col.DataType);
                col.Property.SetValue(row.Item, value);
            }
            // a value the Error handler puts into the refused cell goes into its open editor at once: AfterCellUpdate reads the cell's text
            if (inDataError && row.Cells[col].IsInEditMode) RefillEditor(row, col);
            if (raise) RaiseAfterCellUpdate(row.Cells[col]);
        }

        void RaiseAfterCellUpdate(UltraGridCell cell)
        {
            if (inCellUpdate) return;
            inCellUpdate = true;
            try { AfterCellUpdate?.Invoke(this, new CellEventArgs(cell)); } finally { inCellUpdate = false; }
            Footer.Invalidate();
        }

        internal string FormatValue(UltraGridColumn col, object value)
        {
            if (value == null || value is DBNull) return "";
            if (col.ValueList is ValueList) { var t = col.ListText(value); if (t != null) return t; }
            if (!string.IsNullOrEmpty(col.Format) && value is IFormattable f) { try { return f.ToString(col.Format, null); } catch (FormatException) { } }
            if (value is DateTime d && d.TimeOfDay == TimeSpan.Zero && string.IsNullOrEmpty(col.Format)) return d.ToShortDateString();
            return Convert.ToString(value);
        }
        #endregion

        #region applying the layout to the DataGridView
        internal UltraGridColumn ColumnOf(DataGridViewColumn c) => c?.Tag as UltraGridColumn;
        int FirstVisibleColumn() => Dgv.Columns.Cast<DataGridViewColumn>().Where(c => c.Visible).OrderBy(c => c.DisplayIndex).Select(c => c.Index).DefaultIfEmpty(-1).First();

        internal void ColumnsChanged(UltraGridBand band) { if (band.Index != 0) return; if (binding) { columnsDirty = true; return; } RebuildColumns(); ApplyColumns(); ApplyOrder(); }

        void RebuildColumns()
        {
            var cur = Dgv.CurrentCell; int ri = cur?.RowIndex ?? -1; string ck = ColumnOf(cur?.OwningColumn)?.Key;
            // Mono's DataGridView keeps the current cell's and first shown column's indexes across Columns.Clear: both are let go first (no row events)
            if (cur != null && !binding)
            {
                rebuilding = true;
                try
                {
                    var fc = FirstVisibleColumn();
                    if (fc >= 0) Try(() => Dgv.CurrentCell = Dgv.Rows[cur.RowIndex].Cells[fc]);
                    Try(() => Dgv.CurrentCell = null);
                }
                finally { rebuilding = false; }
            }
            Dgv.Columns.Clear();
            foreach (var col in Ordered())
            {
                DataGridViewColumn dc;
                if (col.IsButton) dc = new DataGridViewButtonColumn();
                else if (col.Style == ColumnStyle.Link || col.Style == ColumnStyle.URL) dc = new DataGridViewLinkColumn();
                else if ((col.DataType == typeof(bool) || col.DataType == typeof(bool?)) && col.ValueList == null) dc = new DataGridViewCheckBoxColumn { ThreeState = false };
                else if (col.IsImage) dc = new DataGridViewImageColumn();
                else dc = new DataGridViewTextBoxColumn { CellTemplate = new GridTextCell() };
                dc.Name = col.Key; dc.Tag = col; dc.DataPropertyName = col.Unbound ? "" : col.Key; dc.HeaderText = col.Header.Caption;
                col.Col = dc;
                Dgv.Columns.Add(dc);
            }
            if (ri >= 0 && ck != null && ri < Dgv.Rows.Count && Dgv.Columns.Contains(ck) && Dgv.Columns[ck].Visible) Try(() => Dgv.CurrentCell = Dgv.Rows[ri].Cells[ck]);
        }

        internal void ApplyColumns()
        {
            foreach (var c in DisplayLayout.Bands[0].Columns.List) ApplyColumn(c);
            Dgv.AutoSizeColumnsMode = DisplayLayout.AutoFitStyle == AutoFitStyle.ResizeAllColumns ? DataGridViewAutoSizeColumnsMode.Fill : DataGridViewAutoSizeColumnsMode.None;
            // Mono shares the fill width out when columns are added and on a layout, not when they are hidden or weighted
            if (Dgv.AutoSizeColumnsMode == DataGridViewAutoSizeColumnsMode.Fill) Dgv.PerformLayout();
            var sizing = DisplayLayout.Override.RowSizing;
            bool autoRows = (sizing == RowSizing.AutoFree || sizing == RowSizing.AutoFixed) && DisplayLayout.Bands[0].Columns.List.Any(c => c.CellMultiLine == DefaultableBoolean.True && !c.Hidden);
            Dgv.AutoSizeRowsMode = autoRows ? DataGridViewAutoSizeRowsMode.DisplayedCells : DataGridViewAutoSizeRowsMode.None;
            LayoutStrips();
        }

        internal void ApplyColumn(UltraGridColumn col)
        {
            var dc = col.Col;
            if (dc == null || dc.DataGridView != Dgv) return;
            dc.HeaderText = col.Header.Caption;
            if (dc.Visible != !col.Hidden) Try(() => dc.Visible = !col.Hidden);
            if (col.WidthSet) { if (DisplayLayout.AutoFitStyle == AutoFitStyle.ResizeAllColumns) dc.FillWeight = Math.Max(1, col.Width); else dc.Width = Math.Max(5, col.Width); }
            var o = DisplayLayout.Override;
            dc.ReadOnly = col.CellActivation != Activation.AllowEdit && !col.IsButton;
            dc.SortMode = o.HeaderClickAction == HeaderClickAction.Select ? DataGridViewColumnSortMode.NotSortable : col.IsButton ? DataGridViewColumnSortMode.NotSortable : DataGridViewColumnSortMode.Automatic;
            dc.DefaultCellStyle.WrapMode = col.CellMultiLine == DefaultableBoolean.True ? DataGridViewTriState.True : DataGridViewTriState.NotSet;
            var ha = col.Header.PeekAppearance;
            if (ha != null && ha.TextHAlign != HAlign.Default) dc.HeaderCell.Style.Alignment = ToAlign(ha.TextHAlign);
            LayoutStrips();
        }

        /// <summary>Band 0's columns in header order (VisiblePosition); the DataGridView gets its columns in this order.</summary>
        List<UltraGridColumn> Ordered() => DisplayLayout.Bands[0].Columns.List.Select((c, i) => new { c, i })
            .OrderBy(x => x.c.Header.PositionSet ? x.c.Header.VisiblePosition : int.MaxValue).ThenBy(x => x.i).Select(x => x.c).ToList();

        internal void ApplyOrder(bool force = false)
        {
            var want = Ordered();
            var have = Dgv.Columns.Cast<DataGridViewColumn>().Select(ColumnOf).ToList();
            if (want.SequenceEqual(have)) return;
            if (binding && !force) { columnsDirty = true; return; }
            RebuildColumns(); ApplyColumns();
        }

        internal void ApplyBehaviour()
        {
            var o = DisplayLayout.Override;
            Dgv.SelectionMode = o.CellClickAction == CellClickAction.RowSelect ? DataGridViewSelectionMode.FullRowSelect : DataGridViewSelectionMode.RowHeaderSelect;
            Dgv.MultiSelect = o.SelectTypeRow != SelectType.Single && o.SelectTypeRow != SelectType.SingleAutoDrag && o.SelectTypeRow != SelectType.None;
            var add = o.AllowAddNew;
            Dgv.AllowUserToAddRows = dataSource != null && (add == AllowAddNew.TemplateOnBottom || add == AllowAddNew.TemplateOnTop || add == AllowAddNew.TemplateOnTopWithTabRepeat || add == AllowAddNew.FixedAddRowOnBottom || add == AllowAddNew.FixedAddRowOnTop || add == AllowAddNew.RepeatFixedLastRow) && (bindingList?.AllowNew ?? false);
            Dgv.AllowUserToDeleteRows = o.AllowDelete == DefaultableBoolean.True;
            Dgv.RowHeadersVisible = o.RowSelectors != DefaultableBoolean.False;
            Dgv.AllowUserToResizeColumns = o.AllowColSizing != AllowColSizing.None;
            if (o.DefaultRowHeight > 0) Dgv.RowTemplate.Height = o.DefaultRowHeight;
            Dgv.ColumnHeadersDefaultCellStyle.WrapMode = o.WrapHeaderText == DefaultableBoolean.True || DisplayLayout.Bands[0].ColHeaderLines > 1 ? DataGridViewTriState.True : DataGridViewTriState.False;
            ApplyHeaderStyle();
        }

        internal void AppearanceChanged(object sender, EventArgs e)
        {
            fonts.Clear();
            ApplyHeaderStyle();
            Dgv.Invalidate(); Footer.Invalidate();
        }

        void ApplyHeaderStyle()
        {
            var h = DisplayLayout.Override.Peek("header");
            var st = Dgv.ColumnHeadersDefaultCellStyle;
            if (h != null) { Layer(st, h, false); Layer(Dgv.RowHeadersDefaultCellStyle, DisplayLayout.Override.Peek("rowsel") ?? h, false); }
            var la = DisplayLayout.PeekAppearance;
            if (la != null && la.BackColor.A == 255) Dgv.BackgroundColor = la.BackColor;
            var ca = DisplayLayout.PeekCaptionAppearance;
            if (ca != null && ca.BackColor.A == 255) caption.BackColor = ca.BackColor;
            if (ca != null && !ca.ForeColor.IsEmpty) caption.ForeColor = ca.ForeColor;
        }

        static DataGridViewContentAlignment ToAlign(HAlign h) => h == HAlign.Right ? DataGridViewContentAlignment.MiddleRight : h == HAlign.Center ? DataGridViewContentAlignment.MiddleCenter : DataGridViewContentAlignment.MiddleLeft;

        void Layer(DataGridViewCellStyle st, Appearance a, bool selection)
        {
            if (a == null) return;
            if (a.BackColor.A == 255) { if (selection) st.SelectionBackColor = a.BackColor; else st.BackColor = a.BackColor; }
            if (a.ForeColor.A == 255) { if (selection) st.SelectionForeColor = a.ForeColor; else st.ForeColor = a.ForeColor; }
            if (!selection && a.TextHAlign != HAlign.Default) st.Alignment = ToAlign(a.TextHAlign);
            if (a.HasFont && !selection)
            {
                var baseFont = st.Font ?? Dgv.Font; var k = Tuple.Create(a, baseFont);
                if (!fonts.TryGetValue(k, out var f)) fonts[k] = f = a.FontData.Apply(baseFont);
                st.Font = f;
            }
        }

        /// <summary>An image cell without a value shows nothing (Mono's image cell draws a missing-image cross for none).</summary>
        static readonly Image noImage = new Bitmap(1, 1);
        void OnCellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            if (e.RowIndex < 0 || e.ColumnIndex < 0) return;
            var col = ColumnOf(Dgv.Columns[e.ColumnIndex]);
            var row = RowFromDgvIndex(e.RowIndex);
            if (col == null || row == null) return;
            object v = col.Unbound ? GetCellValue(row, col) : e.Value;
            if (col.IsImage) { e.Value = v as Image ?? noImage; e.FormattingApplied = true; }
            else if (!(Dgv.Columns[e.ColumnIndex] is DataGridViewCheckBoxColumn)) { e.Value = FormatValue(col, v); e.FormattingApplied = true; }
            else if (col.Unbound) { e.Value = v is bool b && b; e.FormattingApplied = true; }
            var o = DisplayLayout.Override; var st = e.CellStyle;
            Layer(st, o.Peek("row"), false);
            if (e.RowIndex % 2 == 1) Layer(st, o.Peek("alt"), false);
            Layer(st, o.Peek("cell"), false);
            Layer(st, col.PeekCellAppearance, false);
            Layer(st, row.PeekAppearance, false);
            Layer(st, row.Cells.Peek(col)?.PeekAppearance, false);
            var sel = o.Peek("sel") ?? o.Peek("active");
            Layer(st, sel, true);
            var dr = Dgv.Rows[e.RowIndex];
            if (dr.Selected && sel != null && sel.HasFont) Layer(st, sel, false);
            else if (!dr.Selected && Dgv.CurrentCell != null && Dgv.CurrentCell.RowIndex == e.RowIndex) Layer(st, o.Peek("active"), false);
        }

        /// <summary>Turns edited text into the cell value: value-list texts become their item, empty text DBNull (the grid's text cells call this).</summary>
        internal bool TryParse(int columnIndex, object formatted, out object value)
        {
            value = null;
            var col = ColumnOf(Dgv.Columns[columnIndex]);
            if (col == null || !(formatted is string text)) return false;
            if (col.ValueList is ValueList vl)
            {
                int idx = -1; var v = vl.GetValue(text, ref idx);
                if (idx < 0 && text.Length > 0) { idx = ListMatches(col, text).Select(i => i.Item2).DefaultIfEmpty(-1).First(); v = vl.GetValue(idx); }
                if (idx >= 0)
                {   // a column whose type cannot hold the item's data value keeps the picked text
                    vl.SelectedItemIndex = idx; pendingListPick = true;
                    value = v == null || col.DataType == typeof(object) || col.DataType.IsInstanceOfType(v) ? v : col.DataType == typeof(string) ? text : Convert.ChangeType(v, Nullable.GetUnderlyingType(col.DataType) ?? col.DataType);
                    return true;
                }
            }
            if (text.Length == 0 && col.DataType != typeof(string)) { value = DBNull.Value; return true; }
            return false;
        }

        void OnCellBeginEdit(object sender, DataGridViewCellCancelEventArgs e)
        {
            var row = RowFromDgvIndex(e.RowIndex); var col = ColumnOf(Dgv.Columns[e.ColumnIndex]);
            if (row == null || col == null) return;
            var cell = row.Cells[col];
            if (cell.Activation != Activation.AllowEdit && !cell.IgnoreRowColActivation) e.Cancel = true;
        }

        void OnEditingControlShowing(object sender, DataGridViewEditingControlShowingEventArgs e)
        {
            var c = e.Control;
            c.TextChanged -= EditorTextChanged; c.TextChanged += EditorTextChanged;
            c.KeyDown -= EditorKeyDown; c.KeyDown += EditorKeyDown;
            c.KeyPress -= EditorKeyPress; c.KeyPress += EditorKeyPress;
            dropList.Visible = false;
            if (ColumnOf(Dgv.CurrentCell?.OwningColumn) is UltraGridColumn col && col.IsCombo && Dgv.CurrentCell.ColumnIndex >= 0) ShowList(col, "");
        }

        /// <summary>Items of the column's value list whose text starts with (or, for Contains, holds) <paramref name="text"/>.</summary>
        IEnumerable<Tuple<ValueListItem, int>> ListMatches(UltraGridColumn col, string text)
        {
            if (!(col.ValueList is ValueList vl)) yield break;
            bool contains = col.AutoSuggestFilterMode == AutoSuggestFilterMode.Contains;
            for (int i = 0; i < vl.ValueListItems.Count; i++)
            {
                var t = vl.ValueListItems[i].DisplayText ?? "";
                if (contains ? t.IndexOf(text, StringComparison.CurrentCultureIgnoreCase) >= 0 : t.StartsWith(text, StringComparison.CurrentCultureIgnoreCase)) yield return Tuple.Create(vl.ValueListItems[i], i);
            }
        }

        /// <summary>Shows the drop-down of a value-list cell under the cell being edited, narrowed to <paramref name="text"/>.</summary>
        void ShowList(UltraGridColumn col, string text)
        {
            dropList.BeginUpdate(); dropList.Items.Clear();
            foreach (var m in ListMatches(col, text).Take(500)) dropList.Items.Add(m.Item1);
            dropList.EndUpdate();
            var cell = Dgv.CurrentCell;
            if (cell == null || dropList.Items.Count == 0) { dropList.Visible = false; return; }
            var r = Dgv.GetCellDisplayRectangle(cell.ColumnIndex, cell.RowIndex, false);
            var top = Dgv.Top + r.Bottom; var h = Math.Min(160, dropList.ItemHeight * dropList.Items.Count + 4);
            if (top + h > ClientSize.Height && Dgv.Top + r.Top - h >= 0) top = Dgv.Top + r.Top - h;
            dropList.SetBounds(Dgv.Left + r.Left, top, Math.Max(r.Width, 180), h);
            dropList.Tag = col; dropList.Visible = true; dropList.BringToFront();
        }

        void PickFromList()
        {
            if (!(dropList.SelectedItem is ValueListItem it) || Dgv.EditingControl == null) return;
            Dgv.EditingControl.Text = it.DisplayText;
            dropList.Visible = false;
            Dgv.EndEdit();
            Dgv.Focus();
        }
        void EditorTextChanged(object sender, EventArgs e)
        {
            if (codeEdit) return;
            var c = ActiveCell;
            if (c == null || !Dgv.IsCurrentCellInEditMode) return;
            if (c.Column.IsCombo && sender is Control ed && ed.Focused) ShowList(c.Column, ed.Text);
            CellChange?.Invoke(this, new CellEventArgs(c));
        }
        void EditorKeyDown(object sender, KeyEventArgs e) => OnKeyDown(e);
        internal void RaiseKeyDown(KeyEventArgs e) => OnKeyDown(e);
        void EditorKeyPress(object sender, KeyPressEventArgs e) => OnKeyPress(e);

        void OnCellValueChanged(object sender, DataGridViewCellEventArgs e)
        {
            if (binding || e.RowIndex < 0 || e.ColumnIndex < 0) return;
            var col = ColumnOf(Dgv.Columns[e.ColumnIndex]); var row = RowFromDgvIndex(e.RowIndex);
            if (col == null || row == null || row.IsTemplate) return;
            if (col.Unbound) row.UnboundValues[col.Key] = Dgv.Rows[e.RowIndex].Cells[e.ColumnIndex].Value;
            if (!(row.Item is DataRowView v && v.IsNew)) Try(() => cm?.EndCurrentEdit());
            var cell = row.Cells[col];
            RaiseAfterCellUpdate(cell);
            if (pendingListPick) { pendingListPick = false; AfterCellListCloseUp?.Invoke(this, new CellEventArgs(cell)); }
        }

        void OnCellContentClick(object sender, DataGridViewCellEventArgs e)
        {
            if (e.RowIndex < 0 || e.ColumnIndex < 0) return;
            var col = ColumnOf(Dgv.Columns[e.ColumnIndex]); var row = RowFromDgvIndex(e.RowIndex);
            if (col != null && row != null && col.IsButton) ClickCellButton?.Invoke(this, new CellEventArgs(row.Cells[col]));
        }

        void OnCurrentCellChanged(object sender, EventArgs e)
        {
            if (binding || rebuilding) return;
            AfterCellActivate?.Invoke(this, EventArgs.Empty);
            var r = ActiveRow;
            if (r != lastActiveRow) { lastActiveRow = r; if (r != null) AfterRowActivate?.Invoke(this, EventArgs.Empty); }
        }

        void OnRowValidating(object sender, DataGridViewCellCancelEventArgs e)
        {
            if (binding || rebuilding || BeforeRowDeactivate == null) return;
            var a = new CancelEventArgs(); BeforeRowDeactivate(this, a); e.Cancel = a.Cancel;
        }

        void OnDataError(object sender, DataGridViewDataErrorEventArgs e)
        {
            e.ThrowException = false;
            var row = RowFromDgvIndex(e.RowIndex); var col = e.ColumnIndex >= 0 ? ColumnOf(Dgv.Columns[e.ColumnIndex]) : null;
            var cde = new CellDataErrorEventArgs(false);
            CellDataError?.Invoke(this, cde);
            ErrorEventArgs ee = null;
            if (cde.RaiseErrorEvent) { ee = new ErrorEventArgs(new DataErrorInfo(row != null && col != null ? row.Cells[col] : null, row, e.Exception)); inDataError = true; try { Error?.Invoke(this, ee); } finally { inDataError = false; } }
            // the cell's value goes back into the editor that stays open, so the ends of the edit Mono makes when the form is
            // activated again after the box (the leaves of the grid) take that value, where the refused text brought the box back each time
            if (cde.RestoreOriginalValue && cde.StayInEditMode && Dgv.EditingControl != null && row != null && col != null) RefillEditor(row, col);
            if (cde.RestoreOriginalValue && !cde.StayInEditMode) Dgv.CancelEdit();
            if (ee != null && !ee.Cancel && Error == null && CellDataError == null) MessageBox.Show(e.Exception?.Message ?? "Data error", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
            e.Cancel = cde.StayInEditMode;
        }

        void OnSorted(object sender, EventArgs e)
        {
            var band = DisplayLayout.Bands[0];
            foreach (var c in band.SortedColumns.List) c.SetSortIndicator(SortIndicator.None);
            band.SortedColumns.List.Clear();
            var col = ColumnOf(Dgv.SortedColumn);
            if (col != null) { band.SortedColumns.List.Add(col); col.SetSortIndicator(Dgv.SortOrder == SortOrder.Descending ? SortIndicator.Descending : SortIndicator.Ascending); }
            indexMap = null;
            foreach (var r in rows.Values) SyncRowVisible(r);
            AfterSortChange?.Invoke(this, new BandEventArgs(band));
        }

        internal void ApplySort()
        {
            var band = DisplayLayout.Bands[0];
            if (binding || list == null) return;
            if (bindingList != null && bindingList.SupportsSorting)
            {
                if (band.SortedColumns.Count == 0) { Try(() => bindingList.RemoveSort()); }
                else if (list is DataView dv)
                    dv.Sort = string.Join(", ", band.SortedColumns.List.Select(c => "[" + c.Key + "]" + (c.SortIndicator == SortIndicator.Descending ? " DESC" : "")));
                else { var c = band.SortedColumns.List.Last(); var p = c.Property; if (p != null) Try(() => bindingList.ApplySort(p, c.SortIndicator == SortIndicator.Descending ? ListSortDirection.Descending : ListSortDirection.Ascending)); }
                indexMap = null;
                foreach (var r in rows.Values) SyncRowVisible(r);
            }
        }

        internal void SyncRowVisible(UltraGridRow row)
        {
            var r = row.DgvRow;
            if (r == null || r.IsNewRow) return;
            bool vis = !row.HiddenFlag && !row.FilteredOut;
            if (r.Visible == vis) return;
            if (!vis && Dgv.CurrentCell != null && Dgv.CurrentCell.RowIndex == r.Index)
            {
                var next = Dgv.Rows.Cast<DataGridViewRow>().FirstOrDefault(x => x.Index != r.Index && x.Visible && !x.IsNewRow);
                var ci = FirstVisibleColumn();
                Try(() => Dgv.CurrentCell = next != null && ci >= 0 ? next.Cells[ci] : null);
            }
            if (!Try(() => r.Visible = vis) && cm != null)
            {
                cm.SuspendBinding(); Try(() => r.Visible = vis); cm.ResumeBinding();
            }
        }

        /// <summary>The open editor shows the cell's value as stored, with no edit of its own raised.</summary>
        void RefillEditor(UltraGridRow row, UltraGridColumn col) { codeEdit = true; try { Dgv.EditingControl.Text = FormatValue(col, GetCellValue(row, col)); } finally { codeEdit = false; } }
        IEnumerable<DataGridViewRow> VisibleRows() => Dgv.Rows.Cast<DataGridViewRow>().Where(r => r.Visible && !r.IsNewRow);
        /// <summary>False for no cell and for a current cell Mono left behind in a row it dropped, which has no column of this grid.</summary>
        bool HasColumn(DataGridViewCell c) => c != null && c.ColumnIndex >= 0 && c.ColumnIndex < Dgv.Columns.Count;
        bool GoRow(DataGridViewRow r, DataGridViewCell cur)
        {
            if (r == null) return false;
            var ci = HasColumn(cur) && Dgv.Columns[cur.ColumnIndex].Visible ? cur.ColumnIndex : FirstVisibleColumn();
            if (ci < 0) return false;
            return Try(() => Dgv.CurrentCell = r.Cells[ci]);
        }
        bool MoveRow(DataGridViewCell cur, int dir)
        {
            var vis = Dgv.Rows.Cast<DataGridViewRow>().Where(r => r.Visible).ToList();
            if (vis.Count == 0) return false;
            if (cur == null) return GoRow(dir > 0 ? vis.First() : vis.Last(), null);
            int i = vis.FindIndex(r => r.Index == cur.RowIndex) + dir;
            return i >= 0 && i < vis.Count && GoRow(vis[i], cur);
        }
        /// <summary>
        /// The next (or previous) cell that can be activated: a Disabled cell is passed. A move from a cell in edit mode puts the
        /// cell it lands on in edit mode where that allows editing (Activation checked by OnCellBeginEdit); at the last cell nothing moves.
        /// </summary>
        bool MoveCell(DataGridViewCell cur, int dir)
        {
            if (cur == null) return GoRow(VisibleRows().FirstOrDefault(), null);
            bool editing = Dgv.IsCurrentCellInEditMode;
            var cols = Dgv.Columns.Cast<DataGridViewColumn>().Where(c => c.Visible).OrderBy(c => c.DisplayIndex).ToList();
            var vis = Dgv.Rows.Cast<DataGridViewRow>().Where(r => r.Visible).ToList();
            int i = cols.FindIndex(c => c.Index == cur.ColumnIndex), ri = vis.FindIndex(r => r.Index == cur.RowIndex);
            while (true)
            {
                i += dir;
                if (i < 0 || i >= cols.Count) { ri += dir; i = dir > 0 ? 0 : cols.Count - 1; }
                if (ri < 0 || ri >= vis.Count || cols.Count == 0) return false;
                var row = RowFromDgvIndex(vis[ri].Index); var col = ColumnOf(cols[i]);
                if (row != null && col != null && row.Cells[col].Activation == Activation.Disabled) continue;
                var target = vis[ri].Cells[cols[i].Index];
                if (!Try(() => Dgv.CurrentCell = target)) return false;
                // the edit that ended may have moved the current cell itself (a line started from the add row): it stays there
                if (editing && Dgv.CurrentCell == target) Try(() => Dgv.BeginEdit(true));
                return true;
            }
        }

        static bool Try(Action a) { try { a(); return true; } catch (InvalidOperationException) { return false; } catch (ArgumentException) { return false; } catch (IndexOutOfRangeException) { return false; } }
        #endregion

        #region caption, filter row and summary footer
        internal void UpdateChrome()
        {
            caption.Text = Text;
            caption.Visible = DisplayLayout.CaptionVisible == DefaultableBoolean.True || DisplayLayout.CaptionVisible == DefaultableBoolean.Default && !string.IsNullOrEmpty(Text);
            var o = DisplayLayout.Override;
            bool filterRow = o.FilterUIType == FilterUIType.FilterRow && o.AllowRowFiltering != DefaultableBoolean.False;
            bool wasOn = filterRowOn;
            filterPanel.Visible = filterRowOn = filterRow;
            // cleared after the flag is off: an AfterRowFilterChanged handler that sets Text comes back here
            if (!filterRow && wasOn) ClearFilters();
            Footer.Visible = DisplayLayout.Bands[0].Summaries.Count > 0;
            LayoutStrips();
        }

        void LayoutStrips()
        {
            if (filterRowOn)
            {
                foreach (var col in DisplayLayout.Bands[0].Columns.List)
                {
                    if (!filters.TryGetValue(col, out var tb))
                    {
                        filters[col] = tb = new TextBox { BorderStyle = BorderStyle.FixedSingle, Tag = col };
                        tb.TextChanged += (s, e) => ApplyFilters(col, true);
                        filterPanel.Controls.Add(tb);
                    }
                    var dc = col.Col;
                    var rect = ColRect(dc);
                    tb.Visible = rect.Width > 0;
                    if (tb.Visible) tb.SetBounds(rect.X + Dgv.Left, 1, rect.Width, filterPanel.Height - 2);
                }
            }
            Footer.Invalidate();
        }

        Rectangle ColRect(DataGridViewColumn dc)
        {
            if (dc == null || dc.DataGridView != Dgv || !dc.Visible) return Rectangle.Empty;
            try { return Dgv.GetColumnDisplayRectangle(dc.Index, false); } catch (ArgumentException) { return Rectangle.Empty; }
        }

        internal void ClearFilters()
        {
            foreach (var tb in filters.Values) tb.Text = "";
            ApplyFilters(null, true);
        }

        void ApplyFilters(UltraGridColumn changed, bool raise)
        {
            if (list == null) return;
            var active = filters.Where(f => f.Value.Text.Length > 0 && f.Key.Band.Columns.List.Contains(f.Key)).ToList();
            bool contains = DisplayLayout.Override.FilterOperatorDefaultValue == FilterOperatorDefaultValue.Contains;
            for (int i = 0; i < ListCount; i++)
            {
                var row = RowAt(i);
                bool match = active.All(f =>
                {
                    var t = FormatValue(f.Key, GetCellValue(row, f.Key));
                    return contains ? t.IndexOf(f.Value.Text, StringComparison.CurrentCultureIgnoreCase) >= 0 : t.StartsWith(f.Value.Text, StringComparison.CurrentCultureIgnoreCase);
                });
                if (row.FilteredOut != !match) { row.FilteredOut = !match; SyncRowVisible(row); }
            }
            Footer.Invalidate();
            if (raise) AfterRowFilterChanged?.Invoke(this, new AfterRowFilterChangedEventArgs(changed));
        }

        void PaintFooter(object sender, PaintEventArgs e)
        {
            foreach (var s in DisplayLayout.Bands[0].Summaries.List)
            {
                var rect = ColRect(s.SourceColumn?.Col);
                if (rect.Width <= 0) continue;
                var a = s.Appearance; var font = a.HasFont ? a.FontData.Apply(Font) : Font;
                var flags = TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | (a.TextHAlign == HAlign.Left ? TextFormatFlags.Left : a.TextHAlign == HAlign.Center ? TextFormatFlags.HorizontalCenter : TextFormatFlags.Right);
                TextRenderer.DrawText(e.Graphics, s.Text, font, new Rectangle(rect.X + Dgv.Left, 0, rect.Width - 2, Footer.Height), a.ForeColor.IsEmpty ? ForeColor : a.ForeColor, flags);
            }
        }
        #endregion

        protected override void OnEnter(EventArgs e) { base.OnEnter(e); if (!Dgv.ContainsFocus) Dgv.Focus(); }
        /// <summary>
        /// Leaving the grid commits the active row (a row started in the add row included), as the row change does. Mono's form, activated again
        /// (a dialog opened from the grid closed), selects its own active child, a container the grid is in, again: the controls inside it that
        /// hold the focus leave, the cell in edit mode ends its edit and the focus stays on that container, where the keys typed next go nowhere.
        /// In .NET selecting a container that holds the focus changes nothing: such a leave is passed over and the grid takes the focus back,
        /// with the cell it was editing (one a handler put in edit mode after the dialog) still in edit mode.
        /// </summary>
        protected override void OnLeave(EventArgs e)
        {
            if (HoldsFocus(this)) { if (IsHandleCreated) BeginInvoke((Action)TakeFocusBack); return; }
            UpdateData(); base.OnLeave(e);
        }

        /// <summary>The end of the form's chain of active controls (the form itself where none is active).</summary>
        Control ActiveLeaf()
        {
            Control a = FindForm();
            while (a is ContainerControl cc && cc.ActiveControl != null) a = cc.ActiveControl;
            return a;
        }

        /// <summary>True while the form's chain of active controls still ends in <paramref name="c"/>: no other control is taking the focus.</summary>
        internal bool HoldsFocus(Control c)
        {
            var a = ActiveLeaf();
            return a != null && (a == c || c.Contains(a));
        }

        void TakeFocusBack()
        {
            var f = FindForm();
            if (IsDisposed || f == null || !CanFocus || !f.ContainsFocus || ContainsFocus) return;
            var a = ActiveLeaf();
            if (a == f || !a.Contains(this)) return;
            Dgv.Focus();
            if (Dgv.IsCurrentCellInEditMode) Dgv.EditingControl?.Focus();
        }
        protected override void OnFontChanged(EventArgs e) { fonts.Clear(); base.OnFontChanged(e); }
    }
}
