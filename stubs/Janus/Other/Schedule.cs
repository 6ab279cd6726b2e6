// Stands in for the Janus schedule (Janus.Windows.Schedule): a day/week view of appointments read from bound data
// (start/end/text members), with selected days and appointments, AppointmentRead per appointment (to colour it),
// AppointmentDoubleClick and AddingAppointment; and a month Calendar that selects days. Drawn on a plain control.
// Written from this program's designers and code.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace Janus.Windows.Schedule
{
    public class DateRange
    {
        public DateRange() { }
        public DateRange(DateTime start, DateTime end) { Start = start; End = end; }
        public DateTime Start { get; set; }
        public DateTime End { get; set; }
    }

    public class AppointmentFormatStyle { public Color BackColor { get; set; } = Color.Empty; public Color ForeColor { get; set; } = Color.Empty; }

    public class Appointment
    {
        internal Rectangle bounds;
        public Appointment(object dataRow, DateTime start, DateTime end, string text, string description) { DataRow = dataRow; StartTime = start; EndTime = end; Text = text; Description = description; }
        public object DataRow { get; private set; }
        public DateTime StartTime { get; set; }
        public DateTime EndTime { get; set; }
        public string Text { get; set; }
        public string Description { get; set; }
        public AppointmentFormatStyle FormatStyle { get; } = new AppointmentFormatStyle();
    }
    public class AppointmentEventArgs : EventArgs { public AppointmentEventArgs(Appointment a) { Appointment = a; } public Appointment Appointment { get; private set; } }
    public class AddAppointmentEventArgs : CancelEventArgs
    {
        public AddAppointmentEventArgs(DateTime start, DateTime end) { StartTime = start; EndTime = end; }
        public DateTime StartTime { get; private set; }
        public DateTime EndTime { get; private set; }
        public string Text { get; set; }
    }
    public delegate void AppointmentEventHandler(object sender, AppointmentEventArgs e);
    public delegate void AddAppointmentEventHandler(object sender, AddAppointmentEventArgs e);

    public class ScheduleSelectedAppointments : IEnumerable
    {
        readonly List<Appointment> items;
        internal ScheduleSelectedAppointments(List<Appointment> items) { this.items = items; }
        public int Count { get { return items.Count; } }
        public Appointment this[int index] { get { return items[index]; } }
        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }
    }

    public class WorkingHourStyle { public Color BackColor { get; set; } = Color.FromArgb(255, 255, 213); }

    public class Schedule : Control, ISupportInitialize
    {
        object dataSource;
        DateTime date = DateTime.Today;
        readonly List<Appointment> appointments = new List<Appointment>();
        readonly List<Appointment> selected = new List<Appointment>();
        DateRange selectedDays = new DateRange(DateTime.MinValue, DateTime.MinValue);
        ScheduleView view = ScheduleView.Day;
        const int HeaderH = 20, TimeW = 50, SlotH = 20;

        public Schedule() { DoubleBuffered = true; BackColor = SystemColors.Window; }
        public object DataSource { get { return dataSource; } set { dataSource = value; RefreshData(); } }
        public string DataMember { get; set; }
        public string StartTimeMember { get; set; }
        public string EndTimeMember { get; set; }
        public string TextMember { get; set; }
        public string DescriptionMember { get; set; }
        public DateTime Date { get { return date; } set { date = value.Date; Invalidate(); } }
        public ScheduleView View { get { return view; } set { view = value; Invalidate(); } }
        public DateRange SelectedDays { get { return selectedDays; } }
        public ScheduleSelectedAppointments SelectedAppointments { get { return new ScheduleSelectedAppointments(selected); } }
        public TimeSpan WorkStartTime { get; set; } = new TimeSpan(8, 0, 0);
        public TimeSpan WorkEndTime { get; set; } = new TimeSpan(17, 0, 0);
        public TimeSpan FirstVisibleTime { get; set; } = new TimeSpan(8, 0, 0);
        public int VerticalScrollPosition { get; set; }
        public WorkingHourStyle WorkingHourBackgroundStyle { get; } = new WorkingHourStyle();
        public ScheduleDayOfWeek FirstDayOfWeek { get; set; } = ScheduleDayOfWeek.Monday;
        public VisualStyle VisualStyle { get; set; }
        public TimeFormat TimeFormat { get; set; }
        public TimeHintOnAppointments ShowTimeHintOnAppointments { get; set; }
        /// <summary>
        /// AllowAppointmentDrag, AllowDayResize, AllowDelete, AllowEdit and HighlightCurrentTime
        /// are only stored in this stub, so appointments cannot be dragged, resized, deleted or
        /// edited in place and no current-time mark is drawn, unlike the library's schedule, which
        /// allows these when they are set.
        /// </summary>
        public AllowAppointmentDrag AllowAppointmentDrag { get; set; }
        public bool AllowDayResize { get; set; }
        public bool AllowDelete { get; set; }
        public bool AllowEdit { get; set; }
        public bool DayNavigationButtons { get; set; }
        public bool HighlightCurrentTime { get; set; }
        public HideSelection HideSelection { get; set; }

        public event AppointmentEventHandler AppointmentRead;
        public event AppointmentEventHandler AppointmentDoubleClick;
        public event AddAppointmentEventHandler AddingAppointment;
        public event EventHandler SelectedDaysChanged;

        /// <summary>Reads the appointments again from the bound data.</summary>
        public override void Refresh() { RefreshData(); base.Refresh(); }
        void RefreshData()
        {
            appointments.Clear(); selected.Clear();
            IList list = dataSource is IListSource ls ? ls.GetList() : dataSource as IList;
            if (list != null && !string.IsNullOrEmpty(StartTimeMember))
            {
                PropertyDescriptorCollection props = list is ITypedList tl ? tl.GetItemProperties(null) : (list.Count > 0 ? TypeDescriptor.GetProperties(list[0]) : null);
                var ps = props?.Find(StartTimeMember, true); var pe = string.IsNullOrEmpty(EndTimeMember) ? null : props?.Find(EndTimeMember, true);
                var pt = string.IsNullOrEmpty(TextMember) ? null : props?.Find(TextMember, true); var pd = string.IsNullOrEmpty(DescriptionMember) ? null : props?.Find(DescriptionMember, true);
                if (ps != null)
                    foreach (object item in list)
                    {
                        if (!(ps.GetValue(item) is DateTime st)) continue;
                        DateTime en = pe?.GetValue(item) is DateTime e ? e : st.AddMinutes(30);
                        var a = new Appointment(item, st, en, Convert.ToString(pt?.GetValue(item)), Convert.ToString(pd?.GetValue(item)));
                        AppointmentRead?.Invoke(this, new AppointmentEventArgs(a));
                        appointments.Add(a);
                    }
            }
            Invalidate();
        }

        List<DateTime> Days()
        {
            var l = new List<DateTime>();
            if (view == ScheduleView.Day) { l.Add(date); return l; }
            // In this stub a week always starts on Monday and FirstDayOfWeek is ignored, unlike
            // the library, which starts the week on the chosen day. For example, a Sunday gives (0
            // + 6) % 7 = 6, so the week begins six days earlier.
            int diff = ((int)date.DayOfWeek + 6) % 7;
            var monday = date.AddDays(-diff);
            int n = view == ScheduleView.WorkWeek ? 5 : 7;
            for (int i = 0; i < n; i++) l.Add(monday.AddDays(i));
            return l;
        }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics; var days = Days();
            int colW = Math.Max(40, (Width - TimeW) / Math.Max(1, days.Count));
            int startHour = FirstVisibleTime.Hours;
            for (int h = startHour; h < 24; h++)
            {
                int y = HeaderH + (h - startHour) * 2 * SlotH;
                if (y > Height) break;
                var work = h >= WorkStartTime.Hours && h < WorkEndTime.Hours;
                if (work) using (var b = new SolidBrush(WorkingHourBackgroundStyle.BackColor)) g.FillRectangle(b, TimeW, y, Width - TimeW, 2 * SlotH);
                g.DrawLine(SystemPens.ControlDark, 0, y, Width, y);
                TextRenderer.DrawText(g, h.ToString("00") + ":00", Font, new Point(2, y + 2), ForeColor);
            }
            for (int i = 0; i < days.Count; i++)
            {
                int x = TimeW + i * colW;
                var hr = new Rectangle(x, 0, colW, HeaderH);
                g.FillRectangle(days[i] == selectedDays.Start.Date ? SystemBrushes.Highlight : SystemBrushes.Control, hr);
                TextRenderer.DrawText(g, days[i].ToShortDateString(), Font, hr, SystemColors.ControlText);
                g.DrawLine(SystemPens.ControlDark, x, 0, x, Height);
                foreach (var a in appointments)
                {
                    if (a.StartTime.Date != days[i]) continue;
                    double top = (a.StartTime.TimeOfDay.TotalHours - startHour) * 2 * SlotH + HeaderH;
                    double bottom = (a.EndTime.TimeOfDay.TotalHours - startHour) * 2 * SlotH + HeaderH;
                    a.bounds = new Rectangle(x + 4, (int)top, colW - 8, Math.Max(SlotH, (int)(bottom - top)));
                    using (var b = new SolidBrush(a.FormatStyle.BackColor.IsEmpty ? Color.LightSteelBlue : a.FormatStyle.BackColor)) g.FillRectangle(b, a.bounds);
                    g.DrawRectangle(selected.Contains(a) ? Pens.Black : SystemPens.ControlDarkDark, a.bounds);
                    TextRenderer.DrawText(g, a.Text, Font, a.bounds, a.FormatStyle.ForeColor.IsEmpty ? Color.Black : a.FormatStyle.ForeColor, System.Windows.Forms.TextFormatFlags.WordBreak);
                }
            }
        }
        Appointment AppointmentAt(Point p) { foreach (var a in appointments) if (a.bounds.Contains(p)) return a; return null; }
        DateTime TimeAt(Point p)
        {
            var days = Days(); int colW = Math.Max(40, (Width - TimeW) / Math.Max(1, days.Count));
            int i = Math.Max(0, Math.Min(days.Count - 1, (p.X - TimeW) / colW));
            double hours = FirstVisibleTime.Hours + Math.Max(0, p.Y - HeaderH) / (2.0 * SlotH);
            return days[i].AddMinutes(Math.Floor(hours * 2) * 30);
        }
        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            Focus();
            var a = AppointmentAt(e.Location);
            selected.Clear();
            if (a != null) selected.Add(a);
            var t = TimeAt(e.Location);
            selectedDays = new DateRange(t, t.AddMinutes(30));
            SelectedDaysChanged?.Invoke(this, EventArgs.Empty);
            Invalidate();
        }
        protected override void OnDoubleClick(EventArgs e)
        {
            base.OnDoubleClick(e);
            if (selected.Count > 0) { AppointmentDoubleClick?.Invoke(this, new AppointmentEventArgs(selected[0])); return; }
            var ae = new AddAppointmentEventArgs(selectedDays.Start, selectedDays.End);
            AddingAppointment?.Invoke(this, ae);
            if (ae.Cancel) return;
            IList list = dataSource is IListSource ls ? ls.GetList() : dataSource as IList;
            if (list is IBindingList bl && bl.AllowNew)
            {
                object item = bl.AddNew();
                var props = TypeDescriptor.GetProperties(item);
                props.Find(StartTimeMember, true)?.SetValue(item, ae.StartTime);
                if (!string.IsNullOrEmpty(EndTimeMember)) props.Find(EndTimeMember, true)?.SetValue(item, ae.EndTime);
                if (!string.IsNullOrEmpty(TextMember) && ae.Text != null) props.Find(TextMember, true)?.SetValue(item, ae.Text);
                (item as IEditableObject)?.EndEdit();
                RefreshData();
            }
        }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>A month calendar that selects days for a Schedule.</summary>
    public class Calendar : MonthCalendar, ISupportInitialize
    {
        Schedule schedule;
        public Calendar()
        {
            DateSelected += (s, e) => { if (schedule != null) schedule.Date = e.Start; };
            DateChanged += (s, e) => SelectionChanged?.Invoke(this, EventArgs.Empty);
        }
        /// <summary>Raised when the selected days change.</summary>
        public event EventHandler SelectionChanged;
        /// <summary>The selected days, from the first to the last.</summary>
        public DateTime[] SelectedDates
        {
            get
            {
                var days = new System.Collections.Generic.List<DateTime>();
                for (var d = SelectionStart.Date; d <= SelectionEnd.Date; d = d.AddDays(1)) days.Add(d);
                return days.ToArray();
            }
        }
        public Schedule Schedule { get { return schedule; } set { schedule = value; } }
        /// <summary>
        /// The value is stored, but the month calendar is always set to start on Monday in this
        /// stub, unlike the library's calendar, which starts its weeks on the chosen day.
        /// </summary>
        public new CalendarDayOfWeek FirstDayOfWeek { get { return cfd; } set { cfd = value; base.FirstDayOfWeek = Day.Monday; } }
        CalendarDayOfWeek cfd = CalendarDayOfWeek.Monday;
        public CalendarSelectionStyle SelectionStyle { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public bool WeekNumbers { get { return ShowWeekNumbers; } set { ShowWeekNumbers = value; } }
        public Color TodayRectColor { get; set; }
        public new bool AutoSize { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }
}
