// Stand-in for the vendor grid library (one sheet: store, binding, sorting, formulas, text files), written from the project's calls.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;

namespace FarPoint.Win.Spread
{
    public class SheetView : ISupportInitialize
    {
        internal Axis rowAxis = new Axis(20), colAxis = new Axis(60);
        internal DataArea data;
        internal List<AlternatingRow> alternating = new List<AlternatingRow>();
        internal DataView view; internal bool binding;
        internal List<CellRange> selections = new List<CellRange>();
        internal Dictionary<int, SheetView> children = new Dictionary<int, SheetView>();
        internal DataRelation childRelation; internal SheetView parentSheet;
        int activeRow, activeCol;
        public SheetView() { Init(); }
        public SheetView(string name) : this() { SheetName = name; }
        void Init()
        {
            data = new DataArea(this);
            ColumnHeader = new ColumnHeader(this); RowHeader = new RowHeader(this); ColumnFooter = new ColumnFooter(this);
            rowAxis.Count = 3; colAxis.Count = 3;
            RowFilter = new RowFilter(this); Models = new SheetModels(this); PrintInfo = new PrintInfo();
        }
        public void BeginInit() { }
        public void EndInit() { Invalidate(); }
        public void Reset() { rowAxis = new Axis(20); colAxis = new Axis(60); alternating.Clear(); view = null; selections.Clear(); Init(); }
        public void Reset(ResetOption o) { Reset(); }

        public FpSpread Parent { get; internal set; }
        public FpSpread FpSpread => Parent;
        internal void Invalidate() { if (parentSheet != null) parentSheet.Invalidate(); else Parent?.Invalidate(); }

        public string SheetName { get; set; } = "Sheet1";
        public bool Visible { get; set; } = true;
        public int RowCount
        {
            get => rowAxis.Count;
            set { if (view != null) SyncRows(); else { rowAxis.Count = Math.Max(0, value); } ClampActive(); Invalidate(); }
        }
        public int ColumnCount { get => colAxis.Count; set { colAxis.Count = Math.Max(0, value); ClampActive(); Invalidate(); } }
        public Cells Cells => data.Cells;
        public Rows Rows => data.Rows;
        public Columns Columns => data.Columns;
        public ColumnHeader ColumnHeader { get; private set; }
        public RowHeader RowHeader { get; private set; }
        public ColumnFooter ColumnFooter { get; private set; }
        public FilterBar FilterBar { get; } = new FilterBar();
        public AlternatingRows AlternatingRows => new AlternatingRows(alternating);
        public StyleInfo DefaultStyle { get => data.DefaultStyle; set => data.DefaultStyle = value; }
        public StyleInfo SheetCornerStyle { get; set; } = new StyleInfo();
        public StyleInfo ColumnFooterSheetCornerStyle { get; set; } = new StyleInfo();
        public StyleInfo FilterBarHeaderStyle { get; set; } = new StyleInfo();
        public SheetModels Models { get; private set; }
        public RowFilter RowFilter { get; private set; }
        public PrintInfo PrintInfo { get; set; }
        public bool ColumnHeaderVisible { get => ColumnHeader.Visible; set { ColumnHeader.Visible = value; Invalidate(); } }
        public bool RowHeaderVisible { get => RowHeader.Visible; set { RowHeader.Visible = value; Invalidate(); } }
        public int ColumnHeaderRowCount { get => ColumnHeader.RowCount; set => ColumnHeader.RowCount = value; }
        public int RowHeaderColumnCount { get => RowHeader.ColumnCount; set => RowHeader.ColumnCount = value; }
        public int ColumnHeaderAutoSortIndex { get; set; } = -1;
        public HeaderAutoText ColumnHeaderAutoText { get => ColumnHeader.AutoText; set => ColumnHeader.AutoText = value; }
        public HeaderAutoText RowHeaderAutoText { get => RowHeader.AutoText; set => RowHeader.AutoText = value; }

        public OperationMode OperationMode { get; set; }
        public SelectionUnit SelectionUnit { get; set; }
        public SelectionPolicy SelectionPolicy { get; set; } = SelectionPolicy.MultiRange;
        public SelectionStyles SelectionStyle { get; set; } = SelectionStyles.SelectionColors;
        public Color SelectionBackColor { get; set; } = Color.FromArgb(120, 51, 153, 255);
        public Color SelectionForeColor { get; set; } = Color.Empty;
        public Color GrayAreaBackColor { get; set; } = SystemColors.ControlDark;
        public Color LockBackColor { get; set; } = Color.Empty;
        public Color LockForeColor { get; set; } = Color.Empty;
        public GridLine HorizontalGridLine { get; set; } = new GridLine();
        public GridLine VerticalGridLine { get; set; } = new GridLine();
        public SheetSkin ActiveSkin { get => skin; set { skin = value; value?.Apply(this); } }
        SheetSkin skin;
        public ReferenceStyle ReferenceStyle { get; set; }
        public bool Protect { get; set; } = true;
        public bool AllowNoteEdit { get; set; }
        public bool DisplayZero { get; set; } = true;
        public AutoFilterMode AutoFilterMode { get; set; }
        public bool AutoCalculation { get; set; } = true;
        public bool AutoSortEnhancedContextMenu { get; set; }
        public int FrozenRowCount { get; set; }
        public int FrozenColumnCount { get; set; }
        public int FrozenTrailingRowCount { get; set; }
        public int FrozenTrailingColumnCount { get; set; }
        public float ZoomFactor { get; set; } = 1;
        public bool RowHeaderAutoTextVisible { get; set; } = true;
        public object Tag { get; set; }

        // Active cell and selections
        public int ActiveRowIndex { get => activeRow; set { activeRow = value; Parent?.ActiveMoved(this); Invalidate(); } }
        public int ActiveColumnIndex { get => activeCol; set { activeCol = value; Parent?.ActiveMoved(this); Invalidate(); } }
        public Cell ActiveCell => activeRow >= 0 && activeCol >= 0 && activeRow < RowCount && activeCol < ColumnCount ? Cells[activeRow, activeCol] : null;
        public Row ActiveRow => activeRow >= 0 && activeRow < RowCount ? Rows[activeRow] : null;
        public Column ActiveColumn => activeCol >= 0 && activeCol < ColumnCount ? Columns[activeCol] : null;
        public void SetActiveCell(int r, int c) { SetActiveCell(r, c, true); }
        public void SetActiveCell(int r, int c, bool clearSelection)
        {
            Parent?.EndEdit();
            activeRow = r; activeCol = c;
            if (clearSelection) selections.Clear();
            Parent?.ActiveMoved(this); Invalidate();
        }
        internal void ClampActive()
        {
            if (activeRow >= RowCount) activeRow = RowCount - 1;
            if (activeCol >= ColumnCount) activeCol = ColumnCount - 1;
            if (activeRow < 0 && RowCount > 0) activeRow = 0;
            if (activeCol < 0 && ColumnCount > 0) activeCol = 0;
        }
        public void AddSelection(int r, int c, int rc, int cc) { selections.Add(new CellRange(r, c, rc, cc)); Invalidate(); }
        public void ClearSelection() { selections.Clear(); Invalidate(); }
        public CellRange[] GetSelections() => selections.ToArray();
        public CellRange GetSelection(int i) => i < selections.Count ? selections[i] : null;
        public int SelectionCount => selections.Count;
        public bool IsSelected(int r, int c) => selections.Any(s => s.Contains(r, c));
        public bool IsBlockSelected => selections.Count > 0;

        // Values
        public object GetValue(int r, int c) => data.GetValue(r, c);
        public void SetValue(int r, int c, object v) => data.SetValue(r, c, v);
        public string GetText(int r, int c) => data.TextAt(r, c);
        public void SetText(int r, int c, string s) => Cells[r, c].Text = s;
        public ICellType GetCellType(int r, int c) => data.CellTypeAt(r, c) ?? new GeneralCellType();
        public void SetFormula(int r, int c, string f) => Cells[r, c].Formula = f;
        public string GetFormula(int r, int c) => Cells[r, c].Formula;
        public object GetTag(int r, int c) => Cells[r, c].Tag;
        public void SetTag(int r, int c, object t) => Cells[r, c].Tag = t;
        public void Recalculate() => Invalidate();
        public void RecalculateAll() => Invalidate();
        public void ClearRange(int r, int c, int rc, int cc, bool dataOnly)
        {
            for (int i = Math.Max(0, r); i < Math.Min(RowCount, r < 0 ? RowCount : r + rc); i++)
                for (int j = Math.Max(0, c); j < Math.Min(ColumnCount, c < 0 ? ColumnCount : c + cc); j++)
                {
                    var d = data.Data(i, j, false);
                    if (d != null) { d.Formula = null; if (!dataOnly) { d.Style = null; d.Tag = null; } }
                    data.SetValue(i, j, null);
                }
        }
        public void ClearRange(int r, int c, int rc, int cc) => ClearRange(r, c, rc, cc, true);

        public void AddRows(int r, int n)
        {
            if (view != null)
            {
                binding = true;
                try { for (int i = 0; i < n; i++) { var row = view.Table.NewRow(); view.Table.Rows.InsertAt(row, Math.Min(r + i, view.Table.Rows.Count)); } }
                finally { binding = false; }
                rowAxis.Insert(r, n); SyncRows();
            }
            else rowAxis.Insert(r, n);
            ClampActive(); Invalidate();
        }
        public void AddUnboundRows(int r, int n) => AddRows(r, n);
        public void RemoveRows(int r, int n)
        {
            if (view != null)
            {
                binding = true;
                try { var rows = Enumerable.Range(r, Math.Min(n, view.Count - r)).Select(i => view[i].Row).ToList(); foreach (var dr in rows) view.Table.Rows.Remove(dr); }
                finally { binding = false; }
                rowAxis.Remove(r, n); SyncRows();
            }
            else rowAxis.Remove(r, n);
            ClampActive(); Invalidate();
        }
        public void RemoveUnboundRows(int r, int n) => RemoveRows(r, n);
        public void AddColumns(int c, int n)
        {
            colAxis.Insert(c, n);
            foreach (var a in rowAxis.Items.Concat(ColumnHeader.rows.Items)) a.Cells = a.Cells.ToDictionary(k => k.Key >= c ? k.Key + n : k.Key, k => k.Value);
            Invalidate();
        }
        public void RemoveColumns(int c, int n)
        {
            colAxis.Remove(c, n);
            foreach (var a in rowAxis.Items.Concat(ColumnHeader.rows.Items)) a.Cells = a.Cells.Where(k => k.Key < c || k.Key >= c + n).ToDictionary(k => k.Key >= c + n ? k.Key - n : k.Key, k => k.Value);
            Invalidate();
        }
        public void MoveRow(int from, int to, bool moveHeaders) { var it = rowAxis[from]; rowAxis.Items.RemoveAt(from); rowAxis.Items.Insert(to, it); Invalidate(); }
        public void SwapRange(int fromRow, int fromColumn, int toRow, int toColumn, int rowCount, int columnCount, bool dataOnly)
        {
            for (int i = 0; i < rowCount; i++)
                for (int j = 0; j < (columnCount < 0 ? ColumnCount : columnCount); j++)
                {
                    int fc = (fromColumn < 0 ? 0 : fromColumn) + j, tc = (toColumn < 0 ? 0 : toColumn) + j;
                    var a = data.GetValue(fromRow + i, fc); var b = data.GetValue(toRow + i, tc);
                    data.SetValue(fromRow + i, fc, b); data.SetValue(toRow + i, tc, a);
                    if (!dataOnly) { var da = data.Data(fromRow + i, fc, true); var db = data.Data(toRow + i, tc, true); var s = da.Style; da.Style = db.Style; db.Style = s; }
                }
            Invalidate();
        }
        public void CopyRange(int fromRow, int fromColumn, int toRow, int toColumn, int rowCount, int columnCount, bool dataOnly)
        {
            for (int i = 0; i < rowCount; i++)
                for (int j = 0; j < columnCount; j++) data.SetValue(toRow + i, toColumn + j, data.GetValue(fromRow + i, fromColumn + j));
        }

        // Sorting moves whole rows (values, styles, header cells).
        public void SortRows(int row, int count, SortInfo[] keys)
        {
            if (keys == null || keys.Length == 0 || count <= 1) return;
            count = Math.Min(count, RowCount - row);
            if (view != null && keys.All(k => FieldOf(k.Index) != null))
            {
                view.Sort = string.Join(",", keys.Select(k => "[" + FieldOf(k.Index) + "]" + (k.Ascending ? " ASC" : " DESC")));
                Invalidate(); return;
            }
            var idx = Enumerable.Range(row, count).ToList();
            var vals = idx.ToDictionary(i => i, i => keys.Select(k => data.GetValue(i, k.Index)).ToArray());
            idx.Sort((x, y) =>
            {
                for (int k = 0; k < keys.Length; k++)
                {
                    int c = keys[k].Comparer != null ? keys[k].Comparer.Compare(vals[x][k], vals[y][k]) : CompareValues(vals[x][k], vals[y][k]);
                    if (c != 0) return keys[k].Ascending ? c : -c;
                }
                return x.CompareTo(y);
            });
            var items = idx.Select(i => rowAxis.Items[i]).ToList();
            for (int i = 0; i < count; i++) rowAxis.Items[row + i] = items[i];
            Invalidate();
        }
        public void SortRows(int column, bool ascending, bool showIndicator)
        {
            SortRows(0, RowCount, new[] { new SortInfo(column, ascending) });
            if (showIndicator) { for (int c = 0; c < ColumnCount; c++) colAxis[c].SortIndicator = SortIndicator.None; colAxis[column].SortIndicator = ascending ? SortIndicator.Ascending : SortIndicator.Descending; }
        }
        public void SortRange(int row, int column, int rowCount, int columnCount, bool byRows, SortInfo[] keys) { if (byRows) SortRows(row, rowCount, keys); }
        public void AutoSortColumn(int column) => AutoSortColumn(column, colAxis[column].SortIndicator != SortIndicator.Ascending, true);
        public void AutoSortColumn(int column, bool ascending, bool showIndicator) { SortRows(column, ascending, showIndicator); ColumnHeaderAutoSortIndex = column; }
        public void AutoFilterReset() { }
        public void AutoFilterReset(int column) { }
        internal static int CompareValues(object a, object b)
        {
            if (a == null || a is DBNull) return b == null || b is DBNull ? 0 : 1;
            if (b == null || b is DBNull) return -1;
            var da = NumberCellType.ToDouble(a is string ? null : a); var db = NumberCellType.ToDouble(b is string ? null : b);
            if (da.HasValue && db.HasValue) return da.Value.CompareTo(db.Value);
            if (a is DateTime x && b is DateTime y) return x.CompareTo(y);
            return string.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCulture);
        }

        // Binding
        object dataSource;
        public string DataMember { get; set; }
        public bool AutoGenerateColumns { get; set; } = true;
        public bool DataAutoSizeColumns { get; set; } = true;
        public bool DataAutoCellTypes { get; set; } = true;
        public bool DataAutoHeadings { get; set; } = true;
        public object DataSource
        {
            get => dataSource;
            set
            {
                if (view != null) view.ListChanged -= ViewChanged;
                dataSource = value; view = null; children.Clear();
                DataTable t = null;
                if (value is DataTable dt) { t = dt; view = dt.DefaultView; }
                else if (value is DataView dv) { view = dv; t = dv.Table; }
                else if (value is DataSet ds && ds.Tables.Count > 0) { t = string.IsNullOrEmpty(DataMember) || !ds.Tables.Contains(DataMember) ? ds.Tables[0] : ds.Tables[DataMember]; view = t.DefaultView; }
                else if (value is IList list) { BindList(list); return; }
                if (view == null) { Invalidate(); return; }
                view.ListChanged += ViewChanged;
                if (AutoGenerateColumns)
                {
                    ColumnCount = t.Columns.Count;
                    for (int c = 0; c < t.Columns.Count; c++)
                    {
                        colAxis[c].DataField = t.Columns[c].ColumnName;
                        if (DataAutoHeadings) Columns[c].Label = t.Columns[c].Caption;
                        if (DataAutoCellTypes && t.Columns[c].DataType == typeof(bool) && colAxis[c].Style.GetP("CellType") == null) colAxis[c].Style.SetP("CellType", new CheckBoxCellType());
                        if (DataAutoSizeColumns) colAxis[c].Size = Math.Max(60, Math.Min(200, 8 * t.Columns[c].Caption.Length + 16));
                    }
                }
                rowAxis.Count = 0; SyncRows(); ClampActive(); Invalidate();
            }
        }
        void BindList(IList list)
        {
            var props = list.Count > 0 ? TypeDescriptor.GetProperties(list[0]) : null;
            rowAxis.Count = 0; rowAxis.Count = list.Count;
            if (props == null || list[0] is string || list[0].GetType().IsPrimitive) { ColumnCount = 1; for (int r = 0; r < list.Count; r++) data.SetValue(r, 0, list[r]); return; }
            if (AutoGenerateColumns) { ColumnCount = props.Count; for (int c = 0; c < props.Count; c++) Columns[c].Label = props[c].Name; }
            for (int r = 0; r < list.Count; r++) for (int c = 0; c < ColumnCount && c < props.Count; c++) data.SetValue(r, c, props[c].GetValue(list[r]));
        }
        internal string FieldOf(int c)
        {
            if (view == null || c < 0 || c >= colAxis.Count) return null;
            var f = colAxis.Items[c].DataField;
            return f != null && view.Table.Columns.Contains(f) ? f : null;
        }
        void ViewChanged(object s, ListChangedEventArgs e) { if (!binding) SyncRows(); Invalidate(); }
        internal void SyncRows() { if (view != null) { rowAxis.Count = view.Count; ClampActive(); } }
        public DataRowView GetDataRow(int r) => view != null && r < view.Count ? view[r] : null;
        public int GetModelRowFromViewRow(int r) => r;
        public int GetViewRowFromModelRow(int r) => r;
        public int GetModelColumnFromViewColumn(int c) => c;

        // Hierarchy: the rows of a bound table's first child relation.
        public SheetView GetChildView(int row, int relation)
        {
            if (children.TryGetValue(row, out var ch)) return ch;
            if (view == null || row >= view.Count || view.Table.ChildRelations.Count <= relation) return null;
            var rel = view.Table.ChildRelations[relation];
            ch = new SheetView(rel.RelationName) { parentSheet = this, childRelation = rel, Parent = Parent };
            ch.DataSource = view[row].CreateChildView(rel);
            children[row] = ch;
            Parent?.RaiseChildViewCreated(ch);
            return ch;
        }
        public void SetRowExpandable(int row, bool expandable) { rowAxis[row].Expandable = expandable; Invalidate(); }
        public bool GetRowExpandable(int row) => view != null && view.Table.ChildRelations.Count > 0 && rowAxis[row].Expandable;
        public void ExpandRow(int row, bool expand) { rowAxis[row].Expanded = expand; if (expand) GetChildView(row, 0); Invalidate(); }
        public bool IsRowExpanded(int row) => rowAxis[row].Expanded;
        public int ChildRelationCount => view?.Table.ChildRelations.Count ?? 0;

        // Formulas: numbers, A1 or R1C1 references and ranges, + - * /, SUM/AVERAGE/MIN/MAX/COUNT.
        internal int evalDepth;
        internal object Evaluate(string f, int row, int col)
        {
            if (evalDepth > 20) return null;
            evalDepth++;
            try { var p = new FormulaParser(this, f.TrimStart('='), row, col); var v = p.Expr(); return v; }
            catch { return null; }
            finally { evalDepth--; }
        }
        // R1C1 references: Rn/Cn absolute, R[n]/C[n] relative to the formula's cell, R/C alone its own row/column.
        const string R1C1 = @"R(\d+|\[-?\d+\])?C(\d+|\[-?\d+\])?";
        internal static bool ParseRef(string s, out int r, out int c) => ParseRef(s, 0, 0, out r, out c);
        internal static bool ParseRef(string s, int row, int col, out int r, out int c)
        {
            var m = Regex.Match(s, "^" + R1C1 + "$", RegexOptions.IgnoreCase);
            if (m.Success) { r = R1C1Part(m.Groups[1].Value, row); c = R1C1Part(m.Groups[2].Value, col); return true; }
            m = Regex.Match(s, @"^\$?([A-Z]+)\$?(\d+)$", RegexOptions.IgnoreCase);
            r = c = -1;
            if (!m.Success) return false;
            c = 0; foreach (var ch in m.Groups[1].Value.ToUpperInvariant()) c = c * 26 + (ch - 'A' + 1);
            c -= 1; r = int.Parse(m.Groups[2].Value) - 1; return true;
        }
        static int R1C1Part(string p, int here) => p.Length == 0 ? here : p[0] == '[' ? here + int.Parse(p.Trim('[', ']')) : int.Parse(p) - 1;
        class FormulaParser
        {
            SheetView s; string t; int i, row, col;
            public FormulaParser(SheetView s, string t, int row, int col) { this.s = s; this.t = t.Replace(" ", ""); this.row = row; this.col = col; }
            public double Expr()
            {
                double v = Term();
                while (i < t.Length && (t[i] == '+' || t[i] == '-')) { char o = t[i++]; double w = Term(); v = o == '+' ? v + w : v - w; }
                return v;
            }
            double Term()
            {
                double v = Factor();
                while (i < t.Length && (t[i] == '*' || t[i] == '/')) { char o = t[i++]; double w = Factor(); v = o == '*' ? v * w : v / w; }
                return v;
            }
            double Factor()
            {
                if (t[i] == '-') { i++; return -Factor(); }
                if (t[i] == '(') { i++; var v = Expr(); i++; return v; }
                var m = Regex.Match(t.Substring(i), @"^(\d+(\.\d+)?)");
                if (m.Success) { i += m.Length; return double.Parse(m.Value, CultureInfo.InvariantCulture); }
                m = Regex.Match(t.Substring(i), @"^([A-Za-z]+)\(");
                if (m.Success && !Regex.IsMatch(m.Groups[1].Value, @"^R\d", RegexOptions.IgnoreCase))
                {
                    i += m.Length; var vals = new List<double>();
                    while (t[i] != ')') { vals.AddRange(Arg()); if (t[i] == ',') i++; }
                    i++;
                    switch (m.Groups[1].Value.ToUpperInvariant())
                    {
                        case "SUM": return vals.Sum();
                        case "AVERAGE": return vals.Count == 0 ? 0 : vals.Average();
                        case "MIN": return vals.Count == 0 ? 0 : vals.Min();
                        case "MAX": return vals.Count == 0 ? 0 : vals.Max();
                        case "COUNT": return vals.Count;
                        default: throw new NotSupportedException(m.Value);
                    }
                }
                var refs = Arg().ToList();
                return refs.Count > 0 ? refs[0] : 0;
            }
            IEnumerable<double> Arg()
            {
                var one = "(" + R1C1 + @"(?![A-Za-z\d])|\$?[A-Za-z]+\$?\d+)";
                var m = Regex.Match(t.Substring(i), "^" + one + "(:" + one + ")?", RegexOptions.IgnoreCase);
                if (!m.Success) return new[] { Expr() };
                i += m.Length;
                ParseRef(m.Groups[1].Value.Replace("$", ""), row, col, out int r1, out int c1);
                int r2 = r1, c2 = c1;
                if (m.Groups[5].Success) ParseRef(m.Groups[5].Value.Replace("$", ""), row, col, out r2, out c2);
                var list = new List<double>();
                for (int r = Math.Min(r1, r2); r <= Math.Max(r1, r2); r++)
                    for (int c = Math.Min(c1, c2); c <= Math.Max(c1, c2); c++)
                    {
                        var v = NumberCellType.ToDouble(s.data.GetValue(r, c));
                        if (v.HasValue) list.Add(v.Value);
                    }
                return list;
            }
        }

        // Text files
        public bool SaveTextFile(string fileName, bool unformatted, IncludeHeaders headers, string rowDelimiter, string columnDelimiter, string cellDelimiter)
            => SaveText(fileName, 0, 0, RowCount, ColumnCount, !unformatted, headers, rowDelimiter, columnDelimiter, cellDelimiter, false);
        public bool SaveTextFile(string fileName, TextFileFlags flags, IncludeHeaders headers, string rowDelimiter, string columnDelimiter, string cellDelimiter)
            => SaveText(fileName, 0, 0, RowCount, ColumnCount, (flags & TextFileFlags.ExportFormattedData) != 0, headers, rowDelimiter, columnDelimiter, cellDelimiter, (flags & TextFileFlags.ForceCellDelimiter) != 0);
        public bool SaveTextFile(string fileName, bool unformatted) => SaveTextFile(fileName, unformatted, IncludeHeaders.None, "\r\n", "\t", "");
        public bool SaveTextFile(string fileName) => SaveTextFile(fileName, false);
        public bool SaveTextFileRange(int row, int column, int rowCount, int columnCount, string fileName, TextFileFlags flags, IncludeHeaders headers, string rowDelimiter, string columnDelimiter, string cellDelimiter)
            => SaveText(fileName, row, column, rowCount, columnCount, (flags & TextFileFlags.ExportFormattedData) != 0, headers, rowDelimiter, columnDelimiter, cellDelimiter, (flags & TextFileFlags.ForceCellDelimiter) != 0);
        public bool SaveTextFileRange(int row, int column, int rowCount, int columnCount, string fileName, TextFileFlags flags, int headers, string rowDelimiter, string columnDelimiter, string cellDelimiter)
            => SaveTextFileRange(row, column, rowCount, columnCount, fileName, flags, (IncludeHeaders)headers, rowDelimiter, columnDelimiter, cellDelimiter);
        bool SaveText(string fileName, int row, int col, int rc, int cc, bool formatted, IncludeHeaders headers, string rd, string cd, string qd, bool force)
        {
            var sb = new StringBuilder();
            Func<string, string> q = v => force || (!string.IsNullOrEmpty(qd) && (v.Contains(cd) || v.Contains(qd) || v.Contains("\n"))) ? qd + (string.IsNullOrEmpty(qd) ? v : v.Replace(qd, qd + qd)) + qd : v;
            bool rh = (headers & IncludeHeaders.RowHeadersCustomOnly) != 0, ch = (headers & IncludeHeaders.ColumnHeadersCustomOnly) != 0;
            int c1 = Math.Min(ColumnCount, col + cc), r1 = Math.Min(RowCount, row + rc);
            if (ch)
                for (int h = 0; h < ColumnHeader.RowCount; h++)
                {
                    var cells = new List<string>();
                    if (rh) cells.Add(q(""));
                    for (int c = col; c < c1; c++) cells.Add(q(Convert.ToString(ColumnHeader.GetValue(h, c)) ?? ""));
                    sb.Append(string.Join(cd, cells)).Append(rd);
                }
            for (int r = row; r < r1; r++)
            {
                var cells = new List<string>();
                if (rh) cells.Add(q(Convert.ToString(RowHeader.GetValue(r, 0)) ?? (r + 1).ToString()));
                for (int c = col; c < c1; c++) { var v = data.GetValue(r, c); cells.Add(q(formatted ? data.TextAt(r, c) : PlainText(v))); }
                sb.Append(string.Join(cd, cells)).Append(rd);
            }
            File.WriteAllText(fileName, sb.ToString(), Encoding.GetEncoding(932));
            return true;
        }
        static string PlainText(object v) => v == null ? "" : v is DateTime d ? d.ToString("yyyy/MM/dd H:mm:ss") : v is bool b ? (b ? "True" : "False") : Convert.ToString(v, CultureInfo.InvariantCulture);
        public bool LoadTextFile(string fileName, bool unformatted, IncludeHeaders headers, string rowDelimiter, string columnDelimiter, string cellDelimiter)
        {
            var text = File.ReadAllText(fileName, Encoding.GetEncoding(932)).Replace("\r\n", "\n");
            var rd = rowDelimiter == "\r\n" || rowDelimiter == "\r" ? "\n" : rowDelimiter;
            var lines = text.Split(new[] { rd }, StringSplitOptions.None).ToList();
            if (lines.Count > 0 && lines[lines.Count - 1].Length == 0) lines.RemoveAt(lines.Count - 1);
            var rows = lines.Select(l => SplitCsv(l, columnDelimiter, cellDelimiter)).ToList();
            int start = 0;
            if ((headers & IncludeHeaders.ColumnHeadersCustomOnly) != 0 && rows.Count > 0) { start = 1; }
            RowCount = rows.Count - start; ColumnCount = rows.Count == 0 ? 0 : rows.Max(r => r.Count);
            if (start == 1) for (int c = 0; c < rows[0].Count; c++) Columns[c].Label = rows[0][c];
            for (int r = start; r < rows.Count; r++) for (int c = 0; c < rows[r].Count; c++) data.SetValue(r - start, c, rows[r][c]);
            return true;
        }
        static List<string> SplitCsv(string line, string cd, string qd)
        {
            var res = new List<string>(); var sb = new StringBuilder(); bool inq = false;
            char q = string.IsNullOrEmpty(qd) ? '\0' : qd[0];
            for (int i = 0; i < line.Length; i++)
            {
                char ch = line[i];
                if (inq) { if (ch == q) { if (i + 1 < line.Length && line[i + 1] == q) { sb.Append(q); i++; } else inq = false; } else sb.Append(ch); }
                else if (ch == q && q != '\0') inq = true;
                else if (string.CompareOrdinal(line, i, cd, 0, cd.Length) == 0) { res.Add(sb.ToString()); sb.Clear(); i += cd.Length - 1; }
                else sb.Append(ch);
            }
            res.Add(sb.ToString());
            return res;
        }
        public bool OpenExcel(string fileName, FarPoint.Excel.ExcelOpenFlags flags) => Parent != null ? Parent.OpenExcel(fileName, flags) : false;
        public bool SaveExcel(string fileName) => Parent != null ? Parent.SaveExcel(fileName) : false;

        public override string ToString() => SheetName;
    }
}
