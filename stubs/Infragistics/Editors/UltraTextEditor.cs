// Stand-in for Infragistics.Win.UltraWinEditors.UltraTextEditor: a TextBox editor whose Value is its text (Nothing and DBNull give an empty text).
using System;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinEditors
{
    public class UltraTextEditor : TextEditorControlBase
    {
        public UltraTextEditor() : base(new TextBox()) { Box.TextChanged += (s, e) => OnValueChanged(e); }
        TextBox Box => (TextBox)Inner;

        public event EventHandler ValueChanged;
        protected virtual void OnValueChanged(EventArgs e) { if (!Initializing) ValueChanged?.Invoke(this, e); }

        public object Value { get => Box.Text; set => Box.Text = value == null || value is DBNull ? "" : Convert.ToString(value); }
        public int MaxLength { get => Box.MaxLength; set => Box.MaxLength = value <= 0 ? 32767 : value; }
        public bool Multiline { get => Box.Multiline; set { Box.Multiline = value; FitBox(); } }
        public bool AcceptsTab { get => Box.AcceptsTab; set => Box.AcceptsTab = value; }
        public char PasswordChar { get => Box.PasswordChar; set => Box.PasswordChar = value; }
        public ScrollBars Scrollbars { get => Box.ScrollBars; set => Box.ScrollBars = value; }
        public override bool ReadOnly { get => Box.ReadOnly; set => Box.ReadOnly = value; }
        public void Select(int start, int length) => Box.Select(start, length);
        public void SelectAll() => Box.SelectAll();
        // Mono's TextBox keeps the height last set on it when its handle is created, not the one docking gave it, so a
        // multiline box is told its height here, as the real editor fills its area.
        void FitBox() { if (Box.Multiline) Box.Height = ClientSize.Height; }
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); FitBox(); }
    }
}
