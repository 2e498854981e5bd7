// Stand-in for the vendor grid library (event arguments, input maps, print settings), written from the project's calls.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread.Model;

namespace FarPoint.Win.Spread
{
    public enum SpreadActions
    {
        None, MoveToNextRow, MoveToPreviousRow, MoveToNextColumn, MoveToPreviousColumn, MoveToNextColumnWrap, MoveToPreviousColumnWrap,
        MoveToNextColumnRelative, MoveToPreviousColumnRelative, MoveToNextRowWrap, MoveToPreviousRowWrap, MoveToFirstColumn, MoveToLastColumn,
        MoveToFirstRow, MoveToLastRow, MoveToNextPageOfRows, MoveToPreviousPageOfRows, StartEditing, StopEditing, CancelEditing,
        ClipboardCopy, ClipboardCut, ClipboardPaste, ClearSelectedCells, SelectAll
    }

    public class Keystroke
    {
        public Keystroke(Keys key, Keys modifiers) { KeyCode = key; Modifiers = modifiers; }
        public Keystroke(Keys key, Keys modifiers, bool onKeyRelease) : this(key, modifiers) { }
        public Keys KeyCode { get; }
        public Keys Modifiers { get; }
        public override bool Equals(object o) => o is Keystroke k && k.KeyCode == KeyCode && k.Modifiers == Modifiers;
        public override int GetHashCode() => (int)KeyCode ^ ((int)Modifiers >> 4);
    }

    public class InputMap
    {
        internal Dictionary<Keystroke, object> map = new Dictionary<Keystroke, object>();
        public InputMap Parent { get; set; }
        public void Put(Keystroke k, object action) { map[k] = action; }
        public void Remove(Keystroke k) { map.Remove(k); }
        public void Clear() { map.Clear(); }
        public object Get(Keystroke k) => map.TryGetValue(k, out var a) ? a : Parent?.Get(k);
    }

    public class ActionMap
    {
        public Dictionary<object, object> Actions = new Dictionary<object, object>();
        public void Put(object key, object action) { Actions[key] = action; }
    }

    // The view a grid event is about: the spread's own sheets, or one child sheet of a hierarchy.
    public class SpreadView
    {
        internal FpSpread spread; internal SheetView sheet;
        internal SpreadView(FpSpread s, SheetView sheet) { spread = s; this.sheet = sheet; }
        public SheetViewCollection Sheets { get { if (sheet == null || sheet.parentSheet == null) return spread.Sheets; var c = new SheetViewCollection(null); c.list.Add(sheet); return c; } }
        public SheetView GetSheetView() => sheet ?? spread.ActiveSheet;
        public FpSpread Owner => spread;
        public SpreadView GetRootWorkbook() => new SpreadView(spread, null);
        public ScrollBarPolicy HorizontalScrollBarPolicy { get; set; }
        public ScrollBarPolicy VerticalScrollBarPolicy { get; set; }
        public int ActiveSheetIndex { get => 0; set { } }
        public SheetView ActiveSheet => GetSheetView();
    }

    public class CellClickEventArgs : EventArgs
    {
        public CellClickEventArgs(SpreadView view, int row, int column, int x, int y, MouseButtons button, bool columnHeader, bool rowHeader)
        { View = view; Row = row; Column = column; X = x; Y = y; Button = button; ColumnHeader = columnHeader; RowHeader = rowHeader; }
        public SpreadView View { get; }
        public int Row { get; }
        public int Column { get; }
        public int X { get; }
        public int Y { get; }
        public MouseButtons Button { get; }
        public bool ColumnHeader { get; }
        public bool RowHeader { get; }
        public bool ColumnFooter => false;
        public bool Cancel { get; set; }
    }

    public class EditorNotifyEventArgs : EventArgs
    {
        public EditorNotifyEventArgs(SpreadView view, Control editingControl, int row, int column) { View = view; EditingControl = editingControl; Row = row; Column = column; }
        public SpreadView View { get; }
        public Control EditingControl { get; }
        public int Row { get; }
        public int Column { get; }
    }

    public class ChangeEventArgs : EventArgs
    {
        public ChangeEventArgs(SpreadView view, int row, int column) { View = view; Row = row; Column = column; }
        public SpreadView View { get; }
        public int Row { get; }
        public int Column { get; }
    }

    public class SelectionChangedEventArgs : EventArgs
    {
        public SelectionChangedEventArgs(SpreadView view, CellRange range) { View = view; Range = range; }
        public SpreadView View { get; }
        public CellRange Range { get; }
    }

    public class AutoSortingColumnEventArgs : EventArgs
    {
        public AutoSortingColumnEventArgs(int column, bool ascending) { Column = column; Ascending = ascending; }
        public int Column { get; }
        public bool Ascending { get; set; }
        public bool Cancel { get; set; }
        public bool ShowSortIndicator { get; set; } = true;
    }

    public class AutoFilteredColumnEventArgs : EventArgs
    {
        public AutoFilteredColumnEventArgs(int column) { Column = column; }
        public int Column { get; }
        public object Value { get; set; }
    }

    public class ChildViewCreatedEventArgs : EventArgs
    {
        public ChildViewCreatedEventArgs(SheetView s) { SheetView = s; }
        public SheetView SheetView { get; }
    }

    public class ChildWorkbookCreatedEventArgs : EventArgs
    {
        public ChildWorkbookCreatedEventArgs(SpreadView w) { Workbook = w; }
        public SpreadView Workbook { get; }
    }

    public class EnterCellEventArgs : EventArgs
    {
        public EnterCellEventArgs(SpreadView view, int row, int column) { View = view; Row = row; Column = column; }
        public SpreadView View { get; }
        public int Row { get; }
        public int Column { get; }
    }

    public class LeaveCellEventArgs : EventArgs
    {
        public LeaveCellEventArgs(SpreadView view, int row, int column, int newRow, int newColumn) { View = view; Row = row; Column = column; NewRow = newRow; NewColumn = newColumn; }
        public SpreadView View { get; }
        public int Row { get; }
        public int Column { get; }
        public int NewRow { get; }
        public int NewColumn { get; }
        public bool Cancel { get; set; }
    }

    public delegate void CellClickEventHandler(object sender, CellClickEventArgs e);
    public delegate void EditorNotifyEventHandler(object sender, EditorNotifyEventArgs e);
    public delegate void ChangeEventHandler(object sender, ChangeEventArgs e);
    public delegate void SelectionChangedEventHandler(object sender, SelectionChangedEventArgs e);
    public delegate void AutoSortingColumnEventHandler(object sender, AutoSortingColumnEventArgs e);
    public delegate void AutoFilteredColumnEventHandler(object sender, AutoFilteredColumnEventArgs e);
    public delegate void ChildViewCreatedEventHandler(object sender, ChildViewCreatedEventArgs e);
    public delegate void ChildWorkbookCreatedEventHandler(object sender, ChildWorkbookCreatedEventArgs e);
    public delegate void EnterCellEventHandler(object sender, EnterCellEventArgs e);
    public delegate void LeaveCellEventHandler(object sender, LeaveCellEventArgs e);

    // Print settings; the smart print rules are kept as given.
    public class PrintMargin
    {
        public int Top { get; set; }
        public int Bottom { get; set; }
        public int Left { get; set; }
        public int Right { get; set; }
        public int Header { get; set; }
        public int Footer { get; set; }
    }

    public class NoPrinterPrintInfo
    {
        public Rectangle Bounds { get; set; }
        public float HardMarginX { get; set; }
        public float HardMarginY { get; set; }
        public bool SupportColor { get; set; }
        public PaperSize PaperSize { get; set; }
    }
    public class PaperSize { }

    public class SmartPrintRule { public SmartPrintRule() { } public SmartPrintRule(ResetOption o) { } }
    public class LandscapeRule : SmartPrintRule { public LandscapeRule() { } public LandscapeRule(ResetOption o) { } }
    public class BestFitColumnRule : SmartPrintRule { public BestFitColumnRule() { } public BestFitColumnRule(ResetOption o) { } }
    public class ScaleRule : SmartPrintRule
    {
        public ScaleRule() { } public ScaleRule(ResetOption o) { }
        public ScaleRule(ResetOption o, float start, float end, float interval) { StartFactor = start; EndFactor = end; Interval = interval; }
        public float StartFactor { get; set; } = 1; public float EndFactor { get; set; } = 0.4f; public float Interval { get; set; } = 0.1f;
    }
    public class SmartPrintRulesCollection : List<SmartPrintRule> { }

    public class PrintInfo
    {
        public string Header { get; set; } = "";
        public string Footer { get; set; } = "";
        public PrintMargin Margin { get; set; } = new PrintMargin();
        public NoPrinterPrintInfo NoPrinterSetting { get; set; }
        public PrintOrientation Orientation { get; set; }
        public bool ShowBorder { get; set; } = true;
        public bool ShowColumnHeaders { get; set; } = true;
        public bool ShowRowHeaders { get; set; } = true;
        public bool ShowGrid { get; set; } = true;
        public bool ShowColor { get; set; } = true;
        public bool ShowShadows { get; set; }
        public bool UseSmartPrint { get; set; }
        public bool UseMax { get; set; } = true;
        public float ZoomFactor { get; set; } = 1;
        public SmartPrintRulesCollection SmartPrintRules { get; set; } = new SmartPrintRulesCollection();
        public string Printer { get; set; }
        public string JobName { get; set; }
        public bool Preview { get; set; }
        public bool ShowPrintDialog { get; set; }
        public string AbortMessage { get; set; }
    }
}
