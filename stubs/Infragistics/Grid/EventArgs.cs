// Stand-in for the Infragistics.Win.UltraWinGrid event argument types and the grid's hit-test elements (CellUIElement, HeaderUIElement, RowUIElement).
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinGrid
{
    public class CellEventArgs : EventArgs { public CellEventArgs(UltraGridCell cell) { Cell = cell; } public UltraGridCell Cell { get; } }
    public class InitializeLayoutEventArgs : EventArgs { public InitializeLayoutEventArgs(UltraGridLayout layout) { Layout = layout; } public UltraGridLayout Layout { get; } }
    public class InitializeRowEventArgs : EventArgs
    {
        public InitializeRowEventArgs(UltraGridRow row, bool reInitialize) { Row = row; ReInitialize = reInitialize; }
        public UltraGridRow Row { get; }
        public bool ReInitialize { get; }
    }
    public class InitializeGroupByRowEventArgs : EventArgs { public InitializeGroupByRowEventArgs(UltraGridGroupByRow row) { Row = row; } public UltraGridGroupByRow Row { get; } }
    public class InitializeTemplateAddRowEventArgs : EventArgs { public InitializeTemplateAddRowEventArgs(UltraGridRow row) { TemplateAddRow = row; } public UltraGridRow TemplateAddRow { get; } }
    public class BandEventArgs : EventArgs { public BandEventArgs(UltraGridBand band) { Band = band; } public UltraGridBand Band { get; } }
    public class AfterBandHiddenChangedEventArgs : BandEventArgs { public AfterBandHiddenChangedEventArgs(UltraGridBand band) : base(band) { } }
    public class AfterRowFilterChangedEventArgs : EventArgs { public AfterRowFilterChangedEventArgs(UltraGridColumn column) { Column = column; } public UltraGridColumn Column { get; } }
    public class AfterSelectChangeEventArgs : EventArgs { public AfterSelectChangeEventArgs(Type type) { Type = type; } public Type Type { get; } }
    /// <summary>
    /// This carries only Cancel here, whereas the real class also describes the page being printed.
    /// </summary>
    public class CancelableLogicalPrintPageEventArgs : CancelEventArgs { }
    public class CellDataErrorEventArgs : EventArgs
    {
        public CellDataErrorEventArgs(bool forceExit) { ForceExit = forceExit; }
        public bool ForceExit { get; }
        public bool RaiseErrorEvent { get; set; } = true;
        public bool RestoreOriginalValue { get; set; } = true;
        public bool StayInEditMode { get; set; } = true;
    }
    public class DataErrorInfo
    {
        internal DataErrorInfo(UltraGridCell cell, UltraGridRow row, Exception ex) { Cell = cell; Row = row; Exception = ex; }
        public UltraGridCell Cell { get; }
        public UltraGridRow Row { get; }
        public Exception Exception { get; }
        public string ErrorText => Exception?.Message;
    }
    public class ErrorEventArgs : CancelEventArgs
    {
        public ErrorEventArgs(DataErrorInfo info) { DataErrorInfo = info; }
        public DataErrorInfo DataErrorInfo { get; }
        public string ErrorText => DataErrorInfo?.ErrorText;
    }

    /// <summary>The grid's root element: finds the cell, row or header under a point given in the grid's client coordinates.</summary>
    public class GridUIElement : UIElement
    {
        readonly UltraGrid grid;
        internal GridUIElement(UltraGrid g) : base(null, g) { grid = g; }
        /// <summary>
        /// The real grid returns the deepest element under the point, such as a cell's text
        /// element, and callers walk up to find the cell; this stub returns the cell, row or header
        /// element itself, with at most a row element between it and the grid, and a click on a row
        /// selector gives the row element.
        /// </summary>
        public override UIElement ElementFromPoint(Point point)
        {
            var dgv = grid.Dgv;
            if (!grid.ClientRectangle.Contains(point)) return null;
            var p = dgv.PointToClient(grid.PointToScreen(point));
            var hit = dgv.HitTest(p.X, p.Y);
            if (hit.Type == DataGridViewHitTestType.ColumnHeader && hit.ColumnIndex >= 0)
                return new HeaderUIElement(this, grid.ColumnOf(dgv.Columns[hit.ColumnIndex]));
            if ((hit.Type == DataGridViewHitTestType.Cell || hit.Type == DataGridViewHitTestType.RowHeader) && hit.RowIndex >= 0)
            {
                var row = grid.RowFromDgvIndex(hit.RowIndex);
                var rowEl = new RowUIElement(this, row);
                if (hit.Type != DataGridViewHitTestType.Cell || row == null) return rowEl;
                var col = grid.ColumnOf(dgv.Columns[hit.ColumnIndex]);
                return col == null ? (UIElement)rowEl : new CellUIElement(rowEl, row.Cells[col]);
            }
            return this;
        }
    }
    public class RowUIElement : UIElement
    {
        internal RowUIElement(UIElement parent, UltraGridRow row) : base(parent) { Row = row; }
        public UltraGridRow Row { get; }
    }
    public class CellUIElement : UIElement
    {
        internal CellUIElement(UIElement parent, UltraGridCell cell) : base(parent) { Cell = cell; }
        public UltraGridCell Cell { get; }
    }
    public class HeaderUIElement : UIElement
    {
        internal HeaderUIElement(UIElement parent, UltraGridColumn column) : base(parent) { Column = column; }
        public UltraGridColumn Column { get; }
    }
}
