// Stand-in for Infragistics.Win.UltraWinEditors.UltraCheckEditor and UltraDateTimeEditor: a CheckBox and a DateTimePicker.
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinEditors
{
    public class UltraCheckEditor : CheckBox
    {
        EditCheckStyle style;
        /// <summary>CheckBox and Default draw a check box; Standard and Custom draw a toggle button.</summary>
        public EditCheckStyle Style { get => style; set { style = value; Appearance = value == EditCheckStyle.Custom ? System.Windows.Forms.Appearance.Button : System.Windows.Forms.Appearance.Normal; } }
    }

    public class UltraDateTimeEditor : DateTimePicker { }
}
