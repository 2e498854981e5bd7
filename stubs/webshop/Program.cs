// Stand-in for the web shop's PHP endpoints: get*.php answer from <data>/<name>.xml, upd*.php (and a get*.php given another kbn) keep what is posted under <data>/<name>/<kbn>.xml and answer ids.
using System;
using System.Collections.Specialized;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Web;
using System.Xml.Linq;

class Program
{
    static string data, user, pass;
    static int nextId = 1;

    static int Main(string[] args)
    {
        int port = 8080;
        for (int i = 0; i + 1 < args.Length; i += 2)
        {
            if (args[i] == "--port") port = int.Parse(args[i + 1]);
            if (args[i] == "--data") data = args[i + 1];
            if (args[i] == "--user") user = args[i + 1];
            if (args[i] == "--pass") pass = args[i + 1];
        }
        if (data == null || user == null) { Console.Error.WriteLine("usage: webshop --port P --data DIR --user ID --pass PW"); return 2; }
        Directory.CreateDirectory(data);
        var l = new HttpListener();
        l.Prefixes.Add("http://127.0.0.1:" + port + "/");
        l.Start();
        Console.WriteLine("webshop on 127.0.0.1:" + port);
        while (true)
        {
            var ctx = l.GetContext();
            string reply;
            try { reply = Handle(ctx.Request); ctx.Response.StatusCode = 200; }
            catch (UnauthorizedAccessException) { reply = "<result>login error</result>"; ctx.Response.StatusCode = 403; }
            catch (Exception ex) { reply = "<result>" + System.Security.SecurityElement.Escape(ex.Message) + "</result>"; ctx.Response.StatusCode = 500; }
            var b = Encoding.UTF8.GetBytes(reply);
            ctx.Response.ContentType = "text/xml; charset=utf-8";
            ctx.Response.OutputStream.Write(b, 0, b.Length);
            ctx.Response.Close();
        }
    }

    static string Handle(HttpListenerRequest req)
    {
        string name = Path.GetFileNameWithoutExtension(req.Url.AbsolutePath);
        byte[] body;
        using (var ms = new MemoryStream()) { req.InputStream.CopyTo(ms); body = ms.ToArray(); }
        if ((req.ContentType ?? "").StartsWith("multipart/form-data"))
            return SaveImages(name, req.ContentType, body);
        NameValueCollection f = HttpUtility.ParseQueryString(Encoding.ASCII.GetString(body), Encoding.UTF8);
        if (f["log"] != user || f["pwd"] != pass) throw new UnauthorizedAccessException();
        string kbn = f["kbn"] ?? "";
        if (name.StartsWith("get") && (kbn == "" || kbn == name))
        {
            string file = Path.Combine(data, name + ".xml");
            return File.Exists(file) ? File.ReadAllText(file) : "<items></items>";
        }
        string dir = Path.Combine(data, name);
        Directory.CreateDirectory(dir);
        File.WriteAllText(Path.Combine(dir, kbn + ".xml"), f["xml"] ?? "");
        return Answer(f["xml"] ?? "", name == "updSoryo", kbn.EndsWith("del") || kbn == "delete");
    }

    // Every posted record holding an id gets the shop's id back: <rec><id/><postid/></rec>, or <rec><localid/><id/><result/></rec> for shipping tables (keyed by their localid); a delete answers "ok".
    static string Answer(string xml, bool soryo, bool delete)
    {
        var sb = new StringBuilder("<result>");
        if (xml.Trim() != "")
        {
            foreach (var rec in XDocument.Parse(xml).Descendants().Where(e => e.Element("id") != null))
            {
                string id = rec.Element("id").Value;
                string post = soryo ? id : rec.Element("postid")?.Value;
                if (string.IsNullOrEmpty(post) || post == "0" || post == "none") post = (nextId++).ToString();
                string n = rec.Name.LocalName;
                if (soryo) sb.Append("<" + n + "><localid>" + rec.Element("localid")?.Value + "</localid><id>" + post + "</id><result>" + (delete ? "ok" : "OK") + "</result></" + n + ">");
                else sb.Append("<" + n + "><id>" + id + "</id><postid>" + (delete ? "ok" : post) + "</postid></" + n + ">");
            }
        }
        return sb.Append("</result>").ToString();
    }

    static string SaveImages(string name, string contentType, byte[] body)
    {
        string boundary = "--" + contentType.Substring(contentType.IndexOf("boundary=") + 9);
        var latin = Encoding.GetEncoding("ISO-8859-1");
        string text = latin.GetString(body);
        string dir = Path.Combine(data, name, "images");
        Directory.CreateDirectory(dir);
        int count = 0;
        foreach (string part in text.Split(new[] { boundary }, StringSplitOptions.None))
        {
            int h = part.IndexOf("\r\n\r\n");
            if (h < 0) continue;
            string head = Encoding.UTF8.GetString(latin.GetBytes(part.Substring(0, h)));
            int fn = head.IndexOf("filename=\"");
            if (fn < 0) continue;
            string file = head.Substring(fn + 10, head.IndexOf('"', fn + 10) - fn - 10);
            string content = part.Substring(h + 4);
            if (content.EndsWith("\r\n")) content = content.Substring(0, content.Length - 2);
            File.WriteAllBytes(Path.Combine(dir, Path.GetFileName(file)), latin.GetBytes(content));
            count++;
        }
        return "<result>" + count + "</result>";
    }
}
