// Stand-in for the vendor grid library (styles, named styles, enums), written from the project's calls.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;

namespace FarPoint.Win.Spread
{
    public enum CellHorizontalAlignment { General, Left, Center, Right, Justify, Distributed }
    public enum CellVerticalAlignment { General, Top, Center, Bottom, Justify, Distributed }
    public enum ScrollBarPolicy { AsNeeded, Always, Never }
    public enum OperationMode { Normal, ReadOnly, RowMode, SingleSelect, MultiSelect, ExtendedSelect }
    public enum GridLineType { None, Flat, Raised, Lowered }
    public enum SelectionStyles { None, SelectionColors, SelectionRenderer, Both, ColorStyle }
    public enum TabStripPolicy { AsNeeded, Always, Never }
    [Flags] public enum SelectionBlockOptions { None = 0, Cells = 1, Rows = 2, Columns = 4, Sheet = 8 }
    public enum ResetOption { None, All, DataModel, StyleModel, SpanModel }
    public enum HeaderAutoText { Blank, Numbers, Letters }
    public enum BorderCollapse { Separate, Collapse, Enhanced }
    public enum VerticalPosition { Nearest, Top, Center, Bottom }
    public enum HorizontalPosition { Nearest, Left, Center, Right }
    public enum PrintOrientation { Auto, Portrait, Landscape }
    [Flags] public enum TextFileFlags { None = 0, ForceCellDelimiter = 1, ExportFormattedData = 2, NoFormulas = 4, NoFormatting = 8 }
    public enum AutoFilterMode { FilterGadget, EnhancedContextMenu }
    public enum InputMapMode { WhenFocused, WhenAncestorOfFocused }
    public enum EditModeOption { Default, Replace }
    public enum CharacterSet { Ascii, AllHalf, AllIME, AllInput, AllIncludingKanji, AllMultiByte, AllSingleByte, Alpha, AlphaNumeric, DBCSFull, DoubleByte, Hiragana, Kana, KanaHalf, KanaIME, Kanji, KanjiAllChars, KanjiOnly, Katakana, Numeric, Regular, SingleByte, ZenkakuAndHankaku, Single, AllIncludingHalfWidthKana }


    // Style values by name; a value not set here is taken from the next level.
    public abstract class StyleBase
    {
        internal abstract object GetP(string n);
        internal abstract void SetP(string n, object v);
        T G<T>(string n, T d = default(T)) { var v = GetP(n); return v is T t ? t : d; }
        public Color BackColor { get => G("BackColor", Color.Empty); set => SetP("BackColor", value); }
        public Color ForeColor { get => G("ForeColor", Color.Empty); set => SetP("ForeColor", value); }
        public Font Font { get => G<Font>("Font"); set => SetP("Font", value); }
        public CellHorizontalAlignment HorizontalAlignment { get => G("HorizontalAlignment", CellHorizontalAlignment.General); set => SetP("HorizontalAlignment", value); }
        public CellVerticalAlignment VerticalAlignment { get => G("VerticalAlignment", CellVerticalAlignment.General); set => SetP("VerticalAlignment", value); }
        public bool Locked { get => G("Locked", false); set => SetP("Locked", value); }
        public ICellType CellType { get => G<ICellType>("CellType"); set => SetP("CellType", value); }
        public ICellType Renderer { get => G<ICellType>("Renderer") ?? CellType; set => SetP("Renderer", value); }
        public ICellType Editor { get => CellType; set => CellType = value; }
        public IBorder Border { get => G<IBorder>("Border"); set => SetP("Border", value); }
        public Color NoteIndicatorColor { get => G("NoteIndicatorColor", Color.Red); set => SetP("NoteIndicatorColor", value); }
        public string Parent { get => G<string>("Parent"); set => SetP("Parent", value); }
        public VisualStyles VisualStyles { get => G("VisualStyles", VisualStyles.Auto); set => SetP("VisualStyles", value); }
        public bool TabStop { get => G("TabStop", true); set => SetP("TabStop", value); }
        public ImeMode ImeMode { get => G("ImeMode", ImeMode.NoControl); set => SetP("ImeMode", value); }
        public string ParseFormatString { get => G<string>("ParseFormatString"); set => SetP("ParseFormatString", value); }
        public IFormatProvider ParseFormatInfo { get => G<IFormatProvider>("ParseFormatInfo"); set => SetP("ParseFormatInfo", value); }
        public int TextIndent { get => G("TextIndent", 0); set => SetP("TextIndent", value); }
        public bool CanFocus { get => G("CanFocus", true); set => SetP("CanFocus", value); }
        public Color LockBackColor { get => G("LockBackColor", Color.Empty); set => SetP("LockBackColor", value); }
        public Color LockForeColor { get => G("LockForeColor", Color.Empty); set => SetP("LockForeColor", value); }
        public void ResetBackColor() { SetP("BackColor", null); }
        public void ResetForeColor() { SetP("ForeColor", null); }
        public void ResetBorder() { SetP("Border", null); }
        public void ResetFont() { SetP("Font", null); }
    }

    public class StyleInfo : StyleBase
    {
        internal Dictionary<string, object> P = new Dictionary<string, object>();
        internal Action Changed;
        public StyleInfo() { }
        public StyleInfo(StyleInfo s) { if (s != null) foreach (var kv in s.P) P[kv.Key] = kv.Value; }
        internal override object GetP(string n) { return P.TryGetValue(n, out var v) ? v : null; }
        internal override void SetP(string n, object v) { if (v == null) P.Remove(n); else P[n] = v; Changed?.Invoke(); }
        internal StyleInfo Clone() { return new StyleInfo(this); }
    }

    public class NamedStyle : StyleInfo
    {
        public NamedStyle() { }
        public NamedStyle(string name) { Name = name; }
        public NamedStyle(string name, string parent) { Name = name; Parent = parent; }
        public string Name { get; set; }
    }

    public class NamedStyleCollection : List<NamedStyle>
    {
        public NamedStyle Find(string name) { return Find(s => string.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase)); }
        public NamedStyle this[string name] => Find(name);
        public void AddRange(NamedStyle[] styles) { base.AddRange(styles); }
    }

    public class GridLine
    {
        public GridLine() : this(GridLineType.Flat, Color.FromArgb(208, 215, 229)) { }
        public GridLine(GridLineType type) : this(type, Color.FromArgb(208, 215, 229)) { }
        public GridLine(GridLineType type, Color color) { Type = type; Color = color; }
        public GridLine(GridLineType type, Color color, Color highlight, Color shadow) : this(type, color) { }
        public GridLine(GridLineType type, Color color, Color highlight, Color shadow, int width) : this(type, color) { Width = width; }
        public GridLineType Type { get; set; }
        public Color Color { get; set; }
        public int Width { get; set; } = 1;
    }

    // The skins only set header and alternating colours.
    public class SheetSkin
    {
        internal Color Header, HeaderFore, Alt;
        internal SheetSkin(Color h, Color hf, Color alt) { Header = h; HeaderFore = hf; Alt = alt; }
        public void Apply(SheetView sheet)
        {
            if (sheet == null) return;
            sheet.ColumnHeader.DefaultStyle.BackColor = Header; sheet.ColumnHeader.DefaultStyle.ForeColor = HeaderFore;
            sheet.RowHeader.DefaultStyle.BackColor = Header; sheet.RowHeader.DefaultStyle.ForeColor = HeaderFore;
            if (!Alt.IsEmpty && sheet.AlternatingRows.Count > 1) sheet.AlternatingRows[1].BackColor = Alt;
        }
        public void Apply(FpSpread spread) { foreach (SheetView s in spread.Sheets) Apply(s); }
    }

    public static class DefaultSkins
    {
        public static readonly SheetSkin Default = new SheetSkin(SystemColors.Control, Color.Black, Color.Empty);
        public static readonly SheetSkin Classic = Default;
        public static readonly SheetSkin Professional1 = new SheetSkin(Color.FromArgb(0, 0, 132), Color.White, Color.Empty);
        public static readonly SheetSkin Professional2 = new SheetSkin(Color.FromArgb(218, 228, 242), Color.Black, Color.Empty);
        public static readonly SheetSkin Colorful1 = new SheetSkin(Color.FromArgb(255, 204, 102), Color.Black, Color.Empty);
        public static readonly SheetSkin Colorful2 = new SheetSkin(Color.FromArgb(153, 204, 255), Color.Black, Color.Empty);
    }
}
