// Plain stand-in for the report engines, written from the project's calls: text pages shown on screen, printed through PrintDocument and written as PDF.
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Drawing.Imaging;
using System.Drawing.Printing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;

namespace PlainReport
{
    // Positions and sizes in 1/100 inch from the page's top left corner.
    internal sealed class PlainItem
    {
        public float X, Y, W, H, Size = 8f;
        public string Text;
        public bool Bold, Box;
    }

    internal sealed class PlainPage
    {
        public float Width, Height;
        public readonly List<PlainItem> Items = new List<PlainItem>();
        public PlainPage(bool landscape) { Width = landscape ? 1169 : 827; Height = landscape ? 827 : 1169; }

        public PlainItem Add(float x, float y, float w, float h, string text, float size = 8f, bool bold = false, bool box = false)
        {
            var it = new PlainItem { X = x, Y = y, W = w, H = h, Text = text ?? "", Size = size, Bold = bold, Box = box };
            Items.Add(it);
            return it;
        }
    }

    internal static class PlainPages
    {
        public const float Margin = 40, Line = 16;

        public static string Text(object v)
        {
            if (v == null || v is DBNull) return "";
            if (v is DateTime d) return d.TimeOfDay.Ticks == 0 ? d.ToString("yyyy/MM/dd") : d.ToString("yyyy/MM/dd HH:mm:ss");
            return Convert.ToString(v, CultureInfo.CurrentCulture);
        }

        // Width in 1/100 inch of the text in the bold 8 point font (the widest a cell's text is drawn in).
        static Graphics measure;
        static float TextWidth(string s)
        {
            if (s.Length == 0) return 0;
            if (measure == null) { measure = Graphics.FromImage(new Bitmap(1, 1)); measure.PageUnit = GraphicsUnit.Pixel; }
            return measure.MeasureString(s, GetFont(8, true)).Width;
        }

        // Title and notes head every page; each table follows with its column names and its rows. Columns keep the width
        // of their widest text; those that do not fit beside the others go on further lines of the same record, so every field
        // of a row reaches the page whole.
        public static List<PlainPage> FromTables(string title, IList<string> notes, IList<DataTable> tables, bool landscape)
        {
            var pages = new List<PlainPage>();
            PlainPage page = null;
            float y = 0, bottom = 0, width = 0;
            Action newPage = () =>
            {
                page = new PlainPage(landscape);
                pages.Add(page);
                width = page.Width - 2 * Margin;
                bottom = page.Height - Margin - Line;
                y = Margin;
                page.Add(Margin, y, width, 22, title, 12, true);
                y += 26;
                foreach (var n in notes) { page.Add(Margin, y, width, Line, n); y += Line; }
                y += 6;
            };
            newPage();
            foreach (var t in tables)
            {
                var cols = t.Columns.Cast<DataColumn>().ToList();
                var w = cols.Select(c => Math.Min(width, Math.Max(30f, Math.Max(TextWidth(c.ColumnName), t.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted)
                    .Select(r => TextWidth(Text(r[c]))).DefaultIfEmpty(0).Max())) + 8)).ToList();
                // bands: the columns of each line of a record, in order
                var bands = new List<List<int>>();
                float bx = width;
                for (int i = 0; i < cols.Count; i++)
                {
                    if (bx + w[i] > width + 0.5f) { bands.Add(new List<int>()); bx = 0; }
                    bands[bands.Count - 1].Add(i); bx += w[i];
                }
                float height = bands.Count * Line + (bands.Count > 1 ? 4 : 0);
                Action<Func<int, string>, bool> record = (cell, bold) =>
                {
                    foreach (var band in bands)
                    {
                        float x = Margin;
                        foreach (var i in band) { page.Add(x, y, w[i], Line, cell(i), 8, bold, true); x += w[i]; }
                        y += Line;
                    }
                    if (bands.Count > 1) y += 4;
                };
                if (y + Line + 2 * height > bottom) newPage();
                if (tables.Count > 1) { page.Add(Margin, y, width, Line, t.TableName, 9, true); y += Line + 2; }
                record(i => cols[i].ColumnName, true);
                foreach (DataRow r in t.Rows)
                {
                    if (r.RowState == DataRowState.Deleted) continue;
                    if (y + height > bottom) { newPage(); record(i => cols[i].ColumnName, true); }
                    record(i => Text(r[cols[i]]), false);
                }
                y += Line;
            }
            for (int i = 0; i < pages.Count; i++)
                pages[i].Add(Margin, pages[i].Height - Margin - Line + 4, pages[i].Width - 2 * Margin, Line, (i + 1) + " / " + pages.Count);
            return pages;
        }

        static string family;
        static readonly Dictionary<string, Font> fonts = new Dictionary<string, Font>();

        static Font GetFont(float size, bool bold)
        {
            if (family == null)
            {
                var names = FontFamily.Families.Select(f => f.Name).ToList();
                family = new[] { "MS Gothic", "ＭＳ ゴシック" }.FirstOrDefault(names.Contains) ?? FontFamily.GenericSansSerif.Name;
            }
            string key = size + (bold ? "b" : "");
            if (!fonts.TryGetValue(key, out var f))
                fonts[key] = f = new Font(family, size * 100f / 72f, bold ? FontStyle.Bold : FontStyle.Regular, GraphicsUnit.World);
            return f;
        }

        // Draws in world units of 1/100 inch: a printer's page units, or a screen or bitmap after a scale transform.
        // Text is cut to its box and drawn at a point: Mono's printing drops clipped text and text drawn into a rectangle.
        public static void Draw(Graphics g, PlainPage p)
        {
            foreach (var it in p.Items)
            {
                if (it.Box) g.DrawRectangle(Pens.Gray, it.X, it.Y, it.W, it.H);
                if (it.Text.Length == 0) continue;
                var f = GetFont(it.Size, it.Bold);
                string text = it.Text;
                float avail = it.W - 3, w = g.MeasureString(text, f).Width;
                if (w > avail)
                {
                    text = text.Substring(0, Math.Max(0, (int)(text.Length * avail / w)));
                    while (text.Length > 0 && g.MeasureString(text, f).Width > avail) text = text.Substring(0, text.Length - 1);
                }
                g.DrawString(text, f, Brushes.Black, it.X + 1, it.Y + (it.H - f.GetHeight(g)) / 2);
            }
        }

        // Prints pages from..to (1-based; 0 for all) through PrintDocument on the named printer, or the default one.
        public static void Print(IList<PlainPage> pages, string printer, int copies, bool collate, int from, int to, string docName)
        {
            int first = from <= 0 ? 1 : from, last = to <= 0 || to > pages.Count ? pages.Count : to;
            if (first > last) return;
            using (var doc = new PrintDocument())
            {
                doc.DocumentName = docName;
                doc.PrintController = new StandardPrintController();
                if (!string.IsNullOrEmpty(printer)) doc.PrinterSettings.PrinterName = printer;
                doc.PrinterSettings.Copies = (short)Math.Max(1, copies);
                doc.PrinterSettings.Collate = collate;
                doc.DefaultPageSettings.Landscape = pages[first - 1].Width > pages[first - 1].Height;
                int i = first - 1;
                doc.PrintPage += (s, e) =>
                {
                    // Points scaled to 1/100 inch: Mono's printing places text and lines alike only in this unit.
                    e.Graphics.PageUnit = GraphicsUnit.Point;
                    e.Graphics.ScaleTransform(0.72f, 0.72f);
                    Draw(e.Graphics, pages[i]);
                    i++;
                    e.HasMorePages = i < last;
                };
                doc.Print();
            }
        }

        // A PDF of one JPEG picture per page, with the page's text laid over it invisibly so that it can be searched and copied.
        public static void WritePdf(IList<PlainPage> pages, string path)
        {
            var ms = new MemoryStream();
            var offsets = new List<long>();
            Action<string> raw = s => { var b = Encoding.ASCII.GetBytes(s); ms.Write(b, 0, b.Length); };
            Action<int, string, byte[]> obj = (n, dict, stream) =>
            {
                while (offsets.Count < n) offsets.Add(0);
                offsets[n - 1] = ms.Position;
                raw(n + " 0 obj\n" + dict);
                if (stream != null) { raw("\nstream\n"); ms.Write(stream, 0, stream.Length); raw("\nendstream"); }
                raw("\nendobj\n");
            };
            raw("%PDF-1.4\n");
            var kids = string.Join(" ", pages.Select((p, i) => (7 + 3 * i) + " 0 R"));
            obj(1, "<< /Type /Catalog /Pages 2 0 R >>", null);
            obj(2, "<< /Type /Pages /Count " + pages.Count + " /Kids [" + kids + "] >>", null);
            obj(3, "<< /Type /Font /Subtype /Type0 /BaseFont /PlainGothic /Encoding /Identity-H /DescendantFonts [4 0 R] /ToUnicode 5 0 R >>", null);
            obj(4, "<< /Type /Font /Subtype /CIDFontType2 /BaseFont /PlainGothic /CIDSystemInfo << /Registry (Adobe) /Ordering (Identity) /Supplement 0 >> /FontDescriptor 6 0 R /DW 1000 /CIDToGIDMap /Identity >>", null);
            var cmap = new StringBuilder("/CIDInit /ProcSet findresource begin\n12 dict begin\nbegincmap\n/CIDSystemInfo << /Registry (Adobe) /Ordering (UCS) /Supplement 0 >> def\n/CMapName /Adobe-Identity-UCS def\n/CMapType 2 def\n1 begincodespacerange\n<0000> <FFFF>\nendcodespacerange\n");
            for (int hi = 0; hi < 256; hi += 100)
            {
                int n = Math.Min(100, 256 - hi);
                cmap.Append(n + " beginbfrange\n");
                for (int k = hi; k < hi + n; k++) cmap.AppendFormat("<{0:X2}00> <{0:X2}FF> <{0:X2}00>\n", k);
                cmap.Append("endbfrange\n");
            }
            cmap.Append("endcmap\nCMapName currentdict /CMap defineresource pop\nend\nend");
            var cmapBytes = Encoding.ASCII.GetBytes(cmap.ToString());
            obj(5, "<< /Length " + cmapBytes.Length + " >>", cmapBytes);
            obj(6, "<< /Type /FontDescriptor /FontName /PlainGothic /Flags 4 /FontBBox [0 -200 1000 900] /ItalicAngle 0 /Ascent 880 /Descent -120 /CapHeight 700 /StemV 80 >>", null);
            const float dpi = 150f;
            for (int i = 0; i < pages.Count; i++)
            {
                var p = pages[i];
                float pw = p.Width * 0.72f, ph = p.Height * 0.72f;
                byte[] jpeg;
                int bw = (int)(p.Width * dpi / 100), bh = (int)(p.Height * dpi / 100);
                using (var bmp = new Bitmap(bw, bh))
                {
                    using (var g = Graphics.FromImage(bmp))
                    {
                        g.Clear(Color.White);
                        g.PageUnit = GraphicsUnit.Pixel;
                        g.ScaleTransform(dpi / 100, dpi / 100);
                        Draw(g, p);
                    }
                    var js = new MemoryStream();
                    bmp.Save(js, ImageFormat.Jpeg);
                    jpeg = js.ToArray();
                }
                var c = new StringBuilder();
                c.AppendFormat(CultureInfo.InvariantCulture, "q {0:0.##} 0 0 {1:0.##} 0 0 cm /Im0 Do Q\nBT 3 Tr\n", pw, ph);
                foreach (var it in p.Items.Where(t => t.Text.Length > 0))
                {
                    float size = it.Size, x = (it.X + 2) * 0.72f, y = ph - (it.Y + it.H / 2) * 0.72f - size * 0.35f;
                    float scale = Math.Min(100f, 100f * Math.Max(1f, it.W * 0.72f - 2) / (it.Text.Length * size));
                    c.AppendFormat(CultureInfo.InvariantCulture, "/F1 {0:0.##} Tf {1:0.##} Tz 1 0 0 1 {2:0.##} {3:0.##} Tm <", size, scale, x, y);
                    foreach (char ch in it.Text) c.Append(((int)ch).ToString("X4"));
                    c.Append("> Tj\n");
                }
                c.Append("ET");
                var content = Encoding.ASCII.GetBytes(c.ToString());
                int n = 7 + 3 * i;
                obj(n, string.Format(CultureInfo.InvariantCulture, "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 {0:0.##} {1:0.##}] /Contents {2} 0 R /Resources << /Font << /F1 3 0 R >> /XObject << /Im0 {3} 0 R >> >> >>", pw, ph, n + 1, n + 2), null);
                obj(n + 1, "<< /Length " + content.Length + " >>", content);
                obj(n + 2, "<< /Type /XObject /Subtype /Image /Width " + bw + " /Height " + bh + " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length " + jpeg.Length + " >>", jpeg);
            }
            long xref = ms.Position;
            raw("xref\n0 " + (offsets.Count + 1) + "\n0000000000 65535 f \n");
            foreach (var o in offsets) raw(o.ToString("D10") + " 00000 n \n");
            raw("trailer\n<< /Size " + (offsets.Count + 1) + " /Root 1 0 R >>\nstartxref\n" + xref + "\n%%EOF\n");
            File.WriteAllBytes(path, ms.ToArray());
        }

        public static void WriteCsv(IList<DataTable> tables, string path)
        {
            var sb = new StringBuilder();
            Func<string, string> q = s => s.IndexOfAny(new[] { ',', '"', '\r', '\n' }) >= 0 ? "\"" + s.Replace("\"", "\"\"") + "\"" : s;
            foreach (var t in tables)
            {
                sb.AppendLine(string.Join(",", t.Columns.Cast<DataColumn>().Select(c => q(c.ColumnName))));
                foreach (DataRow r in t.Rows)
                    if (r.RowState != DataRowState.Deleted) sb.AppendLine(string.Join(",", t.Columns.Cast<DataColumn>().Select(c => q(Text(r[c])))));
            }
            File.WriteAllText(path, sb.ToString(), Encoding.GetEncoding(932));
        }
    }

    // Shows one page at a time, scrolled, at a zoom in percent (1: page width, 2: whole page).
    internal sealed class PagePanel : Panel
    {
        sealed class Canvas : Control
        {
            public PlainPage Page;
            public float Scale = 1f;
            public Canvas() { DoubleBuffered = true; BackColor = Color.White; }
            protected override void OnPaint(PaintEventArgs e)
            {
                if (Page == null) return;
                e.Graphics.PageUnit = GraphicsUnit.Pixel;
                e.Graphics.ScaleTransform(Scale, Scale);
                PlainPages.Draw(e.Graphics, Page);
            }
        }

        readonly Canvas canvas = new Canvas();
        IList<PlainPage> pages = new List<PlainPage>();
        int zoom = 100;

        public PagePanel()
        {
            AutoScroll = true;
            BackColor = Color.DarkGray;
            Dock = DockStyle.Fill;
            Controls.Add(canvas);
        }

        public int PageCount => pages.Count;
        public int PageNo { get; private set; }

        public IList<PlainPage> Pages
        {
            get => pages;
            set { pages = value ?? new List<PlainPage>(); PageNo = pages.Count > 0 ? 1 : 0; Layout2(); }
        }

        public void ShowPage(int n)
        {
            if (pages.Count == 0) return;
            PageNo = Math.Max(1, Math.Min(pages.Count, n));
            AutoScrollPosition = Point.Empty;
            Layout2();
        }

        public void SetZoom(int percent) { zoom = percent; Layout2(); }

        protected override void OnResize(EventArgs e) { base.OnResize(e); Layout2(); }

        void Layout2()
        {
            var p = PageNo > 0 ? pages[PageNo - 1] : null;
            canvas.Page = p;
            canvas.Visible = p != null;
            if (p == null) return;
            float dpi, s;
            using (var g = CreateGraphics()) dpi = g.DpiX;
            float perUnit = dpi / 100f;
            if (zoom == 1) s = (ClientSize.Width - 24) / p.Width;
            else if (zoom == 2) s = Math.Min((ClientSize.Width - 24) / p.Width, (ClientSize.Height - 24) / p.Height);
            else s = perUnit * Math.Max(10, zoom) / 100f;
            canvas.Scale = Math.Max(0.05f, s);
            canvas.Size = new Size((int)(p.Width * canvas.Scale), (int)(p.Height * canvas.Scale));
            canvas.Location = new Point(Math.Max(8, (ClientSize.Width - canvas.Width) / 2) + AutoScrollPosition.X, 8 + AutoScrollPosition.Y);
            AutoScrollMinSize = new Size(canvas.Width + 16, canvas.Height + 16);
            canvas.Invalidate();
        }
    }
}
