// Stand-in for the vendor grid library (the grid control: painting, mouse, keyboard, editing), written from the project's calls.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;

namespace FarPoint.Win.Spread
{
    public class FpSpread : Control, ISupportInitialize
    {
        readonly VScrollBar vs = new VScrollBar();
        readonly HScrollBar hs = new HScrollBar();
        int vTop, hLeft, activeSheetIndex;
        readonly Dictionary<InputMapMode, InputMap> maps = new Dictionary<InputMapMode, InputMap> { { InputMapMode.WhenFocused, new InputMap() }, { InputMapMode.WhenAncestorOfFocused, new InputMap() } };

        public FpSpread()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
            Sheets = new SheetViewCollection(this);
            BackColor = SystemColors.Control;
            vs.Dock = DockStyle.Right; hs.Dock = DockStyle.Bottom;
            vs.Scroll += (s, e) => { vTop = e.NewValue; Invalidate(); };
            hs.Scroll += (s, e) => { hLeft = e.NewValue; Invalidate(); };
            Controls.Add(vs); Controls.Add(hs);
        }
        public FpSpread(LegacyBehaviors b) : this() { }
        public void BeginInit() { }
        public void EndInit() { Invalidate(); }

        public SheetViewCollection Sheets { get; }
        public NamedStyleCollection NamedStyles { get; } = new NamedStyleCollection();
        public SheetView ActiveSheet
        {
            get => Sheets.Count == 0 ? null : Sheets[Math.Max(0, Math.Min(activeSheetIndex, Sheets.Count - 1))];
            set { int i = Sheets.IndexOf(value); if (i >= 0) ActiveSheetIndex = i; }
        }
        public int ActiveSheetIndex { get => activeSheetIndex; set { EndEdit(); activeSheetIndex = value; vTop = hLeft = 0; Invalidate(); } }
        internal void SheetsChanged() { Invalidate(); }
        public new void Invalidate() { if (!IsDisposed) base.Invalidate(); }

        // Designer settings kept as given
        public ScrollBarPolicy HorizontalScrollBarPolicy { get; set; }
        public ScrollBarPolicy VerticalScrollBarPolicy { get; set; }
        public VisualStyles VisualStyles { get; set; }
        public bool EditModePermanent { get; set; }
        public bool EditModeReplace { get; set; }
        public bool AllowColumnMove { get; set; }
        public bool AllowRowMove { get; set; }
        public bool AllowEditOverflow { get; set; }
        public bool AllowCellOverflow { get; set; }
        public bool AllowUserZoom { get; set; }
        public bool AllowDragDrop { get; set; }
        public bool AutoClipboard { get; set; } = true;
        public BorderCollapse BorderCollapse { get; set; }
        public BorderStyle BorderStyle { get; set; } = BorderStyle.Fixed3D;
        public SelectionBlockOptions SelectionBlockOptions { get; set; } = SelectionBlockOptions.Cells | SelectionBlockOptions.Rows | SelectionBlockOptions.Columns | SelectionBlockOptions.Sheet;
        public TabStripPolicy TabStripPolicy { get; set; }
        public float TabStripRatio { get; set; }
        public string About { get; set; }
        public bool ScrollBarShowMax { get; set; }
        public ScrollBarPolicy ColumnSplitBoxPolicy { get; set; }
        public ScrollBarPolicy RowSplitBoxPolicy { get; set; }
        public bool MoveActiveOnFocus { get; set; } = true;
        public bool ProcessTabKey { get; set; } = true;
        public bool RetainSelectionBlock { get; set; } = true;
        public int ClipboardOptions { get; set; }
        public ToolTipPolicy TextTipPolicy { get; set; }
        public ToolTipPolicy ScrollTipPolicy { get; set; }
        public bool ButtonDrawMode { get; set; }
        public SheetSkin Skin { get; set; }
        public float ZoomFactor { get => ActiveSheet?.ZoomFactor ?? 1; set { if (ActiveSheet != null) ActiveSheet.ZoomFactor = value; } }
        public SheetSkin ActiveSkin { get => ActiveSheet?.ActiveSkin; set { if (ActiveSheet != null) ActiveSheet.ActiveSkin = value; } }

        public InputMap GetInputMap(InputMapMode mode) => maps[mode];
        public void SetInputMap(InputMapMode mode, InputMap map) { maps[mode] = map ?? new InputMap(); }
        public ActionMap GetActionMap() => new ActionMap();
        public void SetActionMap(ActionMap m) { }

        // Sheet shortcuts some callers take on the control itself
        public int ActiveRowIndex => ActiveSheet?.ActiveRowIndex ?? -1;
        public int ActiveColumnIndex => ActiveSheet?.ActiveColumnIndex ?? -1;
        public void SetActiveCell(int r, int c) => ActiveSheet?.SetActiveCell(r, c);
        public void LoadFormulas(bool clearFirst) { Invalidate(); }
        // Viewport requests name a column/row; Layout turns them into scroll offsets once the sheet is set up.
        int? leftReq, topReq;
        public void SetViewportLeftColumn(int viewport, int column) { leftReq = column; Invalidate(); }
        public void SetViewportLeftColumn(int rowViewport, int colViewport, int column) => SetViewportLeftColumn(colViewport, column);
        public void SetViewportTopRow(int viewport, int row) { topReq = row; Invalidate(); }
        public void SetViewportTopRow(int rowViewport, int colViewport, int row) => SetViewportTopRow(rowViewport, row);
        public int GetViewportTopRow(int viewport) { var l = GridLayout(); return l.Rows.Skip(Math.Min(ActiveSheet?.FrozenRowCount ?? 0, l.Rows.Count)).FirstOrDefault()?.r ?? 0; }
        public int GetViewportLeftColumn(int viewport) => FrozenCols() + hLeft;
        public void SetActiveViewport(int rowViewport, int colViewport) { }
        public void SetActiveViewport(int a, int b, int c) { }
        public void ShowRow(int viewport, int row, VerticalPosition pos)
        {
            var s = ActiveSheet; if (s == null) return;
            GridLayout();
            int idx = ScrollIndexOf(s, row); if (idx < 0) return;
            int fit = Math.Max(1, FitRows());
            if (pos == VerticalPosition.Top) vTop = idx;
            else if (pos == VerticalPosition.Bottom) vTop = Math.Max(0, idx - fit + 1);
            else if (pos == VerticalPosition.Center) vTop = Math.Max(0, idx - fit / 2);
            else if (idx < vTop) vTop = idx; else if (idx >= vTop + fit) vTop = idx - fit + 1;
            Invalidate();
        }
        public void ShowRow(int rowViewport, int colViewport, int row, VerticalPosition pos) => ShowRow(rowViewport, row, pos);
        public void ShowColumn(int viewport, int column, HorizontalPosition pos)
        {
            int f = FrozenCols(); if (column < f) return;
            if (pos == HorizontalPosition.Left || column - f < hLeft) hLeft = column - f;
            else { var l = GridLayout(); if (!l.Cols.Any(k => k.c == column && k.x + k.w <= l.DataRect.Right)) hLeft = Math.Max(0, column - f); }
            Invalidate();
        }
        public void ShowActiveCell(VerticalPosition v, HorizontalPosition h)
        {
            var s = ActiveSheet; if (s == null) return;
            ShowRow(0, s.ActiveRowIndex, v); ShowColumn(0, s.ActiveColumnIndex, h);
        }
        public void ShowCell(int rv, int cv, int row, int col, VerticalPosition v, HorizontalPosition h) { ShowRow(rv, row, v); ShowColumn(cv, col, h); }

        public Rectangle GetCellRectangle(int rowViewport, int colViewport, int row, int column)
        {
            var l = GridLayout(); var s = ActiveSheet;
            var dr = l.Rows.FirstOrDefault(k => k.s == s && k.r == row); var dc = l.Cols.FirstOrDefault(k => k.c == column);
            if (dr == null || dc == null) return Rectangle.Empty;
            return new Rectangle(dc.x, dr.y, dc.w, dr.h);
        }
        public Rectangle GetColumnHeaderRectangle(int viewport, int column) { var r = GetCellRectangle(0, viewport, ActiveSheet?.ActiveRowIndex ?? 0, column); return new Rectangle(r.X, 0, r.Width, GridLayout().ChH); }

        // Events
        public event CellClickEventHandler CellClick, CellDoubleClick;
        public event EditorNotifyEventHandler ButtonClicked, ComboSelChange, ComboCloseUp, ComboDropDown, EditChange, EditError;
        public event EventHandler EditModeOn, EditModeOff, BoundaryFeedbackModeChanged, SheetTabClick, ActiveSheetChanged, TopChange, LeftChange;
        public event ChangeEventHandler Change;
        public event SelectionChangedEventHandler SelectionChanged;
        public event AutoSortingColumnEventHandler AutoSortingColumn;
        public event AutoSortingColumnEventHandler AutoSortedColumn;
        public event AutoFilteredColumnEventHandler AutoFilteredColumn;
        public event ChildViewCreatedEventHandler ChildViewCreated;
        public event ChildWorkbookCreatedEventHandler ChildWorkbookCreated;
        public event EnterCellEventHandler EnterCell;
        public event LeaveCellEventHandler LeaveCell;

        internal void RaiseChildViewCreated(SheetView ch)
        {
            ChildWorkbookCreated?.Invoke(this, new ChildWorkbookCreatedEventArgs(new SpreadView(this, ch)));
            ChildViewCreated?.Invoke(this, new ChildViewCreatedEventArgs(ch));
        }
        SpreadView ViewOf(SheetView s) => new SpreadView(this, s);

        // ---------- layout ----------
        internal class DRow { public SheetView s; public int r, y, h, indent; }
        internal class DCol { public int c, x, w; }
        internal class Lay { public List<DRow> Rows = new List<DRow>(); public List<DCol> Cols = new List<DCol>(); public int RhW, ChH, ScrollRows, ScrollCols, FitRows, FitCols; public Rectangle DataRect; public List<int> RhCols = new List<int>(); public List<int> ChRows = new List<int>(); }

        int FrozenCols() => ActiveSheet?.FrozenColumnCount ?? 0;
        // Display rows: the sheet's visible rows, each followed by the rows of its expanded child view.
        List<DRow> DisplayRows(SheetView s, int indent)
        {
            var list = new List<DRow>();
            for (int r = 0; r < s.RowCount; r++)
            {
                if (!s.rowAxis.Visible(r)) continue;
                list.Add(new DRow { s = s, r = r, h = (int)s.rowAxis.Size(r), indent = indent });
                if (s.rowAxis.Items[r].Expanded) { var ch = s.GetChildView(r, 0); if (ch != null) list.AddRange(DisplayRows(ch, indent + 16)); }
            }
            return list;
        }
        int ScrollIndexOf(SheetView s, int row)
        {
            if (s == null) return 0;
            var rows = DisplayRows(s, 0); int fr = Math.Min(s.FrozenRowCount, rows.Count);
            int i = rows.FindIndex(k => k.s == s && k.r == row);
            return i < 0 ? 0 : Math.Max(0, i - fr);
        }
        int FitRows() => GridLayout().FitRows;

        internal Lay GridLayout()
        {
            var l = new Lay(); var s = ActiveSheet;
            if (s == null) return l;
            if (s.RowHeader.Visible) for (int c = 0; c < s.RowHeader.cols.Count; c++) if (s.RowHeader.cols.Visible(c)) { l.RhCols.Add(c); l.RhW += (int)s.RowHeader.cols.Size(c); }
            if (s.ColumnHeader.Visible) for (int r = 0; r < s.ColumnHeader.rows.Count; r++) if (s.ColumnHeader.rows.Visible(r)) { l.ChRows.Add(r); l.ChH += (int)s.ColumnHeader.rows.Size(r); }
            int w = ClientSize.Width - (vs.Visible ? vs.Width : 0), h = ClientSize.Height - (hs.Visible ? hs.Height : 0);
            l.DataRect = new Rectangle(l.RhW, l.ChH, Math.Max(0, w - l.RhW), Math.Max(0, h - l.ChH));
            var rows = DisplayRows(s, 0);
            int fr = Math.Min(s.FrozenRowCount, rows.Count);
            l.ScrollRows = rows.Count - fr;
            if (topReq.HasValue) { int i = rows.FindIndex(k => k.s == s && k.r >= topReq.Value); vTop = i < 0 ? vTop : Math.Max(0, i - fr); topReq = null; }
            vTop = Math.Max(0, Math.Min(vTop, Math.Max(0, l.ScrollRows - 1)));
            int y = l.ChH;
            foreach (var d in rows.Take(fr).Concat(rows.Skip(fr + vTop))) { if (y >= h) break; d.y = y; y += d.h; l.Rows.Add(d); }
            int yy = l.ChH; foreach (var d in rows.Take(fr)) yy += d.h;
            l.FitRows = 0; foreach (var d in rows.Skip(fr + vTop)) { if (yy + d.h > h) break; yy += d.h; l.FitRows++; }
            var cols = Enumerable.Range(0, s.ColumnCount).Where(c => s.colAxis.Visible(c) && s.colAxis.Size(c) > 0).ToList();
            int fc = cols.Count(c => c < s.FrozenColumnCount);
            l.ScrollCols = cols.Count - fc;
            if (leftReq.HasValue) { hLeft = cols.Skip(fc).Count(c => c < leftReq.Value); leftReq = null; }
            hLeft = Math.Max(0, Math.Min(hLeft, Math.Max(0, l.ScrollCols - 1)));
            int x = l.RhW;
            foreach (var c in cols.Take(fc).Concat(cols.Skip(fc + hLeft))) { if (x >= w) break; int cw = (int)s.colAxis.Size(c); l.Cols.Add(new DCol { c = c, x = x, w = cw }); x += cw; }
            int xx = l.RhW; foreach (var c in cols.Take(fc)) xx += (int)s.colAxis.Size(c);
            l.FitCols = 0; foreach (var c in cols.Skip(fc + hLeft)) { int cw = (int)s.colAxis.Size(c); if (xx + cw > w) break; xx += cw; l.FitCols++; }
            return l;
        }

        void UpdateScrollBars(Lay l)
        {
            var s = ActiveSheet;
            bool needV = s != null && VerticalScrollBarPolicy != ScrollBarPolicy.Never && (VerticalScrollBarPolicy == ScrollBarPolicy.Always || l.FitRows < l.ScrollRows);
            bool needH = s != null && HorizontalScrollBarPolicy != ScrollBarPolicy.Never && (HorizontalScrollBarPolicy == ScrollBarPolicy.Always || l.FitCols < l.ScrollCols);
            if (vs.Visible != needV || hs.Visible != needH) { vs.Visible = needV; hs.Visible = needH; BeginInvoke((Action)Invalidate); }
            vs.LargeChange = Math.Max(1, l.FitRows); vs.Maximum = Math.Max(0, l.ScrollRows - 1 + vs.LargeChange - 1); vs.Value = Math.Min(vTop, vs.Maximum);
            hs.LargeChange = Math.Max(1, l.FitCols); hs.Maximum = Math.Max(0, l.ScrollCols - 1 + hs.LargeChange - 1); hs.Value = Math.Min(hLeft, hs.Maximum);
        }

        // ---------- painting ----------
        protected override void OnPaint(PaintEventArgs pe)
        {
            var g = pe.Graphics; var s = ActiveSheet;
            var l = GridLayout();
            if (IsHandleCreated) UpdateScrollBars(l);
            using (var b = new SolidBrush(s?.GrayAreaBackColor ?? SystemColors.ControlDark)) g.FillRectangle(b, ClientRectangle);
            if (s == null) return;
            var painted = new HashSet<(SheetView, int, int)>();
            g.SetClip(l.DataRect);
            foreach (var dr in l.Rows)
            {
                if (dr.s != s) { PaintChildRow(g, dr, l); continue; }
                foreach (var dc in l.Cols) PaintCell(g, s.data, dr.r, dc.c, new Rectangle(dc.x, dr.y, dc.w, dr.h), l, painted, true);
            }
            g.ResetClip();
            // column header
            g.SetClip(new Rectangle(l.RhW, 0, l.DataRect.Width, l.ChH));
            int hy = 0;
            foreach (var hr in l.ChRows)
            {
                int hh = (int)s.ColumnHeader.rows.Size(hr);
                foreach (var dc in l.Cols) PaintCell(g, s.ColumnHeader, hr, dc.c, new Rectangle(dc.x, hy, dc.w, hh), l, painted, false);
                hy += hh;
            }
            g.ResetClip();
            // row header
            g.SetClip(new Rectangle(0, l.ChH, l.RhW, l.DataRect.Height));
            foreach (var dr in l.Rows.Where(k => k.s == s))
            {
                int hx = 0;
                foreach (var hc in l.RhCols) { int hw = (int)s.RowHeader.cols.Size(hc); PaintCell(g, s.RowHeader, dr.r, hc, new Rectangle(hx, dr.y, hw, dr.h), l, painted, false); hx += hw; }
                if (s.GetRowExpandable(dr.r) && l.RhW > 12)
                {
                    var box = new Rectangle(3, dr.y + dr.h / 2 - 5, 9, 9);
                    g.FillRectangle(Brushes.White, box); g.DrawRectangle(Pens.Gray, box);
                    g.DrawLine(Pens.Black, box.X + 2, box.Y + 4, box.X + 6, box.Y + 4);
                    if (!s.rowAxis.Items[dr.r].Expanded) g.DrawLine(Pens.Black, box.X + 4, box.Y + 2, box.X + 4, box.Y + 6);
                }
            }
            g.ResetClip();
            if (l.RhW > 0 && l.ChH > 0)
            {
                var corner = new Rectangle(0, 0, l.RhW, l.ChH);
                using (var b = new SolidBrush(Pick(s.SheetCornerStyle.BackColor, SystemColors.Control))) g.FillRectangle(b, corner);
                ControlPaint.DrawBorder3D(g, corner, Border3DStyle.Etched);
            }
            // active cell frame
            var ar = l.Rows.FirstOrDefault(k => k.s == s && k.r == s.ActiveRowIndex); var ac = l.Cols.FirstOrDefault(k => k.c == s.ActiveColumnIndex);
            if (ar != null && ac != null && editor == null && s.OperationMode != OperationMode.SingleSelect && s.OperationMode != OperationMode.MultiSelect && s.OperationMode != OperationMode.ExtendedSelect)
            {
                int r = ar.r, c = ac.c; s.data.Span(r, c, out var rs, out var cs);
                var rect = SpanRect(s.data, r, c, new Rectangle(ac.x, ar.y, ac.w, ar.h), rs, cs);
                g.SetClip(l.DataRect);
                using (var p = new Pen(Focused || ContainsFocus ? Color.Black : Color.Gray, 2)) g.DrawRectangle(p, rect.X + 1, rect.Y + 1, rect.Width - 2, rect.Height - 2);
                g.ResetClip();
            }
            if (BorderStyle != BorderStyle.None) ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid);
        }

        static Color Pick(Color c, Color d) => c.IsEmpty ? d : c;

        Rectangle SpanRect(SheetArea a, int r, int c, Rectangle cell, int rs, int cs)
        {
            var rect = cell;
            for (int k = 1; k < cs; k++) if (a.ColAxis.Visible(c + k)) rect.Width += (int)a.ColAxis.Size(c + k);
            for (int k = 1; k < rs; k++) if (a.RowAxis.Visible(r + k)) rect.Height += (int)a.RowAxis.Size(r + k);
            return rect;
        }

        bool Selected(SheetView s, int r, int c)
        {
            if (s.IsSelected(r, c)) return true;
            var m = s.OperationMode;
            return r == s.ActiveRowIndex && (m == OperationMode.RowMode || m == OperationMode.SingleSelect || m == OperationMode.MultiSelect || m == OperationMode.ExtendedSelect || s.SelectionUnit == SelectionUnit.Row);
        }

        void PaintCell(Graphics g, SheetArea a, int r, int c, Rectangle rect, Lay l, HashSet<(SheetView, int, int)> painted, bool data)
        {
            int ar = r, ac = c;
            a.Anchor(ref ar, ref ac);
            if (ar != r || ac != c)
            {
                // covered by a span: paint its anchor once, over the whole span
                if (painted.Contains((a == a.sheet.data ? a.sheet : null, ar * 4096 + ac + (a is ColumnHeader ? 1 << 30 : 0), a is RowHeader ? 1 : 0))) return;
                for (int k = ac; k < c; k++) if (a.ColAxis.Visible(k)) rect.X -= (int)a.ColAxis.Size(k);
                for (int k = ar; k < r; k++) if (a.RowAxis.Visible(k)) rect.Y -= (int)a.RowAxis.Size(k);
                r = ar; c = ac;
            }
            a.Span(r, c, out var rs, out var cs);
            if (rs > 1 || cs > 1)
            {
                var key = (a == a.sheet.data ? a.sheet : null, r * 4096 + c + (a is ColumnHeader ? 1 << 30 : 0), a is RowHeader ? 1 : 0);
                if (!painted.Add(key)) return;
                rect = SpanRect(a, r, c, rect, rs, cs);
            }
            var s = a.sheet;
            bool locked = data && s.Protect && (a.Style(r, c, "Locked") as bool? ?? false);
            var back = (a.Style(r, c, "BackColor") as Color?) ?? a.BuiltinBack;
            var fore = (a.Style(r, c, "ForeColor") as Color?) ?? Color.Black;
            if (locked && !s.LockBackColor.IsEmpty) back = s.LockBackColor;
            if (locked && !s.LockForeColor.IsEmpty) fore = s.LockForeColor;
            if (back.IsEmpty || back.A == 0) back = a.BuiltinBack;
            using (var b = new SolidBrush(back)) g.FillRectangle(b, rect);
            if (data && Selected(s, r, c) && s.SelectionStyle != SelectionStyles.None)
            {
                var sc = s.SelectionBackColor.A == 255 ? Color.FromArgb(110, s.SelectionBackColor) : s.SelectionBackColor;
                using (var b = new SolidBrush(sc)) g.FillRectangle(b, rect);
                if (!s.SelectionForeColor.IsEmpty) fore = s.SelectionForeColor;
            }
            var font = (a.Style(r, c, "Font") as Font) ?? Font;
            var ct = a.CellTypeAt(r, c) as BaseCellType;
            object v = a.GetValue(r, c);
            if (!data)
            {
                if (v == null && a is ColumnHeader ch && r == ch.RowCount - 1) v = ch.AutoText == HeaderAutoText.Letters ? Letters(c) : ch.AutoText == HeaderAutoText.Numbers ? (object)(c + 1).ToString() : null;
                if (v == null && a is RowHeader rh && c == rh.ColumnCount - 1 && rh.AutoText == HeaderAutoText.Numbers) v = (r + 1).ToString();
                if (!(ct is CheckBoxCellType || ct is ButtonCellType)) ct = null;
            }
            if (ct == null) ct = General;
            if (v is double dz && dz == 0 && !s.DisplayZero) v = null;
            var ha = (a.Style(r, c, "HorizontalAlignment") as CellHorizontalAlignment?) ?? CellHorizontalAlignment.General;
            var va = (a.Style(r, c, "VerticalAlignment") as CellVerticalAlignment?) ?? CellVerticalAlignment.General;
            var sf = new StringFormat
            {
                Alignment = ha == CellHorizontalAlignment.Center || (!data && ha == CellHorizontalAlignment.General) ? StringAlignment.Center : ha == CellHorizontalAlignment.Right || (ha == CellHorizontalAlignment.General && ct.RightAligned(v)) ? StringAlignment.Far : StringAlignment.Near,
                LineAlignment = va == CellVerticalAlignment.Top ? StringAlignment.Near : va == CellVerticalAlignment.Bottom ? StringAlignment.Far : StringAlignment.Center
            };
            var inner = Rectangle.Inflate(rect, -2, -1);
            var oldClip = g.Clip; g.IntersectClip(rect);
            try { ct.Paint(g, inner, v, sf, font, fore); } catch { }
            g.Clip = oldClip;
            if (data && !string.IsNullOrEmpty(a.Data(r, c, false)?.Note)) g.FillPolygon(Brushes.Red, new[] { new Point(rect.Right - 5, rect.Top), new Point(rect.Right, rect.Top), new Point(rect.Right, rect.Top + 5) });
            if (!data && a is ColumnHeader && r == ((ColumnHeader)a).RowCount - 1 && c < s.ColumnCount && s.colAxis[c].SortIndicator != SortIndicator.None)
            {
                int x = rect.Right - 10, y = rect.Y + rect.Height / 2;
                var pts = s.colAxis[c].SortIndicator == SortIndicator.Ascending ? new[] { new Point(x - 4, y + 2), new Point(x + 4, y + 2), new Point(x, y - 3) } : new[] { new Point(x - 4, y - 2), new Point(x + 4, y - 2), new Point(x, y + 3) };
                using (var b = new SolidBrush(fore)) g.FillPolygon(b, pts);
            }
            if (data)
            {
                var gl = s.HorizontalGridLine; var vl = s.VerticalGridLine;
                if (gl != null && gl.Type != GridLineType.None) using (var p = new Pen(gl.Color)) g.DrawLine(p, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1);
                if (vl != null && vl.Type != GridLineType.None) using (var p = new Pen(vl.Color)) g.DrawLine(p, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1);
            }
            else using (var p = new Pen(SystemColors.ControlDark)) { g.DrawLine(p, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1); g.DrawLine(p, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1); }
            (a.Style(r, c, "Border") as IBorder)?.Paint(g, rect);
        }
        static readonly GeneralCellType General = new GeneralCellType();
        static string Letters(int c) { var s = ""; c++; while (c > 0) { c--; s = (char)('A' + c % 26) + s; c /= 26; } return s; }

        void PaintChildRow(Graphics g, DRow dr, Lay l)
        {
            var ch = dr.s; int x = l.DataRect.Left + dr.indent;
            using (var b = new SolidBrush(SystemColors.ControlLight)) g.FillRectangle(b, l.DataRect.Left, dr.y, dr.indent, dr.h);
            var painted = new HashSet<(SheetView, int, int)>();
            for (int c = 0; c < ch.ColumnCount && x < l.DataRect.Right; c++)
            {
                if (!ch.colAxis.Visible(c)) continue;
                int w = (int)ch.colAxis.Size(c);
                PaintCell(g, ch.data, dr.r, c, new Rectangle(x, dr.y, w, dr.h), l, painted, true);
                x += w;
            }
        }

        // ---------- hit testing ----------
        internal enum Part { None, Corner, ColumnHeader, RowHeader, Data, Expand }
        internal class Hit { public Part part; public SheetView s; public int r = -1, c = -1; public Rectangle rect; public int resizeCol = -1; }
        Hit HitTest(int x, int y)
        {
            var l = GridLayout(); var s = ActiveSheet; var h = new Hit { s = s };
            if (s == null) return h;
            if (x < l.RhW && y < l.ChH) { h.part = Part.Corner; return h; }
            if (y < l.ChH)
            {
                foreach (var dc in l.Cols)
                {
                    if (x >= dc.x + dc.w - 3 && x <= dc.x + dc.w + 2 && s.colAxis[dc.c].Resizable) { h.resizeCol = dc.c; }
                    if (x >= dc.x && x < dc.x + dc.w)
                    {
                        int hy = 0; h.part = Part.ColumnHeader; h.c = dc.c;
                        foreach (var hr in l.ChRows) { int hh = (int)s.ColumnHeader.rows.Size(hr); if (y >= hy && y < hy + hh) { h.r = hr; h.rect = new Rectangle(dc.x, hy, dc.w, hh); } hy += hh; }
                        return h;
                    }
                }
                return h;
            }
            var dr = l.Rows.FirstOrDefault(k => y >= k.y && y < k.y + k.h);
            if (dr == null) return h;
            h.s = dr.s; h.r = dr.r;
            if (x < l.RhW)
            {
                h.part = x < 14 && s.GetRowExpandable(dr.r) && dr.s == s ? Part.Expand : Part.RowHeader;
                int hx = 0; foreach (var hc in l.RhCols) { int hw = (int)s.RowHeader.cols.Size(hc); if (x >= hx && x < hx + hw) h.c = hc; hx += hw; }
                return h;
            }
            if (dr.s != s)
            {
                int cx = l.DataRect.Left + dr.indent;
                for (int c = 0; c < dr.s.ColumnCount; c++)
                {
                    if (!dr.s.colAxis.Visible(c)) continue;
                    int w = (int)dr.s.colAxis.Size(c);
                    if (x >= cx && x < cx + w) { h.part = Part.Data; h.c = c; h.rect = new Rectangle(cx, dr.y, w, dr.h); return h; }
                    cx += w;
                }
                return h;
            }
            var col = l.Cols.FirstOrDefault(k => x >= k.x && x < k.x + k.w);
            if (col == null) return h;
            h.part = Part.Data; h.c = col.c;
            int ar = h.r, ac = h.c; s.data.Anchor(ref ar, ref ac);
            h.r = ar; h.c = ac;
            var cr = GetCellRectangle(0, 0, ar, ac);
            s.data.Span(ar, ac, out var rs, out var cs);
            h.rect = cr.IsEmpty ? new Rectangle(col.x, dr.y, col.w, dr.h) : SpanRect(s.data, ar, ac, cr, rs, cs);
            return h;
        }

        // ---------- mouse ----------
        Hit down; int resizing = -1, resizeX; float resizeW;
        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (!Focused && editor == null) Focus();
            var h = HitTest(e.X, e.Y); down = h;
            var s = ActiveSheet; if (s == null) return;
            if (h.resizeCol >= 0 && e.Button == MouseButtons.Left) { EndEdit(); resizing = h.resizeCol; resizeX = e.X; resizeW = s.colAxis.Size(resizing); Capture = true; return; }
            if (h.part == Part.Expand) { EndEdit(); s.ExpandRow(h.r, !s.IsRowExpanded(h.r)); return; }
            if (h.part == Part.None || h.part == Part.Corner) return;
            var args = new CellClickEventArgs(ViewOf(h.s), h.r, h.c, e.X, e.Y, e.Button, h.part == Part.ColumnHeader, h.part == Part.RowHeader);
            if (h.part == Part.Data && h.s == s) EndEdit();
            CellClick?.Invoke(this, args);
            if (args.Cancel) return;
            if (h.part == Part.ColumnHeader && e.Button == MouseButtons.Left && h.c >= 0 && s.colAxis[h.c].AllowAutoSort)
            {
                var ind = s.colAxis[h.c].SortIndicator;
                var sa = new AutoSortingColumnEventArgs(h.c, ind != SortIndicator.Ascending);
                AutoSortingColumn?.Invoke(this, sa);
                if (!sa.Cancel) { s.SortRows(h.c, sa.Ascending, sa.ShowSortIndicator); AutoSortedColumn?.Invoke(this, sa); }
                return;
            }
            if (h.part == Part.RowHeader && h.s == s) { MoveActive(h.r, Math.Max(0, s.ActiveColumnIndex), false); s.selections.Clear(); s.selections.Add(new CellRange(h.r, -1, 1, -1)); RaiseSelection(s); return; }
            if (h.part != Part.Data || h.s != s) return;
            if (e.Button == MouseButtons.Left)
            {
                bool shift = (ModifierKeys & Keys.Shift) != 0, ctrl = (ModifierKeys & Keys.Control) != 0;
                int r0 = s.ActiveRowIndex, c0 = s.ActiveColumnIndex;
                MoveActive(h.r, h.c, false);
                if (s.OperationMode == OperationMode.MultiSelect && ctrl || s.OperationMode == OperationMode.ExtendedSelect && ctrl) s.selections.Add(new CellRange(h.r, -1, 1, -1));
                else if (shift && s.OperationMode == OperationMode.ExtendedSelect) { s.selections.Clear(); s.selections.Add(new CellRange(Math.Min(r0, h.r), -1, Math.Abs(r0 - h.r) + 1, -1)); }
                else if (shift && s.OperationMode == OperationMode.Normal) { s.selections.Clear(); s.selections.Add(new CellRange(Math.Min(r0, h.r), Math.Min(c0, h.c), Math.Abs(r0 - h.r) + 1, Math.Abs(c0 - h.c) + 1)); }
                else s.selections.Clear();
                RaiseSelection(s);
                var ct = s.GetCellType(h.r, h.c);
                if (ct is ComboBoxCellType && !(ct is MultiOptionCellType) && CanEdit(s, h.r, h.c)) { StartEdit(null, false); if (editor is ComboBox cb) cb.DroppedDown = true; }
                else if (ct is CheckBoxCellType && CanEdit(s, h.r, h.c)) StartEdit(null, false);
                else if (EditModePermanent && CanEdit(s, h.r, h.c)) StartEdit(null, false);
            }
            Invalidate();
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (resizing >= 0) { var s = ActiveSheet; s.colAxis[resizing].Size = Math.Max(4, resizeW + e.X - resizeX); Invalidate(); return; }
            Cursor = HitTest(e.X, e.Y).resizeCol >= 0 ? Cursors.VSplit : Cursors.Default;
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (resizing >= 0) { resizing = -1; Capture = false; return; }
            var h = HitTest(e.X, e.Y); var s = h.s;
            if (down == null || e.Button != MouseButtons.Left || h.part != Part.Data || down.part != Part.Data || h.s != down.s || h.r != down.r || h.c != down.c) return;
            var ct = s.GetCellType(h.r, h.c);
            bool locked = s.Protect && s.Cells[h.r, h.c].Locked;
            if (ct is ButtonCellType && !locked) RaiseButton(s, h.r, h.c);
            else if (ct is CheckBoxCellType && !locked && Tickable(s)) Toggle(s, h.r, h.c);
            else if (ct is MultiOptionCellType mo && !locked && Editable(s))
            {
                for (int i = 0; i < mo.Items.Length; i++)
                    if (mo.ItemRect(h.rect, i).Contains(e.Location)) { s.data.SetValue(h.r, h.c, mo.ValueAt(i, mo.Items[i])); RaiseButton(s, h.r, h.c); Change?.Invoke(this, new ChangeEventArgs(ViewOf(s), h.r, h.c)); break; }
            }
        }

        void Toggle(SheetView s, int r, int c)
        {
            bool on = !CheckBoxCellType.IsChecked(s.data.GetValue(r, c));
            s.data.SetValue(r, c, on);
            if (editor is CheckBox ck && editRow == r && editCol == c) ck.Checked = on;
            RaiseButton(s, r, c); Change?.Invoke(this, new ChangeEventArgs(ViewOf(s), r, c));
        }
        void RaiseButton(SheetView s, int r, int c) { Invalidate(); ButtonClicked?.Invoke(this, new EditorNotifyEventArgs(ViewOf(s), editor, r, c)); }
        void RaiseSelection(SheetView s) { SelectionChanged?.Invoke(this, new SelectionChangedEventArgs(ViewOf(s), s.selections.LastOrDefault() ?? new CellRange(s.ActiveRowIndex, s.ActiveColumnIndex, 1, 1))); }

        protected override void OnMouseDoubleClick(MouseEventArgs e)
        {
            base.OnMouseDoubleClick(e);
            var h = HitTest(e.X, e.Y);
            if (h.part != Part.Data && h.part != Part.ColumnHeader && h.part != Part.RowHeader) return;
            var args = new CellClickEventArgs(ViewOf(h.s), h.r, h.c, e.X, e.Y, e.Button, h.part == Part.ColumnHeader, h.part == Part.RowHeader);
            CellDoubleClick?.Invoke(this, args);
            if (!args.Cancel && h.part == Part.Data && h.s == ActiveSheet && editor == null && CanEdit(h.s, h.r, h.c) && !(h.s.GetCellType(h.r, h.c) is ButtonCellType)) StartEdit(null, false);
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            EndEdit();
            vTop = Math.Max(0, vTop - Math.Sign(e.Delta) * 3); Invalidate();
        }

        // ---------- active cell ----------
        internal void ActiveMoved(SheetView s) { if (s == ActiveSheet && IsHandleCreated && EditModePermanent && ContainsFocus && editor == null && !inEdit) BeginInvoke((Action)(() => { if (editor == null && CanEdit(s, s.ActiveRowIndex, s.ActiveColumnIndex)) StartEdit(null, false); })); }
        void MoveActive(int r, int c, bool scroll)
        {
            var s = ActiveSheet; if (s == null || s.RowCount == 0 || s.ColumnCount == 0) return;
            r = Math.Max(0, Math.Min(r, s.RowCount - 1)); c = Math.Max(0, Math.Min(c, s.ColumnCount - 1));
            if (r == s.ActiveRowIndex && c == s.ActiveColumnIndex) return;
            var la = new LeaveCellEventArgs(ViewOf(s), s.ActiveRowIndex, s.ActiveColumnIndex, r, c);
            LeaveCell?.Invoke(this, la);
            if (la.Cancel) return;
            EndEdit();
            s.SetActiveCell(r, c, false);
            if (scroll) ShowActiveCell(VerticalPosition.Nearest, HorizontalPosition.Nearest);
            EnterCell?.Invoke(this, new EnterCellEventArgs(ViewOf(s), r, c));
        }
        int NextVisibleRow(SheetView s, int r, int d) { for (int i = r + d; i >= 0 && i < s.RowCount; i += d) if (s.rowAxis.Visible(i)) return i; return r; }
        int NextVisibleCol(SheetView s, int c, int d) { for (int i = c + d; i >= 0 && i < s.ColumnCount; i += d) if (s.colAxis.Visible(i) && s.colAxis.Size(i) > 0) return i; return c; }

        internal bool DoAction(SpreadActions a)
        {
            var s = ActiveSheet; if (s == null) return false;
            int r = s.ActiveRowIndex, c = s.ActiveColumnIndex;
            switch (a)
            {
                case SpreadActions.None: return true;
                case SpreadActions.MoveToNextRow: MoveActive(NextVisibleRow(s, r, 1), c, true); return true;
                case SpreadActions.MoveToPreviousRow: MoveActive(NextVisibleRow(s, r, -1), c, true); return true;
                case SpreadActions.MoveToNextColumn: MoveActive(r, NextVisibleCol(s, c, 1), true); return true;
                case SpreadActions.MoveToPreviousColumn: MoveActive(r, NextVisibleCol(s, c, -1), true); return true;
                case SpreadActions.MoveToNextColumnWrap: { int n = NextVisibleCol(s, c, 1); if (n == c) MoveActive(NextVisibleRow(s, r, 1), NextVisibleCol(s, -1, 1), true); else MoveActive(r, n, true); return true; }
                case SpreadActions.MoveToPreviousColumnWrap: { int n = NextVisibleCol(s, c, -1); if (n == c) MoveActive(NextVisibleRow(s, r, -1), NextVisibleCol(s, s.ColumnCount, -1), true); else MoveActive(r, n, true); return true; }
                case SpreadActions.MoveToFirstColumn: MoveActive(r, NextVisibleCol(s, -1, 1), true); return true;
                case SpreadActions.MoveToLastColumn: MoveActive(r, NextVisibleCol(s, s.ColumnCount, -1), true); return true;
                case SpreadActions.MoveToFirstRow: MoveActive(NextVisibleRow(s, -1, 1), c, true); return true;
                case SpreadActions.MoveToLastRow: MoveActive(NextVisibleRow(s, s.RowCount, -1), c, true); return true;
                case SpreadActions.MoveToNextPageOfRows: MoveActive(Math.Min(s.RowCount - 1, r + Math.Max(1, FitRows())), c, true); return true;
                case SpreadActions.MoveToPreviousPageOfRows: MoveActive(Math.Max(0, r - Math.Max(1, FitRows())), c, true); return true;
                case SpreadActions.StartEditing: if (CanEdit(s, r, c)) StartEdit(null, false); return true;
                case SpreadActions.StopEditing: EndEdit(); return true;
                case SpreadActions.CancelEditing: EndEdit(false); return true;
                case SpreadActions.ClipboardCopy: if (r >= 0 && c >= 0) Clipboard.SetText(s.GetText(r, c) ?? ""); return true;
                case SpreadActions.ClearSelectedCells: if (CanEdit(s, r, c)) { s.data.SetValue(r, c, null); Change?.Invoke(this, new ChangeEventArgs(ViewOf(s), r, c)); } return true;
            }
            return false;
        }

        static SpreadActions? DefaultAction(Keys k, bool editing)
        {
            switch (k)
            {
                case Keys.Enter: return SpreadActions.MoveToNextRow;
                case Keys.Down: return SpreadActions.MoveToNextRow;
                case Keys.Up: return SpreadActions.MoveToPreviousRow;
                case Keys.Right: return editing ? (SpreadActions?)null : SpreadActions.MoveToNextColumn;
                case Keys.Left: return editing ? (SpreadActions?)null : SpreadActions.MoveToPreviousColumn;
                case Keys.Tab: return SpreadActions.MoveToNextColumnWrap;
                case Keys.Tab | Keys.Shift: return SpreadActions.MoveToPreviousColumnWrap;
                case Keys.Enter | Keys.Shift: return SpreadActions.MoveToPreviousRow;
                case Keys.Home: return editing ? (SpreadActions?)null : SpreadActions.MoveToFirstColumn;
                case Keys.End: return editing ? (SpreadActions?)null : SpreadActions.MoveToLastColumn;
                case Keys.Home | Keys.Control: return SpreadActions.MoveToFirstRow;
                case Keys.End | Keys.Control: return SpreadActions.MoveToLastRow;
                case Keys.PageDown: return SpreadActions.MoveToNextPageOfRows;
                case Keys.PageUp: return SpreadActions.MoveToPreviousPageOfRows;
                case Keys.F2: return editing ? (SpreadActions?)null : SpreadActions.StartEditing;
                case Keys.Escape: return editing ? SpreadActions.CancelEditing : (SpreadActions?)null;
                case Keys.C | Keys.Control: return editing ? (SpreadActions?)null : SpreadActions.ClipboardCopy;
                case Keys.Delete: return editing ? (SpreadActions?)null : SpreadActions.ClearSelectedCells;
            }
            return null;
        }

        // A key the code mapped in either input map wins over the built-in one.
        internal bool HandleKey(Keys keyData, bool editing)
        {
            var ks = new Keystroke(keyData & Keys.KeyCode, keyData & Keys.Modifiers);
            var mapped = maps[editing ? InputMapMode.WhenAncestorOfFocused : InputMapMode.WhenFocused].Get(ks) ?? maps[editing ? InputMapMode.WhenFocused : InputMapMode.WhenAncestorOfFocused].Get(ks);
            if (mapped is SpreadActions a) return DoAction(a);
            if (mapped != null) return true;
            var d = DefaultAction(keyData, editing);
            if (d == null) return false;
            if (editing && editor is ComboBox cb && cb.DroppedDown && (d == SpreadActions.MoveToNextRow || d == SpreadActions.MoveToPreviousRow) && (keyData & Keys.KeyCode) != Keys.Enter) return false;
            if (editing && editor is ComboBox && (keyData == Keys.Down || keyData == Keys.Up)) return false;
            if (editing && editor is TextBox tb && tb.Multiline && (keyData == Keys.Down || keyData == Keys.Up)) return false;
            return DoAction(d.Value);
        }

        protected override bool IsInputKey(Keys k)
        {
            switch (k & Keys.KeyCode) { case Keys.Up: case Keys.Down: case Keys.Left: case Keys.Right: case Keys.Enter: case Keys.Tab: case Keys.Escape: case Keys.Home: case Keys.End: case Keys.PageUp: case Keys.PageDown: return true; }
            return base.IsInputKey(k);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.Handled) return;
            var s = ActiveSheet; if (s == null) return;
            if (e.KeyData == Keys.Space)
            {
                var ct = s.GetCellType(s.ActiveRowIndex, s.ActiveColumnIndex);
                bool locked = s.Protect && s.Cells[s.ActiveRowIndex, s.ActiveColumnIndex].Locked;
                if (ct is CheckBoxCellType && !locked && Tickable(s)) { StartEdit(null, false); Toggle(s, s.ActiveRowIndex, s.ActiveColumnIndex); e.Handled = true; return; }
                if (ct is ButtonCellType && !locked) { RaiseButton(s, s.ActiveRowIndex, s.ActiveColumnIndex); e.Handled = true; return; }
            }
            if (HandleKey(e.KeyData, false)) { e.Handled = true; Invalidate(); }
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (e.Handled || char.IsControl(e.KeyChar)) return;
            var s = ActiveSheet; if (s == null || editor != null) return;
            int r = s.ActiveRowIndex, c = s.ActiveColumnIndex;
            var ct = s.GetCellType(r, c) as BaseCellType;
            if (!CanEdit(s, r, c) || ct != null && ct.Editor != EditorKind.Text) return;
            StartEdit(e.KeyChar.ToString(), false);
            e.Handled = true;
        }

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e); Invalidate();
            var s = ActiveSheet;
            if (EditModePermanent && s != null && editor == null && IsHandleCreated) BeginInvoke((Action)(() => { if (editor == null && Focused && CanEdit(s, s.ActiveRowIndex, s.ActiveColumnIndex)) StartEdit(null, false); }));
        }
        protected override void OnLostFocus(EventArgs e) { base.OnLostFocus(e); Invalidate(); }

        // ---------- editing ----------
        Control editor; SheetView editSheet; int editRow, editCol; bool inEdit; string editStart;
        public Control EditingControl => editor;
        public bool EditMode { get => editor != null; set { if (value) { var s = ActiveSheet; if (s != null && editor == null && CanEdit(s, s.ActiveRowIndex, s.ActiveColumnIndex)) StartEdit(null, false); } else EndEdit(); } }
        public void StopCellEditing() => EndEdit();
        static bool Editable(SheetView s) => s.OperationMode == OperationMode.Normal || s.OperationMode == OperationMode.RowMode;
        // Check boxes take clicks in the row-selecting modes too (届け先印刷 ticks its rows in SingleSelect).
        static bool Tickable(SheetView s) => s.OperationMode != OperationMode.ReadOnly;
        internal bool CanEdit(SheetView s, int r, int c)
        {
            if (s == null || r < 0 || c < 0 || r >= s.RowCount || c >= s.ColumnCount) return false;
            var ct = s.GetCellType(r, c) as BaseCellType;
            if (ct is ButtonCellType) return !(s.Protect && s.Cells[r, c].Locked);
            if (ct is CheckBoxCellType) return Tickable(s) && !(s.Protect && s.Cells[r, c].Locked);
            if (!Editable(s)) return false;
            if (s.Protect && s.Cells[r, c].Locked) return false;
            if (ct != null && ct.Editor == EditorKind.None && !(ct is CheckBoxCellType)) return false;
            return true;
        }

        internal void StartEdit(string initial, bool selectAll)
        {
            var s = ActiveSheet; if (s == null || editor != null || inEdit) return;
            int r = s.ActiveRowIndex, c = s.ActiveColumnIndex;
            if (!CanEdit(s, r, c)) return;
            var rect = GetCellRectangle(0, 0, r, c);
            if (rect.IsEmpty) { ShowActiveCell(VerticalPosition.Nearest, HorizontalPosition.Nearest); rect = GetCellRectangle(0, 0, r, c); if (rect.IsEmpty) return; }
            s.data.Span(r, c, out var rs, out var cs); rect = SpanRect(s.data, r, c, rect, rs, cs);
            var ct = s.GetCellType(r, c) as BaseCellType;
            var font = (s.data.Style(r, c, "Font") as Font) ?? Font;
            var back = (s.data.Style(r, c, "BackColor") as Color?) ?? Color.White;
            var fore = (s.data.Style(r, c, "ForeColor") as Color?) ?? Color.Black;
            object v = s.data.GetValue(r, c);
            Control ed;
            if (ct is ButtonCellType bt)
            {
                var b = new FpButton { Text = bt.Text ?? Convert.ToString(v), Font = font, BackColor = bt.ButtonColor2.IsEmpty ? SystemColors.Control : bt.ButtonColor2, ForeColor = bt.TextColor.IsEmpty ? fore : bt.TextColor, UseVisualStyleBackColor = false };
                b.Click += (o, e) => RaiseButton(s, r, c);
                b.KeyDown += EditorKeyDown;
                ed = b;
            }
            else if (ct is CheckBoxCellType)
            {
                // A check box cell edits through a check box over the cell: a click on it toggles the value.
                var ck = new EditCheck { Owner = this, Checked = CheckBoxCellType.IsChecked(v), CheckAlign = ContentAlignment.MiddleCenter, BackColor = back.IsEmpty ? Color.White : back };
                ck.CheckedChanged += (o, e) => { if (editor == ck && ck.Checked != CheckBoxCellType.IsChecked(s.data.GetValue(r, c))) Toggle(s, r, c); };
                ed = ck;
            }
            else if (ct is ComboBoxCellType cbt)
            {
                var cb = new EditCombo { Owner = this, Font = font, DropDownStyle = cbt.Editable ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList, MaxDropDownItems = Math.Max(1, cbt.MaxDrop), IntegralHeight = false };
                cb.Items.AddRange(cbt.Items ?? new string[0]);
                if (cbt.ListWidth > 0) cb.DropDownWidth = cbt.ListWidth;
                int i = cbt.IndexOf(v);
                if (i >= 0) cb.SelectedIndex = i; else if (cbt.Editable) cb.Text = Convert.ToString(v);
                cb.SelectedIndexChanged += (o, e) =>
                {
                    if (editor != cb || cb.SelectedIndex < 0) return;
                    s.data.SetValue(r, c, cbt.ValueAt(cb.SelectedIndex, cb.Text));
                    ComboSelChange?.Invoke(this, new EditorNotifyEventArgs(ViewOf(s), cb, r, c));
                };
                cb.DropDown += (o, e) => ComboDropDown?.Invoke(this, new EditorNotifyEventArgs(ViewOf(s), cb, r, c));
                cb.DropDownClosed += (o, e) => { if (editor == cb) ComboCloseUp?.Invoke(this, new EditorNotifyEventArgs(ViewOf(s), cb, r, c)); };
                cb.TextChanged += (o, e) => { if (editor == cb) EditChange?.Invoke(this, new EditorNotifyEventArgs(ViewOf(s), cb, r, c)); };
                ed = cb;
            }
            else
            {
                var tb = new EditBox { Owner = this, Font = font, BorderStyle = BorderStyle.None, BackColor = back.IsEmpty ? Color.White : back, ForeColor = fore.IsEmpty ? Color.Black : fore };
                if (ct != null)
                {
                    tb.Multiline = ct.Multiline; tb.WordWrap = ct.WordWrap; tb.ReadOnly = ct.ReadOnly;
                    if (ct.MaxLength > 0) tb.MaxLength = ct.MaxLength;
                    tb.CharacterCasing = ct.CharacterCasing;
                    tb.DigitsOnly = ct.CharacterSet == FarPoint.Win.Spread.CellType.CharacterSet.Numeric && !(ct is NumberCellType);
                    if (ct is TextCellType tt && tt.PasswordChar != '\0') tb.PasswordChar = tt.PasswordChar;
                }
                var ime = s.data.Style(r, c, "ImeMode") as ImeMode?;
                if (ime.HasValue) tb.ImeMode = ime.Value;
                tb.Text = initial ?? EditText(ct, v);
                tb.TextAlign = ct is NumberCellType ? HorizontalAlignment.Right : HorizontalAlignment.Left;
                tb.TextChanged += (o, e) => { if (editor == tb) EditChange?.Invoke(this, new EditorNotifyEventArgs(ViewOf(s), tb, r, c)); };
                ed = tb;
            }
            inEdit = true;
            try
            {
                editor = ed; editSheet = s; editRow = r; editCol = c; editStart = Convert.ToString(v);
                ed.Bounds = ed is ComboBox ? new Rectangle(rect.X, rect.Y, rect.Width, rect.Height) : Rectangle.Inflate(rect, -1, -1);
                ed.Leave += EditorLeave;
                Controls.Add(ed); ed.BringToFront();
                ed.Focus();
                if (ed is TextBox t2) { if (initial != null) t2.SelectionStart = t2.TextLength; else if (EditModeReplace || selectAll) t2.SelectAll(); else t2.SelectionStart = t2.TextLength; }
                EditModeOn?.Invoke(this, EventArgs.Empty);
            }
            finally { inEdit = false; }
            Invalidate();
        }

        static string EditText(BaseCellType ct, object v)
        {
            if (v == null) return "";
            if (ct is NumberCellType && !(ct is PercentCellType)) return Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture);
            if (ct is PercentCellType p) return p.Format(v).Replace(p.PercentSign, "");
            if (ct is DateTimeCellType || ct is CheckBoxCellType) return ct.Format(v);
            return ct == null ? General.Format(v) : Convert.ToString(v);
        }

        public void EndEdit() => EndEdit(true);
        internal void EndEdit(bool commit, bool refocus = true)
        {
            if (editor == null || inEdit) return;
            inEdit = true;
            var ed = editor; var s = editSheet; int r = editRow, c = editCol;
            try
            {
                bool changed = false;
                if (commit && !(ed is ButtonBase) && r < s.RowCount && c < s.ColumnCount)
                {
                    var ct = s.GetCellType(r, c) as BaseCellType;
                    object nv;
                    if (ed is ComboBox cb) nv = ct is ComboBoxCellType cbt ? cbt.ValueAt(cb.SelectedIndex >= 0 && cb.Text == (string)cb.SelectedItem ? cb.SelectedIndex : Array.IndexOf(cbt.Items, cb.Text), cb.Text) : cb.Text;
                    else
                    {
                        var text = ed.Text;
                        nv = ct == null || ct is TextCellType || ct is GeneralCellType || ct is MaskCellType ? (text.Length == 0 ? null : text) : ct.ParseEdit(text);
                    }
                    var old = s.data.GetValue(r, c);
                    if (Convert.ToString(old) != Convert.ToString(nv) || (old == null) != (nv == null)) s.data.SetValue(r, c, nv);
                    changed = Convert.ToString(nv) != (editStart ?? "");
                }
                // The handlers still see the editor (EditingControl) while Change and EditModeOff run.
                if (changed) Change?.Invoke(this, new ChangeEventArgs(ViewOf(s), r, c));
                EditModeOff?.Invoke(this, EventArgs.Empty);
                editor = null;
                ed.Leave -= EditorLeave;
                bool hadFocus = refocus && ed.Focused;
                Controls.Remove(ed);
                if (hadFocus) Focus();
                BeginInvoke((Action)ed.Dispose);
            }
            finally { inEdit = false; }
            Invalidate();
        }

        void EditorLeave(object sender, EventArgs e)
        {
            // The focus is on its way to another control: the editor closes without taking it back.
            if (sender == editor && !Focused) EndEdit(true, false);
        }

        // Keys in the editor: the code's own handlers run first (base.OnKeyDown), then the grid's move.
        internal void EditorKeyDown(object sender, KeyEventArgs e)
        {
            if (e.Handled || sender != editor) return;
            if (sender is Button && (e.KeyCode == Keys.Space || e.KeyCode == Keys.Enter) && e.Modifiers == Keys.None) return;
            if (sender is TextBox tb)
            {
                if (e.KeyData == Keys.Left && tb.SelectionStart > 0 || e.KeyData == Keys.Right && tb.SelectionStart < tb.TextLength) return;
                if (e.KeyData == Keys.Left || e.KeyData == Keys.Right) { EndEdit(); e.Handled = DoAction(e.KeyData == Keys.Left ? SpreadActions.MoveToPreviousColumn : SpreadActions.MoveToNextColumn); return; }
            }
            if (HandleKey(e.KeyData, true)) { e.Handled = true; e.SuppressKeyPress = true; }
        }

        class EditBox : TextBox
        {
            public FpSpread Owner;
            protected override bool IsInputKey(Keys k) { switch (k & Keys.KeyCode) { case Keys.Enter: case Keys.Tab: case Keys.Escape: case Keys.Up: case Keys.Down: return true; } return base.IsInputKey(k); }
            protected override void OnKeyDown(KeyEventArgs e) { base.OnKeyDown(e); Owner.EditorKeyDown(this, e); }
            public bool DigitsOnly;
            protected override void OnKeyPress(KeyPressEventArgs e)
            {
                if (e.KeyChar == '\r' && !Multiline || e.KeyChar == '\t' || e.KeyChar == (char)27 || DigitsOnly && !char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar)) e.Handled = true;
                base.OnKeyPress(e);
            }
        }
        class EditCheck : CheckBox
        {
            public FpSpread Owner;
            protected override void OnKeyDown(KeyEventArgs e) { base.OnKeyDown(e); Owner.EditorKeyDown(this, e); }
        }
        class EditCombo : FpCombo
        {
            public FpSpread Owner;
            protected override bool IsInputKey(Keys k) { switch (k & Keys.KeyCode) { case Keys.Enter: case Keys.Tab: case Keys.Escape: return true; } return base.IsInputKey(k); }
            protected override void OnKeyDown(KeyEventArgs e) { base.OnKeyDown(e); Owner.EditorKeyDown(this, e); }
        }

        // ---------- files ----------
        // Written as an XML spreadsheet (plain text that spreadsheet programs open).
        public bool SaveExcel(string fileName) => SaveExcel(fileName, FarPoint.Excel.ExcelSaveFlags.NoFlagsSet);
        public bool SaveExcel(string fileName, FarPoint.Excel.ExcelSaveFlags flags) { ExcelFile.Save(this, fileName, flags); return true; }
        public bool OpenExcel(string fileName) => OpenExcel(fileName, FarPoint.Excel.ExcelOpenFlags.NoFlagsSet);
        public bool OpenExcel(string fileName, FarPoint.Excel.ExcelOpenFlags flags) { ExcelFile.Open(this, fileName, flags); Invalidate(); return true; }
        public bool OpenExcel(string fileName, string sheetName, FarPoint.Excel.ExcelOpenFlags flags) => OpenExcel(fileName, flags);
    }

    public enum LegacyBehaviors { None, Style, KeyboardShortcuts, All }
    public enum ToolTipPolicy { Floating, Fixed, Off }
}
