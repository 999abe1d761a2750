// Stand-in for Infragistics.Win.UltraWinSchedule: UltraCalendarInfo, Appointment, Reminder, Owner, Day, Week, DayOfWeek, their collections, data bindings and enums.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinSchedule
{
    /// <summary>
    /// Keeps an in-memory calendar: UltraCalendarInfo owns the appointments, a cache of Day objects
    /// per date and a set of selected dates. It raises its internal Changed event through Notify
    /// whenever an appointment property, the date selection or the owner binding changes.
    /// Appointments learn their info when added and lose it when removed or cleared, so later edits
    /// to a removed appointment notify nothing. Selected date ranges, selected appointments and
    /// owners are recomputed on each read. Owners are read from the bound table's rows, reusing one
    /// Owner object per key and name.
    /// </summary>
    public enum FirstDayOfWeek { Default, Sunday, Monday, Tuesday, Wednesday, Thursday, Friday, Saturday }
    public enum TaskWorkingHourMode { NormalDay }
    public enum DisplayIntervalUnits { Minutes, Hours, Days, Weeks }

    /// <summary>Holds the appointments, owners, days and the date/appointment selection that the views show.</summary>
    public class UltraCalendarInfo : Component
    {
        readonly Dictionary<DateTime, Day> days = new Dictionary<DateTime, Day>();
        internal readonly HashSet<DateTime> selectedDates = new HashSet<DateTime>();
        DateTime activeDate = DateTime.Today;
        internal event Action Changed;

        public UltraCalendarInfo() { Appointments = new AppointmentsCollection(this); SelectedAppointments = new SelectedAppointmentsCollection(this); SelectedDateRanges = new SelectedDateRanges(this); Owners = new OwnersCollection(this); selectedDates.Add(activeDate); }
        public UltraCalendarInfo(IContainer container) : this() { container?.Add(this); }

        public event EventHandler AfterSelectedAppointmentsChange;
        public AppointmentsCollection Appointments { get; }
        public SelectedAppointmentsCollection SelectedAppointments { get; }
        public SelectedDateRanges SelectedDateRanges { get; }
        public OwnersCollection Owners { get; }
        public DaysOfWeekCollection DaysOfWeek { get; } = new DaysOfWeekCollection();
        public AppointmentsDataBinding DataBindingsForAppointments { get; } = new AppointmentsDataBinding();
        public OwnersDataBinding DataBindingsForOwners { get; private set; } = new OwnersDataBinding();
        public void ResetDataBindingsForOwners() { DataBindingsForOwners = new OwnersDataBinding(); Notify(); }
        public FirstDayOfWeek FirstDayOfWeek { get; set; }
        public bool AllowRecurringAppointments { get; set; }
        public bool AppointmentActionsEnabled { get; set; } = true;
        public int MaxAlternateSelectedDays { get; set; }
        public int MaxSelectedDays { get; set; }
        public DateTime MinDate { get; set; } = new DateTime(1900, 1, 1);
        public DateTime MaxDate { get; set; } = new DateTime(2100, 12, 31);
        public TaskWorkingHourMode TaskWorkingHourMode { get; set; }

        public Day ActiveDay { get => GetDay(activeDate, true); set { if (value != null) { activeDate = value.Date; Notify(); } } }

        public Day GetDay(DateTime date, bool create)
        {
            date = date.Date;
            if (!days.TryGetValue(date, out var d) && create) days[date] = d = new Day(this, date);
            return d;
        }

        internal System.DayOfWeek WeekStart => FirstDayOfWeek == FirstDayOfWeek.Default ? CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek : (System.DayOfWeek)(FirstDayOfWeek - 1);
        internal DateTime WeekFirstDate(DateTime d) { d = d.Date; return d.AddDays(-(((int)d.DayOfWeek - (int)WeekStart + 7) % 7)); }
        internal void Notify() => Changed?.Invoke();
        internal void RaiseSelectionChanged() { AfterSelectedAppointmentsChange?.Invoke(this, EventArgs.Empty); Notify(); }
        /// <summary>Appointments that touch the given date, all-day ones first, then by start.</summary>
        internal List<Appointment> AppointmentsOn(DateTime date)
        {
            DateTime s = date.Date, e = s.AddDays(1);
            return Appointments.Where(a => a.Visible && a.StartDateTime < e && (a.EndDateTime > s || a.StartDateTime >= s))
                .OrderBy(a => a.AllDayEvent ? 0 : 1).ThenBy(a => a.StartDateTime).ToList();
        }
    }

    public class Day
    {
        readonly UltraCalendarInfo info;
        internal Day(UltraCalendarInfo info, DateTime date) { this.info = info; Date = date.Date; }
        public DateTime Date { get; }
        public DayOfWeek DayOfWeek => info?.DaysOfWeek[Date.DayOfWeek] ?? new DayOfWeek(Date.DayOfWeek);
        public Week Week => new Week(info?.WeekFirstDate(Date) ?? Date);
        public bool Selected
        {
            get => info != null && info.selectedDates.Contains(Date);
            set { if (info == null) return; if (value) info.selectedDates.Add(Date); else info.selectedDates.Remove(Date); info.Notify(); }
        }
    }

    public class Week
    {
        internal Week(DateTime first) { FirstDate = first; }
        public DateTime FirstDate { get; }
    }

    /// <summary>A weekday's settings. The static fields let code that imports this namespace write DaysOfWeek(DayOfWeek.Monday).</summary>
    public class DayOfWeek
    {
        public static readonly System.DayOfWeek Sunday = System.DayOfWeek.Sunday, Monday = System.DayOfWeek.Monday, Tuesday = System.DayOfWeek.Tuesday,
            Wednesday = System.DayOfWeek.Wednesday, Thursday = System.DayOfWeek.Thursday, Friday = System.DayOfWeek.Friday, Saturday = System.DayOfWeek.Saturday;
        public DayOfWeek(System.DayOfWeek day) { Day = day; IsWorkDay = day != System.DayOfWeek.Saturday && day != System.DayOfWeek.Sunday; }
        internal System.DayOfWeek Day { get; }
        public bool IsWorkDay { get; set; }
        public DateTime WorkDayStartTime { get; set; } = DateTime.Today.AddHours(8);
        public DateTime WorkDayEndTime { get; set; } = DateTime.Today.AddHours(17);
    }

    public class DaysOfWeekCollection : IEnumerable
    {
        readonly DayOfWeek[] items = Enumerable.Range(0, 7).Select(i => new DayOfWeek((System.DayOfWeek)i)).ToArray();
        public DayOfWeek this[System.DayOfWeek day] => items[(int)day];
        /// <summary>The designer adds a configured weekday; it replaces the default entry of that day.</summary>
        public void Add(DayOfWeek day) { items[(int)day.Day] = day; }
        public IEnumerator GetEnumerator() => items.GetEnumerator();
    }

    public class DateRange
    {
        internal DateRange(DateTime s, DateTime e) { StartDate = s; EndDate = e; }
        public DateTime StartDate { get; }
        public DateTime EndDate { get; }
    }

    /// <summary>The selected dates as contiguous ranges, earliest first.</summary>
    public class SelectedDateRanges : IEnumerable
    {
        readonly UltraCalendarInfo info;
        internal SelectedDateRanges(UltraCalendarInfo info) { this.info = info; }
        List<DateRange> Ranges()
        {
            var r = new List<DateRange>(); DateTime? s = null, p = null;
            foreach (var d in info.selectedDates.OrderBy(x => x))
            {
                if (p != null && d != p.Value.AddDays(1)) { r.Add(new DateRange(s.Value, p.Value)); s = null; }
                if (s == null) s = d; p = d;
            }
            if (s != null) r.Add(new DateRange(s.Value, p.Value));
            return r;
        }
        public DateRange this[int index] => Ranges()[index];
        public int Count => Ranges().Count;
        public void Clear() { info.selectedDates.Clear(); info.Notify(); }
        public IEnumerator GetEnumerator() => Ranges().GetEnumerator();
    }

    public class Reminder
    {
        public bool Enabled { get; set; }
        public int DisplayInterval { get; set; } = 15;
        public DisplayIntervalUnits DisplayIntervalUnits { get; set; }
        public string DialogText { get; set; } = "";
        public object Tag { get; set; }
    }

    public class Appointment
    {
        internal UltraCalendarInfo info;
        string subject = "", description = "", location = "", ownerKey = "";
        DateTime start, end;
        bool allDay, selected, visible = true;
        Infragistics.Win.Appearance appearance;

        public Appointment(DateTime startDateTime, DateTime endDateTime) { start = startDateTime; end = endDateTime < startDateTime ? startDateTime : endDateTime; }
        void Set<T>(ref T field, T value) { field = value; info?.Notify(); }
        public string Subject { get => subject; set => Set(ref subject, value ?? ""); }
        public string Description { get => description; set => Set(ref description, value ?? ""); }
        public string Location { get => location; set => Set(ref location, value ?? ""); }
        public DateTime StartDateTime { get => start; set => Set(ref start, value); }
        public DateTime EndDateTime { get => end; set => Set(ref end, value); }
        public bool AllDayEvent { get => allDay; set => Set(ref allDay, value); }
        public bool Visible { get => visible; set => Set(ref visible, value); }
        public string OwnerKey { get => ownerKey; set => Set(ref ownerKey, value ?? ""); }
        public object DataKey { get; set; }
        public object Tag { get; set; }
        public bool Locked { get; set; }
        public Color BarColor { get; set; }
        public Reminder Reminder { get; set; }
        public bool Disposed => false;
        public Infragistics.Win.Appearance Appearance => appearance ?? (appearance = new Infragistics.Win.Appearance());
        internal bool HasAppearance => appearance != null;
        public Day Day => info?.GetDay(start, true) ?? new Day(null, start);
        public bool Selected
        {
            get => selected;
            set { if (selected == value) return; selected = value; info?.RaiseSelectionChanged(); }
        }
        internal void SetSelectedQuiet(bool v) => selected = v;
    }

    public class AppointmentsCollection : IEnumerable<Appointment>
    {
        readonly UltraCalendarInfo info;
        readonly List<Appointment> list = new List<Appointment>();
        internal AppointmentsCollection(UltraCalendarInfo info) { this.info = info; }
        public Appointment Add(Appointment appointment) { appointment.info = info; list.Add(appointment); info.Notify(); return appointment; }
        public void Remove(Appointment appointment)
        {
            if (appointment == null || !list.Remove(appointment)) return;
            bool wasSelected = appointment.Selected; appointment.SetSelectedQuiet(false); appointment.info = null;
            if (wasSelected) info.RaiseSelectionChanged(); else info.Notify();
        }
        public void Clear()
        {
            bool anySelected = list.Any(a => a.Selected);
            foreach (var a in list) { a.SetSelectedQuiet(false); a.info = null; }
            list.Clear();
            if (anySelected) info.RaiseSelectionChanged(); else info.Notify();
        }
        public int Count => list.Count;
        public Appointment Item(int index) => list[index];
        [System.Runtime.CompilerServices.IndexerName("Items")] public Appointment this[int index] => list[index];
        public IEnumerator<Appointment> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    public class SelectedAppointmentsCollection : IEnumerable
    {
        readonly UltraCalendarInfo info;
        internal SelectedAppointmentsCollection(UltraCalendarInfo info) { this.info = info; }
        List<Appointment> Items => info.Appointments.Where(a => a.Selected).ToList();
        public Appointment this[int index] => Items[index];
        public int Count => Items.Count;
        /// <summary>A snapshot array, so callers may remove appointments while looping over it.</summary>
        public object[] All => Items.Cast<object>().ToArray();
        public void Clear()
        {
            var items = Items; if (items.Count == 0) return;
            foreach (var a in items) a.SetSelectedQuiet(false);
            info.RaiseSelectionChanged();
        }
        public IEnumerator GetEnumerator() => Items.GetEnumerator();
    }

    /// <summary>A subset of appointments handed to event handlers (e.g. the ones dragged).</summary>
    public class AppointmentsSubsetCollection : IEnumerable
    {
        readonly List<Appointment> list;
        internal AppointmentsSubsetCollection(IEnumerable<Appointment> items) { list = items.ToList(); }
        public Appointment this[int index] => list[index];
        public int Count => list.Count;
        public IEnumerator GetEnumerator() => list.GetEnumerator();
    }

    public class Owner
    {
        internal Owner(string key, string name, bool unassigned) { Key = key; Name = name; IsUnassigned = unassigned; }
        public string Key { get; }
        public string Name { get; }
        public bool Visible { get; set; } = true;
        public bool IsUnassigned { get; }
    }

    /// <summary>The owners come from the table bound through DataBindingsForOwners, read afresh so rows added later show up.</summary>
    public class OwnersCollection : IEnumerable<Owner>
    {
        readonly UltraCalendarInfo info;
        readonly Dictionary<string, Owner> cache = new Dictionary<string, Owner>();
        internal OwnersCollection(UltraCalendarInfo info) { this.info = info; }
        public Owner UnassignedOwner { get; } = new Owner("", "(Unassigned)", true);
        public IEnumerator<Owner> GetEnumerator()
        {
            var b = info.DataBindingsForOwners;
            var table = b.DataSource as DataTable ?? (b.DataSource as DataView)?.Table ?? (b.DataSource as DataSet)?.Tables[b.DataMember ?? ""];
            if (table == null || string.IsNullOrEmpty(b.KeyMember) || !table.Columns.Contains(b.KeyMember)) yield break;
            foreach (DataRow r in table.Rows)
            {
                if (r.RowState == DataRowState.Deleted) continue;
                string key = Convert.ToString(r[b.KeyMember]);
                string name = !string.IsNullOrEmpty(b.NameMember) && table.Columns.Contains(b.NameMember) ? Convert.ToString(r[b.NameMember]) : key;
                if (!cache.TryGetValue(key + "\u0001" + name, out var o)) cache[key + "\u0001" + name] = o = new Owner(key, name, false);
                if (!string.IsNullOrEmpty(b.VisibleMember) && table.Columns.Contains(b.VisibleMember))
                {
                    var v = r[b.VisibleMember];
                    o.Visible = v != DBNull.Value && Convert.ToBoolean(v);
                }
                yield return o;
            }
        }
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class OwnersDataBinding
    {
        internal object DataSource; internal string DataMember;
        public void SetDataBinding(object dataSource, string dataMember) { DataSource = dataSource; DataMember = dataMember; }
        public Control BindingContextControl { get; set; }
        public string KeyMember { get; set; }
        public string NameMember { get; set; }
        public string VisibleMember { get; set; }
    }

    /// <summary>Column names for appointments bound from a data source; the project sets them but loads appointments itself.</summary>
    public class AppointmentsDataBinding
    {
        public Control BindingContextControl { get; set; }
        public string SubjectMember { get; set; }
        public string DescriptionMember { get; set; }
        public string StartDateTimeMember { get; set; }
        public string EndDateTimeMember { get; set; }
        public string AllDayEventMember { get; set; }
        public string ReminderEnabledMember { get; set; }
        public string ReminderIntervalMember { get; set; }
        public string ReminderUnitsMember { get; set; }
        public string OwnerKeyMember { get; set; }
        public string RecurrenceIdMember { get; set; }
        public string RecurrenceMember { get; set; }
        public string OriginalStartDateTimeMember { get; set; }
        public string AllPropertiesMember { get; set; }
        public string DataKeyMember { get; set; }
    }

    public class AppointmentResizedEventArgs : EventArgs
    {
        internal AppointmentResizedEventArgs(Appointment a) { Appointment = a; }
        public Appointment Appointment { get; }
    }

    public class AppointmentsDragDropEventArgs : EventArgs
    {
        internal AppointmentsDragDropEventArgs(AppointmentsSubsetCollection a) { Appointments = a; }
        public AppointmentsSubsetCollection Appointments { get; }
        public bool ClearSelectedAppointments { get; set; }
    }

    public class SelectedDateTimeRangeChangingEventArgs : CancelEventArgs { internal SelectedDateTimeRangeChangingEventArgs() { } }
}
