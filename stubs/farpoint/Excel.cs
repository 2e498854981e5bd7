// Stand-in for the vendor grid library (workbook files and sheet copies), written from the project's calls.
using System;
using System.Data;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Xml.Linq;
using FarPoint.Win.Spread.CellType;

namespace FarPoint.Win.Spread
{
    internal static class ExcelFile
    {
        static readonly XNamespace ss = "urn:schemas-microsoft-com:office:spreadsheet";

        // SpreadsheetML 2003: one worksheet per sheet, column headers as the first row.
        public static void Save(FpSpread spread, string fileName, FarPoint.Excel.ExcelSaveFlags flags)
        {
            var wb = new XElement(ss + "Workbook", new XAttribute(XNamespace.Xmlns + "ss", ss.NamespaceName));
            foreach (SheetView s in spread.Sheets)
            {
                var table = new XElement(ss + "Table");
                for (int c = 0; c < s.ColumnCount; c++) table.Add(new XElement(ss + "Column", new XAttribute(ss + "Width", s.Columns[c].Width * 0.75f), s.colAxis.Visible(c) ? null : new XAttribute(ss + "Hidden", "1")));
                if (s.ColumnHeader.Visible)
                    for (int h = 0; h < s.ColumnHeader.RowCount; h++)
                        table.Add(new XElement(ss + "Row", Enumerable.Range(0, s.ColumnCount).Select(c => CellXml(s.ColumnHeader.GetValue(h, c)))));
                for (int r = 0; r < s.RowCount; r++)
                    table.Add(new XElement(ss + "Row", Enumerable.Range(0, s.ColumnCount).Select(c => CellXml(s.data.GetValue(r, c)))));
                wb.Add(new XElement(ss + "Worksheet", new XAttribute(ss + "Name", s.SheetName ?? "Sheet1"), table));
            }
            new XDocument(new XDeclaration("1.0", "utf-8", null), new XProcessingInstruction("mso-application", "progid=\"Excel.Sheet\""), wb).Save(fileName);
        }

        static XElement CellXml(object v)
        {
            string type = "String", text;
            if (v == null) text = "";
            else if (v is DateTime d) { type = "String"; text = d.ToString("yyyy/MM/dd HH:mm:ss"); }
            else if (v is bool b) { type = "Boolean"; text = b ? "1" : "0"; }
            else if (NumberCellType.ToDouble(v is string ? null : v) is double x) { type = "Number"; text = x.ToString(CultureInfo.InvariantCulture); }
            else text = Convert.ToString(v);
            return new XElement(ss + "Cell", new XElement(ss + "Data", new XAttribute(ss + "Type", type), text));
        }

        // Reads what Save writes, or a workbook through ExcelDataReader (xls/xlsx).
        public static void Open(FpSpread spread, string fileName, FarPoint.Excel.ExcelOpenFlags flags)
        {
            DataSet ds;
            var head = File.ReadAllBytes(fileName).Take(64).ToArray();
            if (Encoding.UTF8.GetString(head).TrimStart('\uFEFF', ' ', '\r', '\n').StartsWith("<?xml"))
            {
                ds = new DataSet();
                foreach (var ws in XDocument.Load(fileName).Root.Elements(ss + "Worksheet"))
                {
                    var t = ds.Tables.Add((string)ws.Attribute(ss + "Name"));
                    var rows = ws.Element(ss + "Table").Elements(ss + "Row").Select(r => r.Elements(ss + "Cell").Select(c => ReadCell(c.Element(ss + "Data"))).ToArray()).ToList();
                    int n = rows.Count == 0 ? 0 : rows.Max(r => r.Length);
                    for (int c = 0; c < n; c++) t.Columns.Add("c" + c, typeof(object));
                    foreach (var r in rows) t.Rows.Add(r);
                }
            }
            else
            {
                using (var st = File.Open(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                using (var rd = ExcelDataReader.ExcelReaderFactory.CreateReader(st))
                {
                    ds = new DataSet();
                    do
                    {
                        var t = ds.Tables.Add(rd.Name);
                        while (rd.Read())
                        {
                            while (t.Columns.Count < rd.FieldCount) t.Columns.Add("c" + t.Columns.Count, typeof(object));
                            var vals = new object[rd.FieldCount];
                            for (int i = 0; i < vals.Length; i++) vals[i] = rd.GetValue(i) ?? DBNull.Value;
                            t.Rows.Add(vals);
                        }
                    } while (rd.NextResult());
                }
            }
            spread.Sheets.Clear();
            foreach (DataTable t in ds.Tables)
            {
                var s = new SheetView(t.TableName) { RowCount = t.Rows.Count, ColumnCount = t.Columns.Count };
                for (int r = 0; r < t.Rows.Count; r++)
                    for (int c = 0; c < t.Columns.Count; c++) { var v = t.Rows[r][c]; if (!(v is DBNull)) s.data.SetValue(r, c, v); }
                spread.Sheets.Add(s);
            }
        }

        static object ReadCell(XElement d)
        {
            if (d == null) return DBNull.Value;
            switch ((string)d.Attribute(ss + "Type"))
            {
                case "Number": return double.Parse(d.Value, CultureInfo.InvariantCulture);
                case "Boolean": return d.Value == "1";
                default: return d.Value.Length == 0 ? (object)DBNull.Value : d.Value;
            }
        }

        // A sheet's layout and values as XML, and back.
        public static string SheetXml(SheetView s)
        {
            var x = new XElement("Sheet", new XAttribute("rows", s.RowCount), new XAttribute("cols", s.ColumnCount), new XAttribute("name", s.SheetName ?? ""));
            for (int c = 0; c < s.ColumnCount; c++)
                x.Add(new XElement("Col", new XAttribute("i", c), new XAttribute("w", s.Columns[c].Width), new XAttribute("v", s.colAxis.Visible(c)), new XAttribute("label", s.Columns[c].Label ?? ""),
                    s.colAxis[c].Style.GetP("CellType") is BaseCellType ct ? new XAttribute("type", ct.GetType().FullName) : null));
            for (int r = 0; r < s.RowCount; r++)
                for (int c = 0; c < s.ColumnCount; c++)
                {
                    var v = s.data.GetValue(r, c);
                    if (v != null) x.Add(new XElement("Cell", new XAttribute("r", r), new XAttribute("c", c), new XAttribute("t", v.GetType().FullName), Convert.ToString(v, CultureInfo.InvariantCulture)));
                }
            return x.ToString();
        }

        public static void LoadSheetXml(SheetView s, string xml)
        {
            var x = XElement.Parse(xml);
            s.RowCount = (int)x.Attribute("rows"); s.ColumnCount = (int)x.Attribute("cols");
            foreach (var c in x.Elements("Col"))
            {
                int i = (int)c.Attribute("i");
                s.Columns[i].Width = (float)c.Attribute("w"); s.Columns[i].Visible = (bool)c.Attribute("v"); s.Columns[i].Label = (string)c.Attribute("label");
                var t = (string)c.Attribute("type");
                if (t != null) s.Columns[i].CellType = (ICellType)Activator.CreateInstance(Type.GetType(t));
            }
            foreach (var c in x.Elements("Cell"))
            {
                var t = Type.GetType((string)c.Attribute("t")) ?? typeof(string);
                object v = c.Value;
                try { v = Convert.ChangeType(c.Value, t, CultureInfo.InvariantCulture); } catch { }
                s.data.SetValue((int)c.Attribute("r"), (int)c.Attribute("c"), v);
            }
        }
    }
}
