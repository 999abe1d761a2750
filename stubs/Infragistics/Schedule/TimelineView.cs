// Stand-in for Infragistics.Win.UltraWinSchedule.UltraTimelineView and its interval, range and setting types: one row per owner, one column per day.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using IgAppearance = Infragistics.Win.Appearance;

namespace Infragistics.Win.UltraWinSchedule
{
    public enum DateIntervalUnits { Days, Day, Weeks, Week, Months, Month, Years, Year }
    public enum TimelineViewAppointmentDragMode { Default, ToOtherRows, ToDisplaceOthers, ToDisplaceOthersInRow }
    public enum TimelineViewActivityToolTipVisibility { Default, Never, WhenTruncated, Always }
    public enum TimelineViewAppointmentVisibility { Default, Always, VisibleWhenOwnersExpanded, VisibleWhenOwnersCollapsed }
    public enum TimelineViewBarColorIndicatorVisibility { ColorIndicatorHidden, ColorIndicatorVisible }
    public enum TimelineViewColumnAutoSizing { None, FitToColumnWidth }
    public enum TimelineViewColumnSizing { None, ShowIntervalDescriptors }
    public enum TimelineViewHolidayVisibility { Default, Hidden, Shaded }
    public enum TimelineViewOwnerSizing { Default, Fixed }
    public enum TimelineViewOwnerGroupingStyle { Merged, Separate, SeparateWithUnassigned }

    public class TimeInterval { public string HeaderTextFormat { get; set; } }
    /// <summary>
    /// IntervalUnits is stored but never read: the timeline always lays out one column per day,
    /// unlike Infragistics, where the primary interval's units set how much time each column spans.
    /// </summary>
    public class DateInterval : TimeInterval { public DateIntervalUnits IntervalUnits { get; set; } }

    public class TimeIntervalsCollection
    {
        readonly List<TimeInterval> list = new List<TimeInterval>();
        public TimeInterval Add(DateInterval interval) { list.Add(interval); return interval; }
        public TimeInterval this[int index] => list[index];
        internal int Count => list.Count;
    }

    public class DateTimeRange
    {
        internal DateTimeRange(DateTime s, DateTime e) { StartDateTime = s; EndDateTime = e; }
        public DateTime StartDateTime { get; }
        public DateTime EndDateTime { get; }
    }

    public class TimelineViewAppointmentDisplaySettings
    {
        public TimelineViewBarColorIndicatorVisibility BarColorIndicatorVisibility { get; set; }
        public DefaultableBoolean DisplaySubject { get; set; }
        public DefaultableBoolean DisplayLocation { get; set; }
    }

    public class UltraTimelineView : AppointmentViewBase
    {
        readonly HScrollBar hscroll = new HScrollBar { Dock = DockStyle.Bottom, Minimum = -365, Maximum = 365, LargeChange = 7 };
        List<Owner> rows = new List<Owner>(); int headW, headH, rowH, colW, firstRow; DateTime start; DateTimeRange range;

        public UltraTimelineView() { Controls.Add(hscroll); hscroll.ValueChanged += (s, e) => Invalidate(); }
        public IgAppearance Appearance { get; } = new IgAppearance();
        public IgAppearance ActiveOwnerHeaderAppearance { get; } = new IgAppearance();
        public IgAppearance OwnerHeaderAppearance { get; } = new IgAppearance();
        public IgAppearance WorkingHourAppearance { get; } = new IgAppearance();
        public IgAppearance NonWorkingHourAppearance { get; } = new IgAppearance();
        public IgAppearance SelectedDateTimeRangeAppearance { get; } = new IgAppearance();
        public TimelineViewAppointmentDisplaySettings AppointmentDisplaySettings { get; } = new TimelineViewAppointmentDisplaySettings();
        public TimeIntervalsCollection AdditionalIntervals { get; } = new TimeIntervalsCollection();
        public TimeInterval PrimaryInterval { get; set; } = new DateInterval();
        public int ActivityHeight { get; set; } = 20;
        public int ColumnWidth { get; set; } = 60;
        public int MinimumRowResizeHeight { get; set; }
        public int MaximumOwnersInView { get; set; }
        /// <summary>
        /// Nothing reads this, and this view keeps the base CanResizeAt, which returns false, so
        /// appointments here cannot be resized with the mouse whatever the value, unlike
        /// Infragistics, where true lets the user drag an appointment's edge.
        /// </summary>
        public bool AllowAppointmentResize { get; set; } = true;
        /// <summary>
        /// Not read in this stub: typing over a selected range creates no appointment, unlike
        /// Infragistics, which creates one when this is true.
        /// </summary>
        public bool AutoAppointmentCreate { get; set; } = true;
        public DefaultableBoolean AlignActivityWithPrimaryInterval { get; set; }
        public DefaultableBoolean OwnerHeadersVisible { get; set; }
        public DefaultableBoolean UseOsThemes { get; set; }
        public TextOrientationInfo OwnerHeaderTextOrientation { get; set; }
        /// <summary>
        /// Not read here: a drop is decided by DropTarget alone, unlike Infragistics, where the
        /// drag mode decides whether appointments may change rows or push others aside.
        /// </summary>
        public TimelineViewAppointmentDragMode AppointmentDragMode { get; set; }
        public TimelineViewActivityToolTipVisibility AppointmentToolTipVisibility { get; set; }
        /// <summary>
        /// Not read: no holiday tooltip is ever shown, unlike Infragistics, where this setting
        /// controls when one appears.
        /// </summary>
        public TimelineViewActivityToolTipVisibility HolidayToolTipVisibility { get; set; }
        public TimelineViewAppointmentVisibility AppointmentVisibility { get; set; }
        public TimelineViewColumnAutoSizing ColumnAutoSizing { get; set; }
        public TimelineViewColumnSizing ColumnSizing { get; set; }
        /// <summary>
        /// Not read: Render never looks at holidays, so none are shaded, unlike Infragistics, where
        /// this setting shows or hides holiday shading.
        /// </summary>
        public TimelineViewHolidayVisibility HolidayVisibility { get; set; }
        /// <summary>
        /// Not read: the unassigned owner is placed first only when it is visible or no other owner
        /// is, whatever the grouping style, unlike Infragistics, where this style chooses how
        /// owners are grouped.
        /// </summary>
        public TimelineViewOwnerGroupingStyle OwnerGroupingStyle { get; set; }
        public TimelineViewOwnerSizing OwnerSizing { get; set; }
        public event EventHandler<SelectedDateTimeRangeChangingEventArgs> SelectedDateTimeRangeChanging;

        public DateTimeRange SelectedDateTimeRange => range ?? new DateTimeRange(CalendarInfo.ActiveDay.Date, CalendarInfo.ActiveDay.Date.AddDays(1));
        public Appointment AppointmentFromPoint(Point point) => HitAppointment(point);
        public DateTime? DateTimeFromPoint(Point point) { Relayout(null); return point.X < headW || point.Y < headH || colW <= 0 ? (DateTime?)null : start.AddDays((double)(point.X - headW) / colW); }
        Owner RowAt(Point p) { Relayout(null); int i = p.Y < headH || rowH <= 0 ? -1 : firstRow + (p.Y - headH) / rowH; return i >= 0 && i < rows.Count ? rows[i] : null; }

        internal override void Render(Graphics g)
        {
            var ci = CalendarInfo; var l = CalendarLook;
            rows = ci.Owners.Where(o => o.Visible).ToList();
            if (ci.Owners.UnassignedOwner.Visible || rows.Count == 0) rows.Insert(0, ci.Owners.UnassignedOwner);
            int lh = Font.Height + 4, h = ClientSize.Height - hscroll.Height;
            headW = OwnerHeadersVisible == DefaultableBoolean.False ? 0 : 130; headH = 3 * lh;
            colW = Math.Max(16, ColumnWidth); start = anchor.AddDays(hscroll.Value);
            int inView = MaximumOwnersInView > 0 ? Math.Min(MaximumOwnersInView, rows.Count) : rows.Count;
            rowH = Math.Max(ActivityHeight + 6, (h - headH) / Math.Max(1, inView));
            firstRow = Math.Max(0, Math.Min(firstRow, rows.Count - Math.Max(1, (h - headH) / rowH)));
            int cols = Math.Max(1, (ClientSize.Width - headW) / colW + 1);
            if (g != null)
            {
                Fill(g, ClientRectangle, Back(Appearance, BackColor));
                Fill(g, new Rectangle(0, 0, ClientSize.Width, headH), Back(l.DayHeaderAppearance, Header));
            }
            for (int c = 0; c < cols; c++)
            {
                var d = start.AddDays(c); int x = headW + c * colW;
                if (g == null) continue;
                if (c == 0 || d.Day == 1) Text(g, d.ToString(AdditionalIntervals.Count > 0 && !string.IsNullOrEmpty(AdditionalIntervals[0].HeaderTextFormat) ? AdditionalIntervals[0].HeaderTextFormat : "MMMM yyyy"), Font, ForeColor, new Rectangle(x, 0, ClientSize.Width - x, lh));
                Text(g, d.ToString(AdditionalIntervals.Count > 2 && !string.IsNullOrEmpty(AdditionalIntervals[2].HeaderTextFormat) ? AdditionalIntervals[2].HeaderTextFormat : "ddd"), Font, ForeColor, new Rectangle(x, lh, colW, lh), StringAlignment.Center);
                Text(g, d.ToString(string.IsNullOrEmpty(PrimaryInterval?.HeaderTextFormat) ? "dd" : PrimaryInterval.HeaderTextFormat), Font, d == DateTime.Today ? Color.Red : ForeColor, new Rectangle(x, 2 * lh, colW, lh), StringAlignment.Center);
            }
            var keys = ci.Owners.GroupBy(o => o.Key).ToDictionary(x => x.Key, x => x.First());
            var byOwner = ci.Appointments.Where(a => a.Visible && a.EndDateTime > start && a.StartDateTime < start.AddDays(cols)).OrderBy(a => a.StartDateTime)
                .GroupBy(a => keys.TryGetValue(a.OwnerKey, out var ow) ? ow : ci.Owners.UnassignedOwner).ToDictionary(x => x.Key, x => x.ToList());
            for (int i = firstRow; i < rows.Count; i++)
            {
                var o = rows[i]; int y = headH + (i - firstRow) * rowH; if (y >= h) break;
                bool act = o == ActiveOwner;
                if (g != null)
                {
                    var hr = new Rectangle(0, y, headW, rowH);
                    Fill(g, hr, act ? Back(ActiveOwnerHeaderAppearance, Selection) : Back(OwnerHeaderAppearance, Header));
                    Text(g, o.Name, Font, Fore(act ? ActiveOwnerHeaderAppearance : OwnerHeaderAppearance, ForeColor), hr);
                    for (int c = 0; c < cols; c++)
                    {
                        var d = start.AddDays(c); var cell = new Rectangle(headW + c * colW, y, colW, rowH);
                        bool sel = act && range != null && d < range.EndDateTime && d.AddDays(1) > range.StartDateTime;
                        Fill(g, cell, sel ? Back(SelectedDateTimeRangeAppearance, Selection) : ci.DaysOfWeek[d.DayOfWeek].IsWorkDay ? Back(WorkingHourAppearance, BackColor) : Back(NonWorkingHourAppearance, NonWork));
                        g.DrawRectangle(SystemPens.ControlLight, cell.X, cell.Y, colW - 1, rowH - 1);
                    }
                    g.DrawLine(SystemPens.ControlDark, 0, y + rowH - 1, ClientSize.Width, y + rowH - 1);
                }
                var apps = byOwner.TryGetValue(o, out var l2) ? l2 : new List<Appointment>();
                var laneEnd = new List<DateTime>();
                foreach (var a in apps)
                {
                    int ln = laneEnd.FindIndex(e => e <= a.StartDateTime);
                    if (ln < 0) { ln = laneEnd.Count; laneEnd.Add(a.EndDateTime); } else laneEnd[ln] = a.EndDateTime;
                    int ah = Math.Min(ActivityHeight, Math.Max(8, (rowH - 4) / Math.Max(1, apps.Count)));
                    if (3 + (ln + 1) * ah > rowH) continue;
                    int x1 = headW + (int)((a.StartDateTime - start).TotalDays * colW), x2 = headW + (int)((a.EndDateTime - start).TotalDays * colW);
                    x1 = Math.Max(headW, x1); x2 = Math.Max(x2, x1 + 6);
                    string t = AppointmentDisplaySettings.DisplaySubject == DefaultableBoolean.False ? "" : a.Subject;
                    if (AppointmentDisplaySettings.DisplayLocation == DefaultableBoolean.True && a.Location != "") t += " (" + a.Location + ")";
                    AddAppointment(g, new Rectangle(x1, y + 2 + ln * ah, x2 - x1, ah - 1), a, t);
                }
            }
        }

        internal override void EmptyClick(Point p, MouseButtons b)
        {
            var o = RowAt(p); if (o != null) ActiveOwner = o;
            var t = DateTimeFromPoint(p);
            if (t != null && (b == MouseButtons.Left || range == null || t < range.StartDateTime || t >= range.EndDateTime)) SetRange(t.Value.Date, t.Value.Date.AddDays(1));
            Invalidate();
        }
        internal override void EmptyDrag(Point p)
        {
            var t = DateTimeFromPoint(p); if (t == null || range == null) return;
            var d = t.Value.Date; var s = range.StartDateTime;
            if (d >= s) SetRange(s, d.AddDays(1)); else SetRange(d, range.EndDateTime);
        }
        void SetRange(DateTime s, DateTime e)
        {
            if (range != null && range.StartDateTime == s && range.EndDateTime == e) return;
            var r = new DateTimeRange(s, e); var args = new SelectedDateTimeRangeChangingEventArgs();
            SelectedDateTimeRangeChanging?.Invoke(this, args);
            if (!args.Cancel) range = r;
            Invalidate();
        }
        internal override bool DropTarget(Point p, Appointment a, out DateTime st, out string ownerKey)
        {
            var t = DateTimeFromPoint(p); var o = RowAt(p);
            st = t == null ? a.StartDateTime : t.Value.Date + a.StartDateTime.TimeOfDay; ownerKey = o?.Key;
            return t != null && o != null;
        }
        protected override void OnMouseWheel(MouseEventArgs e)
        {
            if ((ModifierKeys & Keys.Shift) != 0) hscroll.Value = Math.Max(hscroll.Minimum, Math.Min(hscroll.Maximum - hscroll.LargeChange + 1, hscroll.Value - Math.Sign(e.Delta) * 7));
            else { firstRow = Math.Max(0, firstRow - Math.Sign(e.Delta)); Invalidate(); }
            base.OnMouseWheel(e);
        }
    }
}
