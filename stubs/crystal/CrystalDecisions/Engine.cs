// Plain stand-in for the report engine, written from the project's calls: a report keeps its data, parameters and print options and puts them out as plain pages.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Security;
using System.Text;
using CrystalDecisions.Shared;
using PlainReport;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class ReportDocument : Component
    {
        object source;
        readonly Dictionary<int, ReportDocument> subreports = new Dictionary<int, ReportDocument>();

        public ReportDocument()
        {
            ReportDefinition = new ReportDefinition();
            DataDefinition = new DataDefinition();
            PrintOptions = new PrintOptions();
            FormatEngine = new FormatEngine(this);
            ReportClientDocument = new ReportClientDocument(PrintOptions);
        }

        public ReportDefinition ReportDefinition { get; }
        public DataDefinition DataDefinition { get; }
        public PrintOptions PrintOptions { get; }
        public FormatEngine FormatEngine { get; }
        public ReportClientDocument ReportClientDocument { get; }
        public ParameterFieldDefinitions ParameterFields => DataDefinition.ParameterFields;
        public object DataSource => source;

        // The .rpt layouts are not here, so a subreport is made on first use and keeps what it is given.
        public SubreportList Subreports => new SubreportList(this);

        public sealed class SubreportList
        {
            readonly ReportDocument owner;
            internal SubreportList(ReportDocument owner) { this.owner = owner; }
            public int Count => owner.subreports.Count;
            public ReportDocument this[int i]
            {
                get
                {
                    if (!owner.subreports.TryGetValue(i, out var r)) owner.subreports[i] = r = new ReportDocument { Name = owner.Title + " sub" + (i + 1) };
                    return r;
                }
            }
        }

        public string Name { get; set; }
        protected virtual string Title => Name ?? GetType().Name;

        public void SetDataSource(object dataSource) { source = dataSource; }

        public void SetParameterValue(int index, object value) { DataDefinition.ParameterFields[index].Value = value; }
        public void SetParameterValue(string name, object value) { DataDefinition.ParameterFields[name].Value = value; }

        internal static List<DataTable> TablesOf(object src)
        {
            switch (src)
            {
                case DataSet ds:
                    var all = ds.Tables.Cast<DataTable>().ToList();
                    var filled = all.Where(t => t.Rows.Count > 0).ToList();
                    return filled.Count > 0 ? filled : all.Take(1).ToList();
                case DataTable t: return new List<DataTable> { t };
                case DataView v: return new List<DataTable> { v.ToTable() };
                case IDataReader r: var dt = new DataTable(); dt.Load(r); return new List<DataTable> { dt };
                case IEnumerable e:
                    var items = e.Cast<object>().ToList();
                    var tb = new DataTable("Items");
                    var props = items.Count > 0 ? TypeDescriptor.GetProperties(items[0]).Cast<PropertyDescriptor>().ToList() : new List<PropertyDescriptor>();
                    foreach (var p in props) tb.Columns.Add(p.Name);
                    foreach (var it in items) tb.Rows.Add(props.Select(p => (object)PlainPages.Text(p.GetValue(it))).ToArray());
                    return new List<DataTable> { tb };
                default: return new List<DataTable>();
            }
        }

        internal List<DataTable> Tables()
        {
            var list = TablesOf(source);
            foreach (var s in subreports.OrderBy(k => k.Key).Select(k => k.Value))
                if (s.source != null && !ReferenceEquals(s.source, source)) list.AddRange(TablesOf(s.source));
            return list;
        }

        internal List<PlainPage> Pages()
        {
            var notes = DataDefinition.ParameterFields.Fields.Select(p => p.Name + ": " + PlainPages.Text(p.Value)).ToList();
            return PlainPages.FromTables(Title, notes, Tables(), PrintOptions.PaperOrientation == PaperOrientation.Landscape);
        }

        public void PrintToPrinter(int nCopies, bool collated, int startPageN, int endPageN)
        {
            PlainPages.Print(Pages(), PrintOptions.PrinterName, nCopies, collated, startPageN, endPageN, Title);
        }

        public void ExportToDisk(ExportFormatType formatType, string fileName)
        {
            switch (formatType)
            {
                case ExportFormatType.PortableDocFormat: PlainPages.WritePdf(Pages(), fileName); break;
                case ExportFormatType.CharacterSeparatedValues: PlainPages.WriteCsv(Tables(), fileName); break;
                case ExportFormatType.Excel: WriteSpreadsheetXml(fileName); break;
                default: throw new NotSupportedException(formatType.ToString());
            }
        }

        void WriteSpreadsheetXml(string fileName)
        {
            var sb = new StringBuilder("<?xml version=\"1.0\"?>\n<Workbook xmlns=\"urn:schemas-microsoft-com:office:spreadsheet\" xmlns:ss=\"urn:schemas-microsoft-com:office:spreadsheet\">\n");
            int n = 0;
            foreach (var t in Tables())
            {
                sb.Append("<Worksheet ss:Name=\"").Append(SecurityElement.Escape(string.IsNullOrEmpty(t.TableName) ? "Sheet" : t.TableName)).Append(++n).Append("\"><Table>\n");
                Action<IEnumerable<string>> row = cells =>
                    sb.Append("<Row>").Append(string.Concat(cells.Select(c => "<Cell><Data ss:Type=\"String\">" + SecurityElement.Escape(c) + "</Data></Cell>"))).Append("</Row>\n");
                row(t.Columns.Cast<DataColumn>().Select(c => c.ColumnName));
                foreach (DataRow r in t.Rows)
                    if (r.RowState != DataRowState.Deleted) row(t.Columns.Cast<DataColumn>().Select(c => PlainPages.Text(r[c])));
                sb.Append("</Table></Worksheet>\n");
            }
            sb.Append("</Workbook>\n");
            File.WriteAllText(fileName, sb.ToString(), Encoding.UTF8);
        }

        public void Close() { source = null; subreports.Clear(); }
    }

    // Base of the generated report classes, which name their embedded .rpt file.
    public class ReportClass : ReportDocument
    {
        public virtual string ResourceName { get; set; }
        public virtual bool NewGenerator { get; set; }
        public virtual string FullResourceName { get; set; }
    }

    public class Section
    {
        public Section(int index) { Index = index; Name = "Section" + (index + 1); }
        public int Index { get; }
        public string Name { get; }
    }

    public class Sections
    {
        readonly List<Section> list = new List<Section>();
        public int Count => list.Count;
        public Section this[int index]
        {
            get
            {
                while (list.Count <= index) list.Add(new Section(list.Count));
                return list[index];
            }
        }
    }

    public class ReportDefinition
    {
        public Sections Sections { get; } = new Sections();
    }

    public class ParameterFieldDefinition : IParameterField
    {
        public ParameterFieldDefinition(string name) { Name = name; }
        public string Name { get; }
        public object Value { get; set; }
    }

    public class ParameterFieldDefinitions
    {
        internal readonly List<ParameterFieldDefinition> Fields = new List<ParameterFieldDefinition>();
        public int Count => Fields.Count;
        public ParameterFieldDefinition this[int index]
        {
            get
            {
                while (Fields.Count <= index) Fields.Add(new ParameterFieldDefinition("Parameter" + (Fields.Count + 1)));
                return Fields[index];
            }
        }
        public ParameterFieldDefinition this[string name]
        {
            get
            {
                var f = Fields.FirstOrDefault(p => string.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase));
                if (f == null) Fields.Add(f = new ParameterFieldDefinition(name));
                return f;
            }
        }
    }

    public class DataDefinition
    {
        public ParameterFieldDefinitions ParameterFields { get; } = new ParameterFieldDefinitions();
    }

    public class PrintOptions
    {
        public PaperOrientation PaperOrientation { get; set; } = PaperOrientation.DefaultPaperOrientation;
        public string PrinterName { get; set; } = "";
        public int PaperSize { get; set; }
        public PaperSource CustomPaperSource { get; set; }

        public void CopyTo(PrinterSettings printer, PageSettings page)
        {
            if (!string.IsNullOrEmpty(PrinterName)) printer.PrinterName = PrinterName;
            if (PaperOrientation != PaperOrientation.DefaultPaperOrientation) page.Landscape = PaperOrientation == PaperOrientation.Landscape;
        }

        public void CopyFrom(PrinterSettings printer, PageSettings page)
        {
            PrinterName = printer.PrinterName;
            PaperOrientation = page.Landscape ? PaperOrientation.Landscape : PaperOrientation.Portrait;
            CustomPaperSource = page.PaperSource;
        }
    }

    public class FormatEngine
    {
        readonly ReportDocument report;
        internal FormatEngine(ReportDocument report) { this.report = report; }
        public int GetLastPageNumber(RequestContext reqContext) => report.Pages().Count;
    }

    public class ReportClientDocument
    {
        internal ReportClientDocument(PrintOptions options) { PrintOutputController = new PrintOutputController(options); }
        public PrintOutputController PrintOutputController { get; }
    }

    public class PrintOutputController
    {
        readonly PrintOptions options;
        internal PrintOutputController(PrintOptions options) { this.options = options; }
        public PrintOptions GetPrintOptions() => options;
    }
}
