// Stand-in mail server: SMTP and POP3 on 127.0.0.1; what is sent by SMTP is kept in the data folder and read back by POP3.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using System.Threading.Tasks;

static class MailServer
{
    static readonly Encoding Raw = Encoding.Latin1;
    static string dataFolder;
    static int counter;
    static readonly object storeLock = new object();

    static int Main(string[] args)
    {
        int smtpPort = 10025, pop3Port = 10110;
        dataFolder = "maildata";
        for (int i = 0; i + 1 < args.Length; i += 2)
        {
            switch (args[i])
            {
                case "--smtp": smtpPort = int.Parse(args[i + 1]); break;
                case "--pop3": pop3Port = int.Parse(args[i + 1]); break;
                case "--data": dataFolder = args[i + 1]; break;
            }
        }
        Directory.CreateDirectory(dataFolder);
        var smtp = new TcpListener(IPAddress.Loopback, smtpPort);
        var pop3 = new TcpListener(IPAddress.Loopback, pop3Port);
        smtp.Start();
        pop3.Start();
        Task.Run(() => Accept(smtp, Smtp));
        Task.Run(() => Accept(pop3, Pop3));
        Console.WriteLine("listening");
        Thread.Sleep(Timeout.Infinite);
        return 0;
    }

    static void Accept(TcpListener listener, Action<Session> handler)
    {
        while (true)
        {
            TcpClient client = listener.AcceptTcpClient();
            Task.Run(() =>
            {
                using (client)
                {
                    try { handler(new Session(client.GetStream())); }
                    catch (IOException) { }
                }
            });
        }
    }

    class Session
    {
        readonly NetworkStream stream;
        public Session(NetworkStream stream) { this.stream = stream; }

        public void Send(string line)
        {
            byte[] data = Raw.GetBytes(line + "\r\n");
            stream.Write(data, 0, data.Length);
        }

        public void SendRaw(byte[] data) { stream.Write(data, 0, data.Length); }

        public string ReadLine()
        {
            var line = new MemoryStream();
            while (true)
            {
                int b = stream.ReadByte();
                if (b < 0) return null;
                if (b == '\n')
                {
                    byte[] bytes = line.ToArray();
                    int length = bytes.Length > 0 && bytes[^1] == '\r' ? bytes.Length - 1 : bytes.Length;
                    return Raw.GetString(bytes, 0, length);
                }
                line.WriteByte((byte)b);
            }
        }
    }

    static void Smtp(Session s)
    {
        string from = null;
        var to = new List<string>();
        s.Send("220 localhost ESMTP ready");
        while (true)
        {
            string line = s.ReadLine();
            if (line == null) return;
            string verb = line.Split(' ')[0].ToUpperInvariant();
            switch (verb)
            {
                case "EHLO":
                    s.Send("250-localhost");
                    s.Send("250-AUTH PLAIN LOGIN CRAM-MD5");
                    s.Send("250 8BITMIME");
                    break;
                case "HELO":
                    s.Send("250 localhost");
                    break;
                case "AUTH":
                    Auth(s, line);
                    break;
                case "MAIL":
                    from = Address(line);
                    to.Clear();
                    s.Send("250 OK");
                    break;
                case "RCPT":
                    if (from == null) { s.Send("503 MAIL first"); break; }
                    to.Add(Address(line));
                    s.Send("250 OK");
                    break;
                case "DATA":
                    if (to.Count == 0) { s.Send("503 RCPT first"); break; }
                    s.Send("354 End data with <CR><LF>.<CR><LF>");
                    var message = new StringBuilder();
                    while (true)
                    {
                        string data = s.ReadLine();
                        if (data == null) return;
                        if (data == ".") break;
                        message.Append(data.StartsWith("..") ? data.Substring(1) : data).Append("\r\n");
                    }
                    Store(from, to, message.ToString());
                    from = null;
                    to.Clear();
                    s.Send("250 OK queued");
                    break;
                case "RSET":
                    from = null;
                    to.Clear();
                    s.Send("250 OK");
                    break;
                case "NOOP":
                    s.Send("250 OK");
                    break;
                case "QUIT":
                    s.Send("221 Bye");
                    return;
                default:
                    s.Send("502 Command not implemented");
                    break;
            }
        }
    }

    static void Auth(Session s, string line)
    {
        string[] words = line.Split(' ');
        string mechanism = words.Length > 1 ? words[1].ToUpperInvariant() : "";
        switch (mechanism)
        {
            case "PLAIN":
                if (words.Length < 3) { s.Send("334 "); if (s.ReadLine() == null) return; }
                s.Send("235 Authentication successful");
                break;
            case "LOGIN":
                s.Send("334 " + Convert.ToBase64String(Encoding.ASCII.GetBytes("Username:")));
                if (s.ReadLine() == null) return;
                s.Send("334 " + Convert.ToBase64String(Encoding.ASCII.GetBytes("Password:")));
                if (s.ReadLine() == null) return;
                s.Send("235 Authentication successful");
                break;
            case "CRAM-MD5":
                string challenge = "<" + Environment.TickCount64 + "@localhost>";
                s.Send("334 " + Convert.ToBase64String(Encoding.ASCII.GetBytes(challenge)));
                if (s.ReadLine() == null) return;
                s.Send("235 Authentication successful");
                break;
            default:
                s.Send("504 Unrecognized authentication type");
                break;
        }
    }

    static string Address(string line)
    {
        int start = line.IndexOf('<'), end = line.IndexOf('>');
        if (start >= 0 && end > start) return line.Substring(start + 1, end - start - 1);
        int colon = line.IndexOf(':');
        return colon >= 0 ? line.Substring(colon + 1).Trim() : "";
    }

    static void Store(string from, List<string> to, string message)
    {
        lock (storeLock)
        {
            string name = DateTime.Now.ToString("yyyyMMddHHmmssfff") + "-" + (++counter) + ".eml";
            string envelope = "Return-Path: <" + from + ">\r\n" + "X-Original-To: " + string.Join(", ", to) + "\r\n";
            File.WriteAllBytes(Path.Combine(dataFolder, name), Raw.GetBytes(envelope + message));
        }
    }

    static void Pop3(Session s)
    {
        s.Send("+OK POP3 ready");
        string user = null;
        bool loggedOn = false;
        List<string> files = null;
        var deleted = new HashSet<int>();
        while (true)
        {
            string line = s.ReadLine();
            if (line == null) return;
            string[] words = line.Split(' ', StringSplitOptions.RemoveEmptyEntries);
            string verb = words.Length > 0 ? words[0].ToUpperInvariant() : "";
            if (!loggedOn && verb != "USER" && verb != "PASS" && verb != "QUIT" && verb != "CAPA")
            {
                s.Send("-ERR not logged on");
                continue;
            }
            int number = words.Length > 1 && int.TryParse(words[1], out int n) ? n : 0;
            bool valid = files != null && number >= 1 && number <= files.Count && !deleted.Contains(number);
            switch (verb)
            {
                case "CAPA":
                    s.Send("+OK");
                    s.Send("USER");
                    s.Send("TOP");
                    s.Send("UIDL");
                    s.Send(".");
                    break;
                case "USER":
                    user = words.Length > 1 ? words[1] : "";
                    s.Send("+OK");
                    break;
                case "PASS":
                    if (user == null) { s.Send("-ERR USER first"); break; }
                    lock (storeLock)
                        files = Directory.GetFiles(dataFolder, "*.eml").OrderBy(f => f, StringComparer.Ordinal).ToList();
                    loggedOn = true;
                    s.Send("+OK " + files.Count + " messages");
                    break;
                case "STAT":
                    s.Send("+OK " + Live(files, deleted).Count() + " " + Live(files, deleted).Sum(i => new FileInfo(files[i - 1]).Length));
                    break;
                case "LIST":
                case "UIDL":
                    if (words.Length > 1)
                    {
                        if (!valid) { s.Send("-ERR no such message"); break; }
                        s.Send("+OK " + number + " " + Info(verb, files[number - 1]));
                        break;
                    }
                    s.Send("+OK");
                    foreach (int i in Live(files, deleted))
                        s.Send(i + " " + Info(verb, files[i - 1]));
                    s.Send(".");
                    break;
                case "RETR":
                case "TOP":
                    if (!valid) { s.Send("-ERR no such message"); break; }
                    string text = Raw.GetString(File.ReadAllBytes(files[number - 1]));
                    if (verb == "TOP")
                    {
                        int lines = words.Length > 2 && int.TryParse(words[2], out int l) ? l : 0;
                        int split = text.IndexOf("\r\n\r\n");
                        string head = split < 0 ? text : text.Substring(0, split + 2);
                        string[] bodyLines = split < 0 ? new string[0] : text.Substring(split + 4).Split("\r\n");
                        text = head + "\r\n" + string.Concat(bodyLines.Take(lines).Select(b => b + "\r\n"));
                    }
                    s.Send("+OK");
                    var output = new StringBuilder();
                    if (text.EndsWith("\r\n"))
                        text = text.Substring(0, text.Length - 2);
                    foreach (string body in text.Split("\r\n"))
                        output.Append(body.StartsWith(".") ? "." + body : body).Append("\r\n");
                    output.Append(".\r\n");
                    s.SendRaw(Raw.GetBytes(output.ToString()));
                    break;
                case "DELE":
                    if (!valid) { s.Send("-ERR no such message"); break; }
                    deleted.Add(number);
                    s.Send("+OK deleted");
                    break;
                case "RSET":
                    deleted.Clear();
                    s.Send("+OK");
                    break;
                case "NOOP":
                    s.Send("+OK");
                    break;
                case "QUIT":
                    if (loggedOn)
                        lock (storeLock)
                            foreach (int i in deleted)
                                File.Delete(files[i - 1]);
                    s.Send("+OK Bye");
                    return;
                default:
                    s.Send("-ERR unknown command");
                    break;
            }
        }
    }

    static IEnumerable<int> Live(List<string> files, HashSet<int> deleted)
    {
        return Enumerable.Range(1, files.Count).Where(i => !deleted.Contains(i));
    }

    static string Info(string verb, string file)
    {
        return verb == "UIDL" ? Path.GetFileNameWithoutExtension(file) : new FileInfo(file).Length.ToString();
    }
}
