// Stand-in for Infragistics.Win.UltraWinExplorerBar (UltraExplorerBar, groups, items, settings, ItemClick): a vertical list of group headers and item buttons.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Win.UltraWinToolbars;

namespace Infragistics.Win.UltraWinExplorerBar
{
    public enum ItemDragStyle { Default, Disallow, WithinGroup, AcrossGroups }
    public enum GroupStyle { Default, ListView, ControlContainer, LargeImages, SmallImages }
    public enum ItemHotTrackStyle { Default, None, Underline, HighlightEntireItem }
    public enum UltraExplorerBarStyle { ExplorerBar, Listbar, OutlookNavigationPane, Toolbox, VisualStudio2005Toolbox }

    public class UltraExplorerBarItemSettings
    {
        internal event EventHandler Changed;
        internal UltraExplorerBarItemSettings() { AppearancesSmall.Changed += (s, e) => Changed?.Invoke(this, e); AppearancesLarge.Changed += (s, e) => Changed?.Invoke(this, e); }
        public AppearancesSmall AppearancesSmall { get; } = new AppearancesSmall();
        public AppearancesLarge AppearancesLarge { get; } = new AppearancesLarge();
        public ItemDragStyle AllowDragCopy { get; set; }
        public ItemDragStyle AllowDragMove { get; set; }
        public DefaultableBoolean AllowEdit { get; set; }
        public DefaultableBoolean HotTracking { get; set; }
        public ItemHotTrackStyle HotTrackStyle { get; set; }
    }

    public class UltraExplorerBarGroupSettings
    {
        public AppearancesSmall AppearancesSmall { get; } = new AppearancesSmall();
        public DefaultableBoolean AllowDrag { get; set; }
        public DefaultableBoolean AllowEdit { get; set; }
        public DefaultableBoolean AllowItemDrop { get; set; }
        public DefaultableBoolean AllowItemUncheck { get; set; }
        public DefaultableBoolean HeaderVisible { get; set; }
        public Margins ItemAreaInnerMargins { get; } = new Margins();
        public DefaultableBoolean ShowExpansionIndicator { get; set; }
        public GroupStyle Style { get; set; }
    }

    public class UltraExplorerBarItem
    {
        string text; bool visible = true;
        internal event EventHandler Changed;
        public UltraExplorerBarItem() { Settings.Changed += (s, e) => Raise(); }
        void Raise() => Changed?.Invoke(this, EventArgs.Empty);
        public string Key { get; set; }
        public string Text { get => text; set { text = value; Raise(); } }
        public string ToolTipText { get; set; }
        public bool Visible { get => visible; set { visible = value; Raise(); } }
        public object Tag { get; set; }
        public UltraExplorerBarItemSettings Settings { get; } = new UltraExplorerBarItemSettings();
    }

    public class UltraExplorerBarItemsCollection : IEnumerable<UltraExplorerBarItem>
    {
        readonly List<UltraExplorerBarItem> list = new List<UltraExplorerBarItem>();
        internal event EventHandler Changed;
        public UltraExplorerBarItem this[int index] => list[index];
        public UltraExplorerBarItem this[string key] => list.Find(i => i.Key == key);
        public int Count => list.Count;
        public void AddRange(UltraExplorerBarItem[] items) { list.AddRange(items); Changed?.Invoke(this, EventArgs.Empty); }
        public IEnumerator<UltraExplorerBarItem> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    public class UltraExplorerBarGroup
    {
        public string Key { get; set; }
        /// <summary>
        /// Setting Text on a group that is already shown does not update its header here, because
        /// the group raises no change event, unlike the real control, which shows the new text.
        /// </summary>
        public string Text { get; set; }
        public UltraExplorerBarItemsCollection Items { get; } = new UltraExplorerBarItemsCollection();
    }

    public class UltraExplorerBarGroupsCollection : IEnumerable<UltraExplorerBarGroup>
    {
        readonly List<UltraExplorerBarGroup> list = new List<UltraExplorerBarGroup>();
        internal event EventHandler Changed;
        public UltraExplorerBarGroup this[int index] => list[index];
        public UltraExplorerBarGroup this[string key] => list.Find(g => g.Key == key);
        public int Count => list.Count;
        public void AddRange(UltraExplorerBarGroup[] groups) { list.AddRange(groups); foreach (var g in groups) g.Items.Changed += (s, e) => Changed?.Invoke(this, e); Changed?.Invoke(this, EventArgs.Empty); }
        public IEnumerator<UltraExplorerBarGroup> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    public class ItemEventArgs : EventArgs
    {
        public ItemEventArgs(UltraExplorerBarItem item) { Item = item; }
        public UltraExplorerBarItem Item { get; }
    }
    public delegate void ItemClickEventHandler(object sender, ItemEventArgs e);

    public class UltraExplorerBar : Control, ISupportInitialize
    {
        readonly FlowLayoutPanel list = new FlowLayoutPanel { Dock = DockStyle.Fill, FlowDirection = FlowDirection.TopDown, WrapContents = false, AutoScroll = true };
        readonly ToolTip tips = new ToolTip();
        Appearance appearance; bool initializing;

        public UltraExplorerBar() { Controls.Add(list); Groups.Changed += (s, e) => Rebuild(); list.Resize += (s, e) => { foreach (Control c in list.Controls) c.Width = list.ClientSize.Width - 6; }; }

        public event ItemClickEventHandler ItemClick;
        protected virtual void OnItemClick(ItemEventArgs e) => ItemClick?.Invoke(this, e);

        public UltraExplorerBarGroupsCollection Groups { get; } = new UltraExplorerBarGroupsCollection();
        public UltraExplorerBarGroupSettings GroupSettings { get; } = new UltraExplorerBarGroupSettings();
        public UltraExplorerBarItemSettings ItemSettings { get; } = new UltraExplorerBarItemSettings();
        public Appearance Appearance { get => appearance ?? Appearance.Swap(ref appearance, null, ApplyLook); set => Appearance.Swap(ref appearance, value, ApplyLook); }
        void ApplyLook(object s, EventArgs e) => appearance?.ApplyTo(list);
        public Appearance NavigationOverflowButtonAreaAppearance { get; set; } = new Appearance();
        public DefaultableBoolean AcceptsFocus { get; set; }
        /// <summary>
        /// ColumnSpacing, GroupSpacing, ImageSizeSmall, ScrollBarLook, ShowDefaultContextMenu,
        /// Style and UseOsThemes are only stored in this stub, as are most group and item settings;
        /// the real control lays itself out and draws according to them.
        /// </summary>
        public int ColumnSpacing { get; set; }
        public int GroupSpacing { get; set; }
        public Size ImageSizeLarge { get; set; } = new Size(32, 32);
        public Size ImageSizeSmall { get; set; } = new Size(16, 16);
        public UltraWinScrollBar.ScrollBarLook ScrollBarLook { get; set; }
        public bool ShowDefaultContextMenu { get; set; }
        public UltraExplorerBarStyle Style { get; set; }
        public DefaultableBoolean UseOsThemes { get; set; }

        public UltraExplorerBarItem GetItemByKey(string key)
        {
            foreach (var g in Groups) foreach (var i in g.Items) if (i.Key == key) return i;
            return null;
        }

        public void BeginInit() { initializing = true; }
        public void EndInit() { initializing = false; Rebuild(); }

        void Rebuild()
        {
            if (initializing) return;
            list.SuspendLayout();
            foreach (Control c in list.Controls) c.Dispose();
            list.Controls.Clear();
            foreach (var g in Groups)
            {
                // Each group header is a plain label that cannot be clicked to collapse its group,
                // unlike the real control's expandable groups.
                if (GroupSettings.HeaderVisible != DefaultableBoolean.False && !string.IsNullOrEmpty(g.Text))
                    list.Controls.Add(new Label { Text = g.Text, AutoSize = false, Height = 22, Width = list.ClientSize.Width - 6, Font = new Font(Font, FontStyle.Bold), TextAlign = ContentAlignment.MiddleLeft });
                foreach (var item in g.Items)
                {
                    var b = new Button { Width = list.ClientSize.Width - 6, Height = 40, FlatStyle = FlatStyle.Flat, TextAlign = ContentAlignment.MiddleLeft, TextImageRelation = TextImageRelation.ImageBeforeText, Tag = item };
                    b.FlatAppearance.BorderSize = 0;
                    var it = item;
                    b.Click += (s, e) => OnItemClick(new ItemEventArgs(it));
                    it.Changed -= ItemChanged; it.Changed += ItemChanged;
                    ShowItem(b, it);
                    list.Controls.Add(b);
                }
            }
            list.ResumeLayout();
        }
        void ItemChanged(object sender, EventArgs e) { foreach (Control c in list.Controls) if (c.Tag == sender) ShowItem((Button)c, (UltraExplorerBarItem)sender); }
        void ShowItem(Button b, UltraExplorerBarItem it)
        {
            b.Text = it.Text; b.Visible = it.Visible;
            var img = it.Settings.AppearancesLarge.Appearance.ImageResolved ?? it.Settings.AppearancesSmall.Appearance.ImageResolved;
            // Every item image is scaled to ImageSizeLarge, even when it comes from the small
            // appearance, whereas the real control can show small images at ImageSizeSmall.
            b.Image = img == null ? null : new Bitmap(img, ImageSizeLarge);
            if (!string.IsNullOrEmpty(it.ToolTipText)) tips.SetToolTip(b, it.ToolTipText);
        }
    }
}
