// Stand-in for the vendor grid library (FarPoint.Win namespace), written from the project's calls.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace FarPoint.Win
{
    public enum VisualStyles { Auto, On, Off }
    public enum ButtonAlign { Right, Left }
    public enum ProgressStyle { Continuous, Blocks }
    public enum TextOrientation { TextHorizontal, TextVertical, TextTopDown, TextRotateLeft, TextRotateRight, VerticalFarEast, FarEastVerticalLeftToRight, TextHorizontalFlipped, TextVerticalFlipped }
    public enum RenderStyle { Normal, Stretch, StretchAndScale, Tile, Center }
    public enum RadioOrientation { Horizontal, Vertical }
    public enum ComplexBorderSideStyle { None, ThinLine, MediumLine, ThickLine, Dotted, Dashed, DashDot, DashDotDot, Double, HairLine }
    public enum ComboCharacterSet { Ascii, AllIME, Kana, KanaHalf, KanaIME, Numeric, Alpha, AlphaNumeric, FullNumoji }
    public enum AutoSearch { None, SingleCharacter, MultipleCharacter }

    public class ComplexBorderSide
    {
        public ComplexBorderSide(ComplexBorderSideStyle style) : this(Color.Black, style) { }
        public ComplexBorderSide(Color color) : this(color, ComplexBorderSideStyle.ThinLine) { }
        public ComplexBorderSide(Color color, int width) : this(color, ComplexBorderSideStyle.ThinLine) { Width = width; }
        public ComplexBorderSide(ComplexBorderSideStyle style, Color color) : this(color, style) { }
        public ComplexBorderSide(Color color, ComplexBorderSideStyle style) { Color = color; Style = style; Width = style == ComplexBorderSideStyle.MediumLine ? 2 : style == ComplexBorderSideStyle.ThickLine ? 3 : 1; }
        public ComplexBorderSide(bool visible) : this(Color.Black, visible ? ComplexBorderSideStyle.ThinLine : ComplexBorderSideStyle.None) { }
        public Color Color { get; set; }
        public ComplexBorderSideStyle Style { get; set; }
        public int Width { get; set; }
        internal void Draw(Graphics g, int x1, int y1, int x2, int y2)
        {
            if (Style == ComplexBorderSideStyle.None) return;
            using (var p = new Pen(Color, Width))
            {
                if (Style == ComplexBorderSideStyle.Dotted || Style == ComplexBorderSideStyle.HairLine) p.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot;
                else if (Style == ComplexBorderSideStyle.Dashed) p.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash;
                else if (Style == ComplexBorderSideStyle.DashDot) p.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot;
                else if (Style == ComplexBorderSideStyle.DashDotDot) p.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDotDot;
                g.DrawLine(p, x1, y1, x2, y2);
            }
        }
    }

    public interface IBorder { void Paint(Graphics g, Rectangle r); }

    public class ComplexBorder : IBorder
    {
        public ComplexBorder(ComplexBorderSide all) : this(all, all, all, all) { }
        public ComplexBorder(ComplexBorderSide left, ComplexBorderSide top, ComplexBorderSide right, ComplexBorderSide bottom) { Left = left; Top = top; Right = right; Bottom = bottom; }
        public ComplexBorder(ComplexBorderSide left, ComplexBorderSide top, ComplexBorderSide right, ComplexBorderSide bottom, ComplexBorderSide inside) : this(left, top, right, bottom) { }
        public ComplexBorder(ComplexBorderSide left, ComplexBorderSide top, ComplexBorderSide right, ComplexBorderSide bottom, ComplexBorderSide insideRow, ComplexBorderSide insideColumn) : this(left, top, right, bottom) { }
        public ComplexBorder(ComplexBorderSide left, ComplexBorderSide top, ComplexBorderSide right, ComplexBorderSide bottom, ComplexBorderSide inside, bool diagUp, bool diagDown) : this(left, top, right, bottom) { }
        public ComplexBorderSide Left { get; set; }
        public ComplexBorderSide Top { get; set; }
        public ComplexBorderSide Right { get; set; }
        public ComplexBorderSide Bottom { get; set; }
        public void Paint(Graphics g, Rectangle r)
        {
            Left?.Draw(g, r.Left, r.Top, r.Left, r.Bottom - 1);
            Top?.Draw(g, r.Left, r.Top, r.Right - 1, r.Top);
            Right?.Draw(g, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1);
            Bottom?.Draw(g, r.Left, r.Bottom - 1, r.Right - 1, r.Bottom - 1);
        }
    }

    public class LineBorder : IBorder
    {
        public LineBorder(Color color) : this(color, 1) { }
        public LineBorder(Color color, int thickness) : this(color, thickness, true, true, true, true) { }
        public LineBorder(Color color, int thickness, bool left, bool top, bool right, bool bottom) { Color = color; Thickness = thickness; L = left; T = top; R = right; B = bottom; }
        bool L, T, R, B;
        public Color Color { get; set; }
        public int Thickness { get; set; }
        public void Paint(Graphics g, Rectangle r)
        {
            var s = new ComplexBorderSide(Color, Thickness);
            new ComplexBorder(L ? s : null, T ? s : null, R ? s : null, B ? s : null).Paint(g, r);
        }
    }

    public class Picture
    {
        public Picture() { }
        public Picture(Image image) { Image = image; }
        public Picture(Image image, RenderStyle style) { Image = image; Style = style; }
        public Image Image { get; set; }
        public RenderStyle Style { get; set; }
        public bool TransparencyColor { get; set; }
    }

    // Plain push button and combo box under the vendor's names.
    public class FpButton : Button { }
    public class FpCombo : ComboBox { }

    // Copies a sheet through XML (layout and values).
    public static class Serializer
    {
        public static string GetObjectXml(object o, string name) => o is Spread.SheetView s ? Spread.ExcelFile.SheetXml(s) : null;
        public static bool SetObjectXml(object o, string xml, string name)
        {
            if (!(o is Spread.SheetView s) || string.IsNullOrEmpty(xml)) return false;
            Spread.ExcelFile.LoadSheetXml(s, xml); return true;
        }
    }
}

namespace FarPoint.Excel
{
    [Flags] public enum ExcelSaveFlags { NoFlagsSet = 0, SaveCustomRowHeaders = 1, SaveCustomColumnHeaders = 2, SaveBothCustomRowAndColumnHeaders = 3, NoFormulas = 4, DataOnly = 8, UseOOXMLFormat = 32 }
    [Flags] public enum ExcelOpenFlags { NoFlagsSet = 0, DataOnly = 1, RowHeaders = 2, ColumnHeaders = 4, TruncateEmptyRowsAndColumns = 8 }
}

namespace FarPoint.CalcEngine
{
    public enum RefStyle { A1, R1C1 }
}
