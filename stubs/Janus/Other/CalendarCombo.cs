// Stands in for the Janus date combo (Janus.Windows.CalendarCombo.CalendarCombo) on a WinForms DateTimePicker:
// a date (and/or time) value that can be empty (IsNullDate, BindableValue = DBNull), date formats, read-only,
// and the ValueChanged event. Written from this program's designers and code.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace Janus.Windows.CalendarCombo
{
    /// <summary>Settings of the drop-down month calendar; values are kept.</summary>
    public class Calendar : Control, ISupportInitialize
    {
        public VisualStyle VisualStyle { get; set; }
        public DayOfWeek FirstDayOfWeek { get; set; } = DayOfWeek.Monday;
        public bool WeekNumbers { get; set; }
        public Color TodayRectColor { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    [DefaultEvent("ValueChanged")]
    public class CalendarCombo : UserControl, ISupportInitialize
    {
        readonly DateTimePicker dtp;
        bool isNull;
        bool nullable = true;
        bool readOnly;
        DateFormat dateFormat = DateFormat.Short;
        string customFormat;
        Color backColor = SystemColors.Window;
        bool setting;

        public CalendarCombo()
        {
            dtp = new DateTimePicker { Dock = DockStyle.Fill, Format = DateTimePickerFormat.Short, ShowCheckBox = false };
            Controls.Add(dtp);
            Size = new Size(121, 20);
            dtp.ValueChanged += (s, e) => { if (setting) return; isNull = false; ApplyFormat(); OnValueChanged(EventArgs.Empty); };
            dtp.KeyDown += (s, e) =>
            {
                if (readOnly) { e.SuppressKeyPress = true; return; }
                if ((e.KeyCode == Keys.Delete || e.KeyCode == Keys.Back) && nullable) { IsNullDate = true; e.SuppressKeyPress = true; }
                OnKeyDown(e);
            };
            dtp.KeyPress += (s, e) => OnKeyPress(e);
            dtp.GotFocus += (s, e) => OnGotFocus(e);
            dtp.LostFocus += (s, e) => OnLostFocus(e);
            dtp.DropDown += (s, e) => { if (readOnly) SendKeys.Send("{ESC}"); };
            ApplyFormat();
        }

        /// <summary>The date; DateTime.MinValue... when empty the last value shown is kept but IsNullDate is true.</summary>
        public DateTime Value
        {
            get { return dtp.Value; }
            set
            {
                setting = true;
                try
                {
                    bool wasNull = isNull; var old = dtp.Value;
                    if (value < dtp.MinDate) value = dtp.MinDate; if (value > dtp.MaxDate) value = dtp.MaxDate;
                    dtp.Value = value; isNull = false; ApplyFormat();
                    if (wasNull || old != value) OnValueChanged(EventArgs.Empty);
                }
                finally { setting = false; }
            }
        }
        /// <summary>The date as an object for data binding: DBNull when empty.</summary>
        public object BindableValue
        {
            get { return isNull ? (object)DBNull.Value : dtp.Value; }
            set
            {
                if (value == null || value is DBNull || (value is string s && s.Length == 0)) { IsNullDate = true; return; }
                DateTime d;
                if (value is DateTime dt) d = dt;
                else if (!DateTime.TryParse(Convert.ToString(value, CultureInfo.CurrentCulture), CultureInfo.CurrentCulture, DateTimeStyles.None, out d)) { IsNullDate = true; return; }
                Value = d;
            }
        }
        public bool IsNullDate
        {
            get { return isNull; }
            set { if (isNull == value) return; isNull = value; ApplyFormat(); OnValueChanged(EventArgs.Empty); }
        }
        public bool Nullable { get { return nullable; } set { nullable = value; } }
        /// <summary>
        /// ShowNullButton, NullButtonText, TodayButtonText and ShowTodayButton are only stored in
        /// this stub and no such buttons appear, unlike the library's combo, whose drop-down
        /// calendar shows Today and None buttons; here only Delete or Backspace empties the date.
        /// </summary>
        public bool ShowNullButton { get; set; }
        public string NullButtonText { get; set; }
        public string TodayButtonText { get; set; }
        public bool ShowTodayButton { get; set; } = true;
        public bool ShowUpDown { get { return dtp.ShowUpDown; } set { dtp.ShowUpDown = value; } }
        public bool ShowDropDown { get; set; } = true;
        public int DayIncrement { get; set; } = 1;
        public int MonthIncrement { get; set; } = 1;
        public bool ReadOnly { get { return readOnly; } set { readOnly = value; } }
        public DateTime MinDate { get { return dtp.MinDate; } set { dtp.MinDate = value; } }
        public DateTime MaxDate { get { return dtp.MaxDate; } set { dtp.MaxDate = value; } }
        public DateFormat DateFormat { get { return dateFormat; } set { dateFormat = value; ApplyFormat(); } }
        public string CustomFormat { get { return customFormat; } set { customFormat = value; ApplyFormat(); } }
        public EditStyle EditStyle { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public new BorderStyle BorderStyle { get; set; }
        public Color FlatBorderColor { get; set; }
        public Color DisabledBackColor { get; set; } = SystemColors.Control;
        public override Color BackColor { get { return backColor; } set { backColor = value; dtp.CalendarMonthBackground = value; } }
        public override Font Font { get { return base.Font; } set { base.Font = value; dtp.Font = value; } }
        /// <summary>
        /// The settings of DropDownCalendar, such as FirstDayOfWeek and WeekNumbers, are kept but
        /// never passed to the picker, so in this stub the drop-down uses the system's first day
        /// and shows no week numbers, unlike the library, which applies them.
        /// </summary>
        public Calendar DropDownCalendar { get; } = new Calendar();
        public new string Text { get { return isNull ? "" : dtp.Text; } set { BindableValue = value; } }

        /// <summary>Shows the chosen format, or a blank when the date is empty.</summary>
        void ApplyFormat()
        {
            if (isNull) { dtp.Format = DateTimePickerFormat.Custom; dtp.CustomFormat = " "; return; }
            switch (dateFormat)
            {
                case DateFormat.Long: dtp.Format = DateTimePickerFormat.Long; break;
                case DateFormat.Time: case DateFormat.TimeOnly: dtp.Format = DateTimePickerFormat.Time; break;
                case DateFormat.DateTime: dtp.Format = DateTimePickerFormat.Custom; dtp.CustomFormat = CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern + " " + CultureInfo.CurrentCulture.DateTimeFormat.ShortTimePattern; break;
                case DateFormat.Custom: dtp.Format = DateTimePickerFormat.Custom; dtp.CustomFormat = string.IsNullOrEmpty(customFormat) ? CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern : customFormat; break;
                default: dtp.Format = DateTimePickerFormat.Short; break;
            }
        }

        public event EventHandler ValueChanged;
        protected virtual void OnValueChanged(EventArgs e) { ValueChanged?.Invoke(this, e); }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); if (!dtp.Focused) dtp.Focus(); }
        public void BeginInit() { }
        public void EndInit() { }
    }
}
