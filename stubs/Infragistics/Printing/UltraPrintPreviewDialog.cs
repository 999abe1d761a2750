// Stand-in for Infragistics.Win.Printing.UltraPrintPreviewDialog and Infragistics.Win.UltraWinToolTip.UltraToolTipManager: components the designer creates (the project only names them).
using System.ComponentModel;
using System.Windows.Forms;

namespace Infragistics.Win.Printing
{
    /// <summary>
    /// Two components that only join a container and hold one property each.
    /// </summary>
    public class UltraPrintPreviewDialog : Component
    {
        public UltraPrintPreviewDialog() { }
        public UltraPrintPreviewDialog(IContainer container) { container?.Add(this); }
        public string Name { get; set; }
    }
}

namespace Infragistics.Win.UltraWinToolTip
{
    public class UltraToolTipManager : Component
    {
        public UltraToolTipManager() { }
        public UltraToolTipManager(IContainer container) { container?.Add(this); }
        public Control ContainingControl { get; set; }
    }
}
