// Stand-in for the vendor's calendar control, built on WinForms' MonthCalendar, written from the project's calls.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace GrapeCity.Win.Calendar
{
    public enum SelectionMode { One, Range, MultiSimple, MultiExtended }
    public enum DayOfWeek { Sunday, Monday, Tuesday, Wednesday, Thursday, Friday, Saturday }
    [Flags] public enum WeekFlags { None = 0, FirstWeek = 1, SecondWeek = 2, ThirdWeek = 4, FourthWeek = 8, FifthWeek = 16, LastWeek = 32, All = 63 }
    public enum HolidayOverride { None, NextWorkDay, PreviousWorkDay }
    [Flags] public enum ReflectTitle { None = 0, Character = 1, ForeColor = 2, BackColor = 4 }
    [Flags] public enum Rokuyous { None = 0, Sensho = 1, Tomobiki = 2, Senbu = 4, Butsumetsu = 8, Taian = 16, Shakko = 32 }
    public enum LineStyle { None, Solid, Dot, Dash }
    [Flags] public enum VerticalFlags { None = 0, Left = 1, Sunday = 2 }
    public enum AlignHorizontal { Left, Center, Right }
    public enum AlignVertical { Top, Center, Middle, Bottom }
    public enum CalendarContextMenuContent { None, Default }
    public enum DayType { None, Weekday, EveryYearHoliday, LimitlessHoliday, SetDayHoliday, ForceHoliday }

    // A date given as the calendar's own type; converts both ways with DateTime.
    public struct DateTimeEx
    {
        public DateTimeEx(DateTime value) { Value = value; }
        public DateTime Value { get; }
        public static implicit operator DateTime(DateTimeEx d) => d.Value;
        public static implicit operator DateTimeEx(DateTime d) => new DateTimeEx(d);
        public override string ToString() => Value.ToString();
    }

    public class Line
    {
        public Line(LineStyle style, Color color) { Style = style; Color = color; }
        public LineStyle Style { get; }
        public Color Color { get; }
    }

    // Designer-only appearance values; kept as given.
    public class Grid { public Grid(params object[] values) { } }
    public class Style { public Style(params object[] values) { BackColor = values.OfType<Color>().FirstOrDefault(); Font = values.OfType<Font>().FirstOrDefault(); } public Color BackColor { get; set; } public Font Font { get; set; } }

    public class SubStyle
    {
        public SubStyle() { }
        public SubStyle(Color backColor, Color foreColor, bool bold, bool underline) { BackColor = backColor; ForeColor = foreColor; }
        public SubStyle(Color backColor, Color foreColor, Color lineColor, bool bold, bool underline) { BackColor = backColor; ForeColor = foreColor; }
        public Color BackColor { get; set; }
        public Color ForeColor { get; set; }
    }

    public class DayOfWeekStyle
    {
        public DayOfWeekStyle(string title, ReflectTitle reflect, SubStyle subStyle, WeekFlags weekFlags) { Title = title; ReflectToTitle = reflect; SubStyle = subStyle; WeekFlags = weekFlags; }
        public string Title { get; set; }
        public ReflectTitle ReflectToTitle { get; set; }
        public SubStyle SubStyle { get; set; }
        public WeekFlags WeekFlags { get; set; }
    }

    public class WeekdaysStyle
    {
        readonly DayOfWeekStyle[] days;
        public WeekdaysStyle(params DayOfWeekStyle[] days) { this.days = days; }
        public DayOfWeekStyle Sunday => days[0];
        public DayOfWeekStyle Monday => days[1];
        public DayOfWeekStyle Tuesday => days[2];
        public DayOfWeekStyle Wednesday => days[3];
        public DayOfWeekStyle Thursday => days[4];
        public DayOfWeekStyle Friday => days[5];
        public DayOfWeekStyle Saturday => days[6];
    }

    public class DayOfWeekHolidayPolicy
    {
        public DayOfWeekHolidayPolicy(WeekFlags weekFlags, HolidayOverride holidayOverride) { WeekFlags = weekFlags; Override = holidayOverride; }
        public WeekFlags WeekFlags { get; }
        public HolidayOverride Override { get; }
    }

    public class Weekdays
    {
        public Weekdays(DayOfWeekHolidayPolicy[] policies) { Policies = policies; }
        public DayOfWeekHolidayPolicy[] Policies { get; }
    }

    public interface IHoliday
    {
        string Name { get; }
        bool IsHoliday(DateTime date);
    }

    // A holiday on one given date.
    public class ForceHoliday : IHoliday
    {
        public ForceHoliday(DateTime date) : this("", date) { }
        public ForceHoliday(string name, DateTime date) { Name = name; Date = date.Date; }
        public string Name { get; }
        public DateTime Date { get; }
        public bool IsHoliday(DateTime date) => date.Date == Date;
    }

    public class HolidayCollection : List<IHoliday>
    {
        public HolidayCollection() { }
        public HolidayCollection(IHoliday[] holidays, Weekdays weekdays) { if (holidays != null) AddRange(holidays); Weekdays = weekdays; }
        public Weekdays Weekdays { get; }
        public void AddRange(IHoliday[] holidays) { base.AddRange(holidays); }

        public DayType GetTypeOfDay(DateTime date, ref object holiday)
        {
            var h = this.FirstOrDefault(x => x.IsHoliday(date));
            holiday = h;
            return h == null ? DayType.Weekday : DayType.SetDayHoliday;
        }
    }

    public class HolidayStyle
    {
        public HolidayStyle(string name, HolidayCollection holidays, SubStyle subStyle) { Name = name; Holidays = holidays ?? new HolidayCollection(); SubStyle = subStyle; }
        public string Name { get; }
        public HolidayCollection Holidays { get; }
        public SubStyle SubStyle { get; }
    }

    public class HolidayStyleCollection : List<HolidayStyle>
    {
        public HolidayStyleCollection() { }
        public HolidayStyleCollection(string[] names, HolidayStyle[] styles) { AddRange(styles); }
    }

    public class ScrolledEventArgs : EventArgs
    {
        public ScrolledEventArgs(DateTime start, DateTime end) { StartDate = start; EndDate = end; }
        public DateTime StartDate { get; }
        public DateTime EndDate { get; }
    }

    public class DateCollection : List<DateTime>
    {
        readonly GcCalendar owner;
        internal DateCollection(GcCalendar owner) { this.owner = owner; }
        public new void Add(DateTime d) { if (!Contains(d.Date)) base.Add(d.Date); owner.Refresh(); }
        public void AddRange(DateTime[] dates) { foreach (var d in dates) if (!Contains(d.Date)) base.Add(d.Date); owner.Refresh(); }
        public new void Clear() { base.Clear(); owner.Refresh(); }
    }

    // A month calendar: holidays of its HolidayStyles and the selected dates are shown in bold.
    public class GcCalendar : MonthCalendar, ISupportInitialize
    {
        SelectionMode mode = SelectionMode.One;
        DateTime shownStart;

        public GcCalendar()
        {
            Selections = new DateCollection(this);
            MaxSelectionCount = 1;
        }

        public DateCollection Selections { get; }
        public HolidayStyleCollection HolidayStyles { get; set; } = new HolidayStyleCollection();
        public string[] ActiveHolidayStyles { get; set; }
        public new DayOfWeek FirstDayOfWeek { get; set; }
        public WeekdaysStyle Weekdays { get; set; } = new WeekdaysStyle(Enumerable.Range(0, 7).Select(i => new DayOfWeekStyle("", ReflectTitle.None, new SubStyle(), WeekFlags.None)).ToArray());
        public Style ControlStyle { get; set; }
        public Style HeaderStyle { get; set; }
        public Style ItemStyle { get; set; }
        public Style TitleStyle { get; set; }
        public Grid Lines { get; set; }
        public Rokuyous ShowRokuyou { get; set; }
        public int RokuyouFontScale { get; set; }
        public bool ShowZoomButton { get; set; }
        public bool ShowNotes { get; set; }
        public bool ShowWeekNumber { get => ShowWeekNumbers; set => ShowWeekNumbers = value; }
        public bool WeekNumberSelect { get; set; }
        public bool WeekTitleSelect { get; set; }
        public bool EnableScrollAnimation { get; set; }
        public bool Redraw { get; set; } = true;
        public Image TodayImage { get; set; }
        public CalendarContextMenuContent ContextMenuContent { get; set; }
        public BorderStyle BorderStyle { get; set; }

        public event EventHandler SelectedDateChanged;
        public event EventHandler<ScrolledEventArgs> Scrolled;

        public SelectionMode SelectionMode
        {
            get => mode;
            set { mode = value; base.MaxSelectionCount = value == SelectionMode.One ? 1 : 366; }
        }

        public new int MaxSelectionCount { get => base.MaxSelectionCount; set => base.MaxSelectionCount = Math.Max(1, value); }

        public DateTime SelectedDate
        {
            get => SelectionStart;
            set { SetDate(value); }
        }

        public new void Refresh()
        {
            var bold = new List<DateTime>(Selections);
            foreach (var s in HolidayStyles) bold.AddRange(s.Holidays.OfType<ForceHoliday>().Select(h => h.Date));
            BoldedDates = bold.ToArray();
            base.Refresh();
        }

        protected override void OnDateChanged(DateRangeEventArgs e)
        {
            base.OnDateChanged(e);
            SelectedDateChanged?.Invoke(this, EventArgs.Empty);
            var range = GetDisplayRange(false);
            if (range.Start != shownStart)
            {
                shownStart = range.Start;
                Scrolled?.Invoke(this, new ScrolledEventArgs(range.Start, range.End));
            }
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
