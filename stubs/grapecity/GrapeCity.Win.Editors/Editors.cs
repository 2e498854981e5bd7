// Stand-in for the vendor's input editors and color picker, built on WinForms' own, written from the project's calls.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using GrapeCity.Win.Common;

namespace GrapeCity.Win.Editors
{
    public enum HighlightText { None, Field, All }
    public enum AutoCompleteMatchingMode { StartsWith, Contains, ContainsAdditive, AllPartialMatch }

    // A combo box whose entries carry a text and a value; SelectedValue picks the entry by value.
    public class GcComboBox : ComboBox
    {
        readonly List<object> values = new List<object>();

        public void AddEntry(string text, object value) { Items.Add(text); values.Add(value); }

        public new object SelectedValue
        {
            get => SelectedIndex >= 0 && SelectedIndex < values.Count ? values[SelectedIndex] : null;
            set
            {
                var s = value == null || value is DBNull ? null : Convert.ToString(value);
                int i = s == null ? -1 : values.FindIndex(v => Convert.ToString(v) == s);
                if (i < 0 && s != null) i = Items.IndexOf(s);
                SelectedIndex = i;
            }
        }
    }
}

namespace GrapeCity.Win.Pickers
{
    // A color box: clicking its button opens the color dialog; raises SelectedColorChanged.
    public class GcColorPicker : UserControl, ISupportInitialize
    {
        Color selected = Color.Black;
        readonly Button button = new Button { Dock = DockStyle.Right, Width = 18, Text = "▼", FlatStyle = FlatStyle.Flat, TabStop = false };

        public GcColorPicker()
        {
            Controls.Add(button);
            BorderStyle = BorderStyle.FixedSingle;
            button.Click += (s, e) => { OnClick(e); Pick(); };
        }

        public SideButtonCollection SideButtons { get; } = new SideButtonCollection();
        public bool ShowRecentlyUsedColors { get; set; }
        public event EventHandler SelectedColorChanged;

        public Color SelectedColor
        {
            get => selected;
            set { if (selected == value) return; selected = value; Invalidate(); SelectedColorChanged?.Invoke(this, EventArgs.Empty); }
        }

        void Pick()
        {
            using (var d = new ColorDialog { Color = selected })
                if (d.ShowDialog(this) == DialogResult.OK) SelectedColor = d.Color;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var r = new Rectangle(3, 3, Math.Max(1, Width - button.Width - 8), Math.Max(1, Height - 8));
            using (var b = new SolidBrush(selected)) e.Graphics.FillRectangle(b, r);
            e.Graphics.DrawRectangle(SystemPens.ControlDark, r);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
