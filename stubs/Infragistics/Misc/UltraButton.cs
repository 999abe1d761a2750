// Stand-in for Infragistics.Win.Misc.UltraButton and UltraDropDownButton: WinForms buttons showing Appearance, HotTrackAppearance and PressedAppearance.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.Misc
{
    /// <summary>
    /// Maps appearance properties onto a WinForms Button. OnLookChanged first restores the colours,
    /// image and font saved by the last hover or press overlay, then applies Appearance. While
    /// pressed it overlays PressedAppearance, falling back to HotTrackAppearance; while hovered it
    /// overlays HotTrackAppearance. The mouse overrides set the hot and pressed flags before
    /// calling it, and the applying flag blocks re-entry while a pass runs. UltraDropDownButton
    /// shows its toolbars manager's popup below itself after each click.
    /// </summary>
    public enum SplitButtonDisplayStyle { Default, Normal, DropDownButtonOnly }

    public class UltraButton : Button
    {
        Appearance appearance, hotApp, pressedApp;
        UIElementButtonStyle buttonStyle;
        bool hot, pressed, applying;
        Color saveBack, saveFore; Image saveImage; Font saveFont; bool saved;

        public UltraButton() { UseVisualStyleBackColor = false; }

        public Appearance Appearance { get => appearance ?? Appearance.Swap(ref appearance, null, OnLookChanged); set => Appearance.Swap(ref appearance, value, OnLookChanged); }
        public Appearance HotTrackAppearance { get => hotApp ?? Appearance.Swap(ref hotApp, null, OnLookChanged); set => Appearance.Swap(ref hotApp, value, OnLookChanged); }
        public Appearance PressedAppearance { get => pressedApp ?? Appearance.Swap(ref pressedApp, null, OnLookChanged); set => Appearance.Swap(ref pressedApp, value, OnLookChanged); }
        public DefaultableBoolean UseHotTracking { get; set; }
        public DefaultableBoolean UseOsThemes { get; set; }
        public bool ShowOutline { get; set; } = true;
        public bool WrapText { get; set; } = true;
        Size imageSize;
        public Size ImageSize { get => imageSize; set { imageSize = value; OnLookChanged(this, EventArgs.Empty); } }
        /// <summary>Space between the border and the content, as (horizontal, vertical).</summary>
        public new Size Padding { get => new Size(base.Padding.Left, base.Padding.Top); set => base.Padding = new Padding(value.Width, value.Height, value.Width, value.Height); }
        public Color BackColorInternal { get => BackColor; set => BackColor = value; }
        public bool AcceptsFocus { get => GetStyle(ControlStyles.Selectable); set => SetStyle(ControlStyles.Selectable, value); }
        public UIElementButtonStyle ButtonStyle
        {
            get => buttonStyle;
            set
            {
                buttonStyle = value;
                bool borderless = value == UIElementButtonStyle.FlatBorderless || value == UIElementButtonStyle.Borderless;
                FlatStyle = borderless || value == UIElementButtonStyle.Flat || value == UIElementButtonStyle.FlatRectangleScaled ? FlatStyle.Flat : FlatStyle.Standard;
                FlatAppearance.BorderSize = borderless ? 0 : 1;
            }
        }

        void Save() { if (saved) return; saveBack = BackColor; saveFore = ForeColor; saveImage = Image; saveFont = Font; saved = true; }
        void Restore() { if (!saved) return; BackColor = saveBack; ForeColor = saveFore; Image = saveImage; Font = saveFont; saved = false; }

        void OnLookChanged(object sender, EventArgs e)
        {
            if (applying) return;
            applying = true;
            try
            {
                Restore();
                appearance?.ApplyTo(this, imageSize);
                var state = pressed ? pressedApp ?? hotApp : hot && UseHotTracking != DefaultableBoolean.False ? hotApp : null;
                if (state != null) { Save(); state.ApplyTo(this, imageSize); }
                if (Blank(Image)) TextImageRelation = TextImageRelation.Overlay;   // a blank image (a placeholder for a missing one) keeps no room beside the text
                // a borderless button showing neither text nor a visible image (its icon a blank placeholder) keeps its outline, so it can be found
                if (buttonStyle == UIElementButtonStyle.FlatBorderless || buttonStyle == UIElementButtonStyle.Borderless) FlatAppearance.BorderSize = Text.Length == 0 && Blank(Image) ? 1 : 0;
            }
            finally { applying = false; }
        }

        Image blankOf; bool blankIs = true;   // the image Blank last looked at (none at first) and its answer, kept since the look is applied on every hover
        bool Blank(Image img)
        {
            if (img == blankOf) return blankIs;
            blankOf = img; blankIs = true;
            if (!(img is Bitmap b)) return blankIs = img == null;
            for (int x = 0; x < b.Width && x < 64; x++) for (int y = 0; y < b.Height && y < 64; y++) if (b.GetPixel(x, y).A != 0) return blankIs = false;
            return blankIs;
        }

        protected override void OnCreateControl() { base.OnCreateControl(); OnLookChanged(this, EventArgs.Empty); }
        protected override void OnMouseEnter(EventArgs e) { hot = true; OnLookChanged(this, e); base.OnMouseEnter(e); }
        protected override void OnMouseLeave(EventArgs e) { hot = false; pressed = false; OnLookChanged(this, e); base.OnMouseLeave(e); }
        protected override void OnMouseDown(MouseEventArgs e) { if (e.Button == MouseButtons.Left) { pressed = true; OnLookChanged(this, e); } base.OnMouseDown(e); }
        protected override void OnMouseUp(MouseEventArgs e) { if (pressed) { pressed = false; OnLookChanged(this, e); } base.OnMouseUp(e); }
    }

    /// <summary>A button that drops down the popup menu tool <see cref="PopupItemKey"/> of its toolbars manager.</summary>
    public class UltraDropDownButton : UltraButton
    {
        public object PopupItemProvider { get; set; }
        public string PopupItemKey { get; set; }
        public SplitButtonDisplayStyle Style { get; set; }
        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            if (PopupItemProvider is UltraWinToolbars.UltraToolbarsManager m && !string.IsNullOrEmpty(PopupItemKey))
                m.ShowPopup(PopupItemKey, this, new Point(0, Height));
        }
    }
}
