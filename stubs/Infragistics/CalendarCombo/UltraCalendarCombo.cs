// Stand-in for Infragistics.Win.UltraWinSchedule.UltraCalendarCombo and the UltraWinSchedule.CalendarCombo types (DateButton(s), KeyActionMapping(s)): a date text box with a drop-down month calendar; Value is a Date or Nothing.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using Infragistics.Win.UltraWinSchedule.CalendarCombo;

namespace Infragistics.Win.UltraWinSchedule
{
    public enum DateButtonType { Custom, GoToToday, Today }

    public class UltraCalendarCombo : Control, ISupportInitialize
    {
        readonly TextBox box = new TextBox { Dock = DockStyle.Fill, BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D };
        readonly Button drop = new Button { Dock = DockStyle.Right, Width = 18, Text = "▼", TabStop = false, FlatStyle = FlatStyle.Flat, Font = new Font(FontFamily.GenericSansSerif, 6f) };
        ToolStripDropDown popup;
        object value; string format, nullLabel = ""; bool readOnly, showing, initializing; Appearance appearance; UIElementBorderStyle borderStyle;

        public UltraCalendarCombo()
        {
            SetStyle(ControlStyles.Selectable, false);
            Controls.Add(box); Controls.Add(drop);
            drop.FlatAppearance.BorderSize = 0;
            drop.Click += (s, e) => DroppedDown = !DroppedDown;
            box.Leave += (s, e) => CommitText();
            box.KeyDown += (s, e) =>
            {
                if (e.KeyCode == Keys.Enter) CommitText();
                var m = KeyActionMappings.Find(e.KeyData, DroppedDown ? CalendarComboState.DroppedDown : CalendarComboState.NormalMode | CalendarComboState.Editing);
                if (m != null) { Perform(m.ActionCode); e.Handled = true; }
                if (!e.Handled) OnKeyDown(e);
            };
            box.KeyPress += (s, e) => OnKeyPress(e);
            box.KeyUp += (s, e) => OnKeyUp(e);
            box.GotFocus += (s, e) => OnGotFocus(e);
            box.LostFocus += (s, e) => OnLostFocus(e);
            box.TextChanged += (s, e) => OnTextChanged(e);
            ShowValue();
        }
        protected override Size DefaultSize => new Size(120, 21);
        protected override void OnGotFocus(EventArgs e) { if (!box.Focused) box.Focus(); base.OnGotFocus(e); }

        public event EventHandler ValueChanged;
        protected virtual void OnValueChanged(EventArgs e) { if (!initializing) ValueChanged?.Invoke(this, e); }

        /// <summary>The date (a Date) or Nothing when empty; Nothing, DBNull, "" and a Date that is Nothing (Date.MinValue, as the
        /// forms' Date fields hold a NULL column) clear it, a String is parsed.</summary>
        public object Value
        {
            get => value;
            set
            {
                object v = null;
                if (value is DateTime d) { if (d != DateTime.MinValue) v = d; }
                else if (value is string s) { if (DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, out var p)) v = p; }
                else if (value != null && !(value is DBNull)) v = Convert.ToDateTime(value, CultureInfo.CurrentCulture);
                if (Equals(v, this.value)) { ShowValue(); return; }
                this.value = v; ShowValue(); OnValueChanged(EventArgs.Empty);
            }
        }
        public override string Text { get => box.Text; set { Value = value; } }
        public override Color BackColor { get => base.BackColor; set { base.BackColor = value; box.BackColor = value; } }
        public new bool Focus() => box.Focus();

        public string Format { get => format; set { format = value; ShowValue(); } }
        public string NullDateLabel { get => nullLabel; set { nullLabel = value ?? ""; ShowValue(); } }
        public bool ReadOnly { get => readOnly; set { readOnly = value; box.ReadOnly = value; drop.Enabled = !value; } }
        public bool AutoSelect { get; set; }
        public bool AutoSelectionUpdate { get; set; }
        public UIElementBorderStyle BorderStyle { get => borderStyle; set { borderStyle = value; box.BorderStyle = value == UIElementBorderStyle.None ? System.Windows.Forms.BorderStyle.None : value == UIElementBorderStyle.Solid ? System.Windows.Forms.BorderStyle.FixedSingle : System.Windows.Forms.BorderStyle.Fixed3D; } }
        /// <summary>
        /// Month and year scroll button visibility is only stored in this stub: the drop-down
        /// always draws its two month arrows and never any year buttons, whereas the library's
        /// control shows or hides these buttons by these settings.
        /// </summary>
        public DefaultableBoolean MonthScrollButtonsVisible { get; set; }
        public DefaultableBoolean YearScrollButtonsVisible { get; set; }
        /// <summary>
        /// MonthScrollChange is never read here, so the arrows and PageUp/PageDown in the drop-down
        /// always move by one month, unlike the library's control, which scrolls by this many
        /// months.
        /// </summary>
        public int MonthScrollChange { get; set; } = 1;
        public int NonAutoSizeHeight { get; set; }
        public bool UseAlternateSelectedDateRanges { get; set; }
        public DefaultableBoolean UseOsThemes { get; set; }
        /// <summary>
        /// Week numbers are never drawn in this stub, whatever this is set to; the library's
        /// control adds a week-number column when it is true.
        /// </summary>
        public bool WeekNumbersVisible { get; set; }
        public DateButtonsCollection DateButtons { get; } = new DateButtonsCollection();
        public CalendarComboKeyActionMappings KeyActionMappings { get; } = new CalendarComboKeyActionMappings();
        public Appearance Appearance { get => appearance ?? Appearance.Swap(ref appearance, null, ApplyLook); set => Appearance.Swap(ref appearance, value, ApplyLook); }
        void ApplyLook(object s, EventArgs e) => appearance?.ApplyTo(box);

        void ShowValue()
        {
            showing = true;
            try { box.Text = value is DateTime d ? d.ToString(string.IsNullOrEmpty(format) ? "d" : format, CultureInfo.CurrentCulture) : nullLabel; }
            finally { showing = false; }
        }

        void CommitText()
        {
            if (showing || readOnly) return;
            var t = box.Text.Trim();
            if (t.Length == 0 || t == nullLabel) { Value = null; return; }
            if (!string.IsNullOrEmpty(format) && DateTime.TryParseExact(t, format, CultureInfo.CurrentCulture, DateTimeStyles.None, out var exact)) Value = exact;
            else if (DateTime.TryParse(t.TrimEnd('.'), CultureInfo.CurrentCulture, DateTimeStyles.None, out var d)) Value = value is DateTime old ? d.Date + (d.TimeOfDay == TimeSpan.Zero ? old.TimeOfDay : d.TimeOfDay) : d;
            else ShowValue();
        }

        /// <summary>Opens or closes the drop-down calendar (with the date buttons under it).</summary>
        public bool DroppedDown
        {
            get => popup != null && popup.Visible;
            set
            {
                if (!value) { popup?.Close(); return; }
                if (readOnly || DroppedDown || !IsHandleCreated) return;
                var grid = new MonthGrid(this.value is DateTime cur ? cur.Date : DateTime.Today) { Font = Font, Location = Point.Empty };
                grid.Picked += Pick;
                grid.KeyDown += (s, e) =>
                {
                    var m = KeyActionMappings.Find(e.KeyData, CalendarComboState.DroppedDown);
                    if (m != null) { Perform(m.ActionCode); e.Handled = true; }
                };
                var panel = new Panel { Margin = Padding.Empty, Font = Font };
                panel.Controls.Add(grid);
                int x = 2, h = grid.Height;
                foreach (var db in DateButtons)
                {
                    var b = new Button { Text = db.Caption ?? db.Type.ToString(), Location = new Point(x, grid.Height + 2), Height = 24 };
                    panel.Controls.Add(b);
                    b.Width = TextRenderer.MeasureText(b.Text, b.Font).Width + 16;
                    var btn = db;
                    b.Click += (s, e) => Pick(btn.Type == DateButtonType.Custom ? btn.Date : DateTime.Today);
                    x += b.Width + 2; h = grid.Height + 28;
                }
                panel.Size = new Size(Math.Max(grid.Width, x), h);
                // one drop-down, refilled at each opening and never disposed: Mono keeps a closed drop-down as the keyboard
                // capture until the next click or focus change dismisses it, and a disposed one there fails every next message
                if (popup == null) { popup = new ToolStripDropDown { Padding = Padding.Empty, AutoSize = false }; popup.Closed += (s, e) => box.Focus(); }
                foreach (var old in popup.Items.Cast<ToolStripItem>().ToList()) { popup.Items.Remove(old); old.Dispose(); }
                popup.Size = panel.Size + new Size(2, 2);
                popup.Items.Add(new ToolStripControlHost(panel) { Padding = Padding.Empty, Margin = Padding.Empty, AutoSize = false, Size = panel.Size });
                popup.Show(this, new Point(0, Height));
                grid.Focus();
            }
        }

        void Perform(CalendarComboAction a)
        {
            switch (a)
            {
                case CalendarComboAction.OpenDropDown: DroppedDown = true; break;
                case CalendarComboAction.CloseDropDown: DroppedDown = false; break;
                case CalendarComboAction.ToggleDropDown: DroppedDown = !DroppedDown; break;
                case CalendarComboAction.NextDay: if (value is DateTime n) Value = n.AddDays(1); break;
                case CalendarComboAction.PreviousDay: if (value is DateTime p) Value = p.AddDays(-1); break;
                case CalendarComboAction.SelectToday: Value = DateTime.Today; break;
            }
        }

        void Pick(DateTime date)
        {
            Value = value is DateTime old && old.TimeOfDay != TimeSpan.Zero ? date.Date + old.TimeOfDay : date.Date;
            popup?.Close();
        }

        public void BeginInit() { initializing = true; }
        public void EndInit() { initializing = false; }
    }
}

namespace Infragistics.Win.UltraWinSchedule
{
    /// <summary>The drop-down month: a header with month arrows, the week-day names and 6 weeks of days.</summary>
    internal sealed class MonthGrid : Control
    {
        const int Cell = 26, Head = 24;
        DateTime month, selected;
        public event Action<DateTime> Picked;
        public MonthGrid(DateTime date)
        {
            selected = date; month = new DateTime(date.Year, date.Month, 1);
            SetStyle(ControlStyles.Selectable | ControlStyles.UserPaint | ControlStyles.ResizeRedraw, true);
            Size = new Size(Cell * 7, Head * 2 + Cell * 6); BackColor = SystemColors.Window;
        }
        DateTime First { get { var fd = CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek; int back = ((int)month.DayOfWeek - (int)fd + 7) % 7; return month.AddDays(-(back == 0 ? 7 : back)); } }
        protected override void OnPaint(PaintEventArgs e)
        {
            var g = e.Graphics; var dtf = CultureInfo.CurrentCulture.DateTimeFormat;
            g.FillRectangle(SystemBrushes.ActiveCaption, 0, 0, Width, Head);
            TextRenderer.DrawText(g, "◄", Font, new Rectangle(0, 0, Cell, Head), SystemColors.ActiveCaptionText);
            TextRenderer.DrawText(g, "►", Font, new Rectangle(Width - Cell, 0, Cell, Head), SystemColors.ActiveCaptionText);
            TextRenderer.DrawText(g, month.ToString("MMMM yyyy", CultureInfo.CurrentCulture), Font, new Rectangle(Cell, 0, Width - 2 * Cell, Head), SystemColors.ActiveCaptionText);
            for (int i = 0; i < 7; i++)
                TextRenderer.DrawText(g, dtf.AbbreviatedDayNames[((int)dtf.FirstDayOfWeek + i) % 7], Font, new Rectangle(i * Cell, Head, Cell, Head), SystemColors.GrayText);
            var d = First;
            for (int i = 0; i < 42; i++, d = d.AddDays(1))
            {
                var r = new Rectangle(i % 7 * Cell, Head * 2 + i / 7 * Cell, Cell, Cell);
                if (d == selected) g.FillRectangle(SystemBrushes.Highlight, r);
                if (d == DateTime.Today) g.DrawRectangle(Pens.Red, r.X, r.Y, r.Width - 1, r.Height - 1);
                TextRenderer.DrawText(g, d.Day.ToString(), Font, r, d == selected ? SystemColors.HighlightText : d.Month == month.Month ? ForeColor : SystemColors.GrayText);
            }
        }
        void Go(DateTime d) { selected = d; month = new DateTime(d.Year, d.Month, 1); Invalidate(); }
        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e); Focus();
            if (e.Y < Head) { if (e.X < Cell) { month = month.AddMonths(-1); Invalidate(); } else if (e.X > Width - Cell) { month = month.AddMonths(1); Invalidate(); } return; }
            if (e.Y < Head * 2) return;
            int i = (e.Y - Head * 2) / Cell * 7 + e.X / Cell;
            if (i >= 0 && i < 42) Picked?.Invoke(First.AddDays(i));
        }
        protected override bool IsInputKey(Keys k) => (k & Keys.KeyCode) >= Keys.Left && (k & Keys.KeyCode) <= Keys.Down || (k & Keys.KeyCode) == Keys.Enter || base.IsInputKey(k);
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.Handled) return;
            switch (e.KeyCode)
            {
                case Keys.Left: Go(selected.AddDays(-1)); break;
                case Keys.Right: Go(selected.AddDays(1)); break;
                case Keys.Up: Go(selected.AddDays(-7)); break;
                case Keys.Down: Go(selected.AddDays(7)); break;
                case Keys.PageUp: Go(selected.AddMonths(-1)); break;
                case Keys.PageDown: Go(selected.AddMonths(1)); break;
                case Keys.Enter: Picked?.Invoke(selected); break;
                default: return;
            }
            e.Handled = true;
        }
    }
}

namespace Infragistics.Win.UltraWinSchedule.CalendarCombo
{
    public enum CalendarComboState { NormalMode = 1, DroppedDown = 2, Editing = 4 }
    public enum CalendarComboAction { OpenDropDown, CloseDropDown, ToggleDropDown, NextDay, PreviousDay, SelectToday }

    public class DateButton
    {
        public DateButton() { }
        public DateButton(DateButtonType type, string caption) { Type = type; Caption = caption; }
        public string Caption { get; set; }
        public DateTime Date { get; set; } = DateTime.Today;
        public DateButtonType Type { get; set; }
    }

    public class DateButtonsCollection : IEnumerable<DateButton>
    {
        readonly List<DateButton> list = new List<DateButton>();
        public DateButton this[int index] => list[index];
        public int Count => list.Count;
        public object Add(DateButton button) { list.Add(button); return button; }
        public object Add(DateButtonType type, string caption) => Add(new DateButton(type, caption));
        public void Clear() => list.Clear();
        public IEnumerator<DateButton> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    public class KeyActionMapping
    {
        public KeyActionMapping(Keys keyCode, CalendarComboAction actionCode, CalendarComboState stateDisallowed, CalendarComboState stateRequired, SpecialKeys specialKeysDisallowed, SpecialKeys specialKeysRequired)
        { KeyCode = keyCode; ActionCode = actionCode; StateDisallowed = stateDisallowed; StateRequired = stateRequired; SpecialKeysDisallowed = specialKeysDisallowed; SpecialKeysRequired = specialKeysRequired; }
        public Keys KeyCode { get; }
        public CalendarComboAction ActionCode { get; }
        public CalendarComboState StateDisallowed { get; }
        public CalendarComboState StateRequired { get; }
        public SpecialKeys SpecialKeysDisallowed { get; }
        public SpecialKeys SpecialKeysRequired { get; }
    }

    public class CalendarComboKeyActionMappings : IEnumerable<KeyActionMapping>
    {
        /// <summary>
        /// This stub starts with only these three mappings (F4 without Alt, Alt+Down and Alt+Up),
        /// while the library's collection starts with many more default mappings.
        /// </summary>
        readonly List<KeyActionMapping> list = new List<KeyActionMapping>
        {
            new KeyActionMapping(Keys.F4, CalendarComboAction.ToggleDropDown, 0, 0, SpecialKeys.Alt, SpecialKeys.None),
            new KeyActionMapping(Keys.Down, CalendarComboAction.OpenDropDown, CalendarComboState.DroppedDown, 0, SpecialKeys.None, SpecialKeys.Alt),
            new KeyActionMapping(Keys.Up, CalendarComboAction.CloseDropDown, 0, CalendarComboState.DroppedDown, SpecialKeys.None, SpecialKeys.Alt),
        };
        public int Count => list.Count;
        /// <summary>The first mapping for <paramref name="keyData"/> allowed in <paramref name="state"/>.</summary>
        internal KeyActionMapping Find(Keys keyData, CalendarComboState state)
        {
            var special = ((keyData & Keys.Shift) != 0 ? SpecialKeys.Shift : 0) | ((keyData & Keys.Control) != 0 ? SpecialKeys.Ctrl : 0) | ((keyData & Keys.Alt) != 0 ? SpecialKeys.Alt : 0);
            return list.Find(m => m.KeyCode == (keyData & Keys.KeyCode) && (m.StateDisallowed & state) == 0 && (m.StateRequired & state) == m.StateRequired
                && (m.SpecialKeysDisallowed & special) == 0 && (m.SpecialKeysRequired & special) == m.SpecialKeysRequired);
        }
        public void Add(KeyActionMapping mapping) => list.Add(mapping);
        public void Remove(KeyActionMapping mapping) => list.Remove(mapping);
        /// <summary>Enumerates a copy, so callers may remove mappings while looping.</summary>
        public IEnumerator<KeyActionMapping> GetEnumerator() => list.ToArray().AsEnumerable().GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }
}
