// Plain stand-in for the slip renderer, written from mod_den's calls: it prints the slip's fields as plain text lines through PrintDocument.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.Windows.Forms;

namespace DENPRINT
{
    public class DENPRINT : IDisposable
    {
        public bool Fixmode { get; set; }
        public bool DMPrintFlg { get; set; }
        public Font DmFont1 { get; set; }
        public Font DmFont2 { get; set; }
        public Font DmFont3 { get; set; }
        public Font DmFont4 { get; set; }
        public string DmTitle1 { get; set; }
        public string DmTitle2 { get; set; }
        public string DmTitle3 { get; set; }
        public string DmTitle4 { get; set; }
        public decimal Dmx { get; set; }
        public decimal Dmy { get; set; }
        public decimal DmYmargin { get; set; }
        public decimal DmYmargin2 { get; set; }
        public decimal DmYmargin3 { get; set; }
        public string OriginalAdd { get; set; }
        public bool CustBarcodeFlg { get; set; }
        public bool g_tategaki { get; set; }

        public string keisyo { get; set; }
        public string denban { get; set; }
        public long taxamount { get; set; }
        public string totalamount { get; set; }
        public DateTime SeikyuDt { get; set; }
        public string siharaiKigen { get; set; }
        public string TuusinRan { get; set; }
        public string soryo { get; set; }
        public string nosi { get; set; }
        public string tutis { get; set; }
        public string hin2 { get; set; }
        public string hin3 { get; set; }
        public string kosu2 { get; set; }
        public string kosu3 { get; set; }
        public string hin_bun1 { get; set; }
        public string hin_bun2 { get; set; }
        public string hin_bun3 { get; set; }
        public string amount1 { get; set; }
        public string amount2 { get; set; }
        public string amount3 { get; set; }
        public string syohinsize { get; set; }
        public string coolchoice { get; set; }
        public string yoteinen { get; set; }
        public string yoteituki { get; set; }
        public string yoteihi { get; set; }
        public string yoteij { get; set; }
        public string kouza { get; set; }
        public string kouza2 { get; set; }
        public string koza_kbn { get; set; }
        public string bank_cd { get; set; }
        public string bank_kbn { get; set; }
        public string bank_name { get; set; }
        public string bank_koza_no { get; set; }
        public string bank_siten_cd { get; set; }
        public string bank_siten_name { get; set; }
        public string bank_yutyo_kbn { get; set; }
        public string yubinaccount_no { get; set; }
        public string yubinmeiginame { get; set; }
        public string yubinmeiginame2 { get; set; }
        public string dai_name { get; set; }
        public string dai_tel { get; set; }
        public string dai_yubin { get; set; }
        public string dai_add1 { get; set; }
        public string dai_add2 { get; set; }
        public string dai_add3 { get; set; }
        public string dai_koza_name { get; set; }
        public string ComName_BETUMEI1 { get; set; }
        public string ComName_BETUMEI2 { get; set; }
        public string ComName_BETUMEI3 { get; set; }

        // The document of the last slip; in fix mode it is built but not printed, for the caller's preview.
        public PrintDocument prd_PRD { get; private set; }

        readonly List<string> lines = new List<string>();
        float offsetX, offsetY;
        int pagesLeft;

        // Arguments 7-13 and 14-20 are the two address blocks (one empty on single-address slips);
        // flag "1" prints the sender block of arguments 33-37.
        public string DenpyoPrint(decimal dentype_no, string printerName, string paperName, string maisu, decimal x, decimal y,
            string id1, string name1, string zip1, string add1, string add2, string yagou1, string tel1,
            string id2, string name2, string zip2, string add3, string add4, string yagou2, string tel2,
            string memo, string hinmei, string suryo, string juryo, string kiboyear, string kibomonth, string kiboday,
            string lcd, string rcd, string kikaku, string tanka, string flag,
            string daihyoname, string companyname, string comzip, string comaddress, string comtel, bool previewflg)
        {
            lines.Clear();
            lines.Add("送り状 " + dentype_no);
            if (DMPrintFlg)
                foreach (var t in new[] { DmTitle1, DmTitle2, DmTitle3, DmTitle4 })
                    Add("", t);
            Block("宛名1", id1, name1, zip1, add1, add2, yagou1, tel1);
            Block("宛名2", id2, name2, zip2, add3, add4, yagou2, tel2);
            Add("品名", hinmei); Add("個数", suryo); Add("重量", juryo); Add("規格", kikaku); Add("単価", tanka);
            Add("品名2", hin2); Add("個数2", kosu2); Add("品名3", hin3); Add("個数3", kosu3);
            Add("品分類", Join(hin_bun1, hin_bun2, hin_bun3));
            Add("金額", Join(amount1, amount2, amount3));
            Add("合計", totalamount); if (taxamount != 0) Add("税", taxamount.ToString());
            Add("送料", soryo); Add("記事", memo); Add("のし", nosi); Add("通知", tutis);
            Add("受付日", JoinSep("/", kiboyear, kibomonth, kiboday));
            Add("予定日", JoinSep("/", yoteinen, yoteituki, yoteihi)); Add("時間帯", yoteij);
            Add("発店", lcd); Add("着店", rcd); Add("伝票番号", denban);
            Add("サイズ", syohinsize); Add("クール", coolchoice == "0" ? "" : coolchoice);
            if (SeikyuDt != DateTime.MinValue) Add("請求日", SeikyuDt.ToString("yyyy/MM/dd"));
            Add("支払期限", siharaiKigen); Add("通信欄", TuusinRan);
            Add("口座", Join(kouza, kouza2, yubinmeiginame, yubinmeiginame2));
            Add("銀行", Join(bank_name, bank_siten_name, bank_koza_no));
            Add("代理", Join(dai_name, dai_tel, dai_add1 + dai_add2 + dai_add3));
            if (flag == "1")
            {
                Add("発送元", companyname); Add("", daihyoname); Add("〒", comzip); Add("", comaddress); Add("TEL", comtel);
                Add("", Join(ComName_BETUMEI1, ComName_BETUMEI2, ComName_BETUMEI3));
            }

            int copies;
            if (!int.TryParse(maisu, out copies) || copies < 1) copies = 1;
            offsetX = (float)x / 0.254f;
            offsetY = (float)y / 0.254f;

            var doc = new PrintDocument { DocumentName = "送り状 " + dentype_no };
            if (!string.IsNullOrEmpty(printerName)) doc.PrinterSettings.PrinterName = printerName;
            if (!doc.PrinterSettings.IsValid) return "プリンタが見つかりません: " + printerName;
            foreach (PaperSize ps in doc.PrinterSettings.PaperSizes)
                if (ps.PaperName == paperName) doc.DefaultPageSettings.PaperSize = ps;
            doc.BeginPrint += (s, e) => pagesLeft = copies;
            doc.PrintPage += PrintPage;
            prd_PRD?.Dispose();
            prd_PRD = doc;
            if (Fixmode) return "ok";

            try
            {
                if (previewflg)
                    using (var dlg = new PrintPreviewDialog { Document = doc, Width = 800, Height = 900 })
                        dlg.ShowDialog();
                else
                    doc.Print();
            }
            catch (Exception ex)
            {
                return ex.Message;
            }
            return "ok";
        }

        void Block(string title, string id, string name, string zip, string addA, string addB, string yagou, string tel)
        {
            if (string.IsNullOrEmpty(Join(id, name, zip, addA, addB, yagou, tel))) return;
            lines.Add(string.IsNullOrEmpty(id) ? title : title + ": " + id);
            Add("〒", zip);
            Add("", addA); Add("", addB); Add("", yagou);
            Add("", string.IsNullOrEmpty(name) ? "" : name + (keisyo ?? ""));
            Add("TEL", tel);
        }

        void Add(string label, string value)
        {
            if (string.IsNullOrEmpty(value) || value.Trim() == "") return;
            lines.Add(label == "" ? "    " + value : label + ": " + value);
        }

        static string Join(params string[] parts) => JoinSep(" ", parts);

        static string JoinSep(string sep, params string[] parts)
        {
            var list = new List<string>();
            foreach (var p in parts) if (!string.IsNullOrEmpty(p) && p.Trim() != "") list.Add(p.Trim());
            return string.Join(sep, list);
        }

        void PrintPage(object sender, PrintPageEventArgs e)
        {
            using (var font = new Font(FontFamily.GenericSansSerif, 10f))
            {
                float top = e.MarginBounds.Top + offsetY, left = e.MarginBounds.Left + offsetX;
                float step = font.GetHeight(e.Graphics) + 2;
                foreach (var line in lines)
                {
                    e.Graphics.DrawString(line, font, Brushes.Black, left, top);
                    top += step;
                }
            }
            pagesLeft--;
            e.HasMorePages = pagesLeft > 0;
        }

        public void Dispose()
        {
            if (!Fixmode) prd_PRD?.Dispose();
        }
    }
}
