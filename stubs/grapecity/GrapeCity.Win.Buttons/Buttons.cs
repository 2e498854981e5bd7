// Stand-in for the vendor's button controls, built on WinForms' own, written from the project's calls.
using System;
using System.Drawing;
using System.Windows.Forms;
using GrapeCity.Win.Common;

namespace GrapeCity.Win.Buttons
{
    public class GcButton : Button { }

    // A button that shows its DefaultImage (PressedImage while pressed) or, without images, a plain face; raises Click.
    public class GcShapeButton : Button
    {
        Image defaultImage, pressedImage;
        bool pressed;

        public Image DefaultImage { get => defaultImage; set { defaultImage = value; UpdateFace(); } }
        public Image PressedImage { get => pressedImage; set { pressedImage = value; UpdateFace(); } }

        void UpdateFace()
        {
            var img = pressed && pressedImage != null ? pressedImage : defaultImage;
            BackgroundImage = img;
            BackgroundImageLayout = ImageLayout.Stretch;
            if (img != null)
            {
                FlatStyle = FlatStyle.Flat;
                FlatAppearance.BorderSize = 0;
                BackColor = Color.Transparent;
            }
        }

        protected override void OnMouseDown(MouseEventArgs e) { pressed = true; UpdateFace(); base.OnMouseDown(e); }
        protected override void OnMouseUp(MouseEventArgs e) { pressed = false; UpdateFace(); base.OnMouseUp(e); }
    }

    public class CheckMarkImages
    {
        public Image CheckedNormalImage { get; set; }
        public Image CheckedHoverImage { get; set; }
        public Image CheckedPressedImage { get; set; }
        public Image UncheckedNormalImage { get; set; }
        public Image UncheckedHoverImage { get; set; }
        public Image UncheckedPressedImage { get; set; }
    }

    public class GcCheckBox : CheckBox
    {
        public CheckMarkImages CheckMark { get; } = new CheckMarkImages();
        public Size CheckMarkSize { get; set; }
    }

    public class GcRadioButton : RadioButton
    {
        public CheckMarkImages CheckMark { get; } = new CheckMarkImages();
        public Size CheckMarkSize { get; set; }
    }

    public class GcLabel : Label
    {
        TextHAlign h = TextHAlign.Near;
        TextVAlign v = TextVAlign.Top;

        public TextHAlign TextHAlign { get => h; set { h = value; Align(); } }
        public TextVAlign TextVAlign { get => v; set { v = value; Align(); } }
        public TextWrapMode WrapMode { get; set; }
        public TextEffect TextEffect { get; set; }
        public TextOrientation TextOrientation { get; set; }

        void Align()
        {
            int col = h == TextHAlign.Center ? 1 : (h == TextHAlign.Far || h == TextHAlign.Right) ? 2 : 0;
            int row = (v == TextVAlign.Center || v == TextVAlign.Middle) ? 1 : (v == TextVAlign.Far || v == TextVAlign.Bottom) ? 2 : 0;
            TextAlign = (ContentAlignment)(1 << (row * 4 + col));
        }
    }

    // A button that opens its DropDown menu when clicked (Click is raised as well).
    public class GcDropDownButton : Button
    {
        public ContextMenuStrip DropDown { get; set; }

        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            DropDown?.Show(this, new Point(0, Height));
        }
    }

    // A button whose main part raises ButtonClick and whose arrow part opens the DropDown menu.
    public class GcSplitButton : Button
    {
        const int ArrowWidth = 16;
        public ContextMenuStrip DropDown { get; set; }
        public event EventHandler ButtonClick;

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (e.Button != MouseButtons.Left || !ClientRectangle.Contains(e.Location)) return;
            if (e.X >= Width - ArrowWidth && DropDown != null) DropDown.Show(this, new Point(0, Height));
            else ButtonClick?.Invoke(this, EventArgs.Empty);
        }

        protected override void OnKeyUp(KeyEventArgs e)
        {
            base.OnKeyUp(e);
            if (e.KeyCode == Keys.Space || e.KeyCode == Keys.Enter) ButtonClick?.Invoke(this, EventArgs.Empty);
        }

        public void PerformButtonClick() => ButtonClick?.Invoke(this, EventArgs.Empty);

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            int x = Width - ArrowWidth / 2 - 4, y = Height / 2 - 2;
            e.Graphics.FillPolygon(SystemBrushes.ControlText, new[] { new Point(x, y), new Point(x + 7, y), new Point(x + 3, y + 4) });
            e.Graphics.DrawLine(SystemPens.ControlDark, Width - ArrowWidth, 4, Width - ArrowWidth, Height - 5);
        }
    }
}
