// Stand-in for the vendor's container controls (tab control, combo frame, ...), built on WinForms' own, written from the project's calls.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using GrapeCity.Win.Common;

namespace GrapeCity.Win.Containers
{
    public enum TabAppearance { Default, Normal, Button, FlatButtons, ListLeft, GcSimple }
    public enum TabSizeMode { Default, Normal, Fixed, FillToRight, SquarePadding }
    public enum HotTrackEffect { None, Light, Flicker, Text }
    public enum CloseButtonVisibility { Default, Always, Never, ActiveTab }
    public enum LayoutMode { Horizontal, Vertical, Table }
    public enum LineAdjustment { Near, Center, Far, Distributed }

    // Colors, font and size of a tab; the designer passes the rest positionally.
    public class TabStyle
    {
        public TabStyle() { }
        public TabStyle(Color backColor, Color foreColor, params object[] rest)
        {
            BackColor = backColor;
            ForeColor = foreColor;
            Font = rest.OfType<Font>().FirstOrDefault();
            Size = rest.OfType<Size>().FirstOrDefault();
        }
        public Color BackColor { get; set; }
        public Color ForeColor { get; set; }
        public Font Font { get; set; }
        public Size Size { get; set; }
    }

    public class TabControlCancelEventArgs : System.Windows.Forms.TabControlCancelEventArgs
    {
        public TabControlCancelEventArgs(TabPage page, int index, bool cancel, TabControlAction action) : base(page, index, cancel, action) { }
    }

    public class GcTabPage : TabPage
    {
        bool shown = true;
        internal GcTabControl Owner;

        public TabStyle TabStyle { get; set; }
        public Image TabBackgroundImage { get; set; }
        public Color SingleBorderColor { get; set; }

        // Hiding a page takes its tab out of the control; indexes keep counting every page.
        public new bool Visible
        {
            get => shown;
            set { shown = value; Owner?.ShowPage(this, value); }
        }
    }

    // A tab control whose SelectedIndex counts all its pages, also the hidden ones.
    public class GcTabControl : TabControl, ISupportInitialize
    {
        readonly List<TabPage> pages = new List<TabPage>();
        TabStyle tabStyle = new TabStyle();

        public new TabAppearance Appearance { get; set; }
        public new TabSizeMode SizeMode
        {
            get => base.SizeMode == System.Windows.Forms.TabSizeMode.Fixed ? TabSizeMode.Fixed : TabSizeMode.Normal;
            set { base.SizeMode = value == TabSizeMode.Fixed ? System.Windows.Forms.TabSizeMode.Fixed : System.Windows.Forms.TabSizeMode.Normal; ApplyTabSize(); }
        }
        public TabStyle TabStyle { get => tabStyle; set { tabStyle = value; ApplyTabSize(); } }
        public TabStyle SelectedStyle { get; set; } = new TabStyle();
        public bool Flat { get; set; }
        public bool TransparentBackground { get; set; }
        public bool ShowFocus { get; set; }
        public HotTrackEffect HotTrackEffect { get; set; }
        public Color OutLineColor { get; set; }
        public TextOrientation TextOrientation { get; set; }

        public new event EventHandler<TabControlCancelEventArgs> Deselecting;

        void ApplyTabSize()
        {
            if (tabStyle != null && !tabStyle.Size.IsEmpty && tabStyle.Size.Width > 0 && tabStyle.Size.Height > 0)
                ItemSize = tabStyle.Size;
        }

        public new int SelectedIndex
        {
            get => SelectedTab == null ? -1 : pages.IndexOf(SelectedTab);
            set
            {
                if (value < 0 || value >= pages.Count) return;
                var p = pages[value];
                if (TabPages.Contains(p)) SelectedTab = p;
            }
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control is TabPage p && !pages.Contains(p))
            {
                pages.Add(p);
                if (p is GcTabPage g)
                {
                    g.Owner = this;
                    if (!g.Visible) BeginInvoke((Action)(() => ShowPage(g, g.Visible)));
                }
            }
        }

        // Mono leaves a page that was squeezed to no size unmapped when it grows again: show it anew.
        bool squeezed;
        protected override void OnSizeChanged(EventArgs e)
        {
            base.OnSizeChanged(e);
            var t = SelectedTab;
            if (t == null) return;
            bool now = t.Width <= 0 || t.Height <= 0;
            if (squeezed && !now && t.Visible) { t.Hide(); t.Show(); }
            squeezed = now;
        }

        protected override void OnCreateControl()
        {
            base.OnCreateControl();
            foreach (var g in pages.OfType<GcTabPage>().ToList()) ShowPage(g, g.Visible);
        }

        internal void ShowPage(GcTabPage page, bool show)
        {
            bool present = TabPages.Contains(page);
            if (show == present) return;
            var sel = SelectedTab;
            if (!show) TabPages.Remove(page);
            else
            {
                int before = pages.IndexOf(page), at = 0;
                foreach (TabPage t in TabPages) { if (pages.IndexOf(t) < before) at++; }
                TabPages.Insert(at, page);
            }
            if (sel != null && sel != page && TabPages.Contains(sel) && SelectedTab != sel) SelectedTab = sel;
            // Mono keeps the index of a removed selected page and leaves the page that takes it hidden: show it.
            SelectedTab?.Show();
        }

        protected override void OnDeselecting(System.Windows.Forms.TabControlCancelEventArgs e)
        {
            var a = new TabControlCancelEventArgs(e.TabPage, e.TabPageIndex, e.Cancel, e.Action);
            Deselecting?.Invoke(this, a);
            e.Cancel = a.Cancel;
            base.OnDeselecting(e);
        }


        public void BeginInit() { }
        public void EndInit() { }
    }

    public class CommandIconList
    {
        public bool ShowCloseIcon { get; set; } = true;
        public bool ShowMinimizeIcon { get; set; } = true;
        public bool ShowRestoreIcon { get; set; } = true;
    }

    // One tab per MDI child of the form it sits on; selecting a tab activates that child.
    // It docks at the top, so the MDI children's area starts below its strip.
    public class GcMdiTabControl : TabControl, ISupportInitialize
    {
        readonly List<Form> children = new List<Form>();
        Form host;
        bool syncing;

        public GcMdiTabControl() { Dock = DockStyle.Top; }

        public new TabAppearance Appearance { get; set; }
        public CloseButtonVisibility CloseButtonVisibility { get; set; }
        public CommandIconList CommandIconList { get; } = new CommandIconList();
        public bool Flat { get; set; }

        public new int SelectedIndex
        {
            get => base.SelectedIndex;
            set { if (value >= 0 && value < children.Count) children[value].Activate(); }
        }

        protected override void OnParentChanged(EventArgs e)
        {
            base.OnParentChanged(e);
            if (host != null) host.MdiChildActivate -= OnChildActivate;
            host = FindForm();
            if (host != null) host.MdiChildActivate += OnChildActivate;
        }

        void OnChildActivate(object sender, EventArgs e)
        {
            foreach (var f in host.MdiChildren)
            {
                if (children.Contains(f)) continue;
                children.Add(f);
                f.FormClosed += (s, a) => { int i = children.IndexOf(f); if (i >= 0) { children.RemoveAt(i); TabPages.RemoveAt(i); } };
                f.TextChanged += (s, a) => { int i = children.IndexOf(f); if (i >= 0) TabPages[i].Text = f.Text; };
                TabPages.Add(new TabPage(f.Text));
            }
            var act = host.ActiveMdiChild;
            if (act != null && children.Contains(act))
            {
                syncing = true;
                base.SelectedIndex = children.IndexOf(act);
                syncing = false;
            }
        }

        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            int i = base.SelectedIndex;
            if (!syncing && i >= 0 && i < children.Count) children[i].Activate();
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public class DropDownSettings
    {
        public Size Size { get; set; } = new Size(200, 150);
        public bool AllowResize { get; set; }
        public bool AutoSize { get; set; }
        public bool ShowShadow { get; set; }
    }

    // A box with a side button that drops its DropDownControl down below it.
    public class GcComboFrame : UserControl, ISupportInitialize
    {
        readonly ToolStripDropDown dropDown = new ToolStripDropDown { AutoSize = false, Padding = Padding.Empty };
        readonly Button button = new Button { Dock = DockStyle.Right, Width = 18, Text = "▼", FlatStyle = FlatStyle.Flat, TabStop = false };
        Control dropDownControl;
        bool closing;

        public GcComboFrame()
        {
            ContentPanel = new Panel { Dock = DockStyle.Fill };
            Controls.Add(ContentPanel);
            Controls.Add(button);
            BorderStyle = BorderStyle.FixedSingle;
            button.Click += (s, e) => DroppedDown = !DroppedDown;
            dropDown.Closed += (s, e) => { if (!closing) DropDownClosed?.Invoke(this, new DropDownClosedEventArgs()); };
        }

        public Panel ContentPanel { get; }
        public SideButtonCollection SideButtons { get; } = new SideButtonCollection();
        public DropDownSettings DropDownSettings { get; } = new DropDownSettings();
        public event EventHandler<DropDownClosedEventArgs> DropDownClosed;

        public Control DropDownControl
        {
            get => dropDownControl;
            set { dropDownControl = value; }
        }

        public bool DroppedDown
        {
            get => dropDown.Visible;
            set
            {
                if (value == dropDown.Visible || dropDownControl == null) return;
                if (value)
                {
                    dropDownControl.Parent?.Controls.Remove(dropDownControl);
                    dropDownControl.Visible = true;
                    var size = DropDownSettings.AutoSize ? dropDownControl.Size : DropDownSettings.Size;
                    dropDownControl.Dock = DockStyle.Fill;
                    // Laid out at its drop-down size before its handles are made. Mono's ListBox takes, as its handle is
                    // made, the height last set on it rather than the one docking gave it (0 for 届け先一覧's product list),
                    // and at height 0 scrolls past its selected item, so its paint runs out of range.
                    dropDownControl.Size = size;
                    dropDownControl.PerformLayout();
                    foreach (var list in dropDownControl.Controls.OfType<ListBox>()) list.Height = list.Height;
                    dropDown.Items.Clear();
                    var host = new ToolStripControlHost(dropDownControl) { AutoSize = false, Size = size, Margin = Padding.Empty, Padding = Padding.Empty };
                    // Mono's host, when finalized, disposes the control it held, on the finalizer thread; that control is
                    // the form's and lives on in the next host.
                    GC.SuppressFinalize(host);
                    dropDown.Items.Add(host);
                    dropDown.Size = size;
                    dropDown.Show(this, new Point(0, Height));
                }
                else dropDown.Close();
            }
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public class GcContainer : Panel { }

    public class GcFlowLayoutContainer : FlowLayoutPanel { }

    public class RadioButtonItem
    {
        internal GcRadioGroupBox Owner;
        internal RadioButton Button = new RadioButton { AutoSize = true };
        public string Text { get => Button.Text; set => Button.Text = value; }
        Point location;
        public Point Location { get => location; set { location = value; Place(); } }
        internal void Place()
        {
            var r = Owner?.DisplayRectangle ?? Rectangle.Empty;
            Button.Location = new Point(r.X + location.X, r.Y + location.Y);
        }
        public bool Checked { get => Button.Checked; set => Button.Checked = value; }
    }

    public class RadioButtonItemCollection : List<RadioButtonItem>
    {
        readonly GcRadioGroupBox owner;
        internal RadioButtonItemCollection(GcRadioGroupBox owner) { this.owner = owner; }
        public void AddRange(RadioButtonItem[] items)
        {
            foreach (var i in items) { i.Owner = owner; Add(i); owner.Controls.Add(i.Button); i.Place(); }
        }
    }

    public class ItemSettings { public bool UseVisualStyleBackColor { get; set; } }
    public class LayoutSettings
    {
        public LayoutMode LayoutMode { get; set; }
        public LineAdjustment VerticalAdjustment { get; set; }
    }

    // A group box holding radio button items.
    public class GcRadioGroupBox : GroupBox, ISupportInitialize
    {
        public GcRadioGroupBox() { Items = new RadioButtonItemCollection(this); }
        public RadioButtonItemCollection Items { get; }
        public ItemSettings ItemSettings { get; } = new ItemSettings();
        public LayoutSettings LayoutSettings { get; } = new LayoutSettings();
        public RadioButtonItem CheckedItem
        {
            get => Items.FirstOrDefault(i => i.Checked);
            set { if (value != null) value.Checked = true; }
        }
        public void BeginInit() { }
        public void EndInit() { }
    }
}
