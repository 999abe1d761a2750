// Stand-in for Infragistics.Win.UltraWinSchedule views: UltraDayView, UltraWeekView, UltraMonthViewSingle, UltraMonthViewMulti (plain WinForms controls drawing the CalendarInfo's days and appointments), VisibleDay, TimeSlot, TimeSlotRange.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using IgAppearance = Infragistics.Win.Appearance;

namespace Infragistics.Win.UltraWinSchedule
{
    /// <summary>Shared part of the schedule views: the bound CalendarInfo/Look, layout bookkeeping for hit tests, and drawing helpers.</summary>
    public abstract class ScheduleViewBase : Control, ISupportInitialize
    {
        UltraCalendarInfo info; UltraCalendarLook look;
        DateTime lastActive = DateTime.MinValue;
        internal DateTime anchor = DateTime.Today;
        internal readonly List<KeyValuePair<Rectangle, Appointment>> apptRects = new List<KeyValuePair<Rectangle, Appointment>>();
        internal readonly List<KeyValuePair<Rectangle, DateTime>> dayRects = new List<KeyValuePair<Rectangle, DateTime>>();
        internal static readonly Color Selection = Color.FromArgb(180, 205, 240), ApptDefault = Color.FromArgb(221, 235, 255), NonWork = Color.FromArgb(255, 244, 188), Header = Color.FromArgb(215, 225, 240);

        internal ScheduleViewBase() { DoubleBuffered = true; ResizeRedraw = true; BackColor = SystemColors.Window; SetStyle(ControlStyles.Selectable, true); }
        public void BeginInit() { }
        public void EndInit() { Invalidate(); }

        public UltraCalendarInfo CalendarInfo
        {
            get => info ?? (CalendarInfo = new UltraCalendarInfo());
            set { if (info != null) info.Changed -= InfoChanged; info = value; if (info != null) { info.Changed += InfoChanged; InfoChanged(); } Invalidate(); }
        }
        public UltraCalendarLook CalendarLook { get => look ?? (look = new UltraCalendarLook()); set { look = value; Invalidate(); } }

        void InfoChanged()
        {
            var a = CalendarInfo.ActiveDay.Date;
            if (a != lastActive) { lastActive = a; anchor = a; }
            Invalidate();
        }
        internal void ScrollIntoView(object date) { anchor = Convert.ToDateTime(date).Date; Invalidate(); }

        protected override void OnPaint(PaintEventArgs e) { base.OnPaint(e); Relayout(e.Graphics); }
        internal void Relayout(Graphics g) { apptRects.Clear(); dayRects.Clear(); Render(g); }
        /// <summary>Lays out (and, when g is given, draws) the view, filling apptRects and dayRects.</summary>
        internal abstract void Render(Graphics g);

        internal Appointment HitAppointment(Point p) { Relayout(null); for (int i = apptRects.Count - 1; i >= 0; i--) if (apptRects[i].Key.Contains(p)) return apptRects[i].Value; return null; }
        internal DateTime? HitDate(Point p) { Relayout(null); foreach (var d in dayRects) if (d.Key.Contains(p)) return d.Value; return null; }
        internal Day HitDay(Point p) { var d = HitDate(p); return d == null ? null : CalendarInfo.GetDay(d.Value, true); }

        internal void SelectSingleDay(DateTime d) { var ci = CalendarInfo; ci.selectedDates.Clear(); ci.selectedDates.Add(d.Date); ci.ActiveDay = ci.GetDay(d, true); }

        internal static Color Back(IgAppearance a, Color def) => a != null && !a.BackColor.IsEmpty ? a.BackColor : def;
        internal static Color Fore(IgAppearance a, Color def) => a != null && !a.ForeColor.IsEmpty ? a.ForeColor : def;
        internal static void Fill(Graphics g, Rectangle r, Color c) { using (var b = new SolidBrush(c)) g.FillRectangle(b, r); }
        internal static void Text(Graphics g, string s, Font f, Color c, Rectangle r, StringAlignment align = StringAlignment.Near)
        {
            using (var b = new SolidBrush(c)) using (var sf = new StringFormat { Alignment = align, LineAlignment = StringAlignment.Center, Trimming = StringTrimming.EllipsisCharacter, FormatFlags = StringFormatFlags.NoWrap })
                g.DrawString(s, f, b, r, sf);
        }

        internal Color DayBack(DateTime d, bool trailing)
        {
            var l = CalendarLook;
            if (CalendarInfo.selectedDates.Contains(d)) return Back(l.SelectedDayAppearance, Selection);
            if (d == DateTime.Today) return Back(l.TodayAppearance, Back(l.DayAppearance, BackColor));
            var y = l.GetDayOfYear(d.Month, d.Day, false);
            if (y != null && !y.Appearance.BackColor.IsEmpty) return y.Appearance.BackColor;
            if (trailing) return Back(l.TrailingDayAppearance, Color.FromArgb(240, 240, 240));
            return Back(l.DayAppearance, BackColor);
        }

        /// <summary>Draws one appointment box and records it for hit testing.</summary>
        internal void AddAppointment(Graphics g, Rectangle r, Appointment a, string text)
        {
            apptRects.Add(new KeyValuePair<Rectangle, Appointment>(r, a));
            if (g == null) return;
            var l = CalendarLook;
            Color back = a.HasAppearance && !a.Appearance.BackColor.IsEmpty ? a.Appearance.BackColor : Back(l.AppointmentAppearance, ApptDefault);
            if (a.Selected) back = Back(l.SelectedAppointmentAppearance, back);
            Fill(g, r, back);
            var tr = r;
            if (!a.BarColor.IsEmpty) { Fill(g, new Rectangle(r.X, r.Y, 5, r.Height), a.BarColor); tr.X += 6; tr.Width -= 6; }
            if (a.HasAppearance && a.Appearance.Image is Image img && r.Height >= 12) { int s = Math.Min(16, r.Height - 2); g.DrawImage(img, tr.X + 1, tr.Y + 1, s, s); tr.X += s + 2; tr.Width -= s + 2; }
            Text(g, text, Font, a.HasAppearance ? Fore(a.Appearance, ForeColor) : ForeColor, tr);
            using (var p = new Pen(a.Selected ? Color.Navy : Color.SteelBlue, a.Selected ? 2 : 1)) g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1);
        }

        internal string ApptText(Appointment a, TimeDisplayStyleEnum style, DateTime day)
        {
            if (a.AllDayEvent || style == TimeDisplayStyleEnum.None) return a.Subject;
            string t = a.StartDateTime.Date == day ? a.StartDateTime.ToString("HH:mm") : "";
            if (style == TimeDisplayStyleEnum.StartAndEndTime && a.EndDateTime.Date == day) t += "-" + a.EndDateTime.ToString("HH:mm");
            return (t + " " + a.Subject).Trim();
        }

        /// <summary>Grid of day cells (week and month views): header line, then one line per appointment.</summary>
        internal void RenderCells(Graphics g, IList<DateTime> dates, Rectangle area, int cols, int rows, bool colMajor, int? month, string headFmt, TimeDisplayStyleEnum style)
        {
            int cw = Math.Max(1, area.Width / cols), ch = Math.Max(1, area.Height / rows), lh = Font.Height + 3;
            var l = CalendarLook;
            for (int i = 0; i < dates.Count; i++)
            {
                var d = dates[i];
                int c = colMajor ? i / rows : i % cols, r = colMajor ? i % rows : i / cols;
                var cell = new Rectangle(area.X + c * cw, area.Y + r * ch, cw, ch);
                dayRects.Add(new KeyValuePair<Rectangle, DateTime>(cell, d));
                var head = new Rectangle(cell.X, cell.Y, cw, lh);
                if (g != null)
                {
                    Fill(g, cell, DayBack(d, month != null && d.Month != month));
                    Fill(g, head, d == DateTime.Today ? Back(l.TodayHeaderAppearance, Color.FromArgb(250, 220, 150)) : Back(l.DayHeaderAppearance, Header));
                    Text(g, d.ToString(month != null && d.Day != 1 ? "%d" : headFmt), Font, Fore(l.DayHeaderAppearance, ForeColor), head, month != null ? StringAlignment.Near : StringAlignment.Far);
                    g.DrawRectangle(SystemPens.ControlDark, cell.X, cell.Y, cw - 1, ch - 1);
                    if (d == CalendarInfo.ActiveDay.Date) using (var p = new Pen(Color.DarkOrange)) g.DrawRectangle(p, cell.X + 1, cell.Y + 1, cw - 3, ch - 3);
                }
                int y = head.Bottom + 1;
                var list = CalendarInfo.AppointmentsOn(d);
                for (int k = 0; k < list.Count; k++)
                {
                    if (y + lh > cell.Bottom) { if (g != null) Text(g, "...", Font, ForeColor, new Rectangle(cell.Right - 20, cell.Bottom - lh, 18, lh)); break; }
                    AddAppointment(g, new Rectangle(cell.X + 2, y, cw - 4, lh - 1), list[k], ApptText(list[k], style, d));
                    y += lh;
                }
            }
        }
    }

    /// <summary>Views that show and move appointments: selection, dragging, owner of the last clicked appointment.</summary>
    public abstract class AppointmentViewBase : ScheduleViewBase
    {
        Owner activeOwner; Appointment dragApp; Point downPt; bool dragging, resizing;
        internal AppointmentViewBase() { }
        /// <summary>
        /// Nothing reads this, and there is no double-click handling, so no appointment dialog ever
        /// opens, unlike Infragistics, which shows its appointment dialog when this is true.
        /// </summary>
        public bool AutoAppointmentDialog { get; set; } = true;
        /// <summary>
        /// Not read: no click-to-add prompt is drawn, unlike Infragistics, where this setting shows
        /// or hides that indicator.
        /// </summary>
        public DefaultableBoolean ShowClickToAddIndicator { get; set; }
        public Owner ActiveOwner { get => activeOwner ?? CalendarInfo.Owners.UnassignedOwner; internal set => activeOwner = value; }
        public event EventHandler<AppointmentResizedEventArgs> AppointmentResized;
        public event EventHandler<AppointmentsDragDropEventArgs> AppointmentsDragDrop;

        internal Owner OwnerOf(Appointment a) => CalendarInfo.Owners.FirstOrDefault(o => o.Key == a.OwnerKey) ?? CalendarInfo.Owners.UnassignedOwner;
        /// <summary>Where a dragged appointment would start (and which owner it gets) when dropped at p.</summary>
        internal virtual bool DropTarget(Point p, Appointment a, out DateTime start, out string ownerKey)
        {
            ownerKey = null; var d = HitDate(p); start = d == null ? a.StartDateTime : d.Value + a.StartDateTime.TimeOfDay; return d != null;
        }
        internal virtual bool ResizeTarget(Point p, Appointment a, out DateTime end) { end = a.EndDateTime; return false; }
        internal virtual bool CanResizeAt(Point p, Appointment a) => false;
        internal virtual void EmptyClick(Point p, MouseButtons b) { if (b == MouseButtons.Left) { var d = HitDate(p); if (d != null) SelectSingleDay(d.Value); } }
        internal virtual void EmptyDrag(Point p) { }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            Focus();
            var a = HitAppointment(e.Location);
            if (a != null)
            {
                if ((ModifierKeys & Keys.Control) != 0) a.Selected = !a.Selected;
                else if (!a.Selected) { CalendarInfo.SelectedAppointments.Clear(); a.Selected = true; }
                ActiveOwner = OwnerOf(a);
                if (e.Button == MouseButtons.Left) { dragApp = a; downPt = e.Location; resizing = CanResizeAt(e.Location, a); }
            }
            else
            {
                if (e.Button == MouseButtons.Left) CalendarInfo.SelectedAppointments.Clear();
                EmptyClick(e.Location, e.Button);
            }
            base.OnMouseDown(e);
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            if (dragApp != null && !dragging && !dragApp.Locked && (Math.Abs(e.X - downPt.X) > 4 || Math.Abs(e.Y - downPt.Y) > 4))
            { dragging = true; Cursor = resizing ? Cursors.SizeNS : Cursors.SizeAll; }
            else if (dragApp == null && e.Button == MouseButtons.Left) EmptyDrag(e.Location);
            base.OnMouseMove(e);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            var a = dragApp; bool wasDragging = dragging, wasResizing = resizing;
            dragApp = null; dragging = resizing = false; Cursor = Cursors.Default;
            if (a != null && wasDragging)
            {
                if (wasResizing)
                {
                    if (ResizeTarget(e.Location, a, out var end) && end != a.EndDateTime) { a.EndDateTime = end; AppointmentResized?.Invoke(this, new AppointmentResizedEventArgs(a)); }
                }
                else if (DropTarget(e.Location, a, out var start, out var owner) && (start != a.StartDateTime || (owner != null && owner != a.OwnerKey)))
                {
                    var delta = start - a.StartDateTime;
                    var moved = CalendarInfo.SelectedAppointments.Cast<Appointment>().Where(x => !x.Locked).ToList();
                    if (!moved.Contains(a)) moved.Insert(0, a); else { moved.Remove(a); moved.Insert(0, a); }
                    foreach (var m in moved) { var len = m.EndDateTime - m.StartDateTime; m.StartDateTime += delta; m.EndDateTime = m.StartDateTime + len; if (owner != null) m.OwnerKey = owner; }
                    var args = new AppointmentsDragDropEventArgs(new AppointmentsSubsetCollection(moved));
                    AppointmentsDragDrop?.Invoke(this, args);
                    if (args.ClearSelectedAppointments) CalendarInfo.SelectedAppointments.Clear();
                }
            }
            base.OnMouseUp(e);
        }
    }

    public class VisibleDay
    {
        internal VisibleDay(Day day) { Day = day; }
        public Day Day { get; }
        public DateTime Date => Day.Date;
    }

    public class TimeSlot
    {
        internal TimeSlot(DateTime start) { StartTime = start; }
        public DateTime StartTime { get; }
    }

    public class TimeSlotRange
    {
        internal TimeSlotRange(DateTime s, DateTime e) { StartDateTime = s; EndDateTime = e; }
        public DateTime StartDateTime { get; }
        public DateTime EndDateTime { get; }
    }

    /// <summary>Columns for the selected days, rows for time slots; all-day appointments in a strip under the header.</summary>
    public class UltraDayView : AppointmentViewBase
    {
        readonly VScrollBar scroll = new VScrollBar { Dock = DockStyle.Right, Minimum = 0 };
        TimeSlotInterval interval = TimeSlotInterval.ThirtyMinutes;
        bool scrolled; DateTime? selStart, selEnd;
        int top, timeW, colW; List<DateTime> shown = new List<DateTime>();
        const int HeaderH = 20;

        public UltraDayView() { Controls.Add(scroll); scroll.ValueChanged += (s, e) => Invalidate(); }
        public TimeSlotInterval TimeSlotInterval { get => interval; set { var t = FirstVisibleTime; interval = value; scrolled = true; SetFirst(t); Invalidate(); } }
        /// <summary>
        /// Not read: the day view draws one column per selected date and never splits columns by
        /// owner, unlike Infragistics, where the grouping style orders owner and date columns.
        /// </summary>
        public DayViewGroupingStyle GroupingStyle { get; set; }
        /// <summary>
        /// Stored only: column widths always split the width evenly and cannot be dragged, unlike
        /// Infragistics, where this allows the user to resize day columns.
        /// </summary>
        public DefaultableBoolean AllowColumnResizing { get; set; }
        /// <summary>
        /// Not read: no owner header row is drawn, unlike Infragistics, where this shows a header
        /// naming each owner above its columns.
        /// </summary>
        public DefaultableBoolean ShowOwnerHeader { get; set; }
        public bool HideTimeSlotDescriptorArea { get; set; }
        /// <summary>
        /// Stored only: column width comes from dividing the width by the number of shown days,
        /// with no minimum applied, unlike Infragistics, which enforces this minimum.
        /// </summary>
        public int MinimumColumnWidth { get; set; }
        /// <summary>
        /// Stored only: the number of visible slots comes from the control height alone, unlike
        /// Infragistics, which keeps at least this many slots in view.
        /// </summary>
        public int MinimumVisibleTimeSlots { get; set; }
        public IgAppearance NonWorkingHourTimeSlotAppearance { get; } = new IgAppearance();
        int Minutes => (int)interval;
        int SlotH => Font.Height + 6;
        int SlotsPerDay => 1440 / Minutes;
        TimeSpan FirstVisibleTime => TimeSpan.FromMinutes(scroll.Value * Minutes);
        void SetFirst(TimeSpan t) { scroll.Maximum = SlotsPerDay - 1; scroll.Value = Math.Max(0, Math.Min(scroll.Maximum, (int)(t.TotalMinutes / Minutes))); }

        public List<TimeSlot> TimeSlots => Enumerable.Range(0, SlotsPerDay).Select(i => new TimeSlot(CalendarInfo.ActiveDay.Date.AddMinutes(i * Minutes))).ToList();
        public TimeSlot FirstVisibleTimeSlot { get => new TimeSlot(CalendarInfo.ActiveDay.Date + FirstVisibleTime); set { scrolled = true; SetFirst(value.StartTime.TimeOfDay); } }
        public TimeSlotRange SelectedTimeSlotRange
        {
            get
            {
                if (selStart != null) return new TimeSlotRange(selStart.Value, selEnd.Value);
                var s = CalendarInfo.ActiveDay.Date + FirstVisibleTime; return new TimeSlotRange(s, s.AddMinutes(Minutes));
            }
        }

        public Appointment GetAppointmentFromPoint(Point point) => HitAppointment(point);
        public Appointment GetAppointmentFromPoint(int x, int y) => HitAppointment(new Point(x, y));
        public VisibleDay GetVisibleDayFromPoint(Point point) { var d = HitDay(point); return d == null ? null : new VisibleDay(d); }
        public VisibleDay GetVisibleDayFromPoint(int x, int y) => GetVisibleDayFromPoint(new Point(x, y));

        DateTime? SlotAt(Point p)
        {
            if (colW <= 0 || p.X < timeW || p.Y < top) return null;
            int i = (p.X - timeW) / colW; if (i >= shown.Count) return null;
            return shown[i].AddMinutes((scroll.Value + (p.Y - top) / SlotH) * Minutes);
        }

        internal override void Render(Graphics g)
        {
            var ci = CalendarInfo; var l = CalendarLook;
            shown = ci.selectedDates.OrderBy(d => d).Take(31).ToList();
            if (shown.Count == 0) shown.Add(ci.ActiveDay.Date);
            if (!scrolled) { scrolled = true; SetFirst(ci.DaysOfWeek[ci.ActiveDay.Date.DayOfWeek].WorkDayStartTime.TimeOfDay); }
            int width = ClientSize.Width - scroll.Width, lh = Font.Height + 4;
            timeW = HideTimeSlotDescriptorArea ? 0 : 48;
            colW = Math.Max(1, (width - timeW) / shown.Count);
            var allDay = shown.Select(d => ci.AppointmentsOn(d).Where(a => a.AllDayEvent || (a.EndDateTime - a.StartDateTime).TotalDays >= 1).ToList()).ToList();
            int lanes = allDay.Max(x => x.Count);
            top = HeaderH + lanes * lh + 4;
            int visible = Math.Max(1, (ClientSize.Height - top) / SlotH);
            scroll.LargeChange = Math.Min(visible, SlotsPerDay);
            if (scroll.Value > SlotsPerDay - visible && SlotsPerDay > visible) scroll.Value = SlotsPerDay - visible;
            if (g != null)
            {
                Fill(g, new Rectangle(0, 0, width, top), Back(l.DayHeaderAppearance, Header));
                for (int s = 0; s < visible; s++)
                {
                    var t = TimeSpan.FromMinutes((scroll.Value + s) * Minutes); int y = top + s * SlotH;
                    if (timeW > 0 && (t.Minutes == 0 || Minutes >= 60)) Text(g, t.ToString(@"hh\:mm"), Font, ForeColor, new Rectangle(0, y, timeW - 4, SlotH), StringAlignment.Far);
                }
            }
            for (int i = 0; i < shown.Count; i++)
            {
                var d = shown[i]; int x = timeW + i * colW;
                dayRects.Add(new KeyValuePair<Rectangle, DateTime>(new Rectangle(x, 0, colW, ClientSize.Height), d));
                var dow = ci.DaysOfWeek[d.DayOfWeek];
                if (g != null)
                {
                    var hr = new Rectangle(x, 0, colW, HeaderH);
                    if (d == DateTime.Today) Fill(g, hr, Back(l.TodayHeaderAppearance, Color.FromArgb(250, 220, 150)));
                    Text(g, d.ToString("ddd dd.MM.yyyy"), Font, Fore(l.DayHeaderAppearance, ForeColor), hr, StringAlignment.Center);
                    for (int s = 0; s < visible; s++)
                    {
                        var t = d.AddMinutes((scroll.Value + s) * Minutes); var r = new Rectangle(x, top + s * SlotH, colW, SlotH);
                        bool work = dow.IsWorkDay && t.TimeOfDay >= dow.WorkDayStartTime.TimeOfDay && t.TimeOfDay < dow.WorkDayEndTime.TimeOfDay;
                        bool sel = selStart != null && t >= selStart && t < selEnd;
                        Fill(g, r, sel ? Selection : work ? Back(l.DayAppearance, BackColor) : Back(NonWorkingHourTimeSlotAppearance, NonWork));
                        g.DrawLine(SystemPens.ControlLight, r.X, r.Y, r.Right, r.Y);
                    }
                    g.DrawLine(SystemPens.ControlDark, x, 0, x, ClientSize.Height);
                    if (d == ci.ActiveDay.Date) using (var p = new Pen(Color.DarkOrange)) g.DrawRectangle(p, x + 1, 1, colW - 3, HeaderH - 3);
                }
                for (int k = 0; k < allDay[i].Count; k++) AddAppointment(g, new Rectangle(x + 2, HeaderH + k * lh + 2, colW - 4, lh - 1), allDay[i][k], allDay[i][k].Subject);
                var timed = ci.AppointmentsOn(d).Except(allDay[i]).ToList();
                var laneEnd = new List<DateTime>(); var laneOf = new Dictionary<Appointment, int>();
                foreach (var a in timed)
                {
                    int ln = laneEnd.FindIndex(e => e <= a.StartDateTime);
                    if (ln < 0) { ln = laneEnd.Count; laneEnd.Add(a.EndDateTime); } else laneEnd[ln] = a.EndDateTime;
                    laneOf[a] = ln;
                }
                int lw = Math.Max(1, (colW - 8) / Math.Max(1, laneEnd.Count));
                foreach (var a in timed)
                {
                    var s = a.StartDateTime < d ? d : a.StartDateTime; var e = a.EndDateTime > d.AddDays(1) ? d.AddDays(1) : a.EndDateTime;
                    double first = scroll.Value * Minutes;
                    int y1 = top + (int)(((s - d).TotalMinutes - first) / Minutes * SlotH), y2 = top + (int)(((e - d).TotalMinutes - first) / Minutes * SlotH);
                    y2 = Math.Max(y2, y1 + 8);
                    if (y2 <= top || y1 >= ClientSize.Height) continue;
                    y1 = Math.Max(y1, top);
                    AddAppointment(g, new Rectangle(x + 4 + laneOf[a] * lw, y1, lw - 2, y2 - y1), a, a.StartDateTime.ToString("HH:mm") + " " + a.Subject + (a.Location != "" ? " (" + a.Location + ")" : ""));
                }
            }
        }

        internal override void EmptyClick(Point p, MouseButtons b)
        {
            var t = SlotAt(p); if (t == null) return;
            if (b == MouseButtons.Left || selStart == null || t < selStart || t >= selEnd) { selStart = t; selEnd = t.Value.AddMinutes(Minutes); }
            CalendarInfo.ActiveDay = CalendarInfo.GetDay(t.Value, true);
        }
        internal override void EmptyDrag(Point p)
        {
            var t = SlotAt(p); if (t == null || selStart == null || t.Value.Date != selStart.Value.Date) return;
            if (t >= selStart) selEnd = t.Value.AddMinutes(Minutes); else { selEnd = selStart.Value.AddMinutes(Minutes); selStart = t; }
            Invalidate();
        }
        internal override bool DropTarget(Point p, Appointment a, out DateTime start, out string ownerKey)
        {
            ownerKey = null; Relayout(null); var t = SlotAt(p); var d = HitDate(p);
            start = t != null && !a.AllDayEvent ? t.Value : d != null ? d.Value + a.StartDateTime.TimeOfDay : a.StartDateTime;
            return t != null || d != null;
        }
        internal override bool CanResizeAt(Point p, Appointment a) => !a.AllDayEvent && apptRects.Any(x => x.Value == a && x.Key.Contains(p) && p.Y >= x.Key.Bottom - 5);
        internal override bool ResizeTarget(Point p, Appointment a, out DateTime end)
        {
            Relayout(null); var t = SlotAt(p); end = a.EndDateTime;
            if (t == null || t.Value.AddMinutes(Minutes) <= a.StartDateTime) return false;
            end = t.Value.AddMinutes(Minutes); return true;
        }
        protected override void OnMouseWheel(MouseEventArgs e) { SetFirst(FirstVisibleTime - TimeSpan.FromMinutes(Math.Sign(e.Delta) * 3 * Minutes)); base.OnMouseWheel(e); }
    }

    /// <summary>The seven days of the active day's week, two columns of four cells.</summary>
    public class UltraWeekView : AppointmentViewBase
    {
        /// <summary>
        /// Not read: appointments of every owner share the same day cells, unlike Infragistics,
        /// where this style can show owners separately.
        /// </summary>
        public OwnerDisplayStyle OwnerDisplayStyle { get; set; }
        public Appointment GetAppointmentFromPoint(Point point) => HitAppointment(point);
        public Appointment GetAppointmentFromPoint(int x, int y) => HitAppointment(new Point(x, y));
        public Day GetDayFromPoint(Point point) => HitDay(point);
        public Day GetDayFromPoint(int x, int y) => HitDay(new Point(x, y));
        public void ScrollDayIntoView(object date) => ScrollIntoView(date);
        internal override void Render(Graphics g)
        {
            var first = CalendarInfo.WeekFirstDate(anchor);
            RenderCells(g, Enumerable.Range(0, 7).Select(i => first.AddDays(i)).ToList(), ClientRectangle, 2, 4, true, null, "dddd, d. MMMM", TimeDisplayStyleEnum.StartAndEndTime);
        }
    }

    /// <summary>Six weeks around the month of the active day.</summary>
    public class UltraMonthViewSingle : AppointmentViewBase
    {
        /// <summary>
        /// Not read: appointments of every owner share the same day cells, unlike Infragistics,
        /// where this style can show owners separately.
        /// </summary>
        public OwnerDisplayStyle OwnerDisplayStyle { get; set; }
        public TimeDisplayStyleEnum TimeDisplayStyle { get; set; }
        /// <summary>
        /// Not read: Saturday and Sunday each get a full cell in the seven-column grid, unlike
        /// Infragistics, where the compressed style makes the weekend days share one cell.
        /// </summary>
        public WeekendDisplayStyleEnum WeekendDisplayStyle { get; set; }
        /// <summary>
        /// Not read: no week header is drawn beside or above the rows, unlike Infragistics, where
        /// this style chooses what each week header shows.
        /// </summary>
        public WeekHeaderDisplayStyle WeekHeaderDisplayStyle { get; set; }
        public Appointment GetAppointmentFromPoint(Point point) => HitAppointment(point);
        public Appointment GetAppointmentFromPoint(int x, int y) => HitAppointment(new Point(x, y));
        public Day GetDayFromPoint(Point point) => HitDay(point);
        public Day GetDayFromPoint(int x, int y) => HitDay(new Point(x, y));
        public void ScrollDayIntoView(object date) => ScrollIntoView(date);
        internal override void Render(Graphics g)
        {
            var ci = CalendarInfo; var m = new DateTime(anchor.Year, anchor.Month, 1); var first = ci.WeekFirstDate(m);
            int hh = Font.Height + 4;
            if (g != null)
            {
                var l = CalendarLook; int cw = ClientSize.Width / 7;
                Fill(g, new Rectangle(0, 0, ClientSize.Width, hh), Back(l.DayOfWeekHeaderAppearance, Header));
                for (int i = 0; i < 7; i++) Text(g, CultureInfo.CurrentCulture.DateTimeFormat.GetDayName(first.AddDays(i).DayOfWeek), Font, Fore(l.DayOfWeekHeaderAppearance, ForeColor), new Rectangle(i * cw, 0, cw, hh), StringAlignment.Center);
            }
            RenderCells(g, Enumerable.Range(0, 42).Select(i => first.AddDays(i)).ToList(), new Rectangle(0, hh, ClientSize.Width, ClientSize.Height - hh), 7, 6, false, m.Month, "d. MMM", TimeDisplayStyle == TimeDisplayStyleEnum.Auto ? TimeDisplayStyleEnum.StartAndEndTime : TimeDisplayStyle);
        }
    }

    /// <summary>Small month calendars (MonthDimensions) for picking days; days with appointments are bold.</summary>
    public class UltraMonthViewMulti : ScheduleViewBase
    {
        DateTime firstMonth = DateTime.MinValue; Rectangle prevBtn, nextBtn;
        public IgAppearance Appearance { get; set; } = new IgAppearance();
        /// <summary>
        /// Not read: the previous and next arrows are drawn as plain text in the month title,
        /// unlike Infragistics, which applies this appearance to its scroll buttons.
        /// </summary>
        public IgAppearance ScrollButtonAppearance { get; set; } = new IgAppearance();
        /// <summary>
        /// Not read: the scroll buttons have no button style at all here, unlike Infragistics,
        /// where this sets how the buttons are drawn.
        /// </summary>
        public UIElementButtonStyle ButtonStyle { get; set; }
        public Size MonthDimensions { get; set; } = new Size(1, 1);
        public MonthOrientation MonthOrientation { get; set; }
        /// <summary>
        /// Not read: every month block uses the same appearance, unlike Infragistics, where true
        /// alternates appearances between neighbouring months.
        /// </summary>
        public bool UseAlternateMonthAppearances { get; set; }
        public bool WeekNumbersVisible { get; set; }
        public Day GetDayFromPoint(int x, int y) => HitDay(new Point(x, y));

        internal override void Render(Graphics g)
        {
            var ci = CalendarInfo; var l = CalendarLook;
            int mw = Math.Max(1, MonthDimensions.Width), mh = Math.Max(1, MonthDimensions.Height), n = mw * mh;
            var am = new DateTime(anchor.Year, anchor.Month, 1);
            if (firstMonth == DateTime.MinValue || am < firstMonth || am >= firstMonth.AddMonths(n)) firstMonth = am;
            int bw = ClientSize.Width / mw, bh = ClientSize.Height / mh, th = Font.Height + 4, wn = WeekNumbersVisible ? 22 : 0;
            if (g != null) Fill(g, ClientRectangle, Back(Appearance, BackColor));
            using (var bold = new Font(Font, FontStyle.Bold))
                for (int k = 0; k < n; k++)
                {
                    int c = MonthOrientation == MonthOrientation.AcrossThenDown ? k % mw : k / mh, r = MonthOrientation == MonthOrientation.AcrossThenDown ? k / mw : k % mh;
                    var m = firstMonth.AddMonths(k); var first = ci.WeekFirstDate(m);
                    var block = new Rectangle(c * bw, r * bh, bw, bh);
                    int cw = Math.Max(1, (bw - wn) / 7), ch = Math.Max(1, (bh - 2 * th) / 6);
                    var title = new Rectangle(block.X, block.Y, bw, th);
                    if (k == 0) prevBtn = new Rectangle(title.X, title.Y, th, th);
                    if (k == Math.Min(n, mw) - 1) nextBtn = new Rectangle(title.Right - th, title.Y, th, th);
                    if (g != null)
                    {
                        Fill(g, title, Back(l.MonthHeaderAppearance, Header));
                        Text(g, m.ToString("MMMM yyyy"), bold, Fore(l.MonthHeaderAppearance, ForeColor), title, StringAlignment.Center);
                        if (k == 0) Text(g, "◄", Font, ForeColor, prevBtn, StringAlignment.Center);
                        if (k == Math.Min(n, mw) - 1) Text(g, "►", Font, ForeColor, nextBtn, StringAlignment.Center);
                        for (int i = 0; i < 7; i++) Text(g, CultureInfo.CurrentCulture.DateTimeFormat.GetShortestDayName(first.AddDays(i).DayOfWeek), Font, Fore(l.DayOfWeekHeaderAppearance, ForeColor), new Rectangle(block.X + wn + i * cw, block.Y + th, cw, th), StringAlignment.Center);
                    }
                    for (int i = 0; i < 42; i++)
                    {
                        var d = first.AddDays(i); var cell = new Rectangle(block.X + wn + i % 7 * cw, block.Y + 2 * th + i / 7 * ch, cw, ch);
                        if (g != null && wn > 0 && i % 7 == 0) Text(g, CultureInfo.CurrentCulture.Calendar.GetWeekOfYear(d, CalendarWeekRule.FirstFourDayWeek, ci.WeekStart).ToString(), Font, Color.Gray, new Rectangle(block.X, cell.Y, wn, ch), StringAlignment.Center);
                        if (d.Month != m.Month) { if (g != null) Text(g, d.Day.ToString(), Font, Color.Silver, cell, StringAlignment.Center); continue; }
                        dayRects.Add(new KeyValuePair<Rectangle, DateTime>(cell, d));
                        if (g == null) continue;
                        bool busy = ci.AppointmentsOn(d).Count > 0;
                        if (ci.selectedDates.Contains(d)) Fill(g, cell, Back(l.SelectedDayAppearance, Selection));
                        else if (busy && !l.DayWithActivityAppearance.BackColor.IsEmpty) Fill(g, cell, l.DayWithActivityAppearance.BackColor);
                        Text(g, d.Day.ToString(), busy ? bold : Font, d == DateTime.Today ? Color.Red : ForeColor, cell, StringAlignment.Center);
                        if (d == ci.ActiveDay.Date) g.DrawRectangle(Pens.DarkOrange, cell.X, cell.Y, cell.Width - 1, cell.Height - 1);
                    }
                }
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            Focus();
            if (e.Button == MouseButtons.Left)
            {
                var ci = CalendarInfo; var d = HitDate(e.Location);
                if (prevBtn.Contains(e.Location)) { firstMonth = firstMonth.AddMonths(-1); anchor = firstMonth; Invalidate(); }
                else if (nextBtn.Contains(e.Location)) { firstMonth = firstMonth.AddMonths(1); anchor = firstMonth; Invalidate(); }
                else if (d != null)
                {
                    if ((ModifierKeys & Keys.Shift) != 0)
                    {
                        var a = ci.ActiveDay.Date; ci.selectedDates.Clear();
                        for (var x = a < d ? a : d.Value; x <= (a < d ? d.Value : a); x = x.AddDays(1)) ci.selectedDates.Add(x);
                        ci.Notify();
                    }
                    else if ((ModifierKeys & Keys.Control) != 0) { var day = ci.GetDay(d.Value, true); day.Selected = !day.Selected; ci.ActiveDay = day; }
                    else SelectSingleDay(d.Value);
                }
            }
            base.OnMouseDown(e);
        }
    }
}
