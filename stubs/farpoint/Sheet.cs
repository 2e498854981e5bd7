// Stand-in for the vendor grid library (sheet, cells, rows, columns, headers, binding), written from the project's calls.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;

namespace FarPoint.Win.Spread
{
    internal class CellData
    {
        public object Value; public string Formula; public StyleInfo Style; public object Tag; public string Note;
        public int RowSpan = 1, ColumnSpan = 1;
        public CellData Clone() { var c = (CellData)MemberwiseClone(); c.Style = Style?.Clone(); return c; }
    }

    internal class AxisInfo
    {
        public float? Size; public bool Visible = true; public string Label; public string DataField; public object Tag;
        public StyleInfo Style = new StyleInfo(); public string StyleName; public bool Resizable = true;
        public bool AllowAutoSort, AllowAutoFilter, Expandable = true, Expanded, MergePolicy;
        public SortIndicator SortIndicator;
        public Dictionary<int, CellData> Cells = new Dictionary<int, CellData>();   // body cells of a row / header cells of a header row
        public Dictionary<int, CellData> HCells = new Dictionary<int, CellData>();  // row header cells of a row
        public AxisInfo Clone()
        {
            var a = (AxisInfo)MemberwiseClone(); a.Style = Style.Clone();
            a.Cells = Cells.ToDictionary(k => k.Key, k => k.Value.Clone()); a.HCells = HCells.ToDictionary(k => k.Key, k => k.Value.Clone());
            return a;
        }
    }

    internal class Axis
    {
        public List<AxisInfo> Items = new List<AxisInfo>();
        public AxisInfo Default = new AxisInfo();
        public Axis(float size) { Default.Size = size; }
        public int Count
        {
            get => Items.Count;
            set { while (Items.Count < value) Items.Add(new AxisInfo()); if (Items.Count > value) Items.RemoveRange(value, Items.Count - value); }
        }
        // An index past the end reads and writes a detached item, as the count is only changed by RowCount/ColumnCount.
        public AxisInfo this[int i] => i >= 0 && i < Items.Count ? Items[i] : new AxisInfo();
        public float Size(int i) => i >= 0 && i < Items.Count && Items[i].Size.HasValue ? Items[i].Size.Value : Default.Size ?? 20;
        public bool Visible(int i) => i >= 0 && i < Items.Count ? Items[i].Visible && Default.Visible : Default.Visible;
        public void Insert(int i, int n) { i = Math.Max(0, Math.Min(i, Items.Count)); for (int k = 0; k < n; k++) Items.Insert(i, new AxisInfo()); }
        public void Remove(int i, int n) { if (i < 0 || i >= Items.Count) return; Items.RemoveRange(i, Math.Min(n, Items.Count - i)); }
    }

    // A part of a sheet: the data area, the column header or the row header.
    public abstract class SheetArea
    {
        internal SheetView sheet;
        internal abstract Axis RowAxis { get; }
        internal abstract Axis ColAxis { get; }
        internal abstract Dictionary<int, CellData> RowCells(int r);
        internal StyleInfo defaultStyle = new StyleInfo();
        internal virtual Color BuiltinBack => SystemColors.Control;
        internal virtual bool IsData => false;
        public StyleInfo DefaultStyle { get => defaultStyle; set => defaultStyle = value ?? new StyleInfo(); }
        public Cells Cells => new Cells(this);
        public Rows Rows => new Rows(this);
        public Columns Columns => new Columns(this);
        public bool Visible { get; set; } = true;
        public GridLine HorizontalGridLine { get; set; } = new GridLine();
        public GridLine VerticalGridLine { get; set; } = new GridLine();

        internal CellData Data(int r, int c, bool create)
        {
            if (r < 0 || c < 0 || r >= RowAxis.Count && !create) return null;
            var d = RowCells(r);
            if (d.TryGetValue(c, out var cd)) return cd;
            if (!create) return null;
            return d[c] = new CellData();
        }
        internal virtual object GetValue(int r, int c) => Data(r, c, false)?.Value;
        internal virtual void SetValue(int r, int c, object v) { var d = Data(r, c, true); if (d != null) d.Value = v; sheet?.Invalidate(); }

        internal object Style(int r, int c, string n)
        {
            var cd = Data(r, c, false);
            object v;
            if ((v = Level(cd?.Style, null, n)) != null) return v;
            // a header shares the data area's columns (or rows) but not their styles
            bool ownRows = !(this is RowHeader), ownCols = !(this is ColumnHeader);
            AxisInfo ri = ownRows && r >= 0 && r < RowAxis.Count ? RowAxis.Items[r] : null, ci = ownCols && c >= 0 && c < ColAxis.Count ? ColAxis.Items[c] : null;
            if ((v = Level(ri?.Style, ri?.StyleName, n)) != null) return v;
            if ((v = Level(ci?.Style, ci?.StyleName, n)) != null) return v;
            if (IsData && n == "BackColor" && sheet.alternating.Count > 0 && (v = sheet.alternating[r % sheet.alternating.Count].GetP(n)) != null) return v;
            if (ownRows && (v = Level(RowAxis.Default.Style, RowAxis.Default.StyleName, n)) != null) return v;
            if (ownCols && (v = Level(ColAxis.Default.Style, ColAxis.Default.StyleName, n)) != null) return v;
            if ((v = Level(defaultStyle, null, n)) != null) return v;
            if (IsData && n == "Font" && sheet.Parent != null) return sheet.Parent.Font;
            return null;
        }
        object Level(StyleInfo s, string named, string n)
        {
            var v = s?.GetP(n);
            if (v != null) return v;
            if (named != null && sheet?.Parent != null) return sheet.Parent.NamedStyles.Find(named)?.GetP(n);
            return null;
        }
        internal ICellType CellTypeAt(int r, int c) => Style(r, c, "CellType") as ICellType;
        internal string TextAt(int r, int c)
        {
            var v = GetValue(r, c);
            var ct = CellTypeAt(r, c) as BaseCellType;
            return ct != null ? ct.Format(v) : new GeneralCellType().Format(v);
        }
        internal void Span(int r, int c, out int rs, out int cs) { var d = Data(r, c, false); rs = d?.RowSpan ?? 1; cs = d?.ColumnSpan ?? 1; }
        // The anchor of the span that covers (r, c), or (r, c) itself.
        internal bool hasSpans;
        internal void Anchor(ref int r, ref int c)
        {
            if (!hasSpans) return;
            for (int rr = r; rr >= Math.Max(0, r - 50); rr--)
            {
                if (rr >= RowAxis.Count) continue;
                foreach (var kv in RowCells(rr))
                    if ((kv.Value.RowSpan > 1 || kv.Value.ColumnSpan > 1) && kv.Key <= c && kv.Key + kv.Value.ColumnSpan > c && rr + kv.Value.RowSpan > r) { r = rr; c = kv.Key; return; }
            }
        }
    }

    public class Cells
    {
        internal SheetArea a;
        internal Cells(SheetArea a) { this.a = a; }
        public Cell this[int r, int c] => new Cell(a, r, c, r, c);
        public Cell this[int r, int c, int r2, int c2] => new Cell(a, r, c, r2, c2);
        public Cell this[string name] { get { SheetView.ParseRef(name, out var r, out var c); return this[r, c]; } }
        public Cell Get(int r, int c) => this[r, c];
        public Cell Get(int r, int c, int r2, int c2) => this[r, c, r2, c2];
    }

    public class Cell : StyleBase
    {
        internal SheetArea a; internal int r1, c1, r2, c2;
        internal Cell(SheetArea a, int r, int c, int r2, int c2) { this.a = a; r1 = r; c1 = c; this.r2 = r2; this.c2 = c2; }
        IEnumerable<CellData> All(bool create) { for (int r = r1; r <= r2; r++) for (int c = c1; c <= c2; c++) { var d = a.Data(r, c, create); if (d != null) yield return d; } }
        internal override object GetP(string n) => a.Style(r1, c1, n);
        internal override void SetP(string n, object v)
        {
            foreach (var d in All(v != null)) { if (d.Style == null) d.Style = new StyleInfo(); d.Style.SetP(n, v); }
            a.sheet?.Invalidate();
        }
        public int Row => r1;
        public int Column => c1;
        public object Value
        {
            get => a.GetValue(r1, c1);
            set { for (int r = r1; r <= r2; r++) for (int c = c1; c <= c2; c++) a.SetValue(r, c, value is DBNull ? null : value); }
        }
        public string Text
        {
            get => a.TextAt(r1, c1);
            set
            {
                var ct = a.CellTypeAt(r1, c1) as BaseCellType;
                Value = ct == null || ct is TextCellType ? value : ct.Parse(value);
            }
        }
        public object Tag { get => a.Data(r1, c1, false)?.Tag; set { foreach (var d in All(true)) d.Tag = value; } }
        public string Note { get => a.Data(r1, c1, false)?.Note; set { foreach (var d in All(true)) d.Note = value; } }
        public string StyleName { get => null; set { var s = a.sheet?.Parent?.NamedStyles.Find(value); if (s != null) foreach (var d in All(true)) d.Style = new StyleInfo(s); } }
        public string Formula
        {
            get => a.Data(r1, c1, false)?.Formula ?? "";
            set { foreach (var d in All(true)) d.Formula = string.IsNullOrEmpty(value) ? null : value; a.sheet?.Invalidate(); }
        }
        public int RowSpan { get => a.Data(r1, c1, false)?.RowSpan ?? 1; set { a.Data(r1, c1, true).RowSpan = Math.Max(1, value); a.hasSpans |= value > 1; a.sheet?.Invalidate(); } }
        public int ColumnSpan { get => a.Data(r1, c1, false)?.ColumnSpan ?? 1; set { a.Data(r1, c1, true).ColumnSpan = Math.Max(1, value); a.hasSpans |= value > 1; a.sheet?.Invalidate(); } }
        public bool Resizable { get; set; }
        public void ResetValue() { Value = null; }
        public void ResetCellType() { SetP("CellType", null); }
        public void ResetLocked() { SetP("Locked", null); }
    }

    public class Rows : IEnumerable
    {
        internal SheetArea a;
        internal Rows(SheetArea a) { this.a = a; }
        public Row this[int i] => new Row(a, a.RowAxis[i], i);
        public Row Get(int i) => this[i];
        public Row Default => new Row(a, a.RowAxis.Default, -1);
        public int Count { get => a.RowAxis.Count; set { if (a.IsData) a.sheet.RowCount = value; else a.RowAxis.Count = value; } }
        public void Add(int i, int n) { if (a.IsData) a.sheet.AddRows(i, n); else a.RowAxis.Insert(i, n); }
        public void Remove(int i, int n) { if (a.IsData) a.sheet.RemoveRows(i, n); else a.RowAxis.Remove(i, n); }
        public IEnumerator GetEnumerator() { for (int i = 0; i < Count; i++) yield return this[i]; }
    }

    public class Columns : IEnumerable
    {
        internal SheetArea a;
        internal Columns(SheetArea a) { this.a = a; }
        public Column this[int i] => new Column(a, a.ColAxis[i], i);
        public Column this[string label] { get { for (int i = 0; i < Count; i++) if (this[i].Label == label || this[i].DataField == label) return this[i]; return null; } }
        public Column Get(int i) => this[i];
        public Column Default => new Column(a, a.ColAxis.Default, -1);
        public int Count { get => a.ColAxis.Count; set { if (a is ColumnHeader || a.IsData) a.sheet.ColumnCount = value; else a.ColAxis.Count = value; } }
        public void Add(int i, int n) { if (a is RowHeader) a.ColAxis.Insert(i, n); else a.sheet.AddColumns(i, n); }
        public void Remove(int i, int n) { if (a is RowHeader) a.ColAxis.Remove(i, n); else a.sheet.RemoveColumns(i, n); }
        public IEnumerator GetEnumerator() { for (int i = 0; i < Count; i++) yield return this[i]; }
    }

    public abstract class AxisItem : StyleBase
    {
        internal SheetArea a; internal AxisInfo info; internal int index;
        internal override object GetP(string n) => info.Style.GetP(n) ?? (info.StyleName != null ? a.sheet?.Parent?.NamedStyles.Find(info.StyleName)?.GetP(n) : null) ?? (index >= 0 ? a.DefaultStyle.GetP(n) : null);
        internal override void SetP(string n, object v) { info.Style.SetP(n, v); a.sheet?.Invalidate(); }
        public bool Visible { get => info.Visible; set { info.Visible = value; a.sheet?.Invalidate(); } }
        public bool Resizable { get => info.Resizable; set => info.Resizable = value; }
        public string StyleName { get => info.StyleName; set { info.StyleName = value; a.sheet?.Invalidate(); } }
        public object Tag { get => info.Tag; set => info.Tag = value; }
        public int Index => index;
        public bool MergePolicy { get => info.MergePolicy; set => info.MergePolicy = value; }
    }

    public class Row : AxisItem
    {
        internal Row(SheetArea a, AxisInfo i, int index) { this.a = a; info = i; this.index = index; }
        public float Height { get => info.Size ?? a.RowAxis.Default.Size ?? 20; set { info.Size = value; a.sheet?.Invalidate(); } }
        public string Label
        {
            get => a.sheet.RowHeader.RowCells(index).TryGetValue(a.sheet.RowHeader.ColAxis.Count - 1, out var d) ? Convert.ToString(d.Value) : null;
            set => a.sheet.RowHeader.SetValue(index, Math.Max(0, a.sheet.RowHeader.ColAxis.Count - 1), value);
        }
        public bool Expanded { get => info.Expanded; set { info.Expanded = value; a.sheet?.Invalidate(); } }
        public float GetPreferredHeight() => Height;
    }

    public class Column : AxisItem
    {
        internal Column(SheetArea a, AxisInfo i, int index) { this.a = a; info = i; this.index = index; }
        public float Width { get => info.Size ?? a.ColAxis.Default.Size ?? 60; set { info.Size = value; a.sheet?.Invalidate(); } }
        public string Label
        {
            get { var h = a.sheet.ColumnHeader; int r = Math.Max(0, h.RowAxis.Count - 1); return Convert.ToString(h.GetValue(r, index)) is string s && s.Length > 0 ? s : info.Label; }
            set { info.Label = value; if (index >= 0) { var h = a.sheet.ColumnHeader; h.SetValue(Math.Max(0, h.RowAxis.Count - 1), index, value); } }
        }
        public string DataField { get => info.DataField; set { info.DataField = value; a.sheet?.Invalidate(); } }
        public bool AllowAutoSort { get => info.AllowAutoSort; set => info.AllowAutoSort = value; }
        public bool AllowAutoFilter { get => info.AllowAutoFilter; set => info.AllowAutoFilter = value; }
        public SortIndicator SortIndicator { get => info.SortIndicator; set { info.SortIndicator = value; a.sheet?.Invalidate(); } }
        public bool ShowSortIndicator { get; set; } = true;
        public float GetPreferredWidth() => Width;
    }

    internal class DataArea : SheetArea
    {
        internal DataArea(SheetView s) { sheet = s; }
        internal override Axis RowAxis => sheet.rowAxis;
        internal override Axis ColAxis => sheet.colAxis;
        internal override bool IsData => true;
        internal override Color BuiltinBack => Color.White;
        internal override Dictionary<int, CellData> RowCells(int r) => sheet.rowAxis[r].Cells;
        internal override object GetValue(int r, int c)
        {
            var d = Data(r, c, false);
            if (d?.Formula != null) return sheet.Evaluate(d.Formula, r, c);
            var f = sheet.FieldOf(c);
            if (f != null && sheet.view != null && r < sheet.view.Count)
            {
                var v = sheet.view[r].Row.RowState == DataRowState.Detached ? sheet.view[r][f] : sheet.view[r].Row[f];
                return v is DBNull ? null : v;
            }
            return d?.Value;
        }
        internal override void SetValue(int r, int c, object v)
        {
            var f = sheet.FieldOf(c);
            if (f != null && sheet.view != null && r < sheet.view.Count)
            {
                sheet.binding = true;
                try { var rv = sheet.view[r]; rv.Row[f] = v ?? DBNull.Value; } finally { sheet.binding = false; }
                sheet.Invalidate();
                return;
            }
            base.SetValue(r, c, v);
        }
    }

    public class ColumnHeader : SheetArea
    {
        internal Axis rows = new Axis(20) { Items = { new AxisInfo() } };
        internal ColumnHeader(SheetView s) { sheet = s; }
        internal override Axis RowAxis => rows;
        internal override Axis ColAxis => sheet.colAxis;
        internal override Dictionary<int, CellData> RowCells(int r) => rows[r].Cells;
        public int RowCount { get => rows.Count; set { rows.Count = Math.Max(0, value); sheet.Invalidate(); } }
        public HeaderAutoText AutoText { get; set; } = HeaderAutoText.Letters;
        public int AutoTextIndex { get; set; } = -1;
    }

    public class RowHeader : SheetArea
    {
        internal Axis cols = new Axis(40) { Items = { new AxisInfo() } };
        internal RowHeader(SheetView s) { sheet = s; }
        internal override Axis RowAxis => sheet.rowAxis;
        internal override Axis ColAxis => cols;
        internal override Dictionary<int, CellData> RowCells(int r) => sheet.rowAxis[r].HCells;
        public int ColumnCount { get => cols.Count; set { cols.Count = Math.Max(0, value); sheet.Invalidate(); } }
        public HeaderAutoText AutoText { get; set; } = HeaderAutoText.Numbers;
        public int AutoTextIndex { get; set; } = -1;
    }

    public class ColumnFooter : ColumnHeader
    {
        internal ColumnFooter(SheetView s) : base(s) { rows.Count = 0; }
    }

    public class FilterBar
    {
        public StyleInfo DefaultStyle { get; set; } = new StyleInfo();
        public bool Visible { get; set; }
    }

    public class AlternatingRow : StyleInfo { }

    public class AlternatingRows : IEnumerable
    {
        internal List<AlternatingRow> list;
        internal AlternatingRows(List<AlternatingRow> l) { list = l; }
        public AlternatingRow this[int i] { get { while (list.Count <= i) list.Add(new AlternatingRow()); return list[i]; } }
        public AlternatingRow Get(int i) => this[i];
        public int Count { get => list.Count; set { while (list.Count < value) list.Add(new AlternatingRow()); if (list.Count > value) list.RemoveRange(value, list.Count - value); } }
        public IEnumerator GetEnumerator() => list.GetEnumerator();
    }

    public class SortInfo
    {
        public SortInfo(int index, bool ascending) { Index = index; Ascending = ascending; }
        public SortInfo(int index, bool ascending, IComparer comparer) : this(index, ascending) { Comparer = comparer; }
        public int Index { get; set; }
        public bool Ascending { get; set; }
        public IComparer Comparer { get; set; }
    }

    public class RowFilter
    {
        internal SheetView s;
        internal RowFilter(SheetView s) { this.s = s; }
        public bool IsFiltered(int column) => false;
        public bool IsRowFilteredOut(int row) => !s.rowAxis.Visible(row) && false;
        public int[] GetIntersectedFilteredInRows() => Enumerable.Range(0, s.RowCount).ToArray();
        public void ResetFilter() { }
        public string AllString { get; set; } = "(All)";
        public string BlanksString { get; set; } = "(Blanks)";
        public string NonBlanksString { get; set; } = "(NonBlanks)";
    }

    public class SheetModels
    {
        internal SheetView s;
        internal SheetModels(SheetView s) { this.s = s; }
        public DefaultSheetDataModel Data { get => new DefaultSheetDataModel(s); set { } }
        public DefaultSheetStyleModel Style { get => new DefaultSheetStyleModel(s); set { } }
        public DefaultSheetSpanModel Span { get => new DefaultSheetSpanModel(s); set { } }
        public void ResetViewRowIndexes() { }
        public void ResetViewColumnIndexes() { }
    }

    public class SheetViewCollection : IEnumerable
    {
        internal FpSpread owner; internal List<SheetView> list = new List<SheetView>();
        internal SheetViewCollection(FpSpread o) { owner = o; }
        public SheetView this[int i] => list[i];
        public SheetView this[string name] => list.FirstOrDefault(s => s.SheetName == name);
        public int Count { get => list.Count; set { while (list.Count < value) Add(new SheetView()); while (list.Count > value) list.RemoveAt(list.Count - 1); } }
        public void Add(SheetView s) { s.Parent = owner; list.Add(s); owner?.SheetsChanged(); }
        public void AddRange(SheetView[] a) { foreach (var s in a) Add(s); }
        public void Insert(int i, SheetView s) { s.Parent = owner; list.Insert(i, s); owner?.SheetsChanged(); }
        public void Remove(SheetView s) { list.Remove(s); owner?.SheetsChanged(); }
        public void RemoveAt(int i) { list.RemoveAt(i); owner?.SheetsChanged(); }
        public void Clear() { list.Clear(); owner?.SheetsChanged(); }
        public int IndexOf(SheetView s) => list.IndexOf(s);
        public IEnumerator GetEnumerator() => list.GetEnumerator();
    }
}

namespace FarPoint.Win.Spread.Model
{
    public enum ReferenceStyle { A1, R1C1 }
    public enum SortIndicator { None, Ascending, Descending }
    public enum SelectionUnit { Cell, Row, Column }
    public enum SelectionPolicy { Single, Range, MultiRange }

    [Flags] public enum IncludeHeaders { None = 0, RowHeadersCustomOnly = 1, ColumnHeadersCustomOnly = 2, BothCustomOnly = 3, RowHeadersAll = 5, ColumnHeadersAll = 6, BothAll = 7 }

    public class CellRange
    {
        public CellRange(int row, int column, int rowCount, int columnCount) { Row = row; Column = column; RowCount = rowCount; ColumnCount = columnCount; }
        public int Row { get; }
        public int Column { get; }
        public int RowCount { get; }
        public int ColumnCount { get; }
        public bool Contains(int r, int c) => (Row < 0 || r >= Row && r < Row + RowCount) && (Column < 0 || c >= Column && c < Column + ColumnCount);
    }

    // The models are views of the sheet's own store: cell values, cell styles and spans.
    public abstract class SheetModelBase
    {
        internal SheetView s;
        protected SheetModelBase() { }
        protected SheetModelBase(int rows, int cols) { s = new SheetView { RowCount = rows, ColumnCount = cols }; }
        internal SheetView S => s ?? (s = new SheetView());
        public int RowCount { get => S.RowCount; set => S.RowCount = value; }
        public int ColumnCount { get => S.ColumnCount; set => S.ColumnCount = value; }
        // Copies rowCount rows from fromRow to toRow (columns -1 meaning all) with the part this model holds.
        public void Copy(int fromRow, int fromColumn, int toRow, int toColumn, int rowCount, int columnCount)
        {
            int c0 = fromColumn < 0 ? 0 : fromColumn, c1 = toColumn < 0 ? 0 : toColumn, cn = columnCount < 0 ? S.ColumnCount : columnCount;
            var src = new List<Dictionary<int, CellData>>();
            for (int i = 0; i < rowCount; i++) src.Add(S.rowAxis[fromRow + i].Cells.ToDictionary(k => k.Key, k => k.Value.Clone()));
            for (int i = 0; i < rowCount; i++)
                for (int c = 0; c < cn; c++)
                {
                    src[i].TryGetValue(c0 + c, out var from);
                    var to = S.data.Data(toRow + i, c1 + c, true);
                    CopyPart(from, to, fromRow + i, c0 + c, toRow + i, c1 + c);
                }
            S.Invalidate();
        }
        internal abstract void CopyPart(CellData from, CellData to, int fr, int fc, int tr, int tc);
    }

    public class DefaultSheetDataModel : SheetModelBase
    {
        public DefaultSheetDataModel() { }
        public DefaultSheetDataModel(int rows, int cols) : base(rows, cols) { }
        internal DefaultSheetDataModel(SheetView s) { this.s = s; }
        public object GetValue(int r, int c) => S.data.GetValue(r, c);
        public void SetValue(int r, int c, object v) => S.data.SetValue(r, c, v is DBNull ? null : v);
        public string GetFormula(int r, int c) => S.Cells[r, c].Formula;
        public void SetFormula(int r, int c, string f) => S.Cells[r, c].Formula = f;
        public object GetTag(int r, int c) => S.Cells[r, c].Tag;
        public void SetTag(int r, int c, object t) => S.Cells[r, c].Tag = t;
        public void AddRows(int r, int n) => S.AddRows(r, n);
        public void RemoveRows(int r, int n) => S.RemoveRows(r, n);
        public void AddColumns(int c, int n) => S.AddColumns(c, n);
        public void Clear(int r, int c, int rc, int cc) => S.ClearRange(r, c, rc, cc, true);
        public object DataSource { get => S.DataSource; set => S.DataSource = value; }
        internal override void CopyPart(CellData from, CellData to, int fr, int fc, int tr, int tc)
        {
            var v = S.data.GetValue(fr, fc);
            if (from?.Formula != null) to.Formula = from.Formula; else S.data.SetValue(tr, tc, v);
        }
    }

    public class DefaultSheetStyleModel : SheetModelBase
    {
        public DefaultSheetStyleModel() { }
        public DefaultSheetStyleModel(int rows, int cols) : base(rows, cols) { }
        internal DefaultSheetStyleModel(SheetView s) { this.s = s; }
        internal override void CopyPart(CellData from, CellData to, int fr, int fc, int tr, int tc) { to.Style = from?.Style?.Clone(); }
    }

    public class DefaultSheetSpanModel : SheetModelBase
    {
        public DefaultSheetSpanModel() { }
        public DefaultSheetSpanModel(int rows, int cols) : base(rows, cols) { }
        internal DefaultSheetSpanModel(SheetView s) { this.s = s; }
        internal override void CopyPart(CellData from, CellData to, int fr, int fc, int tr, int tc) { to.RowSpan = from?.RowSpan ?? 1; to.ColumnSpan = from?.ColumnSpan ?? 1; S.data.hasSpans |= to.RowSpan > 1 || to.ColumnSpan > 1; }
        public void Add(int r, int c, int rc, int cc) { var d = S.data.Data(r, c, true); d.RowSpan = rc; d.ColumnSpan = cc; S.data.hasSpans = true; S.Invalidate(); }
    }
}
