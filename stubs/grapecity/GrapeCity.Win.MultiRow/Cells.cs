// Stand-in for the vendor's multi-row grid (cells, sections, template), written from the project's calls.
using System;
using System.Collections.Generic;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;

namespace GrapeCity.Win.MultiRow
{
    public class FlatButtonAppearance
    {
        public int BorderSize { get; set; } = 1;
        public Color BorderColor { get; set; }
        public Color MouseDownBackColor { get; set; }
        public Color MouseOverBackColor { get; set; }
    }

    public class Cell : ICloneable
    {
        object value;
        CellStyle style = new CellStyle();

        public string Name { get; set; }
        public Point Location { get; set; }
        public Size Size { get; set; }
        public int Width { get => Size.Width; set => Size = new Size(value, Size.Height); }
        public int Height { get => Size.Height; set => Size = new Size(Size.Width, value); }
        public Rectangle Bounds => new Rectangle(Location, Size);
        public int TabIndex { get; set; }
        public bool TabStop { get; set; } = true;
        public bool Visible { get; set; } = true;
        public bool Selectable { get; set; } = true;
        public bool Enabled { get; set; } = true;
        public bool ReadOnly { get; set; }
        public string DataField { get; set; }
        public CellStyle Style { get => style; set => style = value ?? new CellStyle(); }
        public Section Section { get; internal set; }
        public int CellIndex => Section == null ? -1 : Section.Cells.IndexOf(this);
        public int RowIndex => Section is Row r ? r.Index : -1;
        public GcMultiRow GcMultiRow => Section?.Owner;
        internal bool Editing;
        internal object Edited;

        public virtual object Value
        {
            get => value;
            set
            {
                if (Equals(this.value, value)) return;
                this.value = value;
                if (Section is Row r) r.OnCellValueChanged(this);
            }
        }

        internal void SetQuiet(object v) { value = v; }

        public virtual object EditedFormattedValue => Editing ? Edited : FormattedValue;
        public virtual object FormattedValue => Format(Value);

        public virtual bool IsEditable => !ReadOnly;
        public virtual bool IsButton => false;

        internal CellStyle InheritedStyle
        {
            get
            {
                var t = GcMultiRow?.Template;
                var s = style.Resolve(t);
                if (t != null)
                {
                    var sec = Section is Row ? t.RowsDefaultCellStyle : Section is ColumnHeaderSection ? t.ColumnHeadersDefaultCellStyle : Section is ColumnFooterSection ? t.ColumnFootersDefaultCellStyle : null;
                    s = s.Over(Section?.DefaultCellStyle).Over(sec).Over(t.DefaultCellStyle);
                }
                return s;
            }
        }

        protected internal string Format(object v)
        {
            if (v == null || v is DBNull) return Style.NullValue?.ToString() ?? "";
            var f = InheritedStyle.Format;
            if (!string.IsNullOrEmpty(f) && v is IFormattable fm) return fm.ToString(f, CultureInfo.CurrentCulture);
            return v.ToString();
        }

        // Turns the text typed into an editing control into the cell's value.
        protected internal virtual object Parse(string text) => text;

        protected internal virtual Control CreateEditingControl() => new TextBox { BorderStyle = BorderStyle.None };
        protected internal virtual void InitEditingControl(Control c) { c.Text = Format(Value); }
        protected internal virtual object GetEditingValue(Control c) => Parse(c.Text);

        public virtual object Clone()
        {
            var c = (Cell)MemberwiseClone();
            c.style = (CellStyle)style.Clone();
            c.Section = null;
            c.Editing = false;
            return c;
        }
    }

    public class TextBoxCell : Cell
    {
        public int MaxLength { get; set; }
        public bool HighlightText { get; set; }
        public bool Multiline { get; set; }
    }

    public class LabelCell : Cell
    {
        public override bool IsEditable => false;
    }

    public class ButtonCommand { internal ButtonCommand(string name) { Name = name; } public string Name { get; } }
    public static class RowActionButtonCommands { public static ButtonCommand Remove { get; } = new ButtonCommand("Remove"); }

    public class ButtonCellBase : Cell
    {
        public FlatStyle FlatStyle { get; set; } = FlatStyle.Standard;
        public FlatButtonAppearance FlatAppearance { get; } = new FlatButtonAppearance();
        public bool UseVisualStyleBackColor { get; set; }
        public override bool IsEditable => false;
    }

    public class ButtonCell : ButtonCellBase
    {
        public ButtonCommand ButtonCommand { get; set; }
        public override bool IsButton => true;
    }

    public class CheckBoxCell : Cell
    {
        public string Text { get; set; }
        public override bool IsEditable => false;
        public override object FormattedValue => IsChecked(Value);
        internal static bool IsChecked(object v) => v is bool b ? b : v != null && !(v is DBNull) && (v.ToString() == "1" || v.ToString().Equals("true", StringComparison.OrdinalIgnoreCase));
    }

    public class NumericUpDownCell : Cell
    {
        public int DecimalPlaces { get; set; }
        public bool HighlightText { get; set; }
        public decimal Minimum { get; set; }
        public decimal Maximum { get; set; } = 100;
        protected internal override object Parse(string text) => decimal.TryParse(text, out var d) ? (object)d : null;
        protected internal override Control CreateEditingControl() => new NumericUpDown { BorderStyle = BorderStyle.None, DecimalPlaces = DecimalPlaces, Minimum = decimal.MinValue, Maximum = decimal.MaxValue };
    }

    public class HeaderCell : ButtonCellBase
    {
        public override bool IsEditable => false;
    }

    public class ColumnHeaderCell : HeaderCell { }

    public class CornerHeaderCell : HeaderCell { }

    public class RowHeaderCell : HeaderCell
    {
        public bool ShowIndicator { get; set; }
        public string ValueFormat { get; set; }
        public MultiRowSelectionMode SelectionMode { get; set; }
        public override object FormattedValue
        {
            get
            {
                if (!string.IsNullOrEmpty(ValueFormat) && Section is Row r)
                    return ValueFormat.Replace("%1%", (r.Index + 1).ToString());
                return base.FormattedValue;
            }
        }
    }

    // A cell choosing from Items, or from the rows of DataSource (DisplayMember shown, ValueMember kept).
    public class ListCell : Cell
    {
        public ItemList Items { get; } = new ItemList();
        public object DataSource { get; set; }
        public string DisplayMember { get; set; }
        public string ValueMember { get; set; }

        public class ItemList : List<object> { public void AddRange(object[] items) { base.AddRange(items); } }

        internal List<KeyValuePair<string, object>> Entries()
        {
            var list = new List<KeyValuePair<string, object>>();
            IEnumerable src = DataSource is DataTable t ? t.DefaultView : DataSource as IEnumerable;
            if (src != null)
            {
                foreach (var o in src)
                {
                    object disp = o, val = o;
                    if (o is DataRowView v)
                    {
                        if (!string.IsNullOrEmpty(DisplayMember)) disp = v[DisplayMember];
                        val = !string.IsNullOrEmpty(ValueMember) ? v[ValueMember] : disp;
                    }
                    list.Add(new KeyValuePair<string, object>(Convert.ToString(disp), val));
                }
            }
            else foreach (var o in Items) list.Add(new KeyValuePair<string, object>(Convert.ToString(o), o));
            return list;
        }

        public override object FormattedValue
        {
            get
            {
                var s = Convert.ToString(Value);
                foreach (var e in Entries()) if (Convert.ToString(e.Value) == s) return e.Key;
                return base.FormattedValue;
            }
        }

        protected internal override Control CreateEditingControl()
        {
            var c = new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList };
            foreach (var e in Entries()) c.Items.Add(e.Key);
            return c;
        }
        protected internal override void InitEditingControl(Control c) { ((ComboBox)c).SelectedIndex = Entries().FindIndex(e => Convert.ToString(e.Value) == Convert.ToString(Value)); }
        protected internal override object GetEditingValue(Control c)
        {
            var cb = (ComboBox)c;
            var entries = Entries();
            if (cb.SelectedIndex >= 0 && cb.SelectedIndex < entries.Count) return entries[cb.SelectedIndex].Value;
            return cb.DropDownStyle == ComboBoxStyle.DropDown && cb.Text.Length > 0 ? cb.Text : null;
        }
    }

    public class ComboBoxCell : ListCell
    {
        public bool ValueAsIndex { get; set; }
        public int MaxDropDownItems { get; set; } = 8;
        public FlatStyle FlatStyle { get; set; }
        public MultiRowComboBoxStyle DropDownStyle { get; set; } = MultiRowComboBoxStyle.DropDownList;

        public override object FormattedValue
        {
            get
            {
                if (ValueAsIndex && Value != null && int.TryParse(Value.ToString(), out int i) && i >= 0 && i < Items.Count) return Items[i]?.ToString();
                return base.FormattedValue;
            }
        }
        // With ValueAsIndex the edited value is the item's index, as the value is; the cell paints the item's text.
        public override object EditedFormattedValue => ValueAsIndex ? (Editing ? Items.IndexOf(Edited) : Value) : base.EditedFormattedValue;
        protected internal override Control CreateEditingControl()
        {
            var c = (ComboBox)base.CreateEditingControl();
            c.DropDownStyle = DropDownStyle == MultiRowComboBoxStyle.DropDown ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList;
            c.MaxDropDownItems = Math.Max(1, MaxDropDownItems);
            return c;
        }
        protected internal override void InitEditingControl(Control c)
        {
            var cb = (ComboBox)c;
            if (ValueAsIndex) { if (Value != null && int.TryParse(Value.ToString(), out int i) && i < cb.Items.Count) cb.SelectedIndex = i; }
            else { base.InitEditingControl(c); if (cb.SelectedIndex < 0 && cb.DropDownStyle == ComboBoxStyle.DropDown) cb.Text = Format(Value); }
        }
        protected internal override object GetEditingValue(Control c) => ValueAsIndex ? ((ComboBox)c).SelectedIndex : base.GetEditingValue(c);
    }

    // What a SummaryCell shows: a total over the rows, or an expression over cells.
    public interface ICalculation
    {
        object Calculate(CalculationContext context);
        object Clone();
    }

    public class CalculationContext
    {
        public CalculationContext(GcMultiRow grid, Section section) { GcMultiRow = grid; Section = section; }
        public GcMultiRow GcMultiRow { get; }
        public Section Section { get; }
    }

    public abstract class CalculationBase : ICalculation
    {
        public object Calculate(CalculationContext context) => Evaluate(context.GcMultiRow, context.Section);
        public object Clone() => MemberwiseClone();
        internal abstract object Evaluate(GcMultiRow grid, Section section);
    }

    public enum StatisticalType { Sum, Average, Count, Max, Min }

    public class MathStatistics : CalculationBase
    {
        public MathStatistics() { }
        public MathStatistics(StatisticalType type, string cellName) { StatisticalType = type; CellName = cellName; }
        public string CellName { get; set; }
        public StatisticalType StatisticalType { get; set; }
        internal override object Evaluate(GcMultiRow grid, Section section)
        {
            if (grid == null) return null;
            var vals = new List<decimal>();
            foreach (Row r in grid.Rows)
            {
                if (r.IsNewRow) continue;
                var c = r.Cells[CellName];
                if (c != null && c.Value != null && decimal.TryParse(Convert.ToString(c.Value), out var d)) vals.Add(d);
            }
            switch (StatisticalType)
            {
                case StatisticalType.Average: return vals.Count == 0 ? 0m : vals.Average();
                case StatisticalType.Count: return (decimal)vals.Count;
                case StatisticalType.Max: return vals.Count == 0 ? 0m : vals.Max();
                case StatisticalType.Min: return vals.Count == 0 ? 0m : vals.Min();
                default: return vals.Sum();
            }
        }
    }

    // An arithmetic expression over cell names (+ - * / and parentheses).
    public class Expression : CalculationBase
    {
        public Expression() { }
        public Expression(string expressionString) { ExpressionString = expressionString; }
        public string ExpressionString { get; set; }
        internal override object Evaluate(GcMultiRow grid, Section section)
        {
            if (string.IsNullOrEmpty(ExpressionString)) return null;
            int pos = 0;
            try { return Sum(ExpressionString, ref pos, section); } catch (FormatException) { return null; }
        }
        static decimal Sum(string s, ref int p, Section sec)
        {
            decimal v = Product(s, ref p, sec);
            while (true)
            {
                Skip(s, ref p);
                if (p < s.Length && (s[p] == '+' || s[p] == '-')) { char o = s[p++]; var r = Product(s, ref p, sec); v = o == '+' ? v + r : v - r; }
                else return v;
            }
        }
        static decimal Product(string s, ref int p, Section sec)
        {
            decimal v = Atom(s, ref p, sec);
            while (true)
            {
                Skip(s, ref p);
                if (p < s.Length && (s[p] == '*' || s[p] == '/')) { char o = s[p++]; var r = Atom(s, ref p, sec); v = o == '*' ? v * r : (r == 0 ? 0 : v / r); }
                else return v;
            }
        }
        static decimal Atom(string s, ref int p, Section sec)
        {
            Skip(s, ref p);
            if (p >= s.Length) throw new FormatException();
            if (s[p] == '(') { p++; var v = Sum(s, ref p, sec); Skip(s, ref p); if (p < s.Length && s[p] == ')') p++; return v; }
            if (s[p] == '-') { p++; return -Atom(s, ref p, sec); }
            int st = p;
            if (char.IsDigit(s[p]) || s[p] == '.') { while (p < s.Length && (char.IsDigit(s[p]) || s[p] == '.')) p++; return decimal.Parse(s.Substring(st, p - st), CultureInfo.InvariantCulture); }
            while (p < s.Length && (char.IsLetterOrDigit(s[p]) || s[p] == '_')) p++;
            if (p == st) throw new FormatException();
            var c = sec?.Cells[s.Substring(st, p - st)];
            object val = c is SummaryCell sc ? sc.Value : c?.Value;
            return val != null && decimal.TryParse(Convert.ToString(val), out var d) ? d : 0m;
        }
        static void Skip(string s, ref int p) { while (p < s.Length && char.IsWhiteSpace(s[p])) p++; }
    }

    public class SummaryCell : Cell
    {
        public ICalculation Calculation { get; set; }
        public override bool IsEditable => false;
        public override object Value
        {
            get => Calculation != null ? Calculation.Calculate(new CalculationContext(GcMultiRow, Section)) : base.Value;
            set => base.Value = value;
        }
    }

    public class CellCollection : List<Cell>
    {
        readonly Section owner;
        internal CellCollection(Section owner) { this.owner = owner; }
        public new void Add(Cell c) { c.Section = owner; base.Add(c); }
        public void AddRange(Cell[] cells) { foreach (var c in cells) Add(c); }
        public Cell this[string name] => this.FirstOrDefault(c => string.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase));
        public new Cell this[int index] => base[index];
    }

    public class Section : Component
    {
        public Section() { Cells = new CellCollection(this); }
        public CellCollection Cells { get; }
        public Cell this[string cellName] => Cells[cellName];
        public Cell this[int cellIndex] => Cells[cellIndex];
        public string Name { get; set; }
        public int Height { get; set; }
        public int Width { get; set; }
        public Color BackColor { get; set; }
        public Border Border { get; set; }
        public CellStyle DefaultCellStyle { get; set; }
        public bool Visible { get; set; } = true;
        public bool Modified { get; set; }
        public GcMultiRow Owner { get; internal set; }

        internal T CloneSection<T>(GcMultiRow owner) where T : Section, new()
        {
            var s = new T { Name = Name, Height = Height, Width = Width, BackColor = BackColor, Border = Border, DefaultCellStyle = DefaultCellStyle, Visible = Visible, Owner = owner };
            foreach (var c in Cells) s.Cells.Add((Cell)c.Clone());
            return s;
        }
    }

    public class ColumnHeaderSection : Section { }
    public class ColumnFooterSection : Section { }

    public class Row : Section
    {
        public int Index => Owner == null ? -1 : Owner.Rows.IndexOf(this);
        public bool Selected { get; set; }
        public bool IsNewRow { get; internal set; }
        public object DataBoundItem { get; internal set; }
        internal void OnCellValueChanged(Cell c) { Modified = true; Owner?.OnCellValueChanged(this, c); }
    }

    public class SectionCollection<T> : List<T> where T : Section
    {
    }

    // The layout of one record: its Row cells, column headers and footers, and the styles they use.
    public class Template : Component
    {
        public Row Row { get; set; } = new Row();
        public SectionCollection<ColumnHeaderSection> ColumnHeaders { get; } = new SectionCollection<ColumnHeaderSection>();
        public SectionCollection<ColumnFooterSection> ColumnFooters { get; } = new SectionCollection<ColumnFooterSection>();
        public NamedCellStyleDictionary NamedCellStyles { get; } = new NamedCellStyleDictionary();
        public CellStyle DefaultCellStyle { get; set; }
        public CellStyle RowsDefaultCellStyle { get; set; }
        public CellStyle RowsDefaultHeaderCellStyle { get; set; }
        public CellStyle AlternatingRowsDefaultCellStyle { get; set; }
        public CellStyle ColumnHeadersDefaultCellStyle { get; set; }
        public CellStyle ColumnHeadersDefaultHeaderCellStyle { get; set; }
        public CellStyle ColumnFootersDefaultCellStyle { get; set; }
        public CellStyle ColumnFootersDefaultHeaderCellStyle { get; set; }
        public int Width { get; set; }
        public int Height { get; set; }
        public int ColumnHeaderHeight { get; set; }
        public int ColumnFooterHeight { get; set; }
        public string Name { get; set; }
        public Font Font { get; set; }
    }

}
