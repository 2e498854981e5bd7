// Stand-in for the vendor's form components (resize, balloon tip), written from the project's calls.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace GrapeCity.Win.Components
{
    public class ResizeLayoutInfo
    {
        public ResizeLayoutInfo(float factorX, float factorY) { TargetFactorX = factorX; TargetFactorY = factorY; }
        public float TargetFactorX { get; }
        public float TargetFactorY { get; }
    }

    // How one kind of control is laid out when its form is resized.
    public abstract class ResizePolicy
    {
        public bool Enabled { get; set; } = true;
        public abstract Type TargetType { get; }
        public virtual IEnumerable<Control> GetChildren(Control control)
        {
            foreach (Control c in control.Controls) yield return c;
        }
        public virtual void ResizeLayout(Control control, ResizeLayoutInfo infos) { }
    }

    // Keeps the control's font as it is.
    public class NoResizeFontResizePolicy : ResizePolicy
    {
        public override Type TargetType => typeof(Control);
    }

    public class TableLayoutPanelResizePolicy : ResizePolicy
    {
        public override Type TargetType => typeof(TableLayoutPanel);
    }

    // Holds the resize settings of a form; the layout stays as designed.
    public class GcResize : Component, ISupportInitialize
    {
        readonly Dictionary<Control, bool> allow = new Dictionary<Control, bool>();

        public GcResize() { }
        public GcResize(IContainer container) { container?.Add(this); }

        public Control Target { get; set; }
        public bool AllowResize { get; set; }
        public List<ResizePolicy> ResizePolicies { get; } = new List<ResizePolicy>();

        public void SetAllowResize(Control control, bool value) { allow[control] = value; }
        public bool GetAllowResize(Control control) => allow.TryGetValue(control, out var v) ? v : true;

        public void BeginInit() { }
        public void EndInit() { }
    }

    public enum TipPosition { TopLeft, TopCenter, TopRight, Right, RightTop, RightBottom, BottomCenter, LeftBottom, CenterCenter, Left, Bottom }

    public class BalloonTipInformation
    {
        public BalloonTipInformation() { }
        public BalloonTipInformation(string text) { Text = text; }
        public string Caption { get; set; }
        public string Text { get; set; }
        public Color BackColor { get; set; } = SystemColors.Info;
        public Font CaptionFont { get; set; }
        public Font TextFont { get; set; }
        public int Delay { get; set; }
        public int MaxWidth { get; set; }
        public bool AutoClose { get; set; } = true;
    }

    // Shows a tip box with a caption and text beside a control.
    public class GcBalloonTip : Component
    {
        readonly Dictionary<Control, BalloonTipInformation> infos = new Dictionary<Control, BalloonTipInformation>();
        readonly ToolTip tip = new ToolTip { OwnerDraw = true };
        BalloonTipInformation current;

        public GcBalloonTip()
        {
            tip.Popup += (s, e) =>
            {
                var sz = TextRenderer.MeasureText(Body(current), current?.TextFont ?? SystemFonts.DefaultFont);
                e.ToolTipSize = new Size(sz.Width + 8, sz.Height + 6);
            };
            tip.Draw += (s, e) =>
            {
                using (var b = new SolidBrush(current?.BackColor ?? SystemColors.Info)) e.Graphics.FillRectangle(b, e.Bounds);
                e.DrawBorder();
                TextRenderer.DrawText(e.Graphics, Body(current), current?.TextFont ?? SystemFonts.DefaultFont, new Point(4, 3), SystemColors.InfoText);
            };
        }
        public GcBalloonTip(IContainer container) : this() { container?.Add(this); }

        static string Body(BalloonTipInformation i)
        {
            if (i == null) return "";
            return string.IsNullOrEmpty(i.Caption) ? i.Text ?? "" : i.Caption + Environment.NewLine + i.Text;
        }

        public void SetBalloonTipInformation(Control control, BalloonTipInformation info) { infos[control] = info; }
        public void SetBalloonTipInformation(Control control, string text)
        {
            if (string.IsNullOrEmpty(text)) infos.Remove(control); else infos[control] = new BalloonTipInformation(text);
        }
        public BalloonTipInformation GetBalloonTipInformation(Control control) => infos.TryGetValue(control, out var i) ? i : null;

        public void Show(Control control, TipPosition position)
        {
            if (infos.TryGetValue(control, out var info)) Show(control, control.ClientRectangle, position, info);
        }

        public void Show(Control control, Rectangle bounds, TipPosition position, BalloonTipInformation info)
        {
            if (info == null || string.IsNullOrEmpty(Body(info))) return;
            current = info;
            var p = new Point(bounds.Right, bounds.Top);
            switch (position)
            {
                case TipPosition.LeftBottom: case TipPosition.BottomCenter: case TipPosition.Bottom: p = new Point(bounds.Left, bounds.Bottom); break;
                case TipPosition.CenterCenter: p = new Point(bounds.Left + bounds.Width / 2, bounds.Top + bounds.Height / 2); break;
                case TipPosition.RightBottom: p = new Point(bounds.Right, bounds.Bottom); break;
            }
            tip.Show(Body(info), control, p, info.AutoClose ? 5000 : int.MaxValue);
        }

        public void Hide(Control control) { tip.Hide(control); }
    }
}
