// Plain stand-in for the spreadsheet report engine, written from the project's calls: fills "**name" cells of an Excel template, one copy per page, through EPPlus.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Linq;
using OfficeOpenXml;
using PlainReport;

namespace AdvanceSoftware.VBReport8
{
    public enum ErrorNo { NoError = 0, Error = 1 }

    public enum ExcelVersion { Version2003 = 0, Version2007 = 1 }

    public enum ReportFrame { None = 0 }

    public class ReportErrorEventArgs : EventArgs
    {
        public ReportErrorEventArgs(ErrorNo errorNo, string message) { ErrorNo = errorNo; Message = message; }
        public ErrorNo ErrorNo { get; }
        public string Message { get; }
    }

    // The finished report: the workbook's bytes and its page sheets in order.
    public class Document
    {
        internal readonly byte[] Bytes;
        internal readonly ExcelPackage Package;

        internal Document(byte[] bytes)
        {
            Bytes = bytes;
            Package = new ExcelPackage(new MemoryStream(bytes));
        }

        internal void SaveAs(string path) { File.WriteAllBytes(path, Bytes); }

        // A sheet that never set its orientation is portrait.
        internal static bool Landscape(ExcelWorksheet ws)
        {
            try { return ws.PrinterSettings.Orientation == eOrientation.Landscape; }
            catch (ArgumentException) { return false; }
        }

        // Each sheet's used cells at their column and row positions, scaled to the page's width; long sheets go on over more pages.
        internal List<PlainPage> Pages()
        {
            var pages = new List<PlainPage>();
            foreach (var ws in Package.Workbook.Worksheets)
            {
                bool landscape = Landscape(ws);
                var page = new PlainPage(landscape);
                pages.Add(page);
                if (ws.Dimension == null) continue;
                int r2 = ws.Dimension.End.Row, c2 = ws.Dimension.End.Column;
                Func<int, float> colW = c => (float)((ws.Column(c).Width > 0 ? ws.Column(c).Width : ws.DefaultColWidth) * 7 + 5) / 96f * 100f;
                Func<int, float> rowH = r => (float)((ws.Row(r).Height > 0 ? ws.Row(r).Height : ws.DefaultRowHeight) * 100 / 72);
                var xs = new float[c2 + 2];
                for (int c = 1; c <= c2 + 1; c++) xs[c] = c == 1 ? 0 : xs[c - 1] + (ws.Column(c - 1).Hidden ? 0 : colW(c - 1));
                float k = Math.Min(1f, (page.Width - 2 * PlainPages.Margin) / Math.Max(1f, xs[c2 + 1]));
                float y = PlainPages.Margin;
                for (int r = 1; r <= r2; r++)
                {
                    if (ws.Row(r).Hidden) continue;
                    float h = rowH(r) * k;
                    if (y + h > page.Height - PlainPages.Margin) { page = new PlainPage(landscape); pages.Add(page); y = PlainPages.Margin; }
                    for (int c = 1; c <= c2; c++)
                    {
                        var cell = ws.Cells[r, c];
                        string merged = ws.MergedCells[r, c];
                        int cEnd = c, rEnd = r;
                        if (merged != null)
                        {
                            var a = new ExcelAddress(merged);
                            if (a.Start.Row != r || a.Start.Column != c) continue;
                            cEnd = a.End.Column; rEnd = a.End.Row;
                        }
                        var b = cell.Style.Border;
                        bool box = b.Top.Style != OfficeOpenXml.Style.ExcelBorderStyle.None || b.Bottom.Style != OfficeOpenXml.Style.ExcelBorderStyle.None
                                || b.Left.Style != OfficeOpenXml.Style.ExcelBorderStyle.None || b.Right.Style != OfficeOpenXml.Style.ExcelBorderStyle.None;
                        string text = cell.Value == null ? "" : cell.Text;
                        if (text.Length == 0 && !box) continue;
                        float hh = 0;
                        for (int rr = r; rr <= rEnd; rr++) hh += ws.Row(rr).Hidden ? 0 : rowH(rr) * k;
                        float size = (float)(cell.Style.Font.Size > 0 ? cell.Style.Font.Size : 11) * k;
                        page.Add(PlainPages.Margin + xs[c] * k, y, (xs[cEnd + 1] - xs[c]) * k, hh, text, size, cell.Style.Font.Bold, box);
                    }
                    y += h;
                }
            }
            return pages;
        }
    }

    public class CellReport : Component
    {
        ExcelPackage package;
        readonly List<string> templates = new List<string>();
        internal readonly List<ExcelWorksheet> Output = new List<ExcelWorksheet>();
        internal ExcelWorksheet Template, Sheet;
        internal int BlockStart, BlockEnd, NextRow = 1;
        internal bool Repeating;
        Dictionary<string, List<ExcelRangeBase>> marks;

        public CellReport() { Report = new ReportControl(this); Page = new PageControl(this); }
        public CellReport(IContainer container) : this() { container?.Add(this); }

        public string FileName { get; set; }
        public bool ApplyFormula { get; set; }
        public string TemporaryPath { get; set; }
        public ReportControl Report { get; }
        public PageControl Page { get; }
        public Document Document { get; private set; }
        public ErrorNo ErrorNo { get; private set; }
        public string ErrorMessage { get; private set; } = "";
        public event EventHandler<ReportErrorEventArgs> Error;

        internal void Fail(Exception ex)
        {
            ErrorNo = ErrorNo.Error;
            ErrorMessage = ex.Message;
            Error?.Invoke(this, new ReportErrorEventArgs(ErrorNo, ErrorMessage));
        }

        internal void Begin()
        {
            package?.Dispose();
            package = null; Document = null; Output.Clear(); templates.Clear();
            ErrorNo = ErrorNo.NoError; ErrorMessage = "";
        }

        internal void OpenTemplate()
        {
            if (!File.Exists(FileName)) throw new FileNotFoundException("Template not found: " + FileName, FileName);
            package = new ExcelPackage(new MemoryStream(File.ReadAllBytes(FileName)));
            templates.AddRange(package.Workbook.Worksheets.Select(w => w.Name));
        }

        internal void StartPage(string sheetName)
        {
            if (package == null) throw new InvalidOperationException("Report.File has not been called.");
            Template = package.Workbook.Worksheets[sheetName] ?? throw new ArgumentException("No sheet " + sheetName + " in " + FileName);
            Sheet = null; Repeating = false; marks = null; NextRow = 1;
        }

        string NewName()
        {
            string n = (Output.Count + 1) + " " + Template.Name;
            return n.Length > 31 ? n.Substring(0, 31) : n;
        }

        // Without Repeat the page is a whole copy of the template sheet.
        void EnsureSheet()
        {
            if (Sheet != null) return;
            if (Template == null) throw new InvalidOperationException("Page.Start has not been called.");
            Sheet = package.Workbook.Worksheets.Add(NewName(), Template);
            Output.Add(Sheet);
            if (!Repeating && Sheet.Dimension != null) { BlockStart = 1; BlockEnd = Sheet.Dimension.End.Row; }
        }

        // Copies template rows start..start+count-1 below what the page already holds; their "**name" cells are the ones filled next.
        internal void Repeat(int start, int count)
        {
            if (Sheet == null)
            {
                Repeating = true;
                Sheet = package.Workbook.Worksheets.Add(NewName());
                Output.Add(Sheet);
                if (Document.Landscape(Template)) Sheet.PrinterSettings.Orientation = eOrientation.Landscape;
                Sheet.DefaultColWidth = Template.DefaultColWidth;
                if (Template.Dimension != null)
                    for (int c = 1; c <= Template.Dimension.End.Column; c++) Sheet.Column(c).Width = Template.Column(c).Width;
            }
            int last = Template.Dimension?.End.Row ?? start;
            if (count < 0) count = Math.Max(0, last - start + 1);
            FinishBlock();
            BlockStart = NextRow; BlockEnd = NextRow + count - 1;
            if (count > 0 && Template.Dimension != null)
            {
                Template.Cells[start, 1, start + count - 1, Template.Dimension.End.Column].Copy(Sheet.Cells[NextRow, 1]);
                for (int i = 0; i < count; i++) Sheet.Row(NextRow + i).Height = Template.Row(start + i).Height;
            }
            NextRow += count;
            marks = null;
        }

        internal void NextBlock(bool pageBreak)
        {
            FinishBlock();
            if (pageBreak && NextRow > 1) Sheet.Row(NextRow - 1).PageBreak = true;
        }

        // Marks left unfilled print blank.
        internal void FinishBlock()
        {
            if (marks != null)
                foreach (var c in marks.Values.SelectMany(l => l))
                    if (c.Value is string s && s.StartsWith("**")) c.Value = null;
            marks = null;
        }

        internal void EndPage()
        {
            EnsureSheet();
            FinishBlock();
            Template = null; Sheet = null;
        }

        internal Document Finish()
        {
            if (package == null) throw new InvalidOperationException("Report.Start has not been called.");
            foreach (var name in templates) package.Workbook.Worksheets.Delete(name);
            if (ApplyFormula) package.Workbook.Calculate();
            Document = new Document(package.GetAsByteArray());
            package.Dispose();
            package = null;
            return Document;
        }

        Dictionary<string, List<ExcelRangeBase>> Marks()
        {
            EnsureSheet();
            if (marks != null) return marks;
            marks = new Dictionary<string, List<ExcelRangeBase>>();
            if (Sheet.Dimension == null || BlockEnd < BlockStart) return marks;
            foreach (var c in Sheet.Cells[BlockStart, 1, BlockEnd, Sheet.Dimension.End.Column])
                if (c.Value is string s && s.StartsWith("**"))
                {
                    if (!marks.TryGetValue(s, out var l)) marks[s] = l = new List<ExcelRangeBase>();
                    l.Add(c);
                }
            return marks;
        }

        public bool VarCheck(string name) => Marks().ContainsKey(name);

        public ReportCell Cell(string name)
        {
            if (!Marks().TryGetValue(name, out var cells)) throw new ArgumentException("No cell " + name + " on sheet " + Template?.Name);
            return new ReportCell(cells);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) { package?.Dispose(); package = null; }
            base.Dispose(disposing);
        }
    }

    public class ReportCell
    {
        readonly List<ExcelRangeBase> cells;
        internal ReportCell(List<ExcelRangeBase> cells) { this.cells = cells; }

        public object Value
        {
            get => cells[0].Value;
            set
            {
                foreach (var c in cells)
                {
                    c.Value = value is DBNull ? null : value;
                    if (value is DateTime && c.Style.Numberformat.Format == "General") c.Style.Numberformat.Format = "yyyy/mm/dd";
                }
            }
        }
    }

    public class ReportControl
    {
        readonly CellReport owner;
        internal ReportControl(CellReport owner) { this.owner = owner; }

        public void Start() => owner.Begin();
        public void File() => owner.OpenTemplate();
        public void End() => owner.Finish();

        public void SaveAs(string fileName, ExcelVersion version) => (owner.Document ?? throw new InvalidOperationException("Report.End has not been called.")).SaveAs(fileName);
        public void SavePDF(string fileName) => PlainPages.WritePdf(owner.Document.Pages(), fileName);

        // Prints the pages named like "1-99999" on the named printer; a failure is kept in ErrorNo and ErrorMessage.
        public void PrintOut(string printerName, string pages)
        {
            try
            {
                var p = (pages ?? "").Split('-');
                int.TryParse(p[0], out int from);
                int to = from;
                if (p.Length > 1) int.TryParse(p[1], out to);
                PlainPages.Print(owner.Document.Pages(), printerName, 1, true, from, to, Path.GetFileNameWithoutExtension(owner.FileName));
            }
            catch (Exception ex) { owner.Fail(ex); }
        }
    }

    public class PageControl
    {
        readonly CellReport owner;
        internal PageControl(CellReport owner) { this.owner = owner; }

        public void Start(string sheetName, string pageRange) => owner.StartPage(sheetName);
        public void End() => owner.EndPage();
        public void Repeat(int startRow, int rowCount = -1) => owner.Repeat(startRow, rowCount);
        public void Next(bool pageBreak = false) => owner.NextBlock(pageBreak);
    }
}
