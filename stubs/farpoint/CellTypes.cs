// Stand-in for the vendor grid library (cell types: formatting, parsing and painting of values), written from the project's calls.
using System;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace FarPoint.Win.Spread.CellType
{
    public enum CharacterSet { Ascii, AllHalf, AllIME, AllInput, AllIncludingKanji, AllMultiByte, AllSingleByte, Alpha, AlphaNumeric, DBCSFull, DoubleByte, Hiragana, Kana, KanaHalf, KanaIME, Kanji, KanjiAllChars, KanjiOnly, Katakana, Numeric, Regular, SingleByte, ZenkakuAndHankaku, Single, AllIncludingHalfWidthKana }
    public enum EditorValue { String, Index, ItemData }
    public enum DateTimeFormat { ShortDate, LongDate, ShortDateWithTime, LongDateWithTime, TimeOnly, UserDefined }
    public enum EditorKind { None, Text, Combo }

    public interface ICellType { }

    public class BaseCellType : ICellType
    {
        public bool AllowEditorVerticalAlign { get; set; }
        public int MaxLength { get; set; } = 32767;
        public CharacterSet CharacterSet { get; set; }
        public CharacterCasing CharacterCasing { get; set; }
        public bool Multiline { get; set; }
        public bool WordWrap { get; set; }
        public bool ReadOnly { get; set; }
        public ScrollBars ScrollBars { get; set; }
        public TextOrientation TextOrientation { get; set; }
        public StringTrimming StringTrim { get; set; }
        public string NullDisplay { get; set; }
        public Picture BackgroundImage { get; set; }
        public override string ToString() { return GetType().Name; }
        public virtual object Clone() { return MemberwiseClone(); }

        internal virtual EditorKind Editor => EditorKind.Text;
        internal virtual string Format(object v)
        {
            if (v == null || v is DBNull) return NullDisplay ?? "";
            if (v is DateTime d) return d.TimeOfDay == TimeSpan.Zero ? d.ToString("yyyy/MM/dd") : d.ToString("yyyy/MM/dd H:mm:ss");
            if (v is bool b) return b ? "True" : "False";
            return Convert.ToString(v, CultureInfo.CurrentCulture);
        }
        internal virtual object Parse(string s) { return s; }
        internal virtual bool RightAligned(object v) { return v is int || v is long || v is short || v is double || v is decimal || v is float || v is byte; }
        internal virtual void Paint(Graphics g, Rectangle r, object v, StringFormat sf, Font f, Color fore)
        {
            var s = Format(v);
            if (s.Length == 0) return;
            if (!Multiline && !WordWrap) sf.FormatFlags |= StringFormatFlags.NoWrap;
            sf.Trimming = StringTrimming.None;
            using (var b = new SolidBrush(fore)) g.DrawString(s, f, b, r, sf);
        }
        // The text edit reaches Parse for its value.
        internal virtual object ParseEdit(string s) { return Parse(s); }
    }

    public class GeneralCellType : BaseCellType
    {
        internal override object Parse(string s)
        {
            if (string.IsNullOrEmpty(s)) return null;
            if (double.TryParse(s, NumberStyles.Number, CultureInfo.CurrentCulture, out var d) && !s.StartsWith("0") || s == "0") return d;
            return s;
        }
    }

    public class TextCellType : BaseCellType
    {
        public bool Editable { get; set; } = true;
        public object EditorValue { get; set; }
        public string[] Items { get; set; }
        public char PasswordChar { get; set; }
        public bool Static { get; set; }
    }

    public class RichTextCellType : TextCellType { }
    public class HyperLinkCellType : TextCellType { public string Link { get; set; } }

    public class MaskCellType : BaseCellType
    {
        public string Mask { get; set; }
        public char MaskChar { get; set; } = '_';
        public string Value { get; set; }
    }

    public class NumberCellType : BaseCellType
    {
        public int DecimalPlaces { get; set; } = 2;
        public string DecimalSeparator { get; set; } = ".";
        public bool FixedPoint { get; set; } = true;
        public double MaximumValue { get; set; } = 99999999999999;
        public double MinimumValue { get; set; } = -99999999999999;
        public bool NegativeRed { get; set; }
        public string Separator { get; set; } = ",";
        public bool ShowSeparator { get; set; }
        public bool LeadingZero { get; set; } = true;
        public bool SpinButton { get; set; }
        internal virtual string Pattern()
        {
            var p = (ShowSeparator ? "#,##0" : "0");
            if (DecimalPlaces > 0) p += "." + new string(FixedPoint ? '0' : '#', DecimalPlaces);
            return p;
        }
        internal override string Format(object v)
        {
            if (v == null || v is DBNull) return NullDisplay ?? "";
            var d = ToDouble(v);
            return d.HasValue ? d.Value.ToString(Pattern(), CultureInfo.InvariantCulture) : Convert.ToString(v);
        }
        internal static double? ToDouble(object v)
        {
            if (v == null || v is DBNull) return null;
            if (v is string s) { s = s.Replace(",", "").Replace("\\", "").Replace("%", "").Trim(); return double.TryParse(s, NumberStyles.Any, CultureInfo.InvariantCulture, out var x) ? x : (double?)null; }
            try { return Convert.ToDouble(v, CultureInfo.InvariantCulture); } catch { return null; }
        }
        internal override object Parse(string s)
        {
            var d = ToDouble(s);
            if (!d.HasValue) return null;
            return Math.Max(MinimumValue, Math.Min(MaximumValue, Math.Round(d.Value, DecimalPlaces)));
        }
        internal override bool RightAligned(object v) { return true; }
        internal override void Paint(Graphics g, Rectangle r, object v, StringFormat sf, Font f, Color fore)
        {
            var d = ToDouble(v);
            base.Paint(g, r, v, sf, f, NegativeRed && d < 0 ? Color.Red : fore);
        }
    }

    public class IntegerCellType : NumberCellType { public IntegerCellType() { DecimalPlaces = 0; } }
    public class DoubleCellType : NumberCellType { }

    public class CurrencyCellType : NumberCellType
    {
        public CurrencyCellType() { DecimalPlaces = 0; }
        public string CurrencySymbol { get; set; } = "\\";
        public bool ShowCurrencySymbol { get; set; } = true;
        internal override string Pattern() { return (ShowCurrencySymbol ? "'" + CurrencySymbol + "'" : "") + base.Pattern(); }
        internal override object Parse(string s) { var d = base.Parse(s); return d == null ? null : (object)Convert.ToDecimal(d); }
    }

    public class PercentCellType : NumberCellType
    {
        public PercentCellType() { DecimalPlaces = 0; }
        public string PercentSign { get; set; } = "%";
        internal override string Format(object v)
        {
            var d = ToDouble(v);
            return d.HasValue ? (d.Value * 100).ToString(Pattern(), CultureInfo.InvariantCulture) + PercentSign : "";
        }
        internal override object Parse(string s) { var d = ToDouble(s); return d.HasValue ? d.Value / 100 : (object)null; }
    }

    public class DateTimeCellType : BaseCellType
    {
        public Calendar Calendar { get; set; }
        public Color CalendarSurroundingDaysColor { get; set; }
        public DateTime DateDefault { get; set; } = DateTime.Today;
        public DateTime TimeDefault { get; set; }
        public TimeSpan MaximumTime { get; set; } = TimeSpan.FromDays(1).Subtract(TimeSpan.FromTicks(1));
        public TimeSpan MinimumTime { get; set; }
        public DateTime MaximumDate { get; set; } = DateTime.MaxValue;
        public DateTime MinimumDate { get; set; } = DateTime.MinValue;
        public DateTimeFormat DateTimeFormat { get; set; }
        public string UserDefinedFormat { get; set; }
        public bool DropDownButton { get; set; }
        public bool SpinButton { get; set; }
        internal string Pattern()
        {
            switch (DateTimeFormat)
            {
                case DateTimeFormat.LongDate: return "yyyy'年'M'月'd'日'";
                case DateTimeFormat.ShortDateWithTime: return "yyyy/MM/dd H:mm:ss";
                case DateTimeFormat.LongDateWithTime: return "yyyy'年'M'月'd'日' H:mm:ss";
                case DateTimeFormat.TimeOnly: return "H:mm:ss";
                case DateTimeFormat.UserDefined: return string.IsNullOrEmpty(UserDefinedFormat) ? "yyyy/MM/dd" : UserDefinedFormat;
                default: return "yyyy/MM/dd";
            }
        }
        internal override string Format(object v)
        {
            if (v == null || v is DBNull) return "";
            if (v is DateTime d) return d.ToString(Pattern());
            if (DateTime.TryParse(Convert.ToString(v), out var x)) return x.ToString(Pattern());
            return Convert.ToString(v);
        }
        internal override object Parse(string s)
        {
            if (string.IsNullOrWhiteSpace(s)) return null;
            if (DateTime.TryParseExact(s, Pattern(), CultureInfo.CurrentCulture, DateTimeStyles.None, out var d)) return d;
            if (DateTime.TryParse(s, out d)) return d;
            return null;
        }
        internal override bool RightAligned(object v) { return false; }
    }

    public class CheckBoxPicture
    {
        public Image True { get; set; }
        public Image False { get; set; }
        public Image Indeterminate { get; set; }
    }

    public class CheckBoxCellType : BaseCellType
    {
        public string Caption { get; set; }
        public bool ThreeState { get; set; }
        public CheckBoxPicture Picture { get; } = new CheckBoxPicture();
        public string TextTrue { get; set; }
        public string TextFalse { get; set; }
        internal override EditorKind Editor => EditorKind.None;
        internal static bool IsChecked(object v)
        {
            if (v == null || v is DBNull) return false;
            if (v is bool b) return b;
            var s = Convert.ToString(v).Trim();
            return s == "1" || s == "-1" || s.Equals("true", StringComparison.OrdinalIgnoreCase);
        }
        internal override string Format(object v) { return IsChecked(v) ? "True" : "False"; }
        internal override object Parse(string s) { return IsChecked(s); }
        internal override void Paint(Graphics g, Rectangle r, object v, StringFormat sf, Font f, Color fore)
        {
            bool on = IsChecked(v);
            var img = on ? Picture.True : Picture.False;
            int sz = Math.Min(13, Math.Min(r.Width, r.Height) - 2);
            int x = string.IsNullOrEmpty(Caption) ? r.X + (r.Width - sz) / 2 : r.X + 2, y = r.Y + (r.Height - sz) / 2;
            if (img != null) g.DrawImage(img, x, y, sz, sz);
            else ControlPaint.DrawCheckBox(g, x, y, sz, sz, on ? ButtonState.Checked | ButtonState.Flat : ButtonState.Flat);
            if (!string.IsNullOrEmpty(Caption))
                using (var b = new SolidBrush(fore)) g.DrawString(Caption, f, b, new Rectangle(x + sz + 3, r.Y, r.Width - sz - 5, r.Height), new StringFormat { LineAlignment = StringAlignment.Center });
        }
    }

    public class ComboBoxCellType : BaseCellType
    {
        public string[] Items { get; set; } = new string[0];
        public string[] ItemData { get; set; }
        public EditorValue EditorValue { get; set; }
        public bool Editable { get; set; }
        public ButtonAlign ButtonAlign { get; set; }
        public AutoSearch AutoSearch { get; set; }
        public int ListWidth { get; set; }
        public int MaxDrop { get; set; } = 8;
        public ListBox ListControl { get; set; }
        public ImageList ImageList { get; set; }
        public new ComboCharacterSet CharacterSet { get; set; }
        internal override EditorKind Editor => EditorKind.Combo;
        internal int IndexOf(object v)
        {
            if (v == null || v is DBNull) return -1;
            var s = Convert.ToString(v);
            switch (EditorValue)
            {
                case EditorValue.Index: return int.TryParse(s, out var i) && i >= 0 && i < Items.Length ? i : -1;
                case EditorValue.ItemData: return ItemData == null ? -1 : Array.IndexOf(ItemData, s);
                default: return Array.IndexOf(Items, s);
            }
        }
        internal object ValueAt(int i, string text)
        {
            if (i < 0) return EditorValue == EditorValue.String && Editable ? text : null;
            switch (EditorValue)
            {
                case EditorValue.Index: return i;
                case EditorValue.ItemData: return ItemData != null && i < ItemData.Length ? ItemData[i] : null;
                default: return Items[i];
            }
        }
        internal override string Format(object v)
        {
            int i = IndexOf(v);
            if (i >= 0) return Items[i];
            return EditorValue == EditorValue.String ? base.Format(v) : "";
        }
        internal override object Parse(string s) { return ValueAt(Array.IndexOf(Items, s), s); }
        internal override void Paint(Graphics g, Rectangle r, object v, StringFormat sf, Font f, Color fore)
        {
            int bw = Math.Min(16, r.Width / 3);
            var br = ButtonAlign == ButtonAlign.Left ? new Rectangle(r.X, r.Y, bw, r.Height) : new Rectangle(r.Right - bw, r.Y, bw, r.Height);
            ControlPaint.DrawComboButton(g, br, ButtonState.Flat);
            var tr = ButtonAlign == ButtonAlign.Left ? new Rectangle(r.X + bw, r.Y, r.Width - bw, r.Height) : new Rectangle(r.X, r.Y, r.Width - bw, r.Height);
            base.Paint(g, tr, v, sf, f, fore);
        }
    }

    public class MultiOptionCellType : ComboBoxCellType
    {
        public RadioOrientation Orientation { get; set; }
        internal override EditorKind Editor => EditorKind.None;
        internal Rectangle ItemRect(Rectangle r, int i)
        {
            int n = Math.Max(1, Items.Length);
            return Orientation == RadioOrientation.Horizontal ? new Rectangle(r.X + r.Width * i / n, r.Y, r.Width / n, r.Height) : new Rectangle(r.X, r.Y + r.Height * i / n, r.Width, r.Height / n);
        }
        internal override void Paint(Graphics g, Rectangle r, object v, StringFormat sf, Font f, Color fore)
        {
            int sel = IndexOf(v);
            for (int i = 0; i < Items.Length; i++)
            {
                var ir = ItemRect(r, i);
                int sz = Math.Min(12, ir.Height - 2);
                ControlPaint.DrawRadioButton(g, ir.X + 2, ir.Y + (ir.Height - sz) / 2, sz, sz, i == sel ? ButtonState.Checked | ButtonState.Flat : ButtonState.Flat);
                using (var b = new SolidBrush(fore)) g.DrawString(Items[i], f, b, new Rectangle(ir.X + sz + 4, ir.Y, ir.Width - sz - 4, ir.Height), new StringFormat { LineAlignment = StringAlignment.Center, FormatFlags = StringFormatFlags.NoWrap });
            }
        }
    }

    public class ButtonCellType : BaseCellType
    {
        public string Text { get; set; }
        public string TextDown { get; set; }
        public Color ButtonColor { get; set; } = SystemColors.Control;
        public Color ButtonColor2 { get; set; } = SystemColors.Control;
        public Color TextColor { get; set; } = SystemColors.ControlText;
        public int ShadowSize { get; set; } = 1;
        public Picture Picture { get; set; }
        public bool TwoState { get; set; }
        internal override EditorKind Editor => EditorKind.None;
        internal override void Paint(Graphics g, Rectangle r, object v, StringFormat sf, Font f, Color fore)
        {
            var br = Rectangle.Inflate(r, -1, -1);
            using (var b = new SolidBrush(ButtonColor2.IsEmpty ? SystemColors.Control : ButtonColor2)) g.FillRectangle(b, br);
            ControlPaint.DrawBorder3D(g, br, Border3DStyle.Raised);
            var s = Text ?? (v == null ? "" : Convert.ToString(v));
            using (var b = new SolidBrush(TextColor.IsEmpty ? fore : TextColor))
                g.DrawString(s, f, b, br, new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center, FormatFlags = StringFormatFlags.NoWrap });
        }
    }

    public class ProgressCellType : BaseCellType
    {
        public int Maximum { get; set; } = 100;
        public int Minimum { get; set; }
        public ProgressStyle Style { get; set; }
        public string Text { get; set; }
        public bool ShowText { get; set; }
        internal override EditorKind Editor => EditorKind.None;
        internal override void Paint(Graphics g, Rectangle r, object v, StringFormat sf, Font f, Color fore)
        {
            double x = NumberCellType.ToDouble(v) ?? 0;
            double span = Math.Max(1, Maximum - Minimum);
            int w = (int)(Math.Max(0, Math.Min(1, (x - Minimum) / span)) * (r.Width - 4));
            g.DrawRectangle(Pens.Gray, r.X + 1, r.Y + 2, r.Width - 3, r.Height - 5);
            g.FillRectangle(Brushes.SteelBlue, r.X + 2, r.Y + 3, w, r.Height - 6);
            if (!string.IsNullOrEmpty(Text)) using (var b = new SolidBrush(fore)) g.DrawString(Text, f, b, r, new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center });
        }
    }

    public class PictureCellType : BaseCellType
    {
        public RenderStyle Style { get; set; }
        internal override EditorKind Editor => EditorKind.None;
        internal override void Paint(Graphics g, Rectangle r, object v, StringFormat sf, Font f, Color fore)
        {
            if (v is Image img) g.DrawImage(img, r);
        }
    }
}
