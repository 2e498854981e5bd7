// Stand-in for the vendor's multi-row grid (the control), written from the project's calls.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace GrapeCity.Win.MultiRow
{
    public struct CellPosition
    {
        public CellPosition(int rowIndex, string cellName) { RowIndex = rowIndex; CellName = cellName; CellIndex = -1; }
        public CellPosition(int rowIndex, int cellIndex) { RowIndex = rowIndex; CellIndex = cellIndex; CellName = null; }
        public int RowIndex { get; }
        public int CellIndex { get; internal set; }
        public string CellName { get; internal set; }
        public static CellPosition Empty => new CellPosition(-1, -1);
    }

    public class CellEventArgs : EventArgs
    {
        public CellEventArgs(int sectionIndex, int cellIndex, string cellName) { RowIndex = sectionIndex; SectionIndex = sectionIndex; CellIndex = cellIndex; CellName = cellName; }
        public int RowIndex { get; }
        public int SectionIndex { get; }
        public int CellIndex { get; }
        public string CellName { get; }
    }

    public class CellEditedFormattedValueChangedEventArgs : CellEventArgs
    {
        public CellEditedFormattedValueChangedEventArgs(int row, int cell, string name) : base(row, cell, name) { }
    }

    public class CellValidatingEventArgs : CellEventArgs
    {
        public CellValidatingEventArgs(int row, int cell, string name, object formattedValue) : base(row, cell, name) { FormattedValue = formattedValue; }
        public object FormattedValue { get; }
        public bool Cancel { get; set; }
    }

    public class CellPaintingEventArgs : CellEventArgs
    {
        public CellPaintingEventArgs(int row, int cell, string name, Graphics g, Rectangle bounds, CellStyle style) : base(row, cell, name) { Graphics = g; CellBounds = bounds; CellStyle = style; }
        public Graphics Graphics { get; }
        public Rectangle CellBounds { get; }
        public CellStyle CellStyle { get; }
        public bool Handled { get; set; }
    }

    public class DataErrorEventArgs : CellEventArgs
    {
        public DataErrorEventArgs(int row, int cell, string name, Exception ex) : base(row, cell, name) { Exception = ex; }
        public Exception Exception { get; }
        public bool Cancel { get; set; }
        public bool ThrowException { get; set; }
    }

    public class RowEventArgs : EventArgs
    {
        public RowEventArgs(Row row) { Row = row; }
        public Row Row { get; }
        public int RowIndex => Row.Index;
    }

    public class EditingControlShowingEventArgs : EventArgs
    {
        public EditingControlShowingEventArgs(Control control, CellStyle style) { Control = control; CellStyle = style; }
        public Control Control { get; }
        public CellStyle CellStyle { get; }
    }

    // A keyboard command the grid runs (ShortcutKeyManager, EditingActions).
    public abstract class MultiRowAction
    {
        public abstract void Execute(GcMultiRow target);
        public bool CanExecute(GcMultiRow target) => target != null;
    }

    class DelegateAction : MultiRowAction
    {
        readonly Action<GcMultiRow> run;
        public DelegateAction(Action<GcMultiRow> run) { this.run = run; }
        public override void Execute(GcMultiRow target) => run(target);
    }

    public static class SelectionActions
    {
        public static MultiRowAction MoveToNextCell { get; } = new DelegateAction(g => g.MoveCell(1));
        public static MultiRowAction MoveToPreviousCell { get; } = new DelegateAction(g => g.MoveCell(-1));
        public static MultiRowAction MoveToNextCellThenControl { get; } = new DelegateAction(g => { if (!g.MoveCell(1)) g.Parent?.SelectNextControl(g, true, true, true, true); });
    }

    public static class EditingActions
    {
        public static MultiRowAction CommitRow { get; } = new DelegateAction(g => g.EndEdit());
        public static MultiRowAction EndEdit { get; } = new DelegateAction(g => g.EndEdit());
    }

    public class ShortcutKeyManager
    {
        internal readonly Dictionary<Keys, MultiRowAction> Map = new Dictionary<Keys, MultiRowAction>();
        public void Register(MultiRowAction action, Keys keys) { Map[keys] = action; }
        public void Unregister(Keys keys) { Map.Remove(keys); }
        public void Unregister(MultiRowAction action) { foreach (var k in Map.Where(p => p.Value == action).Select(p => p.Key).ToList()) Map.Remove(k); }
    }

    public class RowCollection : List<Row>
    {
        readonly GcMultiRow owner;
        internal RowCollection(GcMultiRow owner) { this.owner = owner; }
        public new int Add() { owner.AddRow(Count); return Count - 1; }
        public int Add(int count) { for (int i = 0; i < count; i++) owner.AddRow(Count); return Count - 1; }
        public void Insert(int index) { owner.AddRow(index); }
        public void Insert(int index, int count) { for (int i = 0; i < count; i++) owner.AddRow(index); }
        public new void RemoveAt(int index) { owner.RemoveRow(index); }
        public new void Clear() { owner.ClearRows(); }
    }

    // Lays its Template's cells out once per row under the column headers; binds to a DataSource and edits cells in place.
    public class GcMultiRow : ScrollableControl, ISupportInitialize
    {
        Template template;
        object dataSource;
        IList boundList;
        DataTable boundTable;
        CellPosition current = CellPosition.Empty, entered = CellPosition.Empty;
        Control editor;
        Cell editCell;
        bool suppress, typed;

        public GcMultiRow()
        {
            Rows = new RowCollection(this);
            DoubleBuffered = true;
            AutoScroll = true;
            BackColor = SystemColors.Window;
            SetStyle(ControlStyles.Selectable | ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint, true);
        }

        public RowCollection Rows { get; }
        public SectionCollection<ColumnHeaderSection> ColumnHeaders { get; } = new SectionCollection<ColumnHeaderSection>();
        public SectionCollection<ColumnFooterSection> ColumnFooters { get; } = new SectionCollection<ColumnFooterSection>();
        public ShortcutKeyManager ShortcutKeyManager { get; } = new ShortcutKeyManager();
        public bool AllowUserToAddRows { get; set; } = true;
        public bool AllowUserToDeleteRows { get; set; } = true;
        public EditMode EditMode { get; set; }
        public ScrollBarMode HorizontalScrollBarMode { get; set; }
        public ScrollBarMode VerticalScrollBarMode { get; set; }
        public ScrollBars ScrollBars { get; set; } = ScrollBars.Both;
        public BorderStyle BorderStyle { get; set; }
        public bool HideSelection { get; set; }
        public ViewMode ViewMode { get; set; }
        public MultiRowSelectionMode MultiSelect { get; set; }
        public HighlightMode HeaderCellHighlightMode { get; set; }
        public Line TouchSelectionBorderLine { get; set; }
        public Line CurrentCellBorderLine { get; set; }
        public Color CurrentCellBackColor { get; set; }
        public Color CurrentCellForeColor { get; set; }
        public bool UseCurrentCellBorderReverseColor { get; set; }
        public CellNoteStyle DefaultCellNoteStyle { get; } = new CellNoteStyle();
        public CellStyle DefaultCellStyle { get; set; } = new CellStyle();
        public float ZoomFactor { get; set; } = 1f;
        public bool Modified { get; set; }

        public event EventHandler<CellEventArgs> CellContentButtonClick;
        public event EventHandler<CellEventArgs> CellContentClick;
        public event EventHandler<CellEventArgs> CellClick;
        public event EventHandler<CellEditedFormattedValueChangedEventArgs> CellEditedFormattedValueChanged;
        public event EventHandler<CellEventArgs> CellValueChanged;
        public event EventHandler<CellEventArgs> CellEnter;
        public event EventHandler<CellEventArgs> CellLeave;
        public event EventHandler<CellEventArgs> CellValidated;
        public event EventHandler<CellValidatingEventArgs> CellValidating;
        public event EventHandler<CellPaintingEventArgs> CellPainting;
        public event EventHandler<DataErrorEventArgs> DataError;
        public event EventHandler<RowEventArgs> DefaultValuesNeeded;
        public event EventHandler<EditingControlShowingEventArgs> EditingControlShowing;

        public Template Template
        {
            get => template;
            set
            {
                template = value;
                ColumnHeaders.Clear();
                ColumnFooters.Clear();
                if (value != null)
                {
                    foreach (var h in value.ColumnHeaders) ColumnHeaders.Add(h.CloneSection<ColumnHeaderSection>(this));
                    foreach (var f in value.ColumnFooters) ColumnFooters.Add(f.CloneSection<ColumnFooterSection>(this));
                }
                Rebuild();
            }
        }

        public object DataSource
        {
            get => dataSource;
            set
            {
                dataSource = value;
                object src = value is BindingSource bs ? bs.List : value;
                if (src is DataSet ds && ds.Tables.Count > 0) src = ds.Tables[0];
                boundTable = src as DataTable ?? (src as DataView)?.Table;
                boundList = src is DataTable t ? t.DefaultView : src as IList;
                Rebuild();
            }
        }

        public int RowCount
        {
            get => Rows.Count;
            set
            {
                EndEdit();
                while (Rows.Count < value) AddRow(Rows.Count);
                while (Rows.Count > value) RemoveRow(Rows.Count - 1);
            }
        }

        int RowHeight => Math.Max(1, template?.Row.Height > 0 ? template.Row.Height : (template?.Row.Cells.Count > 0 ? template.Row.Cells.Max(c => c.Bounds.Bottom) : 21));
        int HeaderHeight => ColumnHeaders.Where(s => s.Visible).Sum(s => SectionHeight(s));
        static int SectionHeight(Section s) => s.Height > 0 ? s.Height : (s.Cells.Count > 0 ? s.Cells.Max(c => c.Bounds.Bottom) : 0);

        void Rebuild()
        {
            suppress = true;
            CancelEditor();
            base.Controls.Clear();
            Rows.ForEach(r => r.Owner = null);
            ((List<Row>)Rows).Clear();
            if (template != null)
            {
                if (boundList != null)
                {
                    foreach (var item in boundList) ((List<Row>)Rows).Add(NewRow(item));
                }
                if (AllowUserToAddRows) { var r = NewRow(null); r.IsNewRow = true; ((List<Row>)Rows).Add(r); }
            }
            current = Rows.Count > 0 ? new CellPosition(0, FirstSelectable(Rows[0])) : CellPosition.Empty;
            suppress = false;
            UpdateExtent();
        }

        Row NewRow(object item)
        {
            var r = template.Row.CloneSection<Row>(this);
            r.DataBoundItem = item;
            if (item != null)
                foreach (var c in r.Cells)
                {
                    var field = !string.IsNullOrEmpty(c.DataField) ? c.DataField : c.Name;
                    var v = ReadField(item, field, out bool found);
                    if (found) c.SetQuiet(v is DBNull ? null : v);
                }
            return r;
        }

        static object ReadField(object item, string field, out bool found)
        {
            found = false;
            if (string.IsNullOrEmpty(field)) return null;
            if (item is DataRowView v) { if (v.Row.Table.Columns.Contains(field)) { found = true; return v[field]; } return null; }
            if (item is DataRow dr) { if (dr.Table.Columns.Contains(field)) { found = true; return dr[field]; } return null; }
            var p = TypeDescriptor.GetProperties(item)[field];
            if (p == null) return null;
            found = true;
            return p.GetValue(item);
        }

        internal void AddRow(int index)
        {
            if (template == null) return;
            object item = null;
            if (boundTable != null) { var nr = boundTable.NewRow(); boundTable.Rows.Add(nr); item = boundTable.DefaultView[boundTable.DefaultView.Count - 1]; }
            var r = NewRow(item);
            int at = Math.Min(index, Rows.Count - (Rows.Count > 0 && Rows[Rows.Count - 1].IsNewRow ? 1 : 0));
            ((List<Row>)Rows).Insert(Math.Max(0, at), r);
            if (current.RowIndex < 0) current = new CellPosition(0, FirstSelectable(Rows[0]));
            DefaultValuesNeeded?.Invoke(this, new RowEventArgs(r));
            UpdateExtent();
        }

        internal void RemoveRow(int index)
        {
            if (index < 0 || index >= Rows.Count) return;
            if (editCell != null && editCell.RowIndex == index) CancelEditor();
            var r = Rows[index];
            if (r.DataBoundItem is DataRowView v) v.Row.Delete();
            ((List<Row>)Rows).RemoveAt(index);
            r.Owner = null;
            if (current.RowIndex >= Rows.Count) current = Rows.Count == 0 ? CellPosition.Empty : new CellPosition(Rows.Count - 1, current.CellIndex);
            Modified = true;
            UpdateExtent();
        }

        internal void ClearRows()
        {
            CancelEditor();
            if (boundTable != null) { boundTable.Rows.Clear(); }
            var keepNew = Rows.FirstOrDefault(r => r.IsNewRow);
            ((List<Row>)Rows).Clear();
            if (keepNew != null) ((List<Row>)Rows).Add(keepNew);
            current = Rows.Count > 0 ? new CellPosition(0, FirstSelectable(Rows[0])) : CellPosition.Empty;
            UpdateExtent();
        }

        internal void OnCellValueChanged(Row row, Cell c)
        {
            Modified = true;
            if (row.IsNewRow && !suppress)
            {
                row.IsNewRow = false;
                // The new row given a value becomes a record of the bound table, with every value the row holds.
                if (boundTable != null && row.DataBoundItem == null)
                {
                    var nr = boundTable.NewRow();
                    foreach (var k in row.Cells) WriteField(row, nr, k);
                    boundTable.Rows.Add(nr);
                    row.DataBoundItem = new DataView(boundTable).Cast<DataRowView>().First(x => x.Row == nr);
                }
                if (AllowUserToAddRows) { var n = NewRow(null); n.IsNewRow = true; ((List<Row>)Rows).Add(n); UpdateExtent(); }
            }
            if (row.DataBoundItem is DataRowView v) WriteField(row, v.Row, c);
            if (!suppress) CellValueChanged?.Invoke(this, new CellEventArgs(row.Index, c.CellIndex, c.Name));
            Invalidate();
        }

        void WriteField(Row row, DataRow dr, Cell c)
        {
            var field = !string.IsNullOrEmpty(c.DataField) ? c.DataField : c.Name;
            if (field == null || !dr.Table.Columns.Contains(field)) return;
            try { dr[field] = c.Value ?? DBNull.Value; }
            catch (Exception ex) { RaiseDataError(row.Index, c, ex); }
        }

        void RaiseDataError(int row, Cell c, Exception ex)
        {
            var e = new DataErrorEventArgs(row, c.CellIndex, c.Name, ex);
            if (DataError == null) return;
            DataError(this, e);
        }

        public Cell this[int rowIndex, string cellName] => Rows[rowIndex].Cells[cellName] ?? throw new ArgumentException("No cell " + cellName);
        public Cell this[int rowIndex, int cellIndex] => Rows[rowIndex].Cells[cellIndex];

        public object GetValue(int rowIndex, string cellName) => this[rowIndex, cellName].Value;
        public object GetValue(int rowIndex, int cellIndex) => this[rowIndex, cellIndex].Value;
        public void SetValue(int rowIndex, string cellName, object value) { SetCell(this[rowIndex, cellName], value); }
        public void SetValue(int rowIndex, int cellIndex, object value) { SetCell(this[rowIndex, cellIndex], value); }

        void SetCell(Cell c, object value)
        {
            c.Value = value;
            if (c == editCell && editor != null) { suppress = true; c.InitEditingControl(editor); c.Edited = c.FormattedValue; suppress = false; }
        }

        public CellPosition CurrentCellPosition
        {
            get => current;
            set => MoveTo(value.RowIndex, value.CellName != null && value.RowIndex >= 0 && value.RowIndex < Rows.Count ? Rows[value.RowIndex].Cells[value.CellName]?.CellIndex ?? -1 : value.CellIndex);
        }

        public Cell CurrentCell
        {
            get => current.RowIndex >= 0 && current.RowIndex < Rows.Count && current.CellIndex >= 0 && current.CellIndex < Rows[current.RowIndex].Cells.Count ? Rows[current.RowIndex].Cells[current.CellIndex] : null;
            set { if (value != null) MoveTo(value.RowIndex, value.CellIndex); }
        }

        public Row CurrentRow => current.RowIndex >= 0 && current.RowIndex < Rows.Count ? Rows[current.RowIndex] : null;

        public CellPosition FirstDisplayedCellPosition
        {
            get { int r = Math.Min(Rows.Count - 1, Math.Max(0, -AutoScrollPosition.Y / RowHeight)); return new CellPosition(r, 0); }
            set { if (value.RowIndex >= 0) AutoScrollPosition = new Point(-AutoScrollPosition.X, value.RowIndex * RowHeight); Invalidate(); }
        }

        public Rectangle GetCellDisplayRectangle(int rowIndex, string cellName, bool cutOverflow = false) => CellRect(rowIndex, Rows[rowIndex].Cells[cellName]);
        public Rectangle GetCellDisplayRectangle(int rowIndex, int cellIndex, bool cutOverflow = false) => CellRect(rowIndex, Rows[rowIndex].Cells[cellIndex]);

        Rectangle CellRect(int rowIndex, Cell c)
        {
            if (c == null) return Rectangle.Empty;
            var b = c.Bounds;
            b.Offset(AutoScrollPosition.X, AutoScrollPosition.Y + HeaderHeight + rowIndex * RowHeight);
            return b;
        }

        public void BeginInit() { }
        public void EndInit() { }

        void UpdateExtent()
        {
            int w = template == null ? 0 : Math.Max(template.Width, template.Row.Width);
            if (template != null && template.Row.Cells.Count > 0) w = Math.Max(w, template.Row.Cells.Max(c => c.Bounds.Right));
            int h = HeaderHeight + Rows.Count * RowHeight + ColumnFooters.Where(s => s.Visible).Sum(s => SectionHeight(s));
            AutoScrollMinSize = new Size(w, h);
            Invalidate();
        }

        int FirstSelectable(Row r)
        {
            var c = r.Cells.Where(x => x.Visible && x.Selectable && x.Enabled && !(x is HeaderCell) && !(x is LabelCell)).OrderBy(x => x.TabIndex).FirstOrDefault();
            return c?.CellIndex ?? -1;
        }

        // Moves the current cell, ending the edit of the one left. The cell the grid made current itself (rows bound or
        // its first row added) is entered before its edit begins, as the real grid enters its current cell when it
        // changes or when the grid takes the focus.
        void MoveTo(int row, int cell)
        {
            if (row < 0 || row >= Rows.Count) return;
            if (row == current.RowIndex && cell == current.CellIndex)
            {
                if ((entered.RowIndex != row || entered.CellIndex != cell) && CurrentCell != null) { entered = current; CellEnter?.Invoke(this, new CellEventArgs(row, cell, CurrentCell.Name)); }
                BeginEditIfNeeded(); return;
            }
            var old = CurrentCell;
            if (old != null)
            {
                if (!EndEdit()) return;
                CellLeave?.Invoke(this, new CellEventArgs(current.RowIndex, old.CellIndex, old.Name));
            }
            entered = current = new CellPosition(row, cell);
            var c = CurrentCell;
            if (c != null)
            {
                CellEnter?.Invoke(this, new CellEventArgs(row, c.CellIndex, c.Name));
                ScrollToRow(row);
                BeginEditIfNeeded();
            }
            Invalidate();
        }

        void ScrollToRow(int row)
        {
            int top = HeaderHeight + row * RowHeight, y = -AutoScrollPosition.Y;
            if (top < y) AutoScrollPosition = new Point(-AutoScrollPosition.X, top);
            else if (top + RowHeight > y + ClientSize.Height) AutoScrollPosition = new Point(-AutoScrollPosition.X, top + RowHeight - ClientSize.Height);
        }

        internal bool MoveCell(int step)
        {
            if (Rows.Count == 0) return false;
            var order = new List<(int r, int c)>();
            for (int r = 0; r < Rows.Count; r++)
                foreach (var c in Rows[r].Cells.Where(x => x.Visible && x.Selectable && x.TabStop && x.Enabled && !(x is HeaderCell) && !(x is LabelCell)).OrderBy(x => x.TabIndex))
                    order.Add((r, c.CellIndex));
            if (order.Count == 0) return false;
            int i = order.FindIndex(p => p.r == current.RowIndex && p.c == current.CellIndex) + step;
            if (i < 0 || i >= order.Count) return false;
            MoveTo(order[i].r, order[i].c);
            return true;
        }

        void BeginEditIfNeeded()
        {
            var c = CurrentCell;
            if (c == null || editor != null || !c.IsEditable || !c.Enabled || EditMode == EditMode.EditProgrammatically) return;
            BeginEdit();
        }

        public bool BeginEdit(bool selectAll = true)
        {
            var c = CurrentCell;
            if (c == null || !c.IsEditable) return false;
            // Entering the row for new records asks for its default values; they do not make it a record yet.
            if (CurrentRow.IsNewRow) { suppress = true; DefaultValuesNeeded?.Invoke(this, new RowEventArgs(CurrentRow)); suppress = false; }
            var ed = c.CreateEditingControl();
            if (ed == null) return false;
            var st = c.InheritedStyle;
            ed.Bounds = Rectangle.Inflate(CellRect(current.RowIndex, c), -1, -1);
            if (st.Font != null) ed.Font = st.Font;
            ed.BackColor = !st.EditingBackColor.IsEmpty ? st.EditingBackColor : SystemColors.Window;
            if (st.ImeMode != ImeMode.NoControl) ed.ImeMode = st.ImeMode;
            editor = ed;
            editCell = c;
            c.Editing = true;
            suppress = true;
            base.Controls.Add(ed);
            c.InitEditingControl(ed);
            c.Edited = ed.Text;
            suppress = false;
            typed = false;
            ed.TextChanged += EditorChanged;
            if (ed is ComboBox cb) cb.SelectedIndexChanged += EditorChanged;
            ed.KeyDown += EditorKeyDown;
            EditingControlShowing?.Invoke(this, new EditingControlShowingEventArgs(ed, st));
            ed.Focus();
            return true;
        }

        void EditorChanged(object sender, EventArgs e)
        {
            if (suppress || editCell == null) return;
            editCell.Edited = editor.Text;
            typed = true;
            CellEditedFormattedValueChanged?.Invoke(this, new CellEditedFormattedValueChangedEventArgs(editCell.RowIndex, editCell.CellIndex, editCell.Name));
        }

        void EditorKeyDown(object sender, KeyEventArgs e)
        {
            if (ShortcutKeyManager.Map.TryGetValue(e.KeyData, out var a)) { a.Execute(this); e.Handled = true; return; }
            if (e.KeyCode == Keys.Enter || (e.KeyCode == Keys.Tab && !e.Shift)) { MoveCell(1); e.Handled = true; e.SuppressKeyPress = true; }
            else if (e.KeyCode == Keys.Tab && e.Shift) { MoveCell(-1); e.Handled = true; }
            else if (e.KeyCode == Keys.Escape) { CancelEditor(); Focus(); }
        }

        // Commits the value being edited; false when CellValidating cancels.
        public bool EndEdit()
        {
            if (editor == null || editCell == null) return true;
            var c = editCell;
            int row = c.RowIndex;
            var ve = new CellValidatingEventArgs(row, c.CellIndex, c.Name, editor.Text);
            CellValidating?.Invoke(this, ve);
            if (ve.Cancel) return false;
            object v;
            try { v = c.GetEditingValue(editor); }
            catch (Exception ex) { RaiseDataError(row, c, ex); return false; }
            CloseEditor();
            // A cell left without a change keeps its value (a never-typed cell stays Nothing).
            if (typed) c.Value = v;
            CellValidated?.Invoke(this, new CellEventArgs(row, c.CellIndex, c.Name));
            return true;
        }

        public void CancelEdit() => CancelEditor();

        void CancelEditor()
        {
            if (editor == null) return;
            CloseEditor();
        }

        void CloseEditor()
        {
            var ed = editor;
            if (editCell != null) editCell.Editing = false;
            editor = null;
            editCell = null;
            if (ed != null)
            {
                ed.TextChanged -= EditorChanged;
                base.Controls.Remove(ed);
                // The edit may end inside the editor's own key or text handling: it is disposed once that returns.
                if (IsHandleCreated && !IsDisposed) BeginInvoke((Action)ed.Dispose); else ed.Dispose();
            }
            Invalidate();
        }

        protected override void OnScroll(ScrollEventArgs se)
        {
            base.OnScroll(se);
            if (editor != null && editCell != null) editor.Bounds = Rectangle.Inflate(CellRect(editCell.RowIndex, editCell), -1, -1);
            Invalidate();
        }

        // Focus leaving the grid (Tab, a click on a control beside it) commits the cell being edited.
        protected override void OnLeave(EventArgs e) { EndEdit(); base.OnLeave(e); }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            if (editor != null && editCell != null) editor.Bounds = Rectangle.Inflate(CellRect(editCell.RowIndex, editCell), -1, -1);
            Invalidate();
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            Focus();
            int y = e.Y - AutoScrollPosition.Y - HeaderHeight, x = e.X - AutoScrollPosition.X;
            if (y < 0) return;
            int row = y / RowHeight;
            if (row >= Rows.Count) { FooterMouseDown(x, y - Rows.Count * RowHeight); return; }
            var p = new Point(x, y - row * RowHeight);
            var c = Rows[row].Cells.Where(k => k.Visible).LastOrDefault(k => k.Bounds.Contains(p));
            if (c == null) return;
            CellClick?.Invoke(this, new CellEventArgs(row, c.CellIndex, c.Name));
            if (!c.Enabled) return;
            if (c.Selectable) MoveTo(row, c.CellIndex);
            if (c.IsButton)
            {
                var a = new CellEventArgs(row, c.CellIndex, c.Name);
                CellContentClick?.Invoke(this, a);
                if (c is ButtonCell bc && bc.ButtonCommand == RowActionButtonCommands.Remove && !Rows[row].IsNewRow) { RemoveRow(row); return; }
                CellContentButtonClick?.Invoke(this, a);
            }
            else if (c is CheckBoxCell && !c.ReadOnly)
            {
                c.Value = !CheckBoxCell.IsChecked(c.Value);
                CellEditedFormattedValueChanged?.Invoke(this, new CellEditedFormattedValueChangedEventArgs(row, c.CellIndex, c.Name));
                CellContentClick?.Invoke(this, new CellEventArgs(row, c.CellIndex, c.Name));
            }
        }

        void FooterMouseDown(int x, int y)
        {
            foreach (var f in ColumnFooters.Where(s => s.Visible))
            {
                var c = f.Cells.Where(k => k.Visible).LastOrDefault(k => k.Bounds.Contains(new Point(x, y)));
                if (c != null && c.IsButton && c.Enabled) CellContentButtonClick?.Invoke(this, new CellEventArgs(-1, c.CellIndex, c.Name));
                if (c != null) return;
                y -= SectionHeight(f);
            }
        }

        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            if (editor == null && ShortcutKeyManager.Map.TryGetValue(keyData, out var a)) { a.Execute(this); return true; }
            if (editor == null && (keyData == Keys.Tab || keyData == Keys.Enter)) { MoveCell(1); return true; }
            if (editor == null && keyData == (Keys.Tab | Keys.Shift)) { MoveCell(-1); return true; }
            return base.ProcessCmdKey(ref msg, keyData);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            int ox = AutoScrollPosition.X, y = AutoScrollPosition.Y;
            foreach (var h in ColumnHeaders.Where(s => s.Visible)) { PaintSection(g, h, -1, ox, y); y += SectionHeight(h); }
            int rh = RowHeight;
            int first = Math.Max(0, (-y) / rh);
            for (int r = first; r < Rows.Count; r++)
            {
                int top = y + r * rh;
                if (top > ClientSize.Height) break;
                PaintSection(g, Rows[r], r, ox, top);
            }
            y += Rows.Count * rh;
            foreach (var f in ColumnFooters.Where(s => s.Visible)) { PaintSection(g, f, -1, ox, y); y += SectionHeight(f); }
        }

        void PaintSection(Graphics g, Section s, int row, int ox, int oy)
        {
            if (!s.BackColor.IsEmpty)
                using (var b = new SolidBrush(s.BackColor)) g.FillRectangle(b, ox, oy, Math.Max(s.Width, AutoScrollMinSize.Width), SectionHeight(s) > 0 ? SectionHeight(s) : RowHeight);
            foreach (var c in s.Cells)
            {
                if (!c.Visible) continue;
                var r = c.Bounds;
                r.Offset(ox, oy);
                if (!g.ClipBounds.IntersectsWith(r)) continue;
                var st = c.InheritedStyle;
                if (CellPainting != null)
                {
                    var pe = new CellPaintingEventArgs(row, c.CellIndex, c.Name, g, r, st);
                    CellPainting(this, pe);
                    if (pe.Handled) continue;
                }
                PaintCell(g, c, r, st, row >= 0 && row == current.RowIndex && c.CellIndex == current.CellIndex);
            }
        }

        static StringFormat TextFormat(MultiRowContentAlignment a)
        {
            var f = new StringFormat { Trimming = StringTrimming.EllipsisCharacter };
            int v = (int)a;
            f.Alignment = (v & (2 | 32 | 512)) != 0 ? StringAlignment.Center : (v & (4 | 64 | 1024)) != 0 ? StringAlignment.Far : StringAlignment.Near;
            f.LineAlignment = (v & (1 | 2 | 4)) != 0 ? StringAlignment.Near : (v & (256 | 512 | 1024)) != 0 ? StringAlignment.Far : StringAlignment.Center;
            return f;
        }

        void PaintCell(Graphics g, Cell c, Rectangle r, CellStyle st, bool isCurrent)
        {
            var font = st.Font ?? Font;
            var back = !c.Enabled && !st.DisabledBackColor.IsEmpty ? st.DisabledBackColor : isCurrent && !st.SelectionBackColor.IsEmpty && !(c is LabelCell) ? st.SelectionBackColor : st.BackColor;
            var fore = !c.Enabled && !st.DisabledForeColor.IsEmpty ? st.DisabledForeColor : st.ForeColor.IsEmpty ? ForeColor : st.ForeColor;
            if (c is ButtonCellBase && !(c is RowHeaderCell && string.IsNullOrEmpty(Convert.ToString(c.FormattedValue))))
            {
                if (c is HeaderCell)
                {
                    using (var b = new SolidBrush(back.IsEmpty ? SystemColors.Control : back)) g.FillRectangle(b, r);
                    g.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1);
                }
                else ControlPaint.DrawButton(g, r, ButtonState.Normal);
                using (var b = new SolidBrush(fore)) using (var f = TextFormat(st.TextAlign == MultiRowContentAlignment.NotSet ? MultiRowContentAlignment.MiddleCenter : st.TextAlign))
                    g.DrawString(Convert.ToString(c.FormattedValue), font, b, r, f);
                return;
            }
            if (!back.IsEmpty) using (var b = new SolidBrush(back)) g.FillRectangle(b, r);
            if (c is CheckBoxCell cb)
            {
                int sz = Math.Min(13, Math.Min(r.Width, r.Height));
                ControlPaint.DrawCheckBox(g, r.X + 2, r.Y + (r.Height - sz) / 2, sz, sz, CheckBoxCell.IsChecked(c.Value) ? ButtonState.Checked : ButtonState.Normal);
                if (!string.IsNullOrEmpty(cb.Text))
                    using (var b = new SolidBrush(fore)) using (var f = TextFormat(MultiRowContentAlignment.MiddleLeft))
                        g.DrawString(cb.Text, font, b, new Rectangle(r.X + sz + 4, r.Y, Math.Max(0, r.Width - sz - 4), r.Height), f);
            }
            else if (!c.Editing)
            {
                using (var b = new SolidBrush(fore)) using (var f = TextFormat(st.TextAlign == MultiRowContentAlignment.NotSet ? MultiRowContentAlignment.MiddleLeft : st.TextAlign))
                    g.DrawString(Convert.ToString(c.FormattedValue), font, b, Rectangle.Inflate(r, -2, 0), f);
            }
            DrawBorder(g, st.Border, r);
            if (isCurrent) ControlPaint.DrawFocusRectangle(g, r);
        }

        static void DrawBorder(Graphics g, Border b, Rectangle r)
        {
            if (b == null) return;
            void L(Line l, int x1, int y1, int x2, int y2)
            {
                if (l == null || l.Style == LineStyle.None) return;
                using (var p = new Pen(l.Color.IsEmpty ? Color.Black : l.Color) { DashStyle = l.Style == LineStyle.Dot || l.Style == LineStyle.Hair ? System.Drawing.Drawing2D.DashStyle.Dot : System.Drawing.Drawing2D.DashStyle.Solid })
                    g.DrawLine(p, x1, y1, x2, y2);
            }
            L(b.Left, r.Left, r.Top, r.Left, r.Bottom - 1);
            L(b.Top, r.Left, r.Top, r.Right - 1, r.Top);
            L(b.Right, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1);
            L(b.Bottom, r.Left, r.Bottom - 1, r.Right - 1, r.Bottom - 1);
        }
    }
}
