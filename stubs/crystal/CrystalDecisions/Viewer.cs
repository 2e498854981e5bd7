// Plain stand-in for the report viewer control, written from the project's calls: shows the report's pages (title, parameters, rows) with page and zoom commands.
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;
using PlainReport;

namespace CrystalDecisions.Windows.Forms
{
    public enum ToolPanelViewType { None = 0, GroupTree = 1, ParameterPanel = 2 }

    // The viewer's page area: a tab control whose first tab shows the pages.
    public class PageView : Control
    {
        internal readonly TabControl Tabs = new TabControl { Dock = DockStyle.Fill };
        internal readonly PagePanel Pages = new PagePanel();

        public PageView()
        {
            var tab = new TabPage("Main Report");
            tab.Controls.Add(Pages);
            Tabs.TabPages.Add(tab);
            Controls.Add(Tabs);
        }
    }

    public class CrystalReportViewer : UserControl
    {
        readonly PageView view = new PageView { Dock = DockStyle.Fill };
        object source;
        ReportDocument report;

        public CrystalReportViewer() { Controls.Add(view); }

        public int ActiveViewIndex { get; set; } = -1;
        public bool DisplayToolbar { get; set; } = true;
        public bool DisplayGroupTree { get; set; }
        public bool DisplayStatusBar { get; set; } = true;
        public bool EnableDrillDown { get; set; }
        public string SelectionFormula { get; set; } = "";
        public string ViewTimeSelectionFormula { get; set; } = "";
        public bool ShowCloseButton { get; set; } = true;
        public bool ShowExportButton { get; set; } = true;
        public bool ShowGotoPageButton { get; set; } = true;
        public bool ShowGroupTreeButton { get; set; } = true;
        public bool ShowPageNavigateButtons { get; set; } = true;
        public bool ShowPrintButton { get; set; } = true;
        public bool ShowRefreshButton { get; set; } = true;
        public bool ShowTextSearchButton { get; set; } = true;
        public bool ShowZoomButton { get; set; } = true;
        public ToolPanelViewType ToolPanelView { get; set; }

        // A report, or a cached-report wrapper that makes one.
        public object ReportSource
        {
            get => source;
            set
            {
                source = value;
                report = value is CrystalDecisions.ReportSource.ICachedReport c ? c.CreateReport() : value as ReportDocument;
                view.Pages.Pages = report?.Pages();
                if (report != null && view.Tabs.TabPages[0].Text == "Main Report") view.Tabs.TabPages[0].Text = report.GetType().Name;
            }
        }

        public void ShowFirstPage() => view.Pages.ShowPage(1);
        public void ShowPreviousPage() => view.Pages.ShowPage(view.Pages.PageNo - 1);
        public void ShowNextPage() => view.Pages.ShowPage(view.Pages.PageNo + 1);
        public void ShowLastPage() => view.Pages.ShowPage(view.Pages.PageCount);
        public void Zoom(int zoomLevel) => view.Pages.SetZoom(zoomLevel);

        public void ExportReport()
        {
            if (report == null) return;
            using (var dlg = new SaveFileDialog { Filter = "PDF (*.pdf)|*.pdf|Excel (*.xls)|*.xls|CSV (*.csv)|*.csv", FileName = report.GetType().Name })
            {
                if (dlg.ShowDialog(this) != DialogResult.OK) return;
                var format = dlg.FilterIndex == 2 ? ExportFormatType.Excel : dlg.FilterIndex == 3 ? ExportFormatType.CharacterSeparatedValues : ExportFormatType.PortableDocFormat;
                report.ExportToDisk(format, dlg.FileName);
            }
        }
    }
}
