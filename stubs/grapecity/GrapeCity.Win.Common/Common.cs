// Stand-in for the vendor's shared WinForms types (enums, Margins, side buttons), written from the project's calls.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace GrapeCity.Win.Common
{
    public enum TextHAlign { Default, Inherit, Near, Left, Center, Far, Right }
    public enum TextVAlign { Default, Inherit, Near, Top, Center, Middle, Far, Bottom }
    public enum TextWrapMode { Default, Inherit, NotSet, Normal, NoWrap, Never, WordCharacter }
    public enum TextEffect { Default, Inherit, Normal, None, Flat, SunkenShadow }
    public enum ImageAlign { Default, Inherit, Near, Left, Center, Far, Right }
    public enum EllipsisMode { Default, Inherit, NotSet, None }
    public enum TextOrientation { Horizontal, Horizontal90, Horizontal270 }

    public class Margins
    {
        public Margins() { }
        public Margins(int left, int top, int right, int bottom) { Left = left; Top = top; Right = right; Bottom = bottom; }
        public int Left { get; set; }
        public int Top { get; set; }
        public int Right { get; set; }
        public int Bottom { get; set; }
    }

    public class Bevel
    {
        public Bevel() { }
        public Bevel(Color color, int width, int light, int shadow) { Color = color; Width = width; }
        public Color Color { get; set; }
        public int Width { get; set; }
    }

    // A small button shown beside an editor's text.
    public abstract class SideButtonBase : System.ComponentModel.Component
    {
        public string Name { get; set; }
        public bool Visible { get; set; } = true;
        public event EventHandler Click;
        public void PerformClick() => Click?.Invoke(this, EventArgs.Empty);
    }

    public class FlatButtonAppearance
    {
        public Color BorderColor { get; set; }
        public int BorderSize { get; set; } = 1;
        public Color MouseDownBackColor { get; set; }
        public Color MouseOverBackColor { get; set; }
    }

    public class DropDownButton : SideButtonBase
    {
        public FlatButtonAppearance FlatAppearance { get; } = new FlatButtonAppearance();
    }

    public class SideButtonCollection : System.Collections.Generic.List<SideButtonBase>
    {
        public void AddRange(SideButtonBase[] buttons) { base.AddRange(buttons); }
    }

    public class DropDownClosedEventArgs : EventArgs
    {
        public DropDownClosedEventArgs(bool canceled = false) { Canceled = canceled; }
        public bool Canceled { get; }
    }
}
