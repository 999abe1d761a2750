// Stand-in for Infragistics.Win.UIElement: the base of the hit-test elements (controls give their own subclasses, e.g. the grid's cell and header elements).
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win
{
    public class UIElement
    {
        readonly Control control;
        public UIElement(UIElement parent) { Parent = parent; }
        public UIElement(UIElement parent, Control control) { Parent = parent; this.control = control; }
        public UIElement Parent { get; protected set; }
        public Rectangle Rect { get; set; }
        /// <summary>The control this element belongs to.</summary>
        public virtual Control Control => control ?? Parent?.Control;
        /// <summary>The innermost element at <paramref name="point"/> (client coordinates); controls override this.</summary>
        public virtual UIElement ElementFromPoint(Point point) => Rect.IsEmpty || Rect.Contains(point) ? this : null;
        /// <summary>The nearest parent of the given element type, or null.</summary>
        public UIElement GetAncestor(System.Type type)
        {
            for (var e = Parent; e != null; e = e.Parent) if (type.IsInstanceOfType(e)) return e;
            return null;
        }
    }
}
