// Stand-in for the Infragistics.Win enumerations the project uses (DefaultableBoolean, HAlign, VAlign, UIElementButtonStyle ...).
namespace Infragistics.Win
{
    public enum DefaultableBoolean { Default = 0, True = 1, False = 2 }
    public enum HAlign { Default, Left, Center, Right }
    public enum VAlign { Default, Top, Middle, Bottom }
    public enum GradientStyle { Default, None, Vertical, Horizontal, BackwardDiagonal, ForwardDiagonal, Elliptical, Rectangular, Circular, VerticalBump, HorizontalBump, DiagonalLeft }
    public enum GradientAlignment { Default, Element, Client, Container, Form, Middle }
    public enum ImageBackgroundStyle { Default, Centered, Stretched, Tiled }
    public enum UIElementBorderStyle { Default, None, Dotted, Dashed, Solid, Inset, Raised, InsetSoft, RaisedSoft, Etched, Rounded1, Flat }
    public enum UIElementButtonStyle
    {
        Default, Auto, Borderless, Button, Button3D, Button3DWithFocusedAppearance, ButtonSoftCompact, ButtonSoftExtended, Flat, FlatBorderless,
        FlatRectangleScaled, Office2003ToolbarButton, Office2007Button, Office2007ToolbarButton, Office2010Button, Office2010ButtonSeamless,
        Office2010ButtonSeries, Office2010CommandButton, Office2010CommandLinkButton, Office2010QuickAccessToolbarButton,
        Office2010RibbonFileMenuButton, Office2010ToggleButton, Office2010ToolbarButton, Office2013Button, OfficeXP, OfficeXPButton,
        RoundedButtonAlertStateItem, RoundedFlat, RoundedFlatButton, ScrollerNextButton, VistaToolbarButton, VisualStudio2005Button,
        VisualStudio2005ToolbarButton, VisualStudio2008Button, WindowsVista, WindowsVistaButton, WindowsVistaToolbarItem, WindowsXPButton,
        WindowsXPCommandButton, WindowsXPToolbarButton, WindowsXPToolbarCommand
    }
    public enum ValueListSortStyle { None, Ascending, Descending }
    public enum AutoCompleteMode { Default, None, Append, Suggest, SuggestAppend }
    public enum AutoSuggestFilterMode { Default, StartsWith, Contains }
    public enum TextTrimming { Default, None, Character, Words, EllipsisCharacter, EllipsisWord, EllipsisPath }
    public enum Alpha { Default, Opaque, Transparent, UseAlphaLevel }
    public enum DropDownStyle { Default, DropDown, DropDownList }
    public enum TextPlacement { Default, AtLeft, Trailing }
    public enum AlphaBlendMode { Default, Disabled, Optimized, Standard }
    public enum EditCheckStyle { Default, Standard, CheckBox, Custom }
    public enum ButtonDisplayStyle { Always, Never, OnMouseEnter, OnMouseHover, OnFocus }
    public enum TextFlowDirection { Horizontal, Vertical }
    [System.Flags] public enum SpecialKeys { None = 0, Shift = 1, Ctrl = 2, Alt = 4, ShiftCtrl = 3, ShiftAlt = 5, CtrlAlt = 6, All = 7 }
}
