// Stand-in for the carrier's SOAP tracking service (provideXMLTraceService): checks members from <data>/members.txt and answers parcels from <data>/parcels.txt.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Xml.Linq;

class Program
{
    static string data;

    static int Main(string[] args)
    {
        int port = 8081;
        for (int i = 0; i + 1 < args.Length; i += 2)
        {
            if (args[i] == "--port") port = int.Parse(args[i + 1]);
            if (args[i] == "--data") data = args[i + 1];
        }
        if (data == null) { Console.Error.WriteLine("usage: yamato --port P --data DIR"); return 2; }
        Directory.CreateDirectory(data);
        var l = new HttpListener();
        l.Prefixes.Add("http://127.0.0.1:" + port + "/");
        l.Start();
        Console.WriteLine("yamato on 127.0.0.1:" + port);
        while (true)
        {
            var ctx = l.GetContext();
            string body;
            using (var r = new StreamReader(ctx.Request.InputStream, Encoding.UTF8)) body = r.ReadToEnd();
            string reply;
            try { reply = Envelope(Answer(Request(body))); ctx.Response.StatusCode = 200; }
            catch (Exception ex) { reply = Fault(ex.Message); ctx.Response.StatusCode = 500; }
            var b = Encoding.UTF8.GetBytes(reply);
            ctx.Response.ContentType = "text/xml; charset=utf-8";
            ctx.Response.OutputStream.Write(b, 0, b.Length);
            ctx.Response.Close();
        }
    }

    // The request XML string carried in the call's requestXML part.
    static string Request(string soap)
    {
        var part = XDocument.Parse(soap).Descendants().FirstOrDefault(e => e.Name.LocalName == "requestXML");
        if (part == null) throw new InvalidDataException("no requestXML");
        return part.Value;
    }

    static string Answer(string request)
    {
        XElement req;
        try { req = XElement.Parse(request); }
        catch (Exception) { return Result("51", null); }
        string id = (string)req.Descendants("顧客コード").FirstOrDefault() ?? "";
        string eda = (string)req.Descendants("顧客コード枝番").FirstOrDefault() ?? "";
        string pass = (string)req.Descendants("パスワード").FirstOrDefault() ?? "";
        if (id == "" || pass == "") return Result("51", null);
        if (!Lines("members.txt").Any(m => m.Length >= 3 && m[0] == id && m[1] == eda && m[2] == pass)) return Result("05", null);
        var nos = req.Descendants("伝票番号").Select(e => e.Value).ToList();
        if (nos.Count == 0) return Result("09", null);
        if (nos.Count > 20) return Result("08", null);
        var parcels = Lines("parcels.txt").Where(p => p.Length >= 3).ToList();
        var found = new List<XElement>();
        foreach (var no in nos)
        {
            var p = parcels.LastOrDefault(x => x[0] == no);
            if (p == null) continue;
            found.Add(new XElement("宅急便データ",
                new XElement("問い合わせ情報",
                    new XElement("商品情報", new XElement("伝票番号", no), new XElement("最新ステータス", p[1])),
                    new XElement("発送店情報", new XElement("宅急便情報", new XElement("作業日付", p[2]))))));
        }
        return Result("00", found);
    }

    // Each line of a data file split at tabs.
    static IEnumerable<string[]> Lines(string name)
    {
        string file = Path.Combine(data, name);
        if (!File.Exists(file)) return new string[0][];
        return File.ReadAllLines(file, Encoding.UTF8).Where(s => s.Trim() != "").Select(s => s.Split('\t')).ToArray();
    }

    static string Result(string code, List<XElement> parcels)
    {
        var x = new XElement("問合せ結果", new XElement("基本情報", new XElement("エラーコード", code)));
        if (parcels != null) x.Add(parcels);
        return "<?xml version=\"1.0\" encoding=\"utf-8\"?>" + x.ToString(SaveOptions.DisableFormatting);
    }

    static string Envelope(string result)
    {
        XNamespace soap = "http://schemas.xmlsoap.org/soap/envelope/", xsi = "http://www.w3.org/2001/XMLSchema-instance", ns = "http://10.208.22.160/consistent2/cts";
        var x = new XElement(soap + "Envelope",
            new XAttribute(XNamespace.Xmlns + "soapenv", soap), new XAttribute(XNamespace.Xmlns + "xsi", xsi), new XAttribute(XNamespace.Xmlns + "xsd", "http://www.w3.org/2001/XMLSchema"),
            new XElement(soap + "Body", new XAttribute(soap + "encodingStyle", "http://schemas.xmlsoap.org/soap/encoding/"),
                new XElement(ns + "provideXMLTraceServiceResponse", new XAttribute(XNamespace.Xmlns + "ns1", ns),
                    new XElement("provideXMLTraceServiceReturn", new XAttribute(xsi + "type", "xsd:string"), result))));
        return "<?xml version=\"1.0\" encoding=\"utf-8\"?>" + x.ToString(SaveOptions.DisableFormatting);
    }

    static string Fault(string message)
    {
        XNamespace soap = "http://schemas.xmlsoap.org/soap/envelope/";
        return new XElement(soap + "Envelope", new XElement(soap + "Body", new XElement(soap + "Fault",
            new XElement("faultcode", "soapenv:Server"), new XElement("faultstring", message)))).ToString();
    }
}
