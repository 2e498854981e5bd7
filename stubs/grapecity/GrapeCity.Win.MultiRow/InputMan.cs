// Stand-in for the vendor's multi-row grid (input cells: text, number, date, combo, mask), written from the project's calls.
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using GrapeCity.Win.Editors;

namespace GrapeCity.Win.MultiRow.InputMan
{
    public class ShortcutDictionaryEntry
    {
        public ShortcutDictionaryEntry() { }
        public ShortcutDictionaryEntry(Keys keys, string action) { Keys = keys; Action = action; }
        public Keys Keys { get; set; }
        public string Action { get; set; }
    }

    public class ShortcutDictionary : List<ShortcutDictionaryEntry>
    {
        public void AddRange(ShortcutDictionaryEntry[] entries) { base.AddRange(entries); }
    }

    public class DropDownButton : Common.SideButtonBase
    {
        public FlatButtonAppearance FlatAppearance { get; } = new FlatButtonAppearance();
    }

    public class SideButtonCollection : List<Common.SideButtonBase> { }

    public class SpinSettings
    {
        public bool AllowSpin { get; set; } = true;
        public bool SpinOnKeys { get; set; } = true;
        public bool SpinOnWheel { get; set; } = true;
    }

    public class AutoCompleteHighlightStyle
    {
        public Color BackColor { get; set; }
        public Color ForeColor { get; set; }
        public Font Font { get; set; }
    }

    public class AutoCompleteSettings
    {
        public Font CandidateListItemFont { get; set; }
        public bool HighlightMatchedText { get; set; }
        public AutoCompleteHighlightStyle HighlightStyle { get; } = new AutoCompleteHighlightStyle();
        public AutoCompleteMatchingMode MatchingMode { get; set; }
    }

    public class DropDown
    {
        public bool AllowDrop { get; set; } = true;
        public bool AutoDropDown { get; set; }
        public bool AutoWidth { get; set; }
        public bool AllowResize { get; set; }
        public int Width { get; set; }
    }

    // Base of the input cells: shortcut keys, side buttons and spin settings.
    public abstract class InputCell : Cell
    {
        public ShortcutDictionary ShortcutKeys { get; } = new ShortcutDictionary();
        public SideButtonCollection SideButtons { get; } = new SideButtonCollection();
        public SpinSettings Spin { get; } = new SpinSettings();
        public bool ExitOnArrowKey { get; set; }
    }

    public class GcTextBoxCell : InputCell
    {
        public GcTextBoxCell() { }
        public GcTextBoxCell(bool initialize) { }
        public bool HighlightText { get; set; }
        public int MaxLength { get; set; }
        public DropDown DropDown { get; } = new DropDown();
        public AutoCompleteSettings AutoComplete { get; } = new AutoCompleteSettings();
        public AutoCompleteMode AutoCompleteMode { get; set; }
        public AutoCompleteSource AutoCompleteSource { get; set; }
        public AutoCompleteStringCollection AutoCompleteCustomSource { get; set; } = new AutoCompleteStringCollection();
        protected internal override Control CreateEditingControl() => new TextBox { BorderStyle = BorderStyle.None, MaxLength = MaxLength > 0 ? MaxLength : 32767 };
        protected internal override void InitEditingControl(Control c)
        {
            base.InitEditingControl(c);
            if (HighlightText) ((TextBox)c).SelectAll();
        }
    }

    public abstract class Field { public string Text { get; set; } }

    public class NumberIntegerPartField : Field
    {
        public int MaxDigits { get; set; } = 9;
        public int MinDigits { get; set; } = 1;
        public int[] GroupSizes { get; set; }
    }

    public class NumberDecimalPartField : Field
    {
        public int MaxDigits { get; set; }
        public int MinDigits { get; set; }
    }

    public class NumberFields
    {
        public NumberIntegerPartField IntegerPart { get; } = new NumberIntegerPartField();
        public NumberDecimalPartField DecimalPart { get; } = new NumberDecimalPartField();
    }

    public abstract class DisplayField { public string Text { get; set; } }
    public class NumberSignDisplayField : DisplayField { }
    public class NumberIntegerPartDisplayField : DisplayField { public int[] GroupSizes { get; set; } }
    public class NumberDecimalPartDisplayField : DisplayField { }
    public class NumberDecimalSeparatorDisplayField : DisplayField { }
    public class DateYearDisplayField : DisplayField { public bool ShowLeadingZero { get; set; } }
    public class DateMonthDisplayField : DisplayField { public bool ShowLeadingZero { get; set; } }
    public class DateDayDisplayField : DisplayField { public bool ShowLeadingZero { get; set; } }
    public class DateLiteralDisplayField : DisplayField { }

    public class DisplayFieldCollection : List<DisplayField> { }

    // Edits a number (Value As Decimal?) within MinValue..MaxValue.
    public class GcNumberCell : InputCell
    {
        public GcNumberCell() { }
        public GcNumberCell(bool initialize) { }
        public bool HighlightText { get; set; }
        public NumberFields Fields { get; } = new NumberFields();
        public DisplayFieldCollection DisplayFields { get; } = new DisplayFieldCollection();
        public decimal MaxValue { get; set; } = 99999999999m;
        public decimal MinValue { get; set; } = -99999999999m;

        public override object FormattedValue
        {
            get
            {
                var d = ToDecimal(Value);
                if (d == null) return Format(Value);
                if (!string.IsNullOrEmpty(InheritedStyle.Format)) return Format(d.Value);
                var fmt = (DisplayFields.OfType<NumberIntegerPartDisplayField>().Any(f => Grouped(f.GroupSizes)) || Grouped(Fields.IntegerPart.GroupSizes) ? "#,0" : "0")
                    + (Fields.DecimalPart.MaxDigits > 0 ? "." + new string('0', Fields.DecimalPart.MinDigits) + new string('#', Math.Max(0, Fields.DecimalPart.MaxDigits - Fields.DecimalPart.MinDigits)) : "");
                return d.Value.ToString(fmt, CultureInfo.CurrentCulture);
            }
        }

        static bool Grouped(int[] sizes) => sizes != null && sizes.Length > 0 && sizes[0] > 0;

        internal static decimal? ToDecimal(object v)
        {
            if (v == null || v is DBNull) return null;
            if (v is decimal m) return m;
            return decimal.TryParse(Convert.ToString(v, CultureInfo.CurrentCulture), NumberStyles.Number, CultureInfo.CurrentCulture, out var d) ? d : (decimal?)null;
        }

        public override object Value
        {
            get => base.Value;
            set => base.Value = value is DBNull ? null : ToDecimal(value) ?? (object)null;
        }

        protected internal override object Parse(string text)
        {
            var d = ToDecimal(text);
            if (d == null) return null;
            return Math.Max(MinValue, Math.Min(MaxValue, Math.Round(d.Value, Fields.DecimalPart.MaxDigits)));
        }
        protected internal override Control CreateEditingControl() => new TextBox { BorderStyle = BorderStyle.None, TextAlign = HorizontalAlignment.Right };
        protected internal override void InitEditingControl(Control c)
        {
            var d = ToDecimal(Value);
            c.Text = d == null ? "" : d.Value.ToString(CultureInfo.CurrentCulture);
            if (HighlightText) ((TextBox)c).SelectAll();
        }
    }

    public abstract class DateField : Field { }
    public class DateYearField : DateField { }
    public class DateMonthField : DateField { }
    public class DateDayField : DateField { }
    public class DateLiteralField : DateField { }
    public class DateFieldCollection : List<DateField> { }

    public class DropDownPicker { public Font Font { get; set; } }

    // Edits a date; the fields describe its text (year, month, day and literals).
    public class GcDateTimeCell : InputCell
    {
        public GcDateTimeCell() { }
        public GcDateTimeCell(bool initialize) { }
        public HighlightText HighlightText { get; set; }
        public DateFieldCollection Fields { get; } = new DateFieldCollection();
        public DisplayFieldCollection DisplayFields { get; } = new DisplayFieldCollection();
        public DropDownPicker DropDownPicker { get; } = new DropDownPicker();

        string Pattern(IEnumerable<object> fields, bool display)
        {
            var sb = new StringBuilder();
            foreach (var f in fields)
            {
                switch (f)
                {
                    case DateYearField _: sb.Append("yyyy"); break;
                    case DateMonthField _: sb.Append("MM"); break;
                    case DateDayField _: sb.Append("dd"); break;
                    case DateYearDisplayField y: sb.Append("yyyy"); break;
                    case DateMonthDisplayField m: sb.Append(m.ShowLeadingZero ? "MM" : "%M"); break;
                    case DateDayDisplayField d: sb.Append(d.ShowLeadingZero ? "dd" : "%d"); break;
                    case Field l: sb.Append("'").Append(l.Text).Append("'"); break;
                    case DisplayField l: sb.Append("'").Append(l.Text).Append("'"); break;
                }
            }
            return sb.Length == 0 ? "yyyy/MM/dd" : sb.ToString().Replace("%", "");
        }

        public override object Value
        {
            get => base.Value;
            set
            {
                if (value == null || value is DBNull || (value is string s && s.Trim() == "")) base.Value = null;
                else if (value is DateTime) base.Value = value;
                else base.Value = DateTime.TryParse(value.ToString(), out var d) ? d : (object)null;
            }
        }

        public override object FormattedValue => Value is DateTime d ? d.ToString(DisplayFields.Count > 0 ? Pattern(DisplayFields, true) : Pattern(Fields, false)) : Format(Value);
        protected internal override object Parse(string text)
        {
            if (string.IsNullOrWhiteSpace(text)) return null;
            if (DateTime.TryParseExact(text, Pattern(Fields, false), CultureInfo.CurrentCulture, DateTimeStyles.None, out var d)) return d;
            return DateTime.TryParse(text, out d) ? d : (object)null;
        }
        protected internal override void InitEditingControl(Control c) { c.Text = Value is DateTime d ? d.ToString(Pattern(Fields, false)) : ""; }
    }

    public abstract class MaskField : Field { }
    public class MaskPatternField : MaskField
    {
        public string Pattern { get; set; }
        public int MaxLength { get; set; }
        public int MinLength { get; set; }
    }
    public class MaskLiteralField : MaskField { }
    public class MaskFieldCollection : List<MaskField> { }

    // Edits text made of pattern and literal fields (a postal code "123-4567"); Value keeps the text.
    public class GcMaskCell : InputCell
    {
        public GcMaskCell() { }
        public GcMaskCell(bool initialize) { }
        public HighlightText HighlightText { get; set; }
        public MaskFieldCollection Fields { get; } = new MaskFieldCollection();
    }

    public class SubItem
    {
        public SubItem() { }
        public SubItem(object value) { Value = value; }
        public object Value { get; set; }
        public override string ToString() => Convert.ToString(Value);
    }

    public class SubItemCollection : List<SubItem>
    {
        public void AddRange(object[] items) { foreach (var o in items) Add(o as SubItem ?? new SubItem(o)); }
    }

    public class ListItem
    {
        public ListItem() { }
        public ListItem(params object[] values) { foreach (var v in values) SubItems.Add(new SubItem(v)); }
        public SubItemCollection SubItems { get; } = new SubItemCollection();
    }

    public class ListItemCollection : List<ListItem>
    {
        public void AddRange(ListItem[] items) { base.AddRange(items); }
    }

    public class ColumnHeader { public string Text { get; set; } }

    public class ListColumn
    {
        public ListColumn() { }
        public ListColumn(string dataPropertyName) { DataPropertyName = dataPropertyName; }
        public ColumnHeader Header { get; } = new ColumnHeader();
        public int Width { get; set; } = 80;
        public bool AutoWidth { get; set; }
        public string DataPropertyName { get; set; }
    }

    public class ListColumnCollection : List<ListColumn>
    {
        public void Add(string dataPropertyName) { Add(new ListColumn(dataPropertyName)); }
        public void AddRange(ListColumn[] cols) { base.AddRange(cols); }
    }

    public class ItemTemplate
    {
        public Color BackColor { get; set; }
        public Font Font { get; set; }
        public Color ForeColor { get; set; }
    }

    public class ListHeaderPane { public bool Visible { get; set; } = true; }

    // The editing control of a GcComboBoxCell: lists the items' text column and keeps the value column.
    public class GcComboBoxEditingControl : GcComboBox
    {
        internal GcComboBoxCell Cell;
    }

    // A drop-down list of items with sub-item columns; Value is the chosen item's value column.
    public class GcComboBoxCell : InputCell, System.ComponentModel.ISupportInitialize
    {
        object dataSource;

        public GcComboBoxCell() { }
        public GcComboBoxCell(bool initialize) { }
        public ListItemCollection Items { get; } = new ListItemCollection();
        public ListColumnCollection ListColumns { get; } = new ListColumnCollection();
        public List<ItemTemplate> ListItemTemplates { get; } = new List<ItemTemplate>();
        public ListHeaderPane ListHeaderPane { get; } = new ListHeaderPane();
        public DropDown DropDown { get; } = new DropDown();
        public AutoCompleteSettings AutoComplete { get; } = new AutoCompleteSettings();
        public AutoCompleteMode AutoCompleteMode { get; set; }
        public AutoCompleteSource AutoCompleteSource { get; set; }
        public ComboBoxStyle DropDownStyle { get; set; } = ComboBoxStyle.DropDown;
        public FlatStyle FlatStyle { get; set; }
        public int DropDownMaxHeight { get; set; }
        public bool HighlightText { get; set; }
        public int MaxLength { get; set; }
        public int TextSubItemIndex { get; set; }
        public int ValueSubItemIndex { get; set; } = -1;

        // A DataTable (or DataView) becomes one item per row, its columns taken in ListColumns order.
        public object DataSource
        {
            get => dataSource;
            set
            {
                dataSource = value;
                var table = value as DataTable ?? (value as DataView)?.Table;
                if (table == null) return;
                Items.Clear();
                foreach (DataRow r in table.Rows)
                {
                    var it = new ListItem();
                    if (ListColumns.Count > 0 && ListColumns.All(c => c.DataPropertyName != null && table.Columns.Contains(c.DataPropertyName)))
                        foreach (var c in ListColumns) it.SubItems.Add(new SubItem(r[c.DataPropertyName]));
                    else
                        foreach (DataColumn c in table.Columns) it.SubItems.Add(new SubItem(r[c]));
                    Items.Add(it);
                }
            }
        }

        int ValueIndex => ValueSubItemIndex >= 0 ? ValueSubItemIndex : TextSubItemIndex;
        internal string TextOf(ListItem i) => TextSubItemIndex < i.SubItems.Count ? Convert.ToString(i.SubItems[TextSubItemIndex].Value) : "";
        internal object ValueOf(ListItem i) => ValueIndex < i.SubItems.Count ? i.SubItems[ValueIndex].Value : null;

        internal ListItem Find(object value)
        {
            if (value == null || value is DBNull) return null;
            var s = Convert.ToString(value);
            return Items.FirstOrDefault(i => Convert.ToString(ValueOf(i)) == s) ?? Items.FirstOrDefault(i => TextOf(i) == s);
        }

        public override object FormattedValue
        {
            get { var i = Find(Value); return i != null ? TextOf(i) : Format(Value); }
        }

        protected internal override Control CreateEditingControl()
        {
            var c = new GcComboBoxEditingControl { Cell = this, DropDownStyle = DropDownStyle, FlatStyle = FlatStyle.Flat };
            foreach (var i in Items) c.AddEntry(TextOf(i), ValueOf(i));
            return c;
        }
        protected internal override void InitEditingControl(Control c)
        {
            var cb = (GcComboBoxEditingControl)c;
            cb.SelectedValue = Value;
            if (cb.SelectedIndex < 0 && cb.DropDownStyle != ComboBoxStyle.DropDownList) cb.Text = Format(Value);
        }
        protected internal override object GetEditingValue(Control c)
        {
            var cb = (GcComboBoxEditingControl)c;
            if (cb.SelectedIndex >= 0) return cb.SelectedValue;
            return string.IsNullOrEmpty(cb.Text) ? null : cb.Text;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
