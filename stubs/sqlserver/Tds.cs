// TDS wire protocol of the SQL Server stand-in: packets, login, requests and response tokens.
using System.Net.Sockets;
using System.Text;

class SqlError : Exception
{
    public int Number, Class;
    public SqlError(int number, string msg, int cls = 16) : base(msg) { Number = number; Class = cls; }
}

// A column or parameter type: the T-SQL name plus length/precision/scale.
class TT
{
    public string Name = "nvarchar"; public int Len = -1, Prec = 18, Scale = 0;
    public static TT Of(string s)
    {
        if (string.IsNullOrWhiteSpace(s)) return null;
        var t = new TT(); s = s.Trim().ToLowerInvariant();
        int p = s.IndexOf('(');
        t.Name = (p < 0 ? s : s[..p]).Trim().Trim('[', ']');
        if (p >= 0)
        {
            var a = s[(p + 1)..].TrimEnd(')').Split(',');
            if (a[0].Trim() == "max" || a[0].Trim() == "-1") t.Len = -1;
            else if (int.TryParse(a[0], out var n)) { t.Len = n; t.Prec = n; }
            if (a.Length > 1 && int.TryParse(a[1], out var sc)) t.Scale = sc;
        }
        else if (t.Name is "varchar" or "nvarchar" or "char" or "nchar" or "varbinary" or "binary") t.Len = t.Name.EndsWith("binary") ? -1 : 1;
        switch (t.Name)
        {
            case "integer": t.Name = "int"; break;
            case "real": case "double": t.Name = "float"; break;
            case "text" when p < 0 && s == "text": break;
            case "blob": t.Name = "varbinary"; t.Len = -1; break;
            case "numeric": t.Name = "decimal"; if (p < 0) t.Prec = 18; break;
            case "decimal": if (p < 0) t.Prec = 18; break;
            case "sysname": t.Name = "nvarchar"; t.Len = 128; break;
        }
        return t;
    }
    public bool IsStr => Name is "varchar" or "nvarchar" or "char" or "nchar" or "text" or "ntext" or "xml" or "uniqueidentifier" or "sql_variant";
    public bool IsDate => Name is "datetime" or "smalldatetime" or "date" or "datetime2" or "time" or "datetimeoffset";
    public bool IsInt => Name is "int" or "bigint" or "smallint" or "tinyint";
    public bool IsBin => Name is "varbinary" or "binary" or "image" or "timestamp" or "rowversion";
    public bool IsNum => IsInt || Name is "decimal" or "money" or "smallmoney" or "float" or "bit";
    public override string ToString() => Name + (Name is "decimal" ? $"({Prec},{Scale})" : IsStr && Name is not ("text" or "ntext") || IsBin && Name is not "image" ? $"({Len})" : "");
}

class ResultSet { public List<string> Names = new(); public List<TT> Types = new(); public List<object[]> Rows = new(); }

class Tds
{
    public static readonly byte[] Collation = { 0x11, 0x04, 0xD0, 0x00, 0x00 }; // Japanese_CI_AS
    static Tds() { Encoding.RegisterProvider(CodePagesEncodingProvider.Instance); }
    readonly NetworkStream ns;
    public int PacketSize = 4096;
    public MemoryStream Out = new();
    public bool Reset;
    public Tds(NetworkStream s) { ns = s; }
    public void Kill() { try { ns.Socket.Close(); } catch { } }

    // Reads one whole message; returns its type (0 at end of stream).
    public byte Read(out byte[] data)
    {
        var ms = new MemoryStream(); byte type = 0; var h = new byte[8]; Reset = false;
        while (true)
        {
            if (!Fill(h, 8)) { data = null; return 0; }
            type = h[0]; int len = (h[2] << 8) | h[3];
            if ((h[1] & 0x08) != 0) Reset = true;
            var b = new byte[len - 8];
            if (!Fill(b, b.Length)) { data = null; return 0; }
            ms.Write(b);
            if ((h[1] & 1) != 0) break;
        }
        data = ms.ToArray(); return type;
    }
    bool Fill(byte[] b, int n)
    {
        int o = 0;
        while (o < n) { int r = ns.Read(b, o, n - o); if (r <= 0) return false; o += r; }
        return true;
    }

    public void Flush(byte type = 4)
    {
        var d = Out.ToArray(); Out = new MemoryStream();
        int max = PacketSize - 8, o = 0, id = 1;
        do
        {
            int n = Math.Min(max, d.Length - o);
            var p = new byte[n + 8];
            p[0] = type; p[1] = (byte)(o + n >= d.Length ? 1 : 0); p[2] = (byte)((n + 8) >> 8); p[3] = (byte)(n + 8); p[4] = 0; p[5] = 51; p[6] = (byte)id++;
            Array.Copy(d, o, p, 8, n); ns.Write(p); o += n;
        } while (o < d.Length);
    }

    // --- writers ---
    public void B(int v) => Out.WriteByte((byte)v);
    public void U16(int v) { B(v); B(v >> 8); }
    public void I32(int v) { U16(v); U16(v >> 16); }
    public void I64(long v) { I32((int)v); I32((int)(v >> 32)); }
    public void Bytes(byte[] b) => Out.Write(b);
    public void BVar(string s) { s ??= ""; B(s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }
    public void UsVar(string s) { s ??= ""; U16(s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }

    public void PreloginReply()
    {
        byte[] opts = { 0, 0, 0, 0, 0 }; // version, encryption, instopt, threadid, mars
        var data = new List<byte[]> { new byte[] { 16, 0, 0x07, 0xD0, 0, 0 }, new byte[] { 2 }, new byte[] { 0 }, new byte[0], new byte[] { 0 } };
        int off = 5 * 5 + 1;
        for (int i = 0; i < 5; i++) { B(i); B(off >> 8); B(off); B(data[i].Length >> 8); B(data[i].Length); off += data[i].Length; }
        B(0xFF);
        foreach (var d in data) Bytes(d);
        Flush();
    }

    public void EnvChange(int type, string nv, string ov)
    {
        B(0xE3); int n = 1 + 2 + 2 * ((nv ?? "").Length + (ov ?? "").Length);
        U16(n); B(type); BVar(nv); BVar(ov);
    }
    public void EnvChangeBytes(int type, byte[] nv, byte[] ov)
    {
        B(0xE3); U16(1 + 2 + nv.Length + ov.Length); B(type); B(nv.Length); Bytes(nv); B(ov.Length); Bytes(ov);
    }
    public void LoginAck()
    {
        const string prog = "Microsoft SQL Server";
        B(0xAD); U16(1 + 4 + 1 + prog.Length * 2 + 4); B(1); B(0x74); B(0); B(0); B(4); BVar(prog); B(16); B(0); B(0x07); B(0xD0);
    }
    public void Message(bool error, int number, string msg, int cls, string proc = "")
    {
        B(error ? 0xAA : 0xAB);
        msg ??= ""; const string srv = "127.0.0.1";
        U16(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + srv.Length * 2 + 1 + proc.Length * 2 + 4);
        I32(number); B(1); B(cls); UsVar(msg); BVar(srv); BVar(proc); I32(1);
    }
    public void Done(int token, int status, int cmd, long rows) { B(token); U16(status); U16(cmd); I64(rows); }
    public void ReturnStatus(int v) { B(0x79); I32(v); }

    public void ReturnValue(int ord, string name, TT t, object v)
    {
        B(0xAC); U16(ord); BVar(name); B(1); I32(0); U16(1); TypeInfo(t); Value(t, v);
    }

    public void ColMeta(ResultSet rs)
    {
        B(0x81); U16(rs.Names.Count);
        for (int i = 0; i < rs.Names.Count; i++) { I32(0); U16(0x0009); TypeInfo(rs.Types[i]); BVar(rs.Names[i]); }
    }
    public void Row(ResultSet rs, object[] r)
    {
        B(0xD1);
        for (int i = 0; i < r.Length; i++) Value(rs.Types[i], r[i]);
    }

    // Wire form of a type: what the stand-in sends for each T-SQL type.
    static int Wire(TT t, out int len)
    {
        len = 0;
        switch (t.Name)
        {
            case "tinyint": len = 1; return 0x26;
            case "smallint": len = 2; return 0x26;
            case "int": len = 4; return 0x26;
            case "bigint": len = 8; return 0x26;
            case "bit": len = 1; return 0x68;
            case "float": len = 8; return 0x6D;
            case "money": case "smallmoney": len = 8; return 0x6E;
            case "decimal": len = 17; return 0x6A;
            case "datetime": case "smalldatetime": case "date": case "datetime2": case "time": case "datetimeoffset": len = 8; return 0x6F;
        }
        if (t.IsBin) { len = t.Len is > 0 and <= 8000 ? t.Len : -1; return 0xA5; }
        len = t.Len is > 0 and <= 4000 && t.Name is not ("text" or "ntext") ? t.Len * 2 : -1; return 0xE7;
    }
    void TypeInfo(TT t)
    {
        int w = Wire(t, out int len); B(w);
        if (w == 0xA5 || w == 0xE7) { U16(len < 0 ? 0xFFFF : len); if (w == 0xE7) Bytes(Collation); }
        else if (w == 0x6A) { B(17); B(Math.Clamp(t.Prec, 1, 38)); B(Math.Clamp(t.Scale, 0, 38)); }
        else B(len);
    }
    void Value(TT t, object v)
    {
        int w = Wire(t, out int len);
        if (v == null || v is DBNull)
        {
            if (w == 0xA5 || w == 0xE7) { if (len < 0) I64(-1); else U16(0xFFFF); } else B(0);
            return;
        }
        switch (w)
        {
            case 0x26: B(len); long l = Convert.ToInt64(v); if (len == 1) B((int)l); else if (len == 2) U16((int)l); else if (len == 4) I32((int)l); else I64(l); break;
            case 0x68: B(1); B(Convert.ToBoolean(v) ? 1 : 0); break;
            case 0x6D: B(8); Bytes(BitConverter.GetBytes(Convert.ToDouble(v))); break;
            case 0x6E: B(8); long m = (long)Math.Round(Convert.ToDecimal(v) * 10000m); I32((int)(m >> 32)); I32((int)m); break;
            case 0x6A:
                {
                    decimal d = Math.Round(Convert.ToDecimal(v), Math.Clamp(t.Scale, 0, 28));
                    var x = System.Numerics.BigInteger.Abs(new System.Numerics.BigInteger(d * Pow10(t.Scale)));
                    B(17); B(d < 0 ? 0 : 1); var bs = x.ToByteArray(); var o = new byte[16]; Array.Copy(bs, o, Math.Min(16, bs.Length)); Bytes(o);
                    break;
                }
            case 0x6F:
                {
                    var dt = (DateTime)v; var days = (dt.Date - new DateTime(1900, 1, 1)).Days;
                    B(8); I32(days); I32((int)Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3)); break;
                }
            case 0xA5:
                {
                    var b = (byte[])v;
                    if (len < 0) Plp(b); else { U16(b.Length); Bytes(b); }
                    break;
                }
            default:
                {
                    var b = Encoding.Unicode.GetBytes(v.ToString());
                    if (len < 0) Plp(b); else { U16(b.Length); Bytes(b); }
                    break;
                }
        }
    }
    static decimal Pow10(int n) { decimal r = 1; for (int i = 0; i < n; i++) r *= 10; return r; }
    void Plp(byte[] b) { I64(b.Length); if (b.Length > 0) { I32(b.Length); Bytes(b); } I32(0); }

    // --- readers of request payloads ---
    public class Rd
    {
        public byte[] D; public int P;
        public Rd(byte[] d, int p = 0) { D = d; P = p; }
        public int U8() => D[P++];
        public int U16() { int v = D[P] | (D[P + 1] << 8); P += 2; return v; }
        public int I32() { int v = BitConverter.ToInt32(D, P); P += 4; return v; }
        public long I64() { long v = BitConverter.ToInt64(D, P); P += 8; return v; }
        public byte[] Take(int n) { var b = new byte[n]; Array.Copy(D, P, b, 0, n); P += n; return b; }
        public string BVar() { int n = U8(); return Str(n); }
        public string Str(int chars) { var s = Encoding.Unicode.GetString(D, P, chars * 2); P += chars * 2; return s; }
        public bool End => P >= D.Length;
        public void SkipHeaders() { if (D.Length >= 4 && I32() is int tl) P = tl; }
    }

    // Reads an RPC parameter's TYPE_INFO and value.
    public static object ReadParam(Rd r, out TT t) { var ti = ReadTypeInfo(r); t = ti.T; return ReadValue(r, ti, false); }

    public class TI { public int W, Len; public byte[] Coll; public TT T = new(); }
    public static TI ReadTypeInfo(Rd r)
    {
        int w = r.U8(); var ti = new TI { W = w }; var t = ti.T;
        switch (w)
        {
            case 0x26: case 0x30: case 0x34: case 0x38: case 0x7F:
                ti.Len = w == 0x26 ? r.U8() : w == 0x30 ? 1 : w == 0x34 ? 2 : w == 0x38 ? 4 : 8;
                t.Name = ti.Len == 1 ? "tinyint" : ti.Len == 2 ? "smallint" : ti.Len == 4 ? "int" : "bigint"; break;
            case 0x68: case 0x32: t.Name = "bit"; ti.Len = w == 0x68 ? r.U8() : 1; break;
            case 0x6D: case 0x3E: case 0x3B: t.Name = "float"; ti.Len = w == 0x6D ? r.U8() : w == 0x3E ? 8 : 4; break;
            case 0x6E: case 0x3C: case 0x7A: t.Name = "money"; ti.Len = w == 0x6E ? r.U8() : w == 0x3C ? 8 : 4; break;
            case 0x6F: case 0x3D: case 0x3A: t.Name = "datetime"; ti.Len = w == 0x6F ? r.U8() : w == 0x3D ? 8 : 4; break;
            case 0x6A: case 0x6C: case 0x37: case 0x3F: ti.Len = r.U8(); t.Name = "decimal"; t.Prec = r.U8(); t.Scale = r.U8(); break;
            case 0x24: t.Name = "uniqueidentifier"; ti.Len = r.U8(); break;
            case 0x28: t.Name = "datetime"; break;
            case 0x2A: t.Name = "datetime"; t.Scale = r.U8(); break;
            case 0xA7: case 0xAF: case 0xE7: case 0xEF: case 0xA5: case 0xAD:
                {
                    ti.Len = r.U16();
                    bool uni = w is 0xE7 or 0xEF, bin = w is 0xA5 or 0xAD;
                    if (!bin) ti.Coll = r.Take(5);
                    t.Name = bin ? "varbinary" : uni ? "nvarchar" : "varchar"; t.Len = ti.Len == 0xFFFF ? -1 : uni ? ti.Len / 2 : ti.Len;
                    break;
                }
            case 0x23: case 0x63: case 0x22:
                ti.Len = r.I32(); if (w != 0x22) ti.Coll = r.Take(5);
                t.Name = w == 0x22 ? "varbinary" : w == 0x63 ? "nvarchar" : "varchar"; break;
            default: throw new SqlError(8000, "Unsupported parameter type 0x" + w.ToString("X2"));
        }
        return ti;
    }

    // Reads one value of a type; inRow: as a ROW token holds it (text values carry a text pointer).
    public static object ReadValue(Rd r, TI ti, bool inRow)
    {
        int w = ti.W; var t = ti.T;
        switch (w)
        {
            case 0x26: case 0x30: case 0x34: case 0x38: case 0x7F:
                {
                    int n = w == 0x26 ? r.U8() : ti.Len; if (n == 0) return null;
                    return n == 1 ? r.U8() : n == 2 ? (short)r.U16() : n == 4 ? r.I32() : r.I64();
                }
            case 0x68: case 0x32: { int n = w == 0x68 ? r.U8() : 1; return n == 0 ? null : r.U8() != 0; }
            case 0x6D: case 0x3E: case 0x3B:
                {
                    int n = w == 0x6D ? r.U8() : ti.Len;
                    if (n == 0) return null; if (n == 4) { var f = BitConverter.ToSingle(r.D, r.P); r.P += 4; return (double)f; }
                    var d = BitConverter.ToDouble(r.D, r.P); r.P += 8; return d;
                }
            case 0x6E: case 0x3C: case 0x7A:
                {
                    int n = w == 0x6E ? r.U8() : ti.Len;
                    if (n == 0) return null; if (n == 4) return r.I32() / 10000m;
                    long hi = (uint)r.I32(), lo = (uint)r.I32(); return (decimal)((hi << 32) | lo) / 10000m;
                }
            case 0x6F: case 0x3D: case 0x3A:
                {
                    int n = w == 0x6F ? r.U8() : ti.Len;
                    if (n == 0) return null;
                    if (n == 4) { int dd = r.U16(), mm = r.U16(); return new DateTime(1900, 1, 1).AddDays(dd).AddMinutes(mm); }
                    int days = r.I32(); uint ticks = (uint)r.I32(); return new DateTime(1900, 1, 1).AddDays(days).AddMilliseconds(Math.Round(ticks / 0.3));
                }
            case 0x6A: case 0x6C: case 0x37: case 0x3F:
                {
                    int n = r.U8(); if (n == 0) return null;
                    int sign = r.U8(); var mag = new System.Numerics.BigInteger(r.Take(n - 1), isUnsigned: true);
                    decimal d = (decimal)mag / Pow10(t.Scale); return sign == 0 ? -d : d;
                }
            case 0x24: { int n = r.U8(); return n == 0 ? null : new Guid(r.Take(16)).ToString().ToUpperInvariant(); }
            case 0x28: { int n = r.U8(); if (n == 0) return null; var b = r.Take(3); return new DateTime(1, 1, 1).AddDays(b[0] | b[1] << 8 | b[2] << 16); }
            case 0x2A:
                {
                    int n = r.U8(); if (n == 0) return null;
                    var tb = r.Take(n - 3); long tk = 0; for (int i = tb.Length - 1; i >= 0; i--) tk = tk << 8 | tb[i];
                    var b = r.Take(3); var date = new DateTime(1, 1, 1).AddDays(b[0] | b[1] << 8 | b[2] << 16);
                    return date.AddTicks(tk * (long)Math.Pow(10, 7 - t.Scale));
                }
            case 0x23: case 0x63: case 0x22:
                {
                    if (inRow) { int tp = r.U8(); if (tp == 0) return null; r.P += tp + 8; }
                    int n = r.I32(); if (n == -1) return null;
                    var b = r.Take(n);
                    return w == 0x22 ? b : w == 0x63 ? Encoding.Unicode.GetString(b) : Ansi(ti.Coll).GetString(b);
                }
            default:
                {
                    bool uni = w is 0xE7 or 0xEF, bin = w is 0xA5 or 0xAD;
                    byte[] b;
                    if (ti.Len == 0xFFFF) b = ReadPlp(r);
                    else { int n = r.U16(); b = n == 0xFFFF ? null : r.Take(n); }
                    if (b == null) return null;
                    if (bin) return b;
                    return uni ? Encoding.Unicode.GetString(b) : Ansi(ti.Coll).GetString(b);
                }
        }
    }
    static Encoding Ansi(byte[] coll) => Encoding.GetEncoding((coll[0] | coll[1] << 8) == 0x411 ? 932 : 1252);
    static byte[] ReadPlp(Rd r)
    {
        long total = r.I64(); if (total == -1) return null;
        var ms = new MemoryStream();
        while (true) { int n = r.I32(); if (n == 0) break; ms.Write(r.D, r.P, n); r.P += n; }
        return ms.ToArray();
    }
}
