// Stand-in for Infragistics.Win.UltraWinEditors.TextEditorControlBase, EditorButton(s) and EditorButtonEventArgs: an editor control hosting a WinForms edit control plus right-side buttons.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinEditors
{
    public class EditorButtonBase
    {
        public string Key { get; set; }
    }

    public class EditorButton : EditorButtonBase
    {
        Appearance appearance;
        public EditorButton() { }
        public Appearance Appearance { get => appearance ?? (appearance = new Appearance()); set => appearance = value; }
        public UIElementButtonStyle ButtonStyle { get; set; }
        public int Width { get; set; }
    }

    public class EditorButtonEventArgs : EventArgs
    {
        public EditorButtonEventArgs(EditorButtonBase button) { Button = button; }
        public EditorButtonBase Button { get; }
    }
    public delegate void EditorButtonEventHandler(object sender, EditorButtonEventArgs e);

    public class EditorButtonsCollection : IEnumerable<EditorButtonBase>
    {
        readonly List<EditorButtonBase> list = new List<EditorButtonBase>();
        readonly TextEditorControlBase owner;
        internal EditorButtonsCollection(TextEditorControlBase owner) { this.owner = owner; }
        public int Add(EditorButtonBase button) { list.Add(button); owner.LayoutButtons(); return list.Count - 1; }
        public void Clear() { list.Clear(); owner.LayoutButtons(); }
        public bool Exists(string key) => list.Exists(b => b.Key == key);
        public IEnumerator<EditorButtonBase> GetEnumerator() => list.GetEnumerator();
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    /// <summary>Base of the editors: a container with the edit control <see cref="Inner"/> filling it and editor buttons at the right.</summary>
    public abstract class TextEditorControlBase : Control, ISupportInitialize
    {
        Appearance appearance; UIElementBorderStyle borderStyle;
        readonly List<Button> buttonControls = new List<Button>();
        protected bool Initializing;
        protected internal Control Inner { get; }

        protected TextEditorControlBase(Control inner)
        {
            SetStyle(ControlStyles.Selectable, false);
            Inner = inner; inner.Dock = DockStyle.Fill;
            Controls.Add(inner);
            ButtonsRight = new EditorButtonsCollection(this);
            inner.KeyDown += (s, e) => OnKeyDown(e);
            inner.KeyUp += (s, e) => OnKeyUp(e);
            inner.KeyPress += (s, e) => OnKeyPress(e);
            inner.TextChanged += (s, e) => OnTextChanged(e);
            inner.GotFocus += (s, e) => OnGotFocus(e);
            inner.LostFocus += (s, e) => OnLostFocus(e);
            inner.Click += (s, e) => OnClick(e);
            inner.DoubleClick += (s, e) => OnDoubleClick(e);
            inner.MouseDown += (s, e) => OnMouseDown(e);
            inner.MouseUp += (s, e) => OnMouseUp(e);
            Size = new Size(100, 21);
        }

        protected override void OnGotFocus(EventArgs e) { if (!Inner.Focused) Inner.Focus(); base.OnGotFocus(e); }
        protected override Size DefaultSize => new Size(100, 21);

        public override string Text { get => Inner.Text; set => Inner.Text = value ?? ""; }
        public override System.Drawing.Color BackColor { get => base.BackColor; set { base.BackColor = value; Inner.BackColor = value; } }
        public new bool Focus() => Inner.Focus();
        public new bool Focused => Inner.Focused || ContainsFocus;

        public Appearance Appearance { get => appearance ?? Appearance.Swap(ref appearance, null, OnAppearanceChanged); set => Appearance.Swap(ref appearance, value, OnAppearanceChanged); }
        protected virtual void OnAppearanceChanged(object sender, EventArgs e) { if (appearance == null) return; appearance.ApplyTo(Inner); if (!appearance.BackColor.IsEmpty) BackColor = Inner.BackColor; }
        protected override void OnCreateControl() { base.OnCreateControl(); OnAppearanceChanged(this, EventArgs.Empty); }

        /// <summary>
        /// UseOsThemes and ShowOverflowIndicator are only stored in this stub and nothing reads
        /// them, so they change neither drawing nor behaviour as they do on the Infragistics
        /// editors.
        /// </summary>
        public DefaultableBoolean UseOsThemes { get; set; }
        public bool ShowOverflowIndicator { get; set; }
        /// <summary>
        /// ReadOnly is only stored here and never passed to Inner, so a derived editor that does
        /// not override it still accepts typing; in the Infragistics editors, setting ReadOnly
        /// stops the user from editing.
        /// </summary>
        public virtual bool ReadOnly { get; set; }
        public UIElementBorderStyle BorderStyle
        {
            get => borderStyle;
            set { borderStyle = value; if (Inner is TextBoxBase t) t.BorderStyle = value == UIElementBorderStyle.None ? System.Windows.Forms.BorderStyle.None : value == UIElementBorderStyle.Solid || value == UIElementBorderStyle.Flat ? System.Windows.Forms.BorderStyle.FixedSingle : System.Windows.Forms.BorderStyle.Fixed3D; }
        }

        public EditorButtonsCollection ButtonsRight { get; }
        public event EditorButtonEventHandler EditorButtonClick;
        protected virtual void OnEditorButtonClick(EditorButtonEventArgs e) => EditorButtonClick?.Invoke(this, e);

        internal void LayoutButtons()
        {
            foreach (var b in buttonControls) { Controls.Remove(b); b.Dispose(); }
            buttonControls.Clear();
            foreach (var eb in ButtonsRight)
            {
                var btn = new Button { Dock = DockStyle.Right, Width = eb is EditorButton e1 && e1.Width > 0 ? e1.Width : 20, TabStop = false, FlatStyle = FlatStyle.Flat, Text = "" };
                btn.FlatAppearance.BorderSize = 0;
                if (eb is EditorButton e2) { var img = e2.Appearance.ImageResolved; if (img != null) { btn.Image = img; btn.ImageAlign = ContentAlignment.MiddleCenter; } else if (btn.Text.Length == 0) btn.Text = "..."; }
                var captured = eb;
                btn.Click += (s, e) => OnEditorButtonClick(new EditorButtonEventArgs(captured));
                buttonControls.Add(btn); Controls.Add(btn);
            }
        }

        public virtual void BeginInit() { Initializing = true; }
        public virtual void EndInit() { Initializing = false; }
    }
}
