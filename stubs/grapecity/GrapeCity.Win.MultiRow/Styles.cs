// Stand-in for the vendor's multi-row grid (styles and enums), written from the project's calls.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace GrapeCity.Win.MultiRow
{
    public enum MultiRowTriState { Default, Inherit, True, False }
    public enum MultiRowContentAlignment { NotSet = 0, TopLeft = 1, TopCenter = 2, TopRight = 4, MiddleLeft = 16, MiddleCenter = 32, MiddleRight = 64, BottomLeft = 256, BottomCenter = 512, BottomRight = 1024 }
    public enum LineStyle { None, Thin, Medium, Thick, Hair, Fine, Dot, Dash, Double }
    public enum TextAdjustment { NoAdjust, Center, MiddleCenter, MiddleLeft, Pixel, WordBreak, LineTop, ForceMiddleCenter, DistributedText, Height }
    public enum GradientStyle { Default, None, Solid, Horizontal, Vertical }
    public enum GradientDirection { Default, Horizontal, Vertical, ToRight, ForwardDiagonal, BackwardDiagonal }
    public enum MultiRowHatchStyle { Undefined = -1, Default = 0 }
    public enum MultiRowTextImageRelation { Default, Overlay, ImageBeforeText, TextBeforeImage }
    public enum ImeSentenceMode { AllowInheritParent, None, Conversational, Recognizing }
    public enum InputScopeNameValue { Default = 0, Number = 29, TelephoneNumber = 32, Hiragana = 44 }
    public enum LineAdjustment { Disable, Pixel, All, AllowOverlap }
    public enum TextEffect { Default, None, Flat, Raised, Inset }
    public enum ScrollBarMode { Default, Automatic, GcScrollBar }
    public enum EditMode { EditOnEnter, EditOnKeystroke, EditOnKeystrokeOrShortcutKey, EditOnShortcutKey, EditProgrammatically }
    public enum ViewMode { Default, Row, ListBox, Display, Excel }
    public enum MultiRowSelectionMode { None, CurrentCell, Cell, Row }
    public enum MultiRowImageLayout { None, Tile, Center, Stretch, Zoom }
    public enum MultiRowComboBoxStyle { DropDown, DropDownList }
    public enum HighlightMode { None, Inherit, Row }
    public enum CellNoteLineStyle { None, Solid, Dot }

    public class Line
    {
        public Line() { }
        public Line(LineStyle style, Color color) { Style = style; Color = color; }
        public LineStyle Style { get; set; }
        public Color Color { get; set; }
        public static Line Empty => new Line();
    }

    public class Border
    {
        public Line Outline { get => Top; set { Left = Top = Right = Bottom = value; } }
        public Line Left { get; set; }
        public Line Top { get; set; }
        public Line Right { get; set; }
        public Line Bottom { get; set; }
    }

    public class GradientEffect
    {
        public GradientEffect() { }
        public GradientEffect(Color[] colors, GradientStyle style, GradientDirection direction) { Colors = colors; Style = style; Direction = direction; }
        public Color[] Colors { get; set; }
        public GradientStyle Style { get; set; }
        public GradientDirection Direction { get; set; }
    }

    public class CellStyle : ICloneable
    {
        public Color BackColor { get; set; }
        public Color ForeColor { get; set; }
        public Font Font { get; set; }
        public MultiRowContentAlignment TextAlign { get; set; }
        public Border Border { get; set; }
        public string Format { get; set; }
        public object NullValue { get; set; }
        public ImeMode ImeMode { get; set; }
        public ImeSentenceMode ImeSentenceMode { get; set; }
        public InputScopeNameValue InputScope { get; set; }
        public TextAdjustment TextAdjustment { get; set; }
        public MultiRowTriState UseCompatibleTextRendering { get; set; }
        public MultiRowTriState Multiline { get; set; }
        public MultiRowTriState WordWrap { get; set; }
        public MultiRowTriState TextVertical { get; set; }
        public float TextAngle { get; set; }
        public int TextIndent { get; set; }
        public TextEffect TextEffect { get; set; }
        public Color EditingBackColor { get; set; }
        public Color EditingForeColor { get; set; }
        public Color SelectionBackColor { get; set; }
        public Color SelectionForeColor { get; set; }
        public Color DisabledBackColor { get; set; }
        public Color DisabledForeColor { get; set; }
        public Color MouseOverBackColor { get; set; }
        public Color PatternColor { get; set; }
        public MultiRowHatchStyle PatternStyle { get; set; }
        public GradientEffect BackgroundGradientEffect { get; set; }
        public GradientEffect DisabledGradientEffect { get; set; }
        public GradientEffect MouseOverGradientEffect { get; set; }
        public GradientEffect SelectionGradientEffect { get; set; }
        public GradientDirection GradientDirection { get; set; }
        public GradientStyle GradientStyle { get; set; }
        public LineAdjustment LineAdjustment { get; set; }
        public MultiRowTextImageRelation TextImageRelation { get; set; }
        public Image Image { get; set; }
        public MultiRowContentAlignment ImageAlign { get; set; }
        public Padding Margin { get; set; }
        public Padding Padding { get; set; }

        public virtual object Clone() => MemberwiseClone();

        // The style with every unset value taken from the given fallback.
        internal virtual CellStyle Resolve(Template t) => this;

        internal CellStyle Over(CellStyle b)
        {
            if (b == null) return this;
            var r = (CellStyle)Clone();
            if (r.BackColor.IsEmpty) r.BackColor = b.BackColor;
            if (r.ForeColor.IsEmpty) r.ForeColor = b.ForeColor;
            if (r.Font == null) r.Font = b.Font;
            if (r.TextAlign == MultiRowContentAlignment.NotSet) r.TextAlign = b.TextAlign;
            if (r.Border == null) r.Border = b.Border;
            if (string.IsNullOrEmpty(r.Format)) r.Format = b.Format;
            if (r.NullValue == null) r.NullValue = b.NullValue;
            if (r.SelectionBackColor.IsEmpty) r.SelectionBackColor = b.SelectionBackColor;
            if (r.EditingBackColor.IsEmpty) r.EditingBackColor = b.EditingBackColor;
            if (r.ImeMode == ImeMode.NoControl || r.ImeMode == ImeMode.Inherit) r.ImeMode = b.ImeMode;
            return r;
        }
    }

    // A style kept in the template's NamedCellStyles under a name.
    public class NamedCellStyle : CellStyle
    {
        public NamedCellStyle() { }
        public NamedCellStyle(string name) { Name = name; }
        public string Name { get; set; }
        internal override CellStyle Resolve(Template t)
        {
            var s = t?.NamedCellStyles.Find(Name);
            return s == null ? this : Over(s.Resolve(t));
        }
    }

    // Several styles, the earlier ones taking precedence.
    public class CombinedCellStyle : CellStyle
    {
        public CombinedCellStyle() { }
        public CombinedCellStyle(CellStyle[] items) { Items.AddRange(items); }
        public List<CellStyle> Items { get; } = new List<CellStyle>();
        internal override CellStyle Resolve(Template t)
        {
            CellStyle r = new CellStyle();
            for (int i = Items.Count - 1; i >= 0; i--) if (Items[i] != null) r = Items[i].Resolve(t).Over(r);
            return r;
        }
    }

    public class NamedCellStyleDictionaryEntry
    {
        public NamedCellStyleDictionaryEntry() { }
        public NamedCellStyleDictionaryEntry(string name, CellStyle style) { Name = name; Style = style; }
        public string Name { get; set; }
        public CellStyle Style { get; set; }
    }

    public class NamedCellStyleDictionary : Dictionary<string, CellStyle>
    {
        public void AddRange(NamedCellStyleDictionaryEntry[] entries) { foreach (var e in entries) this[e.Name] = e.Style; }
        internal CellStyle Find(string name) => name != null && TryGetValue(name, out var s) ? s : null;
    }

    public class CellNoteStyle
    {
        public Color BackColor { get; set; }
        public GradientEffect BackgroundGradientEffect { get; set; }
        public MultiRowImageLayout BackgroundImageLayout { get; set; }
        public float BackgroundImageOpacity { get; set; }
        public Font Font { get; set; }
        public Color ForeColor { get; set; }
        public LineAdjustment LineAdjustment { get; set; }
        public Color LineColor { get; set; }
        public CellNoteLineStyle LineStyle { get; set; }
        public int LineWidth { get; set; }
        public MultiRowTriState Multiline { get; set; }
        public Padding Padding { get; set; }
        public Color PatternColor { get; set; }
        public MultiRowHatchStyle PatternStyle { get; set; }
        public MultiRowTriState ShowShadow { get; set; }
        public TextAdjustment TextAdjustment { get; set; }
        public MultiRowContentAlignment TextAlign { get; set; }
        public float TextAngle { get; set; }
        public TextEffect TextEffect { get; set; }
        public int TextIndent { get; set; }
        public MultiRowTriState TextVertical { get; set; }
        public Color TriangleSymbolColor { get; set; }
        public MultiRowTriState UseCompatibleTextRendering { get; set; }
        public MultiRowTriState WordWrap { get; set; }
    }
}
