// Stand-in for the PowerPacks shape controls, written from the project's calls (037 Frm_Mdi).
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.PowerPacks
{
    public enum BackStyle { Transparent, Opaque }

    public abstract class Shape
    {
        public string Name { get; set; }
        public ShapeContainer Parent { get; internal set; }
        internal abstract void Paint(Graphics g);
    }

    public class RectangleShape : Shape
    {
        public Color BackColor { get; set; } = SystemColors.Control;
        public BackStyle BackStyle { get; set; }
        public Color BorderColor { get; set; } = SystemColors.WindowText;
        public int CornerRadius { get; set; }
        public Point Location { get; set; }
        public Size Size { get; set; }

        internal override void Paint(Graphics g)
        {
            var r = new Rectangle(Location, Size);
            using (var path = new GraphicsPath())
            {
                int d = System.Math.Min(CornerRadius * 2, System.Math.Min(r.Width, r.Height));
                if (d > 0)
                {
                    path.AddArc(r.X, r.Y, d, d, 180, 90);
                    path.AddArc(r.Right - d, r.Y, d, d, 270, 90);
                    path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90);
                    path.AddArc(r.X, r.Bottom - d, d, d, 90, 90);
                    path.CloseFigure();
                }
                else path.AddRectangle(r);
                g.SmoothingMode = SmoothingMode.AntiAlias;
                if (BackStyle == BackStyle.Opaque)
                    using (var b = new SolidBrush(BackColor)) g.FillPath(b, path);
                using (var p = new Pen(BorderColor)) g.DrawPath(p, path);
            }
        }
    }

    public class ShapeCollection : List<Shape>
    {
        readonly ShapeContainer owner;
        internal ShapeCollection(ShapeContainer owner) { this.owner = owner; }
        public new void Add(Shape s) { s.Parent = owner; base.Add(s); owner.Invalidate(); }
        public void AddRange(Shape[] shapes) { foreach (var s in shapes) Add(s); }
    }

    // Draws its shapes on the area of the control it is placed on.
    public class ShapeContainer : UserControl
    {
        public ShapeContainer()
        {
            Shapes = new ShapeCollection(this);
            SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.OptimizedDoubleBuffer, true);
            BackColor = Color.Transparent;
            Dock = DockStyle.Fill;
        }
        public ShapeCollection Shapes { get; }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            foreach (var s in Shapes) s.Paint(e.Graphics);
        }
    }
}

namespace Microsoft.VisualBasic.PowerPacks.Printing
{
    // Declared on a form (032 Frm_cust_bunrui) and not called.
    public class PrintForm : System.ComponentModel.Component { }
}
