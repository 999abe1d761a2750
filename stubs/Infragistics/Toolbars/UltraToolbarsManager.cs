// Stand-in for Infragistics.Win.UltraWinToolbars (UltraToolbarsManager, UltraToolbarsDockArea, UltraToolbar, ButtonTool, PopupMenuTool, SharedProps ...): toolbars shown as WinForms ToolStrips/MenuStrips, ToolClick raised with the tool's Key.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinToolbars
{
    public enum DockedPosition { Top, Bottom, Left, Right, Floating }
    public enum ToolDisplayStyle { Default, ImageOnlyOnToolbars, TextOnlyInMenus, TextOnlyAlways, ImageAndText, DefaultForToolType }
    public enum RuntimeCustomizationOptions { None = 0, All = -1 }

    public class AppearancesSmall
    {
        Appearance appearance, header;
        internal event EventHandler Changed;
        void Raise(object s, EventArgs e) => Changed?.Invoke(this, EventArgs.Empty);
        public Appearance Appearance { get => appearance ?? Appearance.Swap(ref appearance, null, Raise); set => Appearance.Swap(ref appearance, value, Raise); }
        public Appearance HeaderAppearance { get => header ?? (header = new Appearance()); set => header = value; }
    }
    public class AppearancesLarge
    {
        Appearance appearance, hot;
        internal event EventHandler Changed;
        void Raise(object s, EventArgs e) => Changed?.Invoke(this, EventArgs.Empty);
        public Appearance Appearance { get => appearance ?? Appearance.Swap(ref appearance, null, Raise); set => Appearance.Swap(ref appearance, value, Raise); }
        public Appearance HotTrackAppearance { get => hot ?? (hot = new Appearance()); set => hot = value; }
    }

    /// <summary>Properties shared by every instance of a tool key (caption, image, visibility).</summary>
    public class SharedProps
    {
        string caption; bool visible = true; ToolDisplayStyle style;
        internal event EventHandler Changed;
        internal SharedProps() { AppearancesSmall.Changed += (s, e) => Raise(); }
        void Raise() => Changed?.Invoke(this, EventArgs.Empty);
        public string Caption { get => caption; set { caption = value; Raise(); } }
        public string CustomizerCaption { get; set; }
        public bool Visible { get => visible; set { visible = value; Raise(); } }
        public ToolDisplayStyle DisplayStyle { get => style; set { style = value; Raise(); } }
        public AppearancesSmall AppearancesSmall { get; } = new AppearancesSmall();
    }

    public class InstanceProps
    {
        internal event EventHandler Changed;
        DefaultableBoolean visible;
        public DefaultableBoolean Visible { get => visible; set { visible = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public bool RecentlyUsed { get; set; }
    }

    public abstract class ToolBase
    {
        protected ToolBase(string key) { Key = key; SharedPropsInternal = new SharedProps(); }
        public string Key { get; }
        /// <summary>The props this instance was created with (the designer fills these for root tools).</summary>
        public SharedProps SharedPropsInternal { get; }
        /// <summary>The shared props of the manager's root tool with this key.</summary>
        public SharedProps SharedProps => Manager?.RootTool(Key)?.SharedPropsInternal ?? SharedPropsInternal;
        public InstanceProps InstanceProps { get; } = new InstanceProps();
        internal UltraToolbarsManager Manager { get; set; }
    }

    public class ButtonTool : ToolBase { public ButtonTool(string key) : base(key) { } }
    public class PopupMenuTool : ToolBase
    {
        public PopupMenuTool(string key) : base(key) { Tools = new ToolsCollection(null); }
        public ToolsCollection Tools { get; }
    }

    public class ToolsCollection : IEnumerable<ToolBase>
    {
        readonly List<ToolBase> list = new List<ToolBase>();
        readonly UltraToolbarsManager owner;
        internal ToolsCollection(UltraToolbarsManager owner) { this.owner = owner; }
        public ToolBase this[string key] => list.Find(t => t.Key == key) ?? throw new KeyNotFoundException("Tool '" + key + "' does not exist.");
        public void AddRange(ToolBase[] tools) { list.AddRange(tools); owner?.Rebuild(); }
        public IEnumerator<ToolBase> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    public class UltraToolbar
    {
        bool visible = true;
        /// <summary>
        /// No manager is passed, so tools added to this collection after the toolbar is added to a
        /// manager are not shown until something calls Rebuild, unlike the library, which updates
        /// the displayed toolbar.
        /// </summary>
        public UltraToolbar(string key) { Key = key; Text = key; NonInheritedTools = new ToolsCollection(null); }
        public string Key { get; }
        public string Text { get; set; }
        public int DockedColumn { get; set; }
        public int DockedRow { get; set; }
        public Point FloatingLocation { get; set; }
        public Size FloatingSize { get; set; }
        public bool IsMainMenuBar { get; set; }
        public ToolsCollection NonInheritedTools { get; }
        internal UltraToolbarsManager Manager { get; set; }
        public bool Visible { get => visible; set { visible = value; Manager?.Rebuild(); } }
    }

    public class ToolbarsCollection : IEnumerable<UltraToolbar>
    {
        readonly List<UltraToolbar> list = new List<UltraToolbar>();
        readonly UltraToolbarsManager owner;
        internal ToolbarsCollection(UltraToolbarsManager owner) { this.owner = owner; }
        public UltraToolbar this[int index] => list[index];
        public void AddRange(UltraToolbar[] toolbars) { foreach (var t in toolbars) t.Manager = owner; list.AddRange(toolbars); owner.Rebuild(); }
        public IEnumerator<UltraToolbar> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    /// <summary>
    /// Only stored: nothing in this stub reads these, whereas the library uses them to allow or
    /// block docking, floating, hiding and customizing toolbars.
    /// </summary>
    public class ToolbarSettings
    {
        public DefaultableBoolean AllowCustomize { get; set; }
        public DefaultableBoolean AllowDockBottom { get; set; }
        public DefaultableBoolean AllowDockLeft { get; set; }
        public DefaultableBoolean AllowDockRight { get; set; }
        public DefaultableBoolean AllowDockTop { get; set; }
        public DefaultableBoolean AllowFloating { get; set; }
        public DefaultableBoolean AllowHiding { get; set; }
        public TextPlacement CaptionPlacement { get; set; }
        public DefaultableBoolean FillEntireRow { get; set; }
    }

    /// <summary>
    /// Only stored: menu items here keep the default ToolStrip look, unlike the library, which
    /// draws hot-tracked items and the icon area with these appearances.
    /// </summary>
    public class MenuSettings
    {
        public Appearance HotTrackAppearance { get; set; } = new Appearance();
        public Appearance IconAreaAppearance { get; set; } = new Appearance();
    }

    public class ToolClickEventArgs : EventArgs
    {
        public ToolClickEventArgs(ToolBase tool) { Tool = tool; }
        public ToolBase Tool { get; }
    }
    public delegate void ToolClickEventHandler(object sender, ToolClickEventArgs e);

    /// <summary>The area at one side of the container where docked toolbars are shown.</summary>
    public class UltraToolbarsDockArea : Control
    {
        DockedPosition pos; UltraToolbarsManager manager;
        public DockedPosition DockedPosition
        {
            get => pos;
            set { pos = value; Dock = value == DockedPosition.Top ? DockStyle.Top : value == DockedPosition.Bottom ? DockStyle.Bottom : value == DockedPosition.Left ? DockStyle.Left : DockStyle.Right; }
        }
        public UltraToolbarsManager ToolbarsManager { get => manager; set { manager = value; value?.AddDockArea(this); } }
    }

    public class UltraToolbarsManager : Component, ISupportInitialize
    {
        readonly List<UltraToolbarsDockArea> areas = new List<UltraToolbarsDockArea>();
        readonly List<ToolStrip> strips = new List<ToolStrip>();
        Control container; bool initializing, visible = true;

        public UltraToolbarsManager() { Tools = new ToolsCollection(this); Toolbars = new ToolbarsCollection(this); }
        public UltraToolbarsManager(IContainer container) : this() { container?.Add(this); }

        public event ToolClickEventHandler ToolClick;
        protected virtual void OnToolClick(ToolClickEventArgs e) => ToolClick?.Invoke(this, e);

        public ToolsCollection Tools { get; }
        public ToolbarsCollection Toolbars { get; }
        public ToolbarSettings ToolbarSettings { get; } = new ToolbarSettings();
        public MenuSettings MenuSettings { get; } = new MenuSettings();
        public Appearance Appearance { get; set; } = new Appearance();
        public Control DockWithinContainer { get => container; set { container = value; Rebuild(); } }
        public Type DockWithinContainerBaseType { get; set; }
        /// <summary>
        /// Ignored, as are InstanceProps.RecentlyUsed and ShowFullMenusDelay: menus here always
        /// list every available tool, while the library can hide tools not recently used until the
        /// menu expands.
        /// </summary>
        public DefaultableBoolean AlwaysShowMenusExpanded { get; set; }
        public int DesignerFlags { get; set; }
        public bool LockToolbars { get; set; }
        public RuntimeCustomizationOptions RuntimeCustomizationOptions { get; set; }
        public int ShowFullMenusDelay { get; set; }
        public DefaultableBoolean ShowMenuShadows { get; set; }
        public bool ShowQuickCustomizeButton { get; set; }
        public bool ShowToolTips { get; set; }
        /// <summary>
        /// Ignored: images always come from AppearancesSmall in Apply, and AppearancesLarge is
        /// never read, whereas the library shows large images on toolbars when this is true.
        /// </summary>
        public bool UseLargeImagesOnToolbar { get; set; }
        public DefaultableBoolean UseOsThemes { get; set; }
        public bool Visible { get => visible; set { visible = value; foreach (var s in strips) s.Visible = value; } }

        internal ToolBase RootTool(string key) { foreach (var t in Tools) if (t.Key == key) return t; return null; }
        internal void AddDockArea(UltraToolbarsDockArea a) { if (!areas.Contains(a)) areas.Add(a); Rebuild(); }

        public void BeginInit() { initializing = true; }
        public void EndInit() { initializing = false; Rebuild(); }

        /// <summary>(Re)creates the ToolStrips of the toolbars in the dock areas (or the container).</summary>
        internal void Rebuild()
        {
            if (initializing) return;
            foreach (var t in Tools) { t.Manager = this; t.SharedPropsInternal.Changed -= OnPropsChanged; t.SharedPropsInternal.Changed += OnPropsChanged; }
            foreach (var s in strips) { s.Parent?.Controls.Remove(s); s.Dispose(); }
            strips.Clear();
            foreach (var tb in Toolbars)
            {
                ToolStrip strip = tb.IsMainMenuBar ? new MenuStrip() : new ToolStrip { GripStyle = ToolStripGripStyle.Hidden };
                strip.Text = tb.Text; strip.Visible = visible && tb.Visible; strip.Dock = DockStyle.Fill;
                foreach (var tool in tb.NonInheritedTools) strip.Items.Add(MakeItem(tool, !tb.IsMainMenuBar));
                // Every toolbar goes to the first Top dock area that is not disposed, ignoring
                // DockedColumn, DockedRow and floating settings. The library places each toolbar
                // by its own docked position.
                var area = areas.Find(a => a.DockedPosition == DockedPosition.Top && !a.IsDisposed);
                if (area != null)
                {
                    if (strip.Dock == DockStyle.Fill && (area.Dock == DockStyle.Left || area.Dock == DockStyle.Right)) { strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow; area.Width = Math.Max(area.Width, strip.PreferredSize.Width); }
                    else area.Height = Math.Max(area.Height, strip.PreferredSize.Height);
                    area.Controls.Add(strip);
                }
                else if (container != null) { strip.Dock = DockStyle.Top; container.Controls.Add(strip); }
                strips.Add(strip);
            }
        }

        void OnPropsChanged(object sender, EventArgs e) { foreach (var s in strips) Refresh(s.Items); }
        static void Refresh(ToolStripItemCollection items)
        {
            foreach (ToolStripItem it in items)
            {
                if (it.Tag is ToolBase t) Apply(it, t, it.Owner is ToolStrip ts && !(ts is MenuStrip) && !(ts is ToolStripDropDown));
                if (it is ToolStripDropDownItem dd) Refresh(dd.DropDownItems);
            }
        }

        static void Apply(ToolStripItem item, ToolBase tool, bool onToolbar)
        {
            var sp = tool.SharedProps;
            item.Text = sp.Caption ?? tool.Key;
            item.Image = sp.AppearancesSmall.Appearance.ImageResolved;
            item.Available = sp.Visible && tool.InstanceProps.Visible != DefaultableBoolean.False;
            item.DisplayStyle = sp.DisplayStyle == ToolDisplayStyle.TextOnlyAlways || item.Image == null ? ToolStripItemDisplayStyle.Text
                : sp.DisplayStyle == ToolDisplayStyle.ImageOnlyOnToolbars && onToolbar ? ToolStripItemDisplayStyle.Image : ToolStripItemDisplayStyle.ImageAndText;
        }

        ToolStripItem MakeItem(ToolBase tool, bool onToolbar)
        {
            tool.Manager = this;
            ToolStripItem item;
            var root = RootTool(tool.Key) ?? tool;
            if (root is PopupMenuTool pm)
            {
                ToolStripDropDownItem dd = onToolbar ? (ToolStripDropDownItem)new ToolStripDropDownButton() : new ToolStripMenuItem();
                foreach (var sub in pm.Tools) dd.DropDownItems.Add(MakeItem(sub, false));
                item = dd;
            }
            else
            {
                item = onToolbar ? (ToolStripItem)new ToolStripButton() : new ToolStripMenuItem();
                item.Click += (s, e) => OnToolClick(new ToolClickEventArgs(root));
            }
            item.Tag = tool;
            Apply(item, tool, onToolbar);
            return item;
        }

        /// <summary>Shows the popup menu tool <paramref name="key"/> at <paramref name="location"/> of <paramref name="control"/>.</summary>
        internal void ShowPopup(string key, Control control, Point location)
        {
            if (!(RootTool(key) is PopupMenuTool pm)) return;
            var menu = new ContextMenuStrip();
            foreach (var sub in pm.Tools) menu.Items.Add(MakeItem(sub, false));
            menu.Closed += (s, e) => control.BeginInvoke((Action)menu.Dispose);
            menu.Show(control, location);
        }
    }
}
