// Plain stand-in for the spreadsheet report viewer, written from the project's calls: shows a finished report's pages, prints them and saves them.
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using PlainReport;

namespace AdvanceSoftware.VBReport8
{
    public class ViewerControl : UserControl
    {
        readonly PagePanel panel = new PagePanel();
        Document document;
        List<PlainPage> pages = new List<PlainPage>();
        string printer = "";
        short copies = 1;
        int zoom = 100;

        public ViewerControl() { Controls.Add(panel); }

        public bool ShowAllButton { get; set; } = true;
        public bool ShowAsideButton { get; set; } = true;
        public bool ShowFirstButton { get; set; } = true;
        public bool ShowLastButton { get; set; } = true;
        public bool ShowLengthwiseButton { get; set; } = true;
        public bool ShowNextButton { get; set; } = true;
        public bool ShowPrevButton { get; set; } = true;
        public bool ShowPrintButton { get; set; } = true;
        public bool ShowSaveButton { get; set; } = true;
        public bool ShowZoomButton { get; set; } = true;
        public bool ShowToolBar { get; set; } = true;
        public bool ShowStatusBar { get; set; } = true;
        public bool ShowSheetName { get; set; } = true;
        public ReportFrame ShowReportFrame { get; set; }
        public ErrorNo ErrorNo { get; private set; }
        public string ErrorMessage { get; private set; } = "";
        public event EventHandler<ReportErrorEventArgs> Error;

        public Document Document
        {
            get => document;
            set
            {
                document = value;
                pages = value?.Pages() ?? new List<PlainPage>();
                panel.Pages = pages;
            }
        }

        public void Clear() => Document = null;

        public int PageCount => pages.Count;

        public int ViewPage
        {
            get => panel.PageNo;
            set => panel.ShowPage(value);
        }

        public int ViewZoom
        {
            get => zoom;
            set { zoom = value; panel.SetZoom(value); }
        }

        // With showDialog the user picks the printer, starting from printerName; False when the dialog is cancelled.
        public bool SetPrinter(bool showDialog, string printerName)
        {
            printer = printerName ?? "";
            if (!showDialog) return true;
            using (var dlg = new PrintDialog())
            {
                if (printer.Length > 0) dlg.PrinterSettings.PrinterName = printer;
                dlg.UseEXDialog = true;
                if (dlg.ShowDialog(this) != DialogResult.OK) return false;
                printer = dlg.PrinterSettings.PrinterName;
                copies = dlg.PrinterSettings.Copies;
                return true;
            }
        }

        public ErrorNo PrintOut(string documentName)
        {
            ErrorNo = ErrorNo.NoError; ErrorMessage = "";
            try
            {
                if (document == null) throw new InvalidOperationException("No document to print.");
                PlainPages.Print(pages, printer, copies, true, 0, 0, documentName);
            }
            catch (Exception ex)
            {
                ErrorNo = ErrorNo.Error; ErrorMessage = ex.Message;
                Error?.Invoke(this, new ReportErrorEventArgs(ErrorNo, ErrorMessage));
            }
            return ErrorNo;
        }

        public void SaveAs(string fileName, ExcelVersion version) => document.SaveAs(fileName);

        public void SavePDF(string fileName) => PlainPages.WritePdf(pages, fileName);
    }
}
