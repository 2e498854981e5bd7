// Stand-in for SQL Server: a TDS server on 127.0.0.1 keeping each database in a SQLite file.
using System.Net;
using System.Net.Sockets;
using Microsoft.Data.Sqlite;

static class Program
{
    public static string Data = ".";
    public static int Port = 14330;
    public static int NextSpid = 51;
    public static readonly Dictionary<int, Session> Sessions = new();
    public static readonly List<string> Instances = new();

    static void Main(string[] args)
    {
        for (int i = 0; i + 1 < args.Length; i++)
            if (args[i] == "--port") Port = int.Parse(args[++i]);
            else if (args[i] == "--data") Data = args[++i];
            else if (args[i] == "--instance") Instances.Add(args[++i]);
        Data = Path.GetFullPath(Data);
        Directory.CreateDirectory(Data);
        SQLitePCL.Batteries_V2.Init();
        if (!File.Exists(DbFile("master"))) Session.CreateDb("master");
        var l = new TcpListener(IPAddress.Loopback, Port);
        l.Start();
        Console.WriteLine($"listening on 127.0.0.1:{Port}");
        if (Instances.Count > 0) new Thread(Browser) { IsBackground = true }.Start();
        while (true)
        {
            var c = l.AcceptTcpClient();
            c.NoDelay = true;
            new Thread(() => Serve(c)) { IsBackground = true }.Start();
        }
    }

    // The SQL Server Browser's answer (UDP 1434): the port of a named instance (.\NAME) of this server.
    static void Browser()
    {
        UdpClient u;
        try { u = new UdpClient(new IPEndPoint(IPAddress.Loopback, 1434)); }
        catch (SocketException e) { Console.Error.WriteLine($"browser not started: {e.Message}"); return; }
        Console.WriteLine($"browser on 127.0.0.1:1434 for {string.Join(",", Instances)}");
        while (true)
        {
            var from = new IPEndPoint(IPAddress.Any, 0);
            var d = u.Receive(ref from);
            if (d.Length < 2 || d[0] != 4) continue;
            var name = System.Text.Encoding.ASCII.GetString(d, 1, d.Length - 1).TrimEnd('\0');
            if (!Instances.Contains(name, StringComparer.OrdinalIgnoreCase)) continue;
            var body = System.Text.Encoding.ASCII.GetBytes($"ServerName;{Dns.GetHostName()};InstanceName;{name.ToUpperInvariant()};IsClustered;No;Version;16.0.2000.0;tcp;{Port};;");
            u.Send(new byte[] { 5, (byte)body.Length, (byte)(body.Length >> 8) }.Concat(body).ToArray(), body.Length + 3, from);
        }
    }

    public static string DbFile(string name) => Path.Combine(Data, name + ".sqlite");

    public static string FindDb(string name)
    {
        if (string.IsNullOrEmpty(name)) return "master";
        foreach (var f in Directory.GetFiles(Data, "*.sqlite"))
            if (Path.GetFileNameWithoutExtension(f).Equals(name, StringComparison.OrdinalIgnoreCase)) return Path.GetFileNameWithoutExtension(f);
        return null;
    }

    static void Serve(TcpClient c)
    {
        Session s = null;
        try
        {
            using (c)
            {
                var t = new Tds(c.GetStream());
                while (true)
                {
                    byte type = t.Read(out var data);
                    if (type == 0) break;
                    if (type == 0x12) { t.PreloginReply(); continue; }
                    if (type == 0x10) { s = Login(t, data); if (s == null) break; continue; }
                    if (s == null) break;
                    lock (s.Gate)
                    {
                        if (t.Reset) s.ResetState();
                        s.Handle(type, data);
                    }
                    t.Flush();
                }
            }
        }
        catch (IOException) { }
        catch (SocketException) { }
        catch (Exception e) { Console.Error.WriteLine(e); }
        finally { if (s != null) lock (s.Gate) s.Close(); }
    }

    static Session Login(Tds t, byte[] d)
    {
        var r = new Tds.Rd(d);
        int psize = BitConverter.ToInt32(d, 8);
        string Field(int at) { int o = BitConverter.ToUInt16(d, at), n = BitConverter.ToUInt16(d, at + 2); return System.Text.Encoding.Unicode.GetString(d, o, n * 2); }
        string user = Field(40), app = Field(48), host = Field(36), db = Field(68);
        if (psize >= 512 && psize <= 32767) t.PacketSize = psize;
        var name = FindDb(db);
        if (name == null)
        {
            t.Message(true, 4060, $"Cannot open database \"{db}\" requested by the login. The login failed.", 11);
            t.Message(true, 18456, $"Login failed for user '{user}'.", 14);
            t.Done(0xFD, 2, 0, 0); t.Flush(); return null;
        }
        Session s;
        lock (Sessions) { s = new Session(t, Interlocked.Increment(ref NextSpid), user, host, app); Sessions[s.Spid] = s; }
        s.Open(name);
        t.EnvChange(1, name, "master");
        t.Message(false, 5701, $"Changed database context to '{name}'.", 0);
        t.EnvChangeBytes(7, Tds.Collation, new byte[0]);
        t.EnvChange(2, "us_english", "");
        t.LoginAck();
        t.EnvChange(4, t.PacketSize.ToString(), "4096");
        t.Done(0xFD, 0, 0, 0);
        t.Flush();
        return s;
    }
}
