// One client connection of the SQL Server stand-in: requests, transactions, variables and output.
using Microsoft.Data.Sqlite;
using Microsoft.SqlServer.TransactSql.ScriptDom;

class Var { public TT Type; public object Value; public string Table; }
class Frame
{
    public Dictionary<string, Var> Vars = new(StringComparer.OrdinalIgnoreCase);
    public Frame Up; // trigger tables and the like are looked up through here only for special names
    public Dictionary<string, string> Alias = new(StringComparer.OrdinalIgnoreCase); // inserted/deleted -> temp table
    public object Return; public bool Returned, Break, Continue;
    public HashSet<string> Updated; // columns of the statement that fired the trigger (null: all)
}

partial class Session
{
    public readonly Tds T;
    public readonly int Spid;
    public readonly string User, Host, App;
    public SqliteConnection Db;
    public string DbName, LoginDb;
    public int TranCount;
    bool txOpen; // the SQLite transaction starts at the first write, so reads hold no lock (read committed)
    public readonly object Gate = new(); // held while this session's connection runs a request or another session's write
    List<(string sql, List<object> args)> foreign = new(); // other sessions' writes run inside this session's transaction
    long tranId = 1;
    public long RowCount, LastIdentity;
    public int ErrorNo;
    public bool NoCount, FmtOnly;
    string bulkTable; // INSERT BULK names the table the next bulk load fills
    public Frame F = new();
    int rpcDepth;
    public DateTime Started = DateTime.Now;
    public string Status = "sleeping", Command = "AWAITING COMMAND";

    public Session(Tds t, int spid, string user, string host, string app) { T = t; Spid = spid; User = user; Host = host; App = app; }

    public static void CreateDb(string name)
    {
        using var c = new SqliteConnection($"Data Source={Program.DbFile(name)};Pooling=False");
        c.Open();
        Raw(c, "PRAGMA journal_mode=WAL");
        Raw(c, "CREATE TABLE IF NOT EXISTS __meta(kind TEXT, tbl TEXT COLLATE NOCASE, name TEXT COLLATE NOCASE, col TEXT COLLATE NOCASE, sql TEXT, disabled INT DEFAULT 0)");
        Raw(c, "PRAGMA user_version=1");
    }
    static void Raw(SqliteConnection c, string sql) { using var cmd = c.CreateCommand(); cmd.CommandText = sql; cmd.ExecuteNonQuery(); }
    public void Raw(string sql) => Raw(Db, sql);

    public void Open(string name)
    {
        var old = Db;
        var c = new SqliteConnection($"Data Source={Program.DbFile(name)};Pooling=False;Default Timeout=60");
        c.Open();
        // A name that is no column stays an error, as in SQL Server: SQLite would otherwise take a "quoted" unknown name for text.
        SQLitePCL.raw.sqlite3_db_config(c.Handle, 1013 /* SQLITE_DBCONFIG_DQS_DML */, 0, out int _);
        Raw(c, "PRAGMA busy_timeout=60000");
        Raw(c, "PRAGMA legacy_alter_table=ON");
        Raw(c, "PRAGMA recursive_triggers=OFF");
        Db = c; DbName = name; LoginDb ??= name;
        Fn.Register(c, this);
        RegisterUdfs();
        if (old != null) { old.Close(); old.Dispose(); }
        schemaCache.Clear(); attached.Clear();
    }

    public void Close()
    {
        try { if (txOpen) { Raw("ROLLBACK"); txOpen = false; TranCount = 0; Replay(); } } catch { }
        Db?.Dispose();
        lock (Program.Sessions) Program.Sessions.Remove(Spid);
    }

    public void ResetState()
    {
        if (TranCount > 0) { try { if (txOpen) Raw("ROLLBACK"); } catch { } TranCount = 0; txOpen = false; Replay(); }
        F = new Frame(); NoCount = false; FmtOnly = false; bulkTable = null;
        if (!DbName.Equals(LoginDb, StringComparison.OrdinalIgnoreCase)) Open(LoginDb);
        else { foreach (var t in Scalar<string>("SELECT group_concat(name, char(1)) FROM temp.sqlite_master WHERE type='table'")?.Split('\u0001') ?? new string[0]) Raw($"DROP TABLE temp.{Q(t)}"); }
    }

    // --- requests ---
    public void Handle(byte type, byte[] data)
    {
        Status = "runnable"; Command = "SELECT";
        try
        {
            var r = new Tds.Rd(data);
            switch (type)
            {
                case 1:
                    r.SkipHeaders();
                    Batch(r.Str((data.Length - r.P) / 2), null);
                    T.Done(0xFD, 0, 0, 0);
                    break;
                case 3: r.SkipHeaders(); Rpc(r); break;
                case 14: r.SkipHeaders(); TranRequest(r); break;
                case 7: BulkLoad(r); break;
                case 6: T.Done(0xFD, 0x20, 0, 0); break;
                default: T.Message(true, 8000, "Unsupported request " + type, 16); T.Done(0xFD, 2, 0, 0); break;
            }
        }
        finally { Status = "sleeping"; Command = "AWAITING COMMAND"; }
    }

    void TranRequest(Tds.Rd r)
    {
        int req = r.U16();
        try
        {
            if (req == 5) BeginTran();
            else if (req == 7) Commit(true);
            else if (req == 8) Rollback();
            else if (req == 0) { T.ReturnValue(1, "", TT.Of("varbinary(8000)"), new byte[0]); }
            T.Done(0xFD, 0, 0, 0);
        }
        catch (Exception e) { Error(e); T.Done(0xFD, 2, 0, 0); }
    }

    // A bulk load (SqlBulkCopy): column metadata, then rows, into the table of the INSERT BULK before it.
    void BulkLoad(Tds.Rd r)
    {
        var table = bulkTable; bulkTable = null; long n = 0; bool own = TranCount == 0;
        try
        {
            if (table == null) throw new SqlError(4804, "The bulk load has no INSERT BULK before it.");
            var cols = new List<Tds.TI>(); string sql = null;
            if (own) Raw("BEGIN IMMEDIATE"); else NonQuery("SAVEPOINT bulk");
            while (!r.End)
            {
                int tok = r.U8();
                if (tok == 0x81)
                {
                    int k = r.U16(); var names = new List<string>(); cols.Clear();
                    for (int i = 0; i < k && k != 0xFFFF; i++)
                    {
                        r.I32(); r.U16(); var ti = Tds.ReadTypeInfo(r);
                        if (ti.W is 0x23 or 0x63 or 0x22) for (int parts = r.U8(); parts > 0; parts--) r.Str(r.U16());
                        cols.Add(ti); names.Add(r.BVar());
                    }
                    sql = $"INSERT INTO {table} ({string.Join(", ", names.Select(Q))}) VALUES ({string.Join(", ", names.Select((_, i) => "@P" + i))})";
                }
                else if (tok == 0xD1) { NonQuery(sql, cols.Select(c => Tds.ReadValue(r, c, true)).ToList()); n++; }
                else if (tok == 0xFD) break;
                else throw new SqlError(4804, $"Unexpected token 0x{tok:X2} in the bulk load.");
            }
            if (own) Raw("COMMIT"); else Raw("RELEASE bulk");
            RowCount = n;
            T.Done(0xFD, 0x10, 0, n);
        }
        catch (Exception e)
        {
            try { if (own) Raw("ROLLBACK"); else { Raw("ROLLBACK TO bulk"); Raw("RELEASE bulk"); } } catch { }
            Error(e); T.Done(0xFD, 2, 0, 0);
        }
    }

    void Rpc(Tds.Rd r)
    {
        int nl = r.U16(); string proc;
        if (nl == 0xFFFF) { int id = r.U16(); proc = id switch { 10 => "sp_executesql", 12 => "sp_prepexec", 13 => "sp_execute", 11 => "sp_prepare", 15 => "sp_unprepare", _ => "sp_" + id }; }
        else proc = r.Str(nl);
        r.U16();
        var ps = new List<(string name, bool output, TT type, object value)>();
        while (!r.End && r.D[r.P] != 0x80 && r.D[r.P] != 0xFF)
        {
            string name = r.BVar(); int st = r.U8();
            var v = Tds.ReadParam(r, out var tt);
            ps.Add((name, (st & 1) != 0, tt, v));
        }
        rpcDepth++;
        var frame = new Frame(); var saved = F; int status = 0;
        try
        {
            F = frame;
            if (proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase))
            {
                var decl = ps.Count > 1 ? ParseParamDecl(ps[1].value as string) : new();
                for (int i = 2; i < ps.Count; i++)
                {
                    var nm = ps[i].name != "" ? ps[i].name : decl.ElementAtOrDefault(i - 2).Key;
                    decl.TryGetValue(nm ?? "", out var dt);
                    frame.Vars[nm] = new Var { Type = dt ?? ps[i].type, Value = Fn.Conv(ps[i].value, dt ?? ps[i].type) };
                }
                Batch(ps[0].value as string ?? "", frame);
            }
            else
            {
                var args = ps.Select(p => (p.name, (object)p.value)).ToList();
                status = CallProc(proc, args, out var outs);
                foreach (var o in outs) frame.Vars[o.Key] = new Var { Value = o.Value };
            }
            T.ReturnStatus(status);
            int ord = 0;
            foreach (var p in ps)
            {
                if (p.output && frame.Vars.TryGetValue(p.name, out var v))
                    T.ReturnValue(ord, p.name, p.type, Fn.Conv(OutVal(v.Value, p.type), p.type));
                ord++;
            }
            T.Done(0xFE, 0, 0, 0);
        }
        catch (Exception e) { Error(e); T.Done(0xFE, 2, 0, 0); }
        finally { F = saved; rpcDepth--; }
    }
    static object OutVal(object v, TT t) => t.IsDate ? Fn.ToDate(v) : v;

    static Dictionary<string, TT> ParseParamDecl(string s)
    {
        var d = new Dictionary<string, TT>(StringComparer.OrdinalIgnoreCase);
        if (string.IsNullOrWhiteSpace(s)) return d;
        int depth = 0, start = 0;
        for (int i = 0; i <= s.Length; i++)
        {
            if (i < s.Length && s[i] == '(') depth++;
            if (i < s.Length && s[i] == ')') depth--;
            if (i == s.Length || (s[i] == ',' && depth == 0))
            {
                var part = s[start..i].Trim(); start = i + 1;
                var sp = part.IndexOfAny(new[] { ' ', '\t', '\r', '\n' });
                if (sp < 0) continue;
                var typ = System.Text.RegularExpressions.Regex.Replace(part[sp..], @"(?i)\s+(output|out|=.*)\s*$", "").Trim();
                d[part[..sp]] = TT.Of(typ.Replace(" ", ""));
            }
        }
        return d;
    }

    // --- output helpers ---
    int DoneToken => rpcDepth > 0 ? 0xFF : 0xFD;
    public void Done(long? rows) { if (rows != null) RowCount = rows.Value; T.Done(DoneToken, 1 | (rows != null && !NoCount ? 0x10 : 0), 0, rows ?? 0); }
    public void Send(ResultSet rs)
    {
        T.ColMeta(rs);
        foreach (var row in rs.Rows) T.Row(rs, row);
        RowCount = rs.Rows.Count;
        T.Done(DoneToken, 1 | (NoCount ? 0 : 0x10), 0xC1, rs.Rows.Count);
    }
    public void Print(string msg) => T.Message(false, 0, msg, 0);

    public void Error(Exception e)
    {
        var (num, msg, cls) = e switch
        {
            SqlError s => (s.Number, s.Message, s.Class),
            SqliteException q => MapSqlite(q),
            _ => (50000, e.Message, 16)
        };
        ErrorNo = num;
        if (!(e is SqlError || e is SqliteException)) Console.Error.WriteLine(e);
        T.Message(true, num, msg, cls);
    }
    static (int, string, int) MapSqlite(SqliteException q)
    {
        var m = q.Message;
        m = System.Text.RegularExpressions.Regex.Replace(m, @"^SQLite Error \d+: '(.*)'\.?$", "$1", System.Text.RegularExpressions.RegexOptions.Singleline);
        if (m.Contains("UNIQUE constraint failed")) return (2627, "Violation of PRIMARY KEY constraint. Cannot insert duplicate key. " + m, 14);
        if (m.Contains("NOT NULL constraint failed")) return (515, "Cannot insert the value NULL into column. " + m, 16);
        if (m.Contains("no such table")) return (208, "Invalid object name " + m[(m.IndexOf(':') + 1)..].Trim() + ".", 16);
        if (m.Contains("no such column")) return (207, "Invalid column name " + m[(m.IndexOf(':') + 1)..].Trim() + ".", 16);
        if (m.StartsWith("Conversion failed")) return (245, m, 16);
        if (m.StartsWith("Error converting")) return (8114, m, 16);
        if (m.Contains("already exists")) return (2714, "There is already an object named in the database. " + m, 16);
        return (50000, m, 16);
    }

    // --- transactions ---
    public void BeginTran()
    {
        if (TranCount == 0)
        {
            tranId++;
            T.EnvChangeBytes(8, BitConverter.GetBytes(tranId), new byte[0]);
        }
        TranCount++;
    }
    public void Commit(bool all = false)
    {
        if (TranCount == 0) throw new SqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.");
        TranCount = all ? 0 : TranCount - 1;
        if (TranCount == 0) { if (txOpen) Raw("COMMIT"); txOpen = false; foreign.Clear(); T.EnvChangeBytes(9, new byte[0], BitConverter.GetBytes(tranId)); }
    }
    public void Rollback()
    {
        if (TranCount == 0) throw new SqlError(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.");
        TranCount = 0; if (txOpen) Raw("ROLLBACK"); txOpen = false; Replay(); T.EnvChangeBytes(10, new byte[0], BitConverter.GetBytes(tranId));
    }

    // SQL Server lets a connection write its rows while another connection's transaction is open; SQLite has one writer.
    // A write outside a transaction, while another session of the database holds its transaction open, runs on that
    // session's connection inside its transaction, and is run again if that transaction rolls back.
    Session Holder(string sql)
    {
        if (TranCount > 0 || sql.Contains("temp.") || !System.Text.RegularExpressions.Regex.IsMatch(sql, @"^\s*(INSERT|UPDATE|DELETE)\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase)) return null;
        Session o;
        lock (Program.Sessions) o = Program.Sessions.Values.FirstOrDefault(x => x != this && x.txOpen && x.DbName.Equals(DbName, StringComparison.OrdinalIgnoreCase));
        if (o == null || SQLitePCL.raw.sqlite3_get_autocommit(Db.Handle) == 0 || Scalar<long>("SELECT count(*) FROM temp.sqlite_master WHERE type='trigger'") > 0) return null;
        return o;
    }
    int? Foreign(string sql, List<object> args)
    {
        lock (Gate)
        {
            if (!txOpen) return null;
            using var c = Cmd(sql, args); var n = c.ExecuteNonQuery();
            foreign.Add((sql, args?.ToList()));
            return n;
        }
    }
    void Replay()
    {
        var l = foreign; foreign = new();
        foreach (var (sql, a) in l) try { NonQuery(sql, a); } catch (Exception e) { Console.Error.WriteLine(e.Message); }
    }

    // --- SQLite access ---
    public SqliteCommand Cmd(string sql, List<object> args)
    {
        if (TranCount > 0 && !txOpen && Writes(sql)) { Raw("BEGIN IMMEDIATE"); txOpen = true; }
        var c = Db.CreateCommand(); c.CommandText = sql; c.CommandTimeout = 60;
        if (args != null) for (int i = 0; i < args.Count; i++) c.Parameters.AddWithValue("@P" + i, Fn.ToDb(args[i]));
        return c;
    }
    bool Writes(string sql)
    {
        var head = sql.TrimStart();
        if (head.StartsWith("SAVEPOINT", StringComparison.OrdinalIgnoreCase)) return true;
        if (head.StartsWith("ATTACH", StringComparison.OrdinalIgnoreCase) || head.StartsWith("DETACH", StringComparison.OrdinalIgnoreCase)) return false;
        var rest = sql;
        while (!string.IsNullOrWhiteSpace(rest))
        {
            if (SQLitePCL.raw.sqlite3_prepare_v2(Db.Handle, rest, out var st, out var tail) != 0) return true;
            using (st) if (st != null && !st.IsInvalid && SQLitePCL.raw.sqlite3_stmt_readonly(st) == 0) return true;
            rest = tail;
        }
        return false;
    }
    public T2 Scalar<T2>(string sql, List<object> args = null)
    {
        using var c = Cmd(sql, args); var v = c.ExecuteScalar();
        return v == null || v is DBNull ? default : (T2)Convert.ChangeType(v, typeof(T2));
    }
    public int NonQuery(string sql, List<object> args = null)
    {
        if (Holder(sql)?.Foreign(sql, args) is int n) return n;
        using var c = Cmd(sql, args); return c.ExecuteNonQuery();
    }

    // Runs a query and reads its rows, typed by hints, declared column types and values.
    public ResultSet Query(string sql, List<object> args, List<TT> hints = null, List<string> names = null)
    {
        using var c = Cmd(sql, args);
        using var rd = c.ExecuteReader();
        var rs = new ResultSet(); int n = rd.FieldCount;
        var decl = new string[n];
        for (int i = 0; i < n; i++) { rs.Names.Add(names != null && i < names.Count && names[i] != null ? names[i] : rd.GetName(i)); decl[i] = SafeDecl(rd, i); }
        while (rd.Read())
        {
            var row = new object[n];
            for (int i = 0; i < n; i++) { var v = rd.GetValue(i); row[i] = v is DBNull ? null : v; }
            rs.Rows.Add(row);
        }
        for (int i = 0; i < n; i++)
        {
            if (rs.Names[i].StartsWith("__e")) rs.Names[i] = "";
            var t = hints != null && i < hints.Count ? hints[i] : null;
            t ??= TT.Of(decl[i]) is TT d && !(decl[i] is "INTEGER" or "REAL" or "TEXT" or "BLOB" or "NUMERIC") ? d : null;
            t ??= Infer(rs.Rows.Select(r => r[i]));
            if (t.Name == "decimal") t = new TT { Name = "decimal", Prec = 38, Scale = Math.Max(t.Scale, rs.Rows.Select(r => r[i] is double x ? Scale((decimal)x) : r[i] is string s && decimal.TryParse(s, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out var m) ? Scale(m) : 0).DefaultIfEmpty(0).Max()) };
            if (t.IsStr && t.Len > 0 && t.Len <= 4000) t = new TT { Name = t.Name, Len = 4000 };
            if (t.IsStr && rs.Rows.Any(r => r[i] is string s && s.Length > 4000)) t = new TT { Name = "nvarchar", Len = -1 };
            rs.Types.Add(t);
            for (int k = 0; k < rs.Rows.Count; k++) rs.Rows[k][i] = Out(rs.Rows[k][i], t);
        }
        return rs;
    }
    static string SafeDecl(SqliteDataReader rd, int i) { try { return rd.GetDataTypeName(i); } catch { return null; } }
    static int Scale(decimal d) { d = d / 1.0000000000000000000000000000m; return Math.Min(10, (decimal.GetBits(d)[3] >> 16) & 0xFF); }
    static TT Infer(IEnumerable<object> vals)
    {
        bool any = false, dbl = false, big = false, txt = false, bin = false;
        foreach (var v in vals)
        {
            if (v == null) continue; any = true;
            if (v is double) dbl = true; else if (v is long l) { if (l > int.MaxValue || l < int.MinValue) big = true; }
            else if (v is byte[]) bin = true; else txt = true;
        }
        if (!any) return TT.Of("int");
        return txt ? TT.Of("nvarchar(4000)") : bin ? TT.Of("varbinary(max)") : dbl ? TT.Of("float") : big ? TT.Of("bigint") : TT.Of("int");
    }
    static object Out(object v, TT t)
    {
        if (v == null) return null;
        try
        {
            if (t.IsDate) return Fn.ToDate(v);
            if (t.Name == "bit") return v is string s ? s == "1" || s.Equals("true", StringComparison.OrdinalIgnoreCase) : Convert.ToInt64(v) != 0;
            if (t.IsInt) return v is string s2 ? (long)Fn.Dec(s2) : Convert.ToInt64(v);
            if (t.Name == "float") return Fn.Dbl(v);
            if (t.Name is "decimal" or "money" or "smallmoney") return Fn.Dec(v);
            if (t.IsBin) return v is byte[] ? v : System.Text.Encoding.Unicode.GetBytes(Fn.Str(v));
            if (t.IsStr) return v is string ? v : Fn.Str(v);
        }
        catch (Exception) { if (t.IsStr) return Fn.Str(v); return null; }
        return v;
    }
}
