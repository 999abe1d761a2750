// Stand-in for Infragistics.Win.UltraWinSchedule: UltraCalendarLook, DayOfYearLook, UltraSchedulePrintDocument, Resources and the view setting enums.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using IgAppearance = Infragistics.Win.Appearance;

namespace Infragistics.Win.UltraWinSchedule
{
    /// <summary>
    /// Holds view colours as plain Appearance objects, keeps per-day-of-year looks keyed as month *
    /// 100 + day (March 5 gives 305) and makes named appearances on first lookup. The print
    /// document queues dates in OnBeginPrint, which must run before any page: the selected dates in
    /// order, or the active day when none are selected. Each OnPrintPage takes the next date and
    /// draws its long date, a rule and one line per appointment overlapping StartTime to EndTime,
    /// with all-day ones always listed. It stops past the bottom margin, so later appointments of
    /// that day are not printed, and asks for another page while dates remain. PrintStyle is not
    /// read, so every style prints this daily list.
    /// </summary>
    public enum ViewStyle { Standard, OutlookXP, Office2003, Office2007 }
    public enum OwnerDisplayStyle { Merged, Separate }
    public enum TimeDisplayStyleEnum { Auto, StartAndEndTime, AbbreviatedWithHours, None }
    public enum WeekendDisplayStyleEnum { Full, Compressed, None }
    public enum WeekHeaderDisplayStyle { None, DateRange, FirstThreeLetters, ShortName }
    public enum MonthOrientation { DownThenAcross, AcrossThenDown }
    public enum TimeSlotInterval { FiveMinutes = 5, TenMinutes = 10, FifteenMinutes = 15, ThirtyMinutes = 30, SixtyMinutes = 60 }
    public enum DayViewGroupingStyle { DateWithinOwner, OwnerWithinDate, Merged }
    public enum SchedulePrintStyle { Daily, Weekly, Monthly }

    /// <summary>Colours the views use; unset appearances fall back to the views' defaults.</summary>
    public class UltraCalendarLook : Component
    {
        readonly Dictionary<long, DayOfYearLook> daysOfYear = new Dictionary<long, DayOfYearLook>();
        public UltraCalendarLook() { DaysOfYearLook = new DaysOfYearLookCollection(this); }
        public UltraCalendarLook(IContainer container) : this() { container?.Add(this); }

        public ViewStyle ViewStyle { get; set; }
        public IgAppearance ActiveDayAppearance { get; set; } = new IgAppearance();
        public IgAppearance AppointmentAppearance { get; set; } = new IgAppearance();
        public IgAppearance SelectedAppointmentAppearance { get; set; } = new IgAppearance();
        public IgAppearance DayAppearance { get; set; } = new IgAppearance();
        public IgAppearance DayHeaderAppearance { get; set; } = new IgAppearance();
        public IgAppearance DayOfWeekHeaderAppearance { get; set; } = new IgAppearance();
        public IgAppearance DayWithActivityAppearance { get; set; } = new IgAppearance();
        public IgAppearance MonthAppearance { get; set; } = new IgAppearance();
        public IgAppearance MonthDayAppearance { get; set; } = new IgAppearance();
        public IgAppearance MonthHeaderAppearance { get; set; } = new IgAppearance();
        public IgAppearance SelectedDayAppearance { get; set; } = new IgAppearance();
        public IgAppearance TodayAppearance { get; set; } = new IgAppearance();
        public IgAppearance TodayHeaderAppearance { get; set; } = new IgAppearance();
        public IgAppearance TrailingDayAppearance { get; set; } = new IgAppearance();
        public IgAppearance WeekAppearance { get; set; } = new IgAppearance();
        public IgAppearance WeekHeaderAppearance { get; set; } = new IgAppearance();
        public Infragistics.Win.UltraWinScrollBar.ScrollBarLook ScrollBarLook { get; } = new Infragistics.Win.UltraWinScrollBar.ScrollBarLook();
        public AppearanceTable Appearances { get; } = new AppearanceTable();
        public DaysOfYearLookCollection DaysOfYearLook { get; }
        public void ResetDaysOfYearLook() => daysOfYear.Clear();

        internal DayOfYearLook GetDayOfYear(int month, int day, bool create)
        {
            long k = month * 100 + day;
            if (!daysOfYear.TryGetValue(k, out var l) && create) daysOfYear[k] = l = new DayOfYearLook();
            return l;
        }

        /// <summary>Named appearances, made on first use.</summary>
        public class AppearanceTable
        {
            readonly Dictionary<string, IgAppearance> items = new Dictionary<string, IgAppearance>();
            public IgAppearance this[string key] => items.TryGetValue(key, out var a) ? a : items[key] = new IgAppearance();
        }
    }

    public class DayOfYearLook { public IgAppearance Appearance { get; set; } = new IgAppearance(); }

    public class DaysOfYearLookCollection
    {
        readonly UltraCalendarLook look;
        internal DaysOfYearLookCollection(UltraCalendarLook look) { this.look = look; }
        public DayOfYearLook this[int month, int day] => look.GetDayOfYear(month, day, true);
    }

    /// <summary>Strings of the schedule controls that an application may replace.</summary>
    public static class Resources
    {
        public static Infragistics.Shared.ResourceCustomizer Customizer { get; } = new Infragistics.Shared.ResourceCustomizer();
    }

    /// <summary>Prints the selected days (or the active day) as a daily list of the appointments between StartTime and EndTime.</summary>
    public class UltraSchedulePrintDocument : PrintDocument
    {
        List<DateTime> pending;
        public UltraSchedulePrintDocument() { }
        public UltraSchedulePrintDocument(IContainer container) : this() { container?.Add(this); }
        public UltraCalendarInfo CalendarInfo { get; set; }
        public UltraCalendarLook CalendarLook { get; set; }
        public UltraDayView TemplateDayView { get; set; }
        public SchedulePrintStyle PrintStyle { get; set; }
        public TimeSpan StartTime { get; set; } = TimeSpan.FromHours(8);
        public TimeSpan EndTime { get; set; } = TimeSpan.FromHours(17);
        public int MaximumPagesPerDay { get; set; }
        public bool IncludeBlankNotesArea { get; set; }
        public bool IncludeLinedNotesArea { get; set; }
        public IgAppearance DateHeaderAreaAppearance { get; } = new IgAppearance();
        public IgAppearance DateHeaderDayAppearance { get; } = new IgAppearance();

        protected override void OnBeginPrint(PrintEventArgs e)
        {
            var info = CalendarInfo ?? TemplateDayView?.CalendarInfo;
            pending = info == null ? new List<DateTime>() : info.selectedDates.OrderBy(d => d).ToList();
            if (pending.Count == 0 && info != null) pending.Add(info.ActiveDay.Date);
            base.OnBeginPrint(e);
        }

        protected override void OnPrintPage(PrintPageEventArgs e)
        {
            var info = CalendarInfo ?? TemplateDayView?.CalendarInfo;
            var r = e.MarginBounds;
            float y = r.Top;
            if (pending.Count > 0 && info != null)
            {
                var day = pending[0]; pending.RemoveAt(0);
                string hf = DateHeaderAreaAppearance.FontData?.Name ?? "Tahoma";
                using (var big = new Font(string.IsNullOrEmpty(hf) ? "Tahoma" : hf, 16f))
                using (var f = new Font("Tahoma", 9f))
                {
                    e.Graphics.DrawString(day.ToString("D"), big, Brushes.Black, r.Left, y); y += big.GetHeight(e.Graphics) + 8;
                    e.Graphics.DrawLine(Pens.Black, r.Left, y, r.Right, y); y += 4;
                    foreach (var a in info.AppointmentsOn(day))
                    {
                        if (!a.AllDayEvent && (a.EndDateTime <= day + StartTime || a.StartDateTime >= day + EndTime)) continue;
                        string t = (a.AllDayEvent ? "" : a.StartDateTime.ToString("HH:mm") + " - " + a.EndDateTime.ToString("HH:mm") + "  ") + a.Subject + (a.Location != "" ? " (" + a.Location + ")" : "");
                        e.Graphics.DrawString(t, f, Brushes.Black, new RectangleF(r.Left, y, r.Width, f.GetHeight(e.Graphics) * 2));
                        y += f.GetHeight(e.Graphics) + 4;
                        if (y > r.Bottom) break;
                    }
                }
            }
            e.HasMorePages = pending.Count > 0;
            base.OnPrintPage(e);
        }
    }
}
