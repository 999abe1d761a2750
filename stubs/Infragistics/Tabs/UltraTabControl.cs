// Stand-in for Infragistics.Win.UltraWinTabControl (UltraTabControl, UltraTab, UltraTabPageControl, UltraTabSharedControlsPage) and the UltraWinTabs enums: a tab strip showing the selected tab's page, hidden tabs left out.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinTabs
{
    public enum TabOrientation { Default, TopLeft, TopRight, BottomLeft, BottomRight, LeftTop, LeftBottom, RightTop, RightBottom }
    public enum MultiRowSelectionStyle { Default, MoveSelectedRowToBottom, KeepSelectedTabInView }
    public enum TabLayoutStyle { SingleRowAutoSize, SingleRowFixed, SingleRowSizeToFit, SingleRowCompressed, MultiRowAutoSize, MultiRowFixed, MultiRowSizeToFit }
    public enum TextOrientation { Default, Horizontal, Vertical, VerticalLeftFacing, VerticalRightFacing }
}

namespace Infragistics.Win.UltraWinTabControl
{
    using Infragistics.Win.UltraWinTabs;

    public class UltraTabPageControl : Panel { }
    public class UltraTabSharedControlsPage : Panel { }

    public class UltraTab
    {
        string text; bool visible = true; Appearance appearance;
        internal UltraTabControl Owner;
        public UltraTab() { }
        public string Key { get; set; }
        public string Text { get => text; set { text = value; Owner?.Invalidate(); } }
        public UltraTabPageControl TabPage { get; set; }
        public Appearance Appearance { get { if (appearance == null) { appearance = new Appearance(); appearance.Changed += (s, e) => Owner?.Invalidate(); } return appearance; } }
        public bool Visible { get => visible; set { visible = value; Owner?.TabVisibilityChanged(this); } }
        public bool Selected { get => Owner != null && Owner.SelectedTab == this; set { if (value && Owner != null) Owner.SelectedTab = this; } }
    }

    public class UltraTabsCollection : IEnumerable<UltraTab>
    {
        readonly List<UltraTab> list = new List<UltraTab>();
        readonly UltraTabControl owner;
        internal UltraTabsCollection(UltraTabControl owner) { this.owner = owner; }
        public UltraTab this[int index] => list[index];
        public UltraTab this[string key] => list.Find(t => t.Key == key) ?? throw new KeyNotFoundException("Tab '" + key + "' does not exist.");
        public UltraTab this[object keyOrIndex] => keyOrIndex is string s ? this[s] : this[Convert.ToInt32(keyOrIndex)];
        public int Count => list.Count;
        public void AddRange(UltraTab[] tabs) { foreach (var t in tabs) Add(t); }
        void Add(UltraTab tab) { tab.Owner = owner; list.Add(tab); owner.TabsChanged(); }
        public IEnumerator<UltraTab> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    public class SelectedTabChangedEventArgs : EventArgs
    {
        public SelectedTabChangedEventArgs(UltraTab previous, UltraTab tab) { PreviousSelectedTab = previous; Tab = tab; }
        public UltraTab PreviousSelectedTab { get; }
        public UltraTab Tab { get; }
    }
    public delegate void SelectedTabChangedEventHandler(object sender, SelectedTabChangedEventArgs e);

    public class UltraTabControl : Control, ISupportInitialize
    {
        const int HeaderSize = 24;
        UltraTab selected; bool initializing;
        Appearance appearance, activeApp, selectedApp, headerApp, listButtonApp;
        readonly List<KeyValuePair<UltraTab, Rectangle>> tabRects = new List<KeyValuePair<UltraTab, Rectangle>>();
        TabOrientation orientation;

        public UltraTabControl()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.UserPaint, true);
            Tabs = new UltraTabsCollection(this);
        }

        public event SelectedTabChangedEventHandler SelectedTabChanged;
        protected virtual void OnSelectedTabChanged(SelectedTabChangedEventArgs e) => SelectedTabChanged?.Invoke(this, e);

        public UltraTabsCollection Tabs { get; }
        public UltraTabSharedControlsPage SharedControlsPage { get; set; }
        EventHandler Repaint => (s, e) => Invalidate();
        public Appearance Appearance { get => appearance ?? Appearance.Swap(ref appearance, null, Repaint); set => Appearance.Swap(ref appearance, value, Repaint); }
        /// <summary>
        /// Setting it triggers a repaint, but OnPaint never reads it, unlike the library, which
        /// draws the active tab with it; TabListButtonAppearance is likewise stored and unused.
        /// </summary>
        public Appearance ActiveTabAppearance { get => activeApp ?? Appearance.Swap(ref activeApp, null, Repaint); set => Appearance.Swap(ref activeApp, value, Repaint); }
        public Appearance SelectedTabAppearance { get => selectedApp ?? Appearance.Swap(ref selectedApp, null, Repaint); set => Appearance.Swap(ref selectedApp, value, Repaint); }
        public Appearance TabHeaderAreaAppearance { get => headerApp ?? Appearance.Swap(ref headerApp, null, Repaint); set => Appearance.Swap(ref headerApp, value, Repaint); }
        public Appearance TabListButtonAppearance { get => listButtonApp ?? Appearance.Swap(ref listButtonApp, null, Repaint); set => Appearance.Swap(ref listButtonApp, value, Repaint); }
        /// <summary>
        /// AlphaBlendMode, MultiRowSelectionStyle, ShowToolTips, TabsPerRow, TextOrientation,
        /// UseOsThemes and TabPageMargins are only stored here and nothing in this stub reads them,
        /// whereas the library uses them in tab layout, tooltips and drawing.
        /// </summary>
        public AlphaBlendMode AlphaBlendMode { get; set; }
        public int MaxTabWidth { get; set; }
        public int MinTabWidth { get; set; }
        public MultiRowSelectionStyle MultiRowSelectionStyle { get; set; }
        public bool ShowToolTips { get; set; }
        public TabLayoutStyle TabLayoutStyle { get; set; }
        public TabOrientation TabOrientation { get => orientation; set { orientation = value; PerformLayout(); Invalidate(); } }
        public Margins TabPageMargins { get; } = new Margins();
        public Size TabSize { get; set; }
        public int TabsPerRow { get; set; }
        public UltraWinTabs.TextOrientation TextOrientation { get; set; }
        public DefaultableBoolean UseOsThemes { get; set; }

        bool AtBottom => orientation == TabOrientation.BottomLeft || orientation == TabOrientation.BottomRight;
        bool Side => orientation >= TabOrientation.LeftTop;
        bool AtRight => orientation == TabOrientation.RightTop || orientation == TabOrientation.RightBottom;
        int SideWidth => Math.Max(MaxTabWidth > 0 ? MaxTabWidth : 0, 100);

        /// <summary>The area where the selected page is shown.</summary>
        public Rectangle PageArea
        {
            get
            {
                var r = ClientRectangle;
                if (Side) { r.Width -= SideWidth; if (!AtRight) r.X += SideWidth; }
                else { r.Height -= HeaderSize; if (!AtBottom) r.Y += HeaderSize; }
                r.Inflate(-2, -2);
                return r;
            }
        }

        public UltraTab SelectedTab
        {
            get => selected;
            set
            {
                if (value == selected || (value != null && !value.Visible)) return;
                var prev = selected; selected = value;
                ShowSelectedPage();
                if (!initializing) OnSelectedTabChanged(new SelectedTabChangedEventArgs(prev, value));
            }
        }

        internal void TabsChanged() { if (!initializing) { if (selected == null) SelectFirstVisible(false); ShowSelectedPage(); } }
        internal void TabVisibilityChanged(UltraTab tab)
        {
            if (tab == selected && !tab.Visible) SelectFirstVisible(true);
            else if (selected == null) SelectFirstVisible(true);
            Invalidate();
        }
        void SelectFirstVisible(bool raise)
        {
            UltraTab next = null;
            foreach (var t in Tabs) if (t.Visible) { next = t; break; }
            if (next == selected) return;
            var prev = selected; selected = next; ShowSelectedPage();
            if (raise && !initializing) OnSelectedTabChanged(new SelectedTabChangedEventArgs(prev, next));
        }

        void ShowSelectedPage()
        {
            var page = selected?.TabPage;
            var area = PageArea;
            foreach (var t in Tabs)
                if (t.TabPage != null && t.TabPage != page) t.TabPage.Visible = false;
            if (page != null)
            {
                if (page.Parent != this) Controls.Add(page);
                page.Bounds = area; page.Visible = true; page.BringToFront();
            }
            // The shared controls page is always hidden in this stub, whereas the library shows
            // its controls on every tab page.
            if (SharedControlsPage != null) SharedControlsPage.Visible = false;
            Invalidate();
        }
        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            var page = selected?.TabPage;
            if (page != null && page.Parent == this) page.Bounds = PageArea;
        }

        public void BeginInit() { initializing = true; }
        public void EndInit()
        {
            initializing = false;
            if (selected == null || !selected.Visible) { selected = null; SelectFirstVisible(false); }
            ShowSelectedPage();
        }

        void LayoutTabs(Graphics g)
        {
            tabRects.Clear();
            int pos = 0;
            foreach (var t in Tabs)
            {
                if (!t.Visible) continue;
                var f = FontOf(t);
                Rectangle r;
                if (Side) { r = new Rectangle(AtRight ? Width - SideWidth : 0, pos, SideWidth, HeaderSize); pos += HeaderSize; }
                else
                {
                    // Only SingleRowFixed changes anything here. Every other style, including the
                    // multi-row ones, lays tabs out in one row sized to their text, while the
                    // library wraps tabs into several rows for the MultiRow styles.
                    int w = TabLayoutStyle == TabLayoutStyle.SingleRowFixed && TabSize.Width > 0 ? TabSize.Width : (int)g.MeasureString(t.Text ?? "", f).Width + 16;
                    if (MinTabWidth > 0) w = Math.Max(w, MinTabWidth);
                    if (MaxTabWidth > 0) w = Math.Min(w, MaxTabWidth);
                    r = new Rectangle(pos, AtBottom ? Height - HeaderSize : 0, w, HeaderSize); pos += w;
                }
                tabRects.Add(new KeyValuePair<UltraTab, Rectangle>(t, r));
            }
        }
        Font FontOf(UltraTab t)
        {
            var f = Font;
            if (appearance != null && appearance.HasFont) f = appearance.FontData.Apply(f);
            if (t == selected && selectedApp != null && selectedApp.HasFont) f = selectedApp.FontData.Apply(f);
            return f;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            var headerBack = headerApp != null && !headerApp.BackColor.IsEmpty ? headerApp.BackColor : BackColor;
            var header = Side ? new Rectangle(AtRight ? Width - SideWidth : 0, 0, SideWidth, Height) : new Rectangle(0, AtBottom ? Height - HeaderSize : 0, Width, HeaderSize);
            using (var b = new SolidBrush(headerBack)) g.FillRectangle(b, header);
            LayoutTabs(g);
            foreach (var kv in tabRects)
            {
                var t = kv.Key; var r = kv.Value; bool sel = t == selected;
                Color back = SystemColors.Control, fore = ForeColor;
                foreach (var a in new[] { appearance, t.Appearance, sel ? selectedApp : null })
                {
                    if (a == null) continue;
                    if (!a.BackColor.IsEmpty) back = a.BackColor;
                    if (!a.ForeColor.IsEmpty) fore = a.ForeColor;
                }
                if (sel && back == SystemColors.Control) back = SystemColors.Window;
                using (var b = new SolidBrush(back)) g.FillRectangle(b, r);
                g.DrawRectangle(sel ? SystemPens.ControlDarkDark : SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1);
                TextRenderer.DrawText(g, t.Text ?? "", FontOf(t), r, fore, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.SingleLine);
            }
            var pa = PageArea; pa.Inflate(1, 1);
            g.DrawRectangle(SystemPens.ControlDark, pa.X, pa.Y, pa.Width - 1, pa.Height - 1);
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            foreach (var kv in tabRects) if (kv.Value.Contains(e.Location) ) { SelectedTab = kv.Key; break; }
        }
    }
}
