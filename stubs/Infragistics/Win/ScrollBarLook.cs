// Stand-in for Infragistics.Win.UltraWinScrollBar.ScrollBarLook: scroll bar appearance settings (kept; WinForms scroll bars draw themselves).
namespace Infragistics.Win.UltraWinScrollBar
{
    public class ScrollBarLook
    {
        Appearance appearance;
        public Appearance Appearance { get => appearance ?? (appearance = new Appearance()); set => appearance = value; }
    }
}
