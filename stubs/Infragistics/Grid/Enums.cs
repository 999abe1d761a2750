// Stand-in for the Infragistics.Win.UltraWinGrid enumerations the project uses (UltraGridAction, Activation, ColumnStyle, AllowAddNew ...).
using System;

namespace Infragistics.Win.UltraWinGrid
{
    // Numbers the code passes with CType(n, ...) are kept: 17/18 row up/down, 20 leave edit, 21 undo cell, 24 enter edit, 35 activate cell.
    public enum UltraGridAction
    {
        /// <summary>
        /// Only these members exist here, while the real enumeration has many more, so casting a
        /// number that matches none of these still compiles and converts but gives an unnamed
        /// value.
        /// </summary>
        AboveCell = 1, AboveRow, ActivateFixedAddRowCell, AddNew, AddNewRow, AppendCharacter, AppendRow, BelowCell, BelowRow, CancelRowEdit,
        CloseDropDownList, CommitRowIfCellChangesExist, DeactivateCell, DeleteRows, EnterEditModeAndDropdown, PrevRow = 17, NextRow = 18,
        FirstCellInRow = 19, ExitEditMode = 20, UndoCell = 21, FirstColInBand = 22, FirstColumn = 23, EnterEditMode = 24, FirstRowInBand = 25,
        FirstRowInGrid, LastRowInBand, LastRowInGrid, NextCell, NextCellByTab, PrevCell, PrevCellByTab, SelectAll, SelectText, ActivateCell = 35,
        ToggleCellSel = 36, Update = 37, ToggleEditMode = 38, CommitRow = 39
    }
    public enum Activation { AllowEdit = 0, ActivateOnly = 1, NoEdit = 2, Disabled = 3 }
    public enum ColumnStyle { Default = 0, Edit, EditButton, CheckBox, TriStateCheckBox, DropDown, DropDownList, DropDownValidate, Button, DropDownCalendar, Link = 30, URL = 31 }
    public enum AllowAddNew { Default = 0, Yes = 1, No = 2, TemplateOnBottom = 3, TemplateOnTop = 4, TemplateOnTopWithTabRepeat = 5, FixedAddRowOnTop = 6, FixedAddRowOnBottom = 7, RepeatFixedLastRow = 8 }
    public enum AutoFitStyle { None, ResizeAllColumns, ExtendLastColumn }
    public enum RowSizing { Default, Fixed, Free, Sychronized, AutoFixed, AutoFree }
    public enum HeaderClickAction { Default, Select, SortSingle, SortMulti, ExternalSortSingle, ExternalSortMulti }
    public enum ScrollBounds { ScrollToLastItem, ScrollToFill }
    public enum SelectType { Default, None, Single, Extended, SingleAutoDrag, ExtendedAutoDrag }
    public enum SummaryPosition { Left, Center, Right, UseSummaryPositionColumn }
    public enum SummaryType { Average, Count, Custom, Formula, Maximum, Minimum, Sum }
    public enum CellClickAction { Default, Edit, EditAndSelectText, RowSelect, CellSelect }
    public enum FilterUIType { Default, HeaderIcons, FilterRow }
    [Flags] public enum SummaryDisplayAreas { None = 0, Top = 1, TopFixed = 2, Bottom = 4, BottomFixed = 8, InGroupByRows = 16, GroupByRowsFooter = 32, Default = 64 }
    public enum FilterOperatorDefaultValue { Default = 0, All = 1, InitializeToNull = 2, Contains = 15 }
    public enum RowConnectorStyle { Default, None, Dotted, Dashed, Solid, Inset, Raised }
    public enum ViewStyleBand { Vertical, Horizontal, OutlookGroupBy }
    public enum AllowRowSummaries { Default, False, True, BasedOnDataType, SingleSummary }
    public enum AllowColSwapping { Default, NotAllowed, WithinBand, WithinGroup }
    public enum AllowColMoving { Default, NotAllowed, WithinBand, WithinGroup }
    public enum AllowColSizing { Default, None, Free, Synchronized }
    public enum ChildRow { First, Last }
    public enum FilterClearButtonLocation { Default = 0, Row = 1, RowAndCell = 2, RowAndCellArea = 3, Hidden = 4 }
    public enum SortIndicator { Default, None, Ascending, Descending, Disabled }
    public enum RowSelectorHeaderStyle { Default, None, ExtendFirstColumn, SeparateElement, ColumnChooserButton }
    public enum GridRowType { DataRow, GroupByRow }
    public enum ExcludeFromColumnChooser { Default, True, False }
    public enum CellDisplayStyle { Default, FullEditorDisplay, FormattedText, PlainText }
    public enum FilterOperandStyle { Default, None, Edit, DropDownList, Combo }
    public enum FixedRowSortOrder { Default, Sorted, FixOrder }
    public enum TipStyle { Default, Show, Hide }
    public enum Scrollbars { Default, None, Horizontal, Vertical, Both, Automatic }
    public enum ColumnAutoSizeMode { Default, None, VisibleRows, SiblingRowsOnly, AllRowsInBand }
    public enum FilterOperatorLocation { Default, WithOperand, AboveOperand, Hidden }
    public enum GroupByRowExpansionStyle { Default, ExpansionIndicator, DoubleClick, ExpansionIndicatorAndDoubleClick, Disabled }
}
