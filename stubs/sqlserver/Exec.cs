// Statement interpreter of the SQL Server stand-in: batches, control flow, DML, procedures, triggers.
using Microsoft.Data.Sqlite;
using Microsoft.SqlServer.TransactSql.ScriptDom;

partial class Session
{
    public readonly Dictionary<string, TT> udfs = new(StringComparer.OrdinalIgnoreCase);
    readonly Dictionary<string, (List<object[]> rows, int pos, SelectStatement q)> cursors = new(StringComparer.OrdinalIgnoreCase);
    int fetchStatus = -1;
    string errMsg; int errNum;
    ResultSet capture; // INSERT ... EXEC collects result sets here
    readonly HashSet<string> inTrigger = new(StringComparer.OrdinalIgnoreCase);
    static int metaVersion;
    int myMetaVersion;

    public static TSqlScript Parse(string sql)
    {
        var p = new TSql160Parser(true);
        var f = p.Parse(new StringReader(sql), out var errs);
        if (errs.Count > 0) throw new SqlError(102, $"Incorrect syntax near '{NearText(sql, errs[0])}'. ({errs[0].Message})", 15);
        return (TSqlScript)f;
    }
    static string NearText(string sql, ParseError e) { var s = sql.Substring(Math.Min(e.Offset, sql.Length)); return s.Length > 20 ? s[..20] : s; }

    public void Batch(string sql, Frame frame)
    {
        if (myMetaVersion != metaVersion) RegisterUdfs();
        TSqlScript script;
        try { script = Parse(sql); }
        catch (SqlError e) { Error(e); return; }
        var save = F; if (frame != null) F = frame;
        try
        {
            foreach (var b in script.Batches)
                if (!Run(b.Statements, true)) break;
        }
        finally { F = save; }
    }

    // Runs statements; top-level errors are reported and the batch goes on with the next statement, as SQL Server's
    // statement-level errors do, except those that end the batch (conversion, unknown object or column); inside TRY they propagate.
    bool Run(IEnumerable<TSqlStatement> list, bool report)
    {
        foreach (var s in list)
        {
            if (F.Returned || F.Break || F.Continue) return true;
            if (!report) { Exec(s); continue; }
            try { Exec(s); }
            catch (Exception e) when (e is SqlError || e is SqliteException || e is InvalidOperationException || e is FormatException || e is InvalidCastException || e is OverflowException || e is ArgumentException)
            {
                Error(e);
                if (s is CreateTableStatement || s is AlterTableStatement || s is InsertStatement || s is CreateIndexStatement || e is SqliteException { SqliteErrorCode: 19 }) continue;
                if (e is SqlError or SqliteException && ErrorNo is not (245 or 8114 or 208 or 207 or 137 or 8000)) continue;
                return false;
            }
        }
        return true;
    }

    public void Exec(TSqlStatement s)
    {
        args = new(); schemaCache.Clear(); ErrorNo = 0;
        switch (s)
        {
            case SelectStatement sel: Select(sel); break;
            case InsertStatement or UpdateStatement or DeleteStatement: { long n = Dml((DataModificationStatement)s); RowCount = n; Done(n); break; }
            case DeclareVariableStatement d:
                foreach (var v in d.Declarations)
                {
                    var t = TT.Of(TypeStr(v.DataType));
                    F.Vars[v.VariableName.Value] = new Var { Type = t, Value = v.Value != null ? Fn.Conv(Eval(v.Value), t) : null };
                }
                break;
            case DeclareTableVariableStatement dt:
                {
                    var name = "@" + dt.Body.VariableName.Value.TrimStart('@') + "_" + Spid + "_" + exprNo++;
                    CreateTable(name, dt.Body.Definition, true);
                    F.Vars[dt.Body.VariableName.Value] = new Var { Table = "temp." + Q(name) };
                    break;
                }
            case SetVariableStatement sv:
                {
                    var v = FindVar(sv.Variable.Name) ?? throw new SqlError(137, $"Must declare the scalar variable \"{sv.Variable.Name}\".");
                    var val = Eval(sv.Expression);
                    if (sv.AssignmentKind == AssignmentKind.AddEquals) val = v.Type?.IsStr == true ? Fn.Str(v.Value) + Fn.Str(val) : Fn.Dec(v.Value ?? 0) + Fn.Dec(val ?? 0);
                    else if (sv.AssignmentKind == AssignmentKind.SubtractEquals) val = Fn.Dec(v.Value ?? 0) - Fn.Dec(val ?? 0);
                    v.Value = Fn.Conv(val, v.Type); break;
                }
            case IfStatement i:
                if (Test(i.Predicate)) Exec(i.ThenStatement); else if (i.ElseStatement != null) Exec(i.ElseStatement);
                break;
            case WhileStatement w:
                for (int guard = 0; Test(w.Predicate); guard++)
                {
                    if (guard > 10_000_000) throw new SqlError(8000, "WHILE loop ran too long");
                    Exec(w.Statement);
                    if (F.Break) { F.Break = false; break; }
                    F.Continue = false;
                    if (F.Returned) break;
                }
                break;
            case BeginEndBlockStatement be: Run(be.StatementList.Statements, false); break;
            case BreakStatement: F.Break = true; break;
            case ContinueStatement: F.Continue = true; break;
            case ReturnStatement r: F.Return = r.Expression != null ? Eval(r.Expression) : null; F.Returned = true; break;
            case PrintStatement p: Print(Fn.Str(Eval(p.Expression)) ?? ""); break;
            case ExecuteStatement ex: ExecStmt(ex); break;
            case BeginTransactionStatement: BeginTran(); break;
            case CommitTransactionStatement: Commit(); break;
            case RollbackTransactionStatement: Rollback(); break;
            case SaveTransactionStatement: break;
            case UseStatement u:
                {
                    var db = Program.FindDb(u.DatabaseName.Value) ?? throw new SqlError(911, $"Database '{u.DatabaseName.Value}' does not exist. Make sure that the name is entered correctly.");
                    var old = DbName; Open(db); T.EnvChange(1, db, old); T.Message(false, 5701, $"Changed database context to '{db}'.", 0);
                    break;
                }
            case PredicateSetStatement ps:
                if ((ps.Options & SetOptions.NoCount) != 0) NoCount = ps.IsOn;
                if ((ps.Options & SetOptions.FmtOnly) != 0) FmtOnly = ps.IsOn;
                break;
            case InsertBulkStatement ib: bulkTable = Tab(ib.To); break;
            case DbccStatement dc when dc.Command == DbccCommand.CheckDB: CheckDb(dc); break;
            case CreateStatisticsStatement or SetIdentityInsertStatement or SetTransactionIsolationLevelStatement or SetCommandStatement or SetRowCountStatement or SetErrorLevelStatement: break;
            case TryCatchStatement tc:
                {
                    try { Run(tc.TryStatements.Statements, false); }
                    catch (Exception e) when (e is SqlError || e is SqliteException)
                    {
                        (errNum, errMsg) = e is SqlError se ? (se.Number, se.Message) : (50000, e.Message);
                        Run(tc.CatchStatements.Statements, false);
                    }
                    break;
                }
            case RaiseErrorStatement re:
                {
                    var msg = Fn.Str(Eval(re.FirstParameter)) ?? "";
                    var pars = re.OptionalParameters.Select(Eval).ToArray();
                    int k = 0; msg = System.Text.RegularExpressions.Regex.Replace(msg, "%[-+ 0#]*\\d*[sdiuxX]", m => k < pars.Length ? Fn.Str(pars[k++]) : m.Value);
                    int sev = (int)Fn.Dec(Eval(re.SecondParameter) ?? 16);
                    if (sev <= 10) Print(msg); else throw new SqlError(50000, msg, sev);
                    break;
                }
            case ThrowStatement th:
                if (th.Message == null) throw new SqlError(errNum, errMsg ?? "");
                throw new SqlError((int)Fn.Dec(Eval(th.ErrorNumber)), Fn.Str(Eval(th.Message)));
            case TruncateTableStatement tt: NonQuery("DELETE FROM " + Tab(tt.TableName)); break;
            case DeclareCursorStatement dc: cursors[dc.Name.Value] = (null, 0, dc.CursorDefinition.Select); break;
            case OpenCursorStatement oc:
                {
                    var c = cursors[oc.Cursor.Name.Value];
                    args = new(); var sql = Query(c.q.QueryExpression);
                    var rows = Query(sql, args).Rows;
                    cursors[oc.Cursor.Name.Value] = (rows, 0, c.q); break;
                }
            case FetchCursorStatement fc:
                {
                    var c = cursors[fc.Cursor.Name.Value];
                    if (c.rows == null || c.pos >= c.rows.Count) { fetchStatus = -1; break; }
                    var row = c.rows[c.pos]; cursors[fc.Cursor.Name.Value] = (c.rows, c.pos + 1, c.q); fetchStatus = 0;
                    for (int i = 0; i < fc.IntoVariables.Count && i < row.Length; i++) SetVar(fc.IntoVariables[i].Name, row[i]);
                    break;
                }
            case CloseCursorStatement cc: { var c = cursors[cc.Cursor.Name.Value]; cursors[cc.Cursor.Name.Value] = (null, 0, c.q); break; }
            case DeallocateCursorStatement dc2: cursors.Remove(dc2.Cursor.Name.Value); break;
            case WaitForStatement or DbccStatement or AlterIndexStatement or GoToStatement or LabelStatement: break;
            case KillStatement k:
                {
                    int id = (int)Fn.Dec(Eval(k.Parameter));
                    if (id == Spid) throw new SqlError(6104, "Cannot use KILL to kill your own process.");
                    Session other; lock (Program.Sessions) Program.Sessions.TryGetValue(id, out other);
                    if (other == null) throw new SqlError(6106, $"Process ID {id} is not an active process ID.");
                    other.T.Kill(); break;
                }
            default: Ddl(s); break;
        }
    }

    // DBCC CHECKDB: SQLite's integrity check of the database file, as rows WITH TABLERESULTS or as messages.
    void CheckDb(DbccStatement dc)
    {
        var arg = dc.Literals.Count > 0 ? dc.Literals[0].Value : null;
        var given = arg == null ? DbName : arg is ColumnReferenceExpression cr ? cr.MultiPartIdentifier.Identifiers[^1].Value : arg is IdentifierLiteral il ? il.Value : Fn.Str(Eval(arg));
        var db = Program.FindDb(given) ?? throw new SqlError(2520, $"Could not find database '{given}'. The database either does not exist, or was dropped before a statement tried to use it.");
        var problems = new List<string>();
        using (var c = new SqliteConnection($"Data Source={Program.DbFile(db)};Mode=ReadOnly;Pooling=False"))
        {
            c.Open(); c.CreateCollation("CI", Fn.Ci);
            using var cmd = c.CreateCommand(); cmd.CommandText = "PRAGMA integrity_check"; cmd.CommandTimeout = 600;
            using var r = cmd.ExecuteReader();
            while (r.Read()) if (r.GetString(0) != "ok") problems.Add(r.GetString(0));
        }
        var msgs = new List<(int err, int level, string text)> { (2536, 10, $"DBCC results for '{db}'.") };
        msgs.AddRange(problems.Select(p => (8939, 16, p)));
        msgs.Add((8989, 10, $"CHECKDB found 0 allocation errors and {problems.Count} consistency errors in database '{db}'."));
        if (!dc.Options.Any(o => o.OptionKind == DbccOptionKind.TableResults))
        {
            foreach (var m in msgs) if (m.level > 10) T.Message(true, m.err, m.text, m.level); else Print(m.text);
            return;
        }
        var rs = new ResultSet { Names = { "Error", "Level", "State", "MessageText", "RepairLevel", "Status", "DbId" }, Types = { TT.Of("int"), TT.Of("int"), TT.Of("int"), TT.Of("nvarchar(2048)"), TT.Of("nvarchar(22)"), TT.Of("int"), TT.Of("int") } };
        int dbId = Directory.GetFiles(Program.Data, "*.sqlite").Select(Path.GetFileNameWithoutExtension).OrderBy(x => x).ToList().IndexOf(db) + 1;
        foreach (var m in msgs) rs.Rows.Add(new object[] { m.err, m.level, 1, m.text, null, 0, dbId });
        Send(rs);
    }

    // --- values ---
    public Var FindVar(string name) => F.Vars.TryGetValue(name, out var v) ? v : null;
    object GetVar(string name) => (FindVar(name) ?? throw new SqlError(137, $"Must declare the scalar variable \"{name}\".")).Value;
    void SetVar(string name, object val) { var v = FindVar(name) ?? throw new SqlError(137, $"Must declare the scalar variable \"{name}\"."); v.Value = Fn.Conv(val, v.Type); }
    object Global(string n) => n.ToLowerInvariant() switch
    {
        "@@identity" => LastIdentity == 0 ? null : LastIdentity, "@@rowcount" => RowCount, "@@error" => (long)ErrorNo, "@@trancount" => (long)TranCount,
        "@@spid" => (long)Spid, "@@fetch_status" => (long)fetchStatus, "@@servername" => "127.0.0.1", "@@servicename" => "MSSQLSERVER",
        "@@version" => "Microsoft SQL Server 2008 R2 (stand-in on SQLite)", "@@language" => "us_english", "@@datefirst" => 7L, "@@procid" => 0L,
        _ => null
    };

    public object Eval(ScalarExpression e)
    {
        if (e is StringLiteral sl) return sl.Value;
        if (e is IntegerLiteral il) return long.Parse(il.Value);
        if (e is VariableReference vr) return GetVar(vr.Name);
        if (e is NullLiteral) return null;
        var saveArgs = args; args = new();
        try
        {
            var sql = "SELECT " + Expr(e);
            var t = TypeOf(e);
            var rs = Query(sql, args, new List<TT> { t });
            return rs.Rows.Count > 0 ? rs.Rows[0][0] : null;
        }
        finally { args = saveArgs; }
    }
    bool Test(BooleanExpression b)
    {
        var saveArgs = args; args = new();
        try { return Scalar<long>("SELECT CASE WHEN " + Bool(b) + " THEN 1 ELSE 0 END", args) == 1; }
        finally { args = saveArgs; }
    }

    // --- SELECT ---
    void Select(SelectStatement sel)
    {
        var hints = new List<TT>(); var names = new List<string>();
        var sql = Query(sel.QueryExpression, hints, names);
        var spec = sel.QueryExpression as QuerySpecification;
        if (spec != null && spec.SelectElements.Count > 0 && spec.SelectElements.All(x => x is SelectSetVariable))
        {
            var rs = Query(sql, args);
            if (rs.Rows.Count > 0)
            {
                var last = rs.Rows[^1];
                for (int i = 0; i < spec.SelectElements.Count; i++) SetVar(((SelectSetVariable)spec.SelectElements[i]).Variable.Name, last[i]);
            }
            RowCount = rs.Rows.Count;
            return;
        }
        var res = Query(sql, args, hints.Any(h => h == null) && names.Contains(null) ? null : hints, names.Contains(null) ? null : names);
        if (sel.Into != null)
        {
            var tab = Tab(sel.Into);
            var cols = string.Join(", ", res.Names.Select((n, i) => Q(n) + " " + res.Types[i] + (res.Types[i].IsStr ? " COLLATE CI" : "")));
            NonQuery($"CREATE {(tab.StartsWith("temp.") ? "TEMP " : "")}TABLE {(tab.StartsWith("temp.") ? tab[5..] : tab)} ({cols})");
            InsertRows(tab, res);
            Done(res.Rows.Count); return;
        }
        if (capture != null) { if (capture.Names.Count == 0) { capture.Names = res.Names; capture.Types = res.Types; } capture.Rows.AddRange(res.Rows); return; }
        if (FmtOnly) res.Rows.Clear();
        Send(res);
    }

    void InsertRows(string tab, ResultSet rs, List<string> cols = null)
    {
        cols ??= rs.Names;
        var sql = $"INSERT INTO {tab} ({string.Join(", ", cols.Select(Q))}) VALUES ({string.Join(", ", cols.Select((_, i) => "@P" + i))})";
        foreach (var r in rs.Rows) NonQuery(sql, r.ToList());
    }

    // --- INSERT / UPDATE / DELETE with identity and triggers ---
    long Dml(DataModificationStatement s)
    {
        TableReference target = s switch { InsertStatement i => i.InsertSpecification.Target, UpdateStatement u => u.UpdateSpecification.Target, DeleteStatement d => d.DeleteSpecification.Target, _ => null };
        string op = s is InsertStatement ? "INSERT" : s is UpdateStatement ? "UPDATE" : "DELETE";
        string realName = null;
        if (target is NamedTableReference nt && nt.SchemaObject.SchemaIdentifier?.Value is not "sys")
        {
            realName = nt.SchemaObject.BaseIdentifier.Value;
            var from = (s as UpdateStatement)?.UpdateSpecification.FromClause ?? (s as DeleteStatement)?.DeleteSpecification.FromClause;
            if (from != null && nt.SchemaObject.SchemaIdentifier == null) realName = FindAliased(from, realName) ?? realName;
        }
        var trig = realName != null && !realName.StartsWith("#") && !inTrigger.Contains(realName) ? Triggers(realName, op) : new();
        var instead = trig.FirstOrDefault(t => t.instead);
        if (instead.name != null) return InsteadOf(s, realName, instead.sql);
        if (trig.Count == 0) return DmlRun(s, realName);

        string tab = Q(realName), n = "_" + Spid + "_" + exprNo++;
        var cols = Cols(tab).Keys.ToList();
        string ins = "temp." + Q("inserted" + n), del = "temp." + Q("deleted" + n), rid = "temp." + Q("rid" + n);
        string colDefs = string.Join(", ", Cols(tab).Select(c => Q(c.Key) + " " + c.Value));
        NonQuery($"CREATE TEMP TABLE {ins[5..]} ({colDefs})"); NonQuery($"CREATE TEMP TABLE {del[5..]} ({colDefs})"); NonQuery($"CREATE TEMP TABLE {rid[5..]} (r)");
        string old = string.Join(", ", cols.Select(c => "OLD." + Q(c)));
        if (op != "DELETE") NonQuery($"CREATE TEMP TRIGGER {Q("ci" + n)} AFTER {op} ON main.{tab} BEGIN INSERT INTO {rid[5..]} VALUES (NEW.rowid); END");
        if (op != "INSERT") NonQuery($"CREATE TEMP TRIGGER {Q("cd" + n)} AFTER {op} ON main.{tab} BEGIN INSERT INTO {del[5..]} VALUES ({old}); END");
        long count;
        try { count = DmlRun(s, realName); }
        finally
        {
            if (op != "DELETE") NonQuery($"DROP TRIGGER temp.{Q("ci" + n)}");
            if (op != "INSERT") NonQuery($"DROP TRIGGER temp.{Q("cd" + n)}");
        }
        NonQuery($"INSERT INTO {ins} SELECT {string.Join(", ", cols.Select(Q))} FROM main.{tab} WHERE rowid IN (SELECT r FROM {rid})");
        var saveRc = RowCount; var saveId = LastIdentity;
        foreach (var t in trig) FireTrigger(t.sql, realName, ins, del, SetColumns(s));
        RowCount = saveRc; LastIdentity = saveId;
        foreach (var t in new[] { ins, del, rid }) NonQuery("DROP TABLE " + t);
        return count;
    }

    string FindAliased(FromClause from, string alias)
    {
        string found = null;
        void Walk(TableReference t)
        {
            if (t is NamedTableReference n && (n.Alias?.Value ?? n.SchemaObject.BaseIdentifier.Value).Equals(alias, StringComparison.OrdinalIgnoreCase)) found ??= n.SchemaObject.BaseIdentifier.Value;
            else if (t is JoinTableReference j) { Walk(j.FirstTableReference); Walk(j.SecondTableReference); }
            else if (t is JoinParenthesisTableReference p) Walk(p.Join);
        }
        foreach (var t in from.TableReferences) Walk(t);
        return found;
    }

    // The columns UPDATE(col) is true for: an UPDATE's SET list, every column on INSERT, none on DELETE.
    static HashSet<string> SetColumns(DataModificationStatement s) => s switch
    {
        UpdateStatement u => u.UpdateSpecification.SetClauses.OfType<AssignmentSetClause>().Where(a => a.Column != null)
            .Select(a => a.Column.MultiPartIdentifier.Identifiers.Last().Value).ToHashSet(StringComparer.OrdinalIgnoreCase),
        DeleteStatement => new HashSet<string>(),
        _ => null
    };

    void FireTrigger(string sql, string table, string ins, string del, HashSet<string> updated)
    {
        var def = Parse(sql).Batches[0].Statements[0];
        var body = def is TriggerStatementBody tb ? tb.StatementList.Statements : null;
        var frame = new Frame { Updated = updated }; frame.Alias["inserted"] = ins; frame.Alias["deleted"] = del;
        var save = F; F = frame; inTrigger.Add(table); bool nc = NoCount;
        try { Run(body, false); }
        finally { F = save; inTrigger.Remove(table); NoCount = nc; }
    }

    long InsteadOf(DataModificationStatement s, string view, string trigSql)
    {
        string tab = Q(view), n = "_" + Spid + "_" + exprNo++;
        var vc = Cols(tab);
        string colDefs = string.Join(", ", vc.Select(c => Q(c.Key) + " " + c.Value));
        string ins = "temp." + Q("inserted" + n), del = "temp." + Q("deleted" + n);
        NonQuery($"CREATE TEMP TABLE {ins[5..]} ({colDefs})"); NonQuery($"CREATE TEMP TABLE {del[5..]} ({colDefs})");
        long count = 0;
        switch (s)
        {
            case InsertStatement i:
                count = DmlRun(i, view, ins); break;
            case UpdateStatement u:
                {
                    var spec = u.UpdateSpecification;
                    string where = spec.WhereClause != null ? " WHERE " + Bool(spec.WhereClause.SearchCondition) : "";
                    var w = args; args = new();
                    var scope = new List<(string, string, Dictionary<string, TT>)> { (view, tab, null) }; scopes.Add(scope);
                    where = spec.WhereClause != null ? " WHERE " + Bool(spec.WhereClause.SearchCondition) : "";
                    var set = spec.SetClauses.OfType<AssignmentSetClause>().ToDictionary(a => a.Column.MultiPartIdentifier.Identifiers.Last().Value, a => Expr(a.NewValue), StringComparer.OrdinalIgnoreCase);
                    scopes.RemoveAt(scopes.Count - 1);
                    count = NonQuery($"INSERT INTO {del} SELECT * FROM {tab}{where}", args);
                    NonQuery($"INSERT INTO {ins} SELECT {string.Join(", ", vc.Keys.Select(c => set.TryGetValue(c, out var x) ? x : Q(c)))} FROM {tab}{where}", args);
                    break;
                }
            case DeleteStatement d:
                {
                    var spec = d.DeleteSpecification;
                    var scope = new List<(string, string, Dictionary<string, TT>)> { (view, tab, null) }; scopes.Add(scope);
                    string where = spec.WhereClause != null ? " WHERE " + Bool(spec.WhereClause.SearchCondition) : "";
                    scopes.RemoveAt(scopes.Count - 1);
                    count = NonQuery($"INSERT INTO {del} SELECT * FROM {tab}{where}", args);
                    break;
                }
        }
        FireTrigger(trigSql, view, ins, del, SetColumns(s));
        NonQuery("DROP TABLE " + ins); NonQuery("DROP TABLE " + del);
        return count;
    }

    // The statement itself; into: another table receiving INSERT rows (INSTEAD OF).
    long DmlRun(DataModificationStatement s, string realName, string into = null)
    {
        switch (s)
        {
            case InsertStatement i:
                {
                    var spec = i.InsertSpecification;
                    string tab = into ?? (spec.Target is VariableTableReference vt ? TableVar(vt.Variable.Name) : Tab(((NamedTableReference)spec.Target).SchemaObject));
                    var tcols = Cols(into != null ? Q(realName) : tab);
                    var ident = into == null && realName != null ? IdentityCol(realName) : null;
                    var cols = spec.Columns.Count > 0 ? spec.Columns.Select(c => c.MultiPartIdentifier.Identifiers.Last().Value).ToList()
                        : tcols.Keys.Where(k => ident == null || !k.Equals(ident.Value.col, StringComparison.OrdinalIgnoreCase)).ToList();
                    string W(int k, string x) => k < cols.Count && tcols.TryGetValue(cols[k], out var t) && t.IsDate ? $"t_dt({x})" : x;
                    string sql;
                    long n;
                    switch (spec.InsertSource)
                    {
                        case ValuesInsertSource v when v.IsDefaultValues: sql = $"INSERT INTO {tab} DEFAULT VALUES"; break;
                        case ValuesInsertSource v:
                            {
                                var rows = v.RowValues.ToList();
                                if (rows.Count == 1 && rows[0].ColumnValues.Any(x => x is DefaultLiteral))
                                {
                                    var keep = rows[0].ColumnValues.Select((x, k) => (x, k)).Where(p => p.x is not DefaultLiteral).ToList();
                                    sql = keep.Count == 0 ? $"INSERT INTO {tab} DEFAULT VALUES" : $"INSERT INTO {tab} ({string.Join(", ", keep.Select(p => Q(cols[p.k])))}) VALUES ({string.Join(", ", keep.Select(p => W(p.k, Expr(p.x))))})";
                                    break;
                                }
                                sql = $"INSERT INTO {tab} ({string.Join(", ", cols.Select(Q))}) VALUES " + string.Join(", ", rows.Select(r => "(" + string.Join(", ", r.ColumnValues.Select((x, k) => W(k, Expr(x)))) + ")"));
                                break;
                            }
                        case SelectInsertSource si:
                            {
                                var q = Query(si.Select);
                                if (cols.Any(c => tcols.TryGetValue(c, out var t) && t.IsDate))
                                    sql = $"WITH __s({string.Join(", ", cols.Select((_, k) => "c" + k))}) AS ({q}) INSERT INTO {tab} ({string.Join(", ", cols.Select(Q))}) SELECT {string.Join(", ", cols.Select((_, k) => W(k, "c" + k)))} FROM __s";
                                else sql = $"INSERT INTO {tab} ({string.Join(", ", cols.Select(Q))}) {q}";
                                break;
                            }
                        case ExecuteInsertSource ei:
                            {
                                var save = capture; capture = new ResultSet();
                                try { ExecStmtSpec(ei.Execute); var rs = capture; capture = save; InsertRows(tab, rs, cols); RowCount = rs.Rows.Count; return rs.Rows.Count; }
                                finally { capture = save; }
                            }
                        default: throw new SqlError(8000, "Unsupported INSERT source");
                    }
                    if (spec.OutputClause != null) return Output(sql, spec.OutputClause, "inserted");
                    n = NonQuery(sql, args);
                    if (ident != null && n > 0) LastIdentity = Scalar<long>($"SELECT {Q(ident.Value.col)} FROM {tab} WHERE rowid = last_insert_rowid()");
                    return n;
                }
            case UpdateStatement u:
                {
                    var spec = u.UpdateSpecification;
                    string tab = spec.Target is VariableTableReference vt ? TableVar(vt.Variable.Name) : Tab(realName);
                    var tcols = Cols(tab);
                    var scope = new List<(string, string, Dictionary<string, TT>)>(); scopes.Add(scope);
                    try
                    {
                        string from = "";
                        string talias = spec.Target is NamedTableReference n0 ? n0.SchemaObject.BaseIdentifier.Value : ((VariableTableReference)spec.Target).Variable.Name;
                        if (spec.FromClause != null)
                        {
                            from = string.Join(", ", spec.FromClause.TableReferences.Select(t => From(t, scope)));
                            if (FindAliased(spec.FromClause, talias) == null) { from = tab + " AS " + Q(talias) + ", " + from; scope.Add((talias, tab, null)); }
                        }
                        else scope.Add((talias, tab, null));
                        var sets = new List<(string c, string x)>(); var vars = new List<(string v, string x)>();
                        foreach (var sc in spec.SetClauses)
                        {
                            if (sc is not AssignmentSetClause a) throw new SqlError(8000, "Unsupported SET clause");
                            var x = Expr(a.NewValue);
                            if (a.Column != null)
                            {
                                var c = a.Column.MultiPartIdentifier.Identifiers.Last().Value;
                                if (a.AssignmentKind == AssignmentKind.AddEquals) x = $"t_add({Q(c)}, {x})";
                                if (tcols.TryGetValue(c, out var t) && t.IsDate && TypeOf(a.NewValue)?.IsDate != true) x = $"t_dt({x})";
                                sets.Add((Q(c), x));
                            }
                            if (a.Variable != null) vars.Add((a.Variable.Name, a.Column != null ? Q(a.Column.MultiPartIdentifier.Identifiers.Last().Value) : x));
                        }
                        string where = spec.WhereClause != null ? Bool(spec.WhereClause.SearchCondition) : null;
                        string top = spec.TopRowFilter != null ? " LIMIT " + Expr(spec.TopRowFilter.Expression) : "";
                        string sql;
                        if (spec.FromClause == null)
                        {
                            sql = $"UPDATE {tab} SET {string.Join(", ", sets.Select(p => p.c + " = " + p.x))}";
                            if (top != "") sql += $" WHERE rowid IN (SELECT rowid FROM {tab}{(where != null ? " WHERE " + where : "")}{top})";
                            else if (where != null) sql += " WHERE " + where;
                        }
                        else
                        {
                            var inner = $"SELECT {Q(talias)}.rowid AS __rid{string.Concat(sets.Select((p, k) => $", {p.x} AS __v{k}"))} FROM {from}" + (where != null ? " WHERE " + where : "") + top;
                            sql = $"UPDATE {tab} AS __u SET {string.Join(", ", sets.Select((p, k) => p.c + " = __x.__v" + k))} FROM ({inner}) AS __x WHERE __u.rowid = __x.__rid";
                        }
                        if (spec.OutputClause != null) return Output(sql, spec.OutputClause, "inserted");
                        long cnt = NonQuery(sql, args);
                        foreach (var (v, x) in vars) SetVar(v, Scalar<object>($"SELECT {x} FROM {tab}" + (where != null ? " WHERE " + where : "") + " LIMIT 1", args));
                        return cnt;
                    }
                    finally { scopes.RemoveAt(scopes.Count - 1); }
                }
            case DeleteStatement d:
                {
                    var spec = d.DeleteSpecification;
                    string tab = spec.Target is VariableTableReference vt ? TableVar(vt.Variable.Name) : Tab(realName);
                    var scope = new List<(string, string, Dictionary<string, TT>)>(); scopes.Add(scope);
                    try
                    {
                        string talias = spec.Target is NamedTableReference n0 ? n0.SchemaObject.BaseIdentifier.Value : ((VariableTableReference)spec.Target).Variable.Name;
                        string sql;
                        string top = spec.TopRowFilter != null ? " LIMIT " + Expr(spec.TopRowFilter.Expression) : "";
                        if (spec.FromClause != null)
                        {
                            var from = string.Join(", ", spec.FromClause.TableReferences.Select(t => From(t, scope)));
                            if (FindAliased(spec.FromClause, talias) == null) { from = tab + " AS " + Q(talias) + ", " + from; scope.Add((talias, tab, null)); }
                            sql = $"DELETE FROM {tab} WHERE rowid IN (SELECT {Q(talias)}.rowid FROM {from}" + (spec.WhereClause != null ? " WHERE " + Bool(spec.WhereClause.SearchCondition) : "") + top + ")";
                        }
                        else
                        {
                            scope.Add((talias, tab, null));
                            var where = spec.WhereClause != null ? " WHERE " + Bool(spec.WhereClause.SearchCondition) : "";
                            sql = top == "" ? $"DELETE FROM {tab}{where}" : $"DELETE FROM {tab} WHERE rowid IN (SELECT rowid FROM {tab}{where}{top})";
                        }
                        if (spec.OutputClause != null) return Output(sql, spec.OutputClause, "deleted");
                        return NonQuery(sql, args);
                    }
                    finally { scopes.RemoveAt(scopes.Count - 1); }
                }
        }
        throw new SqlError(8000, "Unsupported statement");
    }

    // OUTPUT inserted.x / deleted.x as SQLite RETURNING.
    long Output(string sql, OutputClause oc, string side)
    {
        var els = oc.SelectColumns.Select(e => e is SelectScalarExpression se && se.Expression is ColumnReferenceExpression c
            ? Q(c.MultiPartIdentifier.Identifiers.Last().Value) + " AS " + Q(se.ColumnName?.Value ?? c.MultiPartIdentifier.Identifiers.Last().Value) : "*");
        var rs = Query(sql + " RETURNING " + string.Join(", ", els), args);
        Send(rs); return rs.Rows.Count;
    }

    // --- EXEC ---
    void ExecStmt(ExecuteStatement ex) => ExecStmtSpec(ex.ExecuteSpecification);
    void ExecStmtSpec(ExecuteSpecification spec)
    {
        switch (spec.ExecutableEntity)
        {
            case ExecutableStringList sl:
                {
                    var sql = string.Concat(sl.Strings.Select(x => Fn.Str(Eval(x))));
                    var save = F; F = new Frame();
                    try { var script = Parse(sql); foreach (var b in script.Batches) Run(b.Statements, false); }
                    finally { F = save; }
                    break;
                }
            case ExecutableProcedureReference pr:
                {
                    var name = pr.ProcedureReference?.ProcedureReference?.Name?.BaseIdentifier.Value ?? Fn.Str(GetVar(pr.ProcedureReference.ProcedureVariable.Name));
                    var list = new List<(string, object)>();
                    var outs = new List<(string param, string var)>();
                    int k = 0;
                    foreach (var p in pr.Parameters)
                    {
                        var pname = p.Variable?.Name ?? "#" + k; k++;
                        object v = p.ParameterValue is ColumnReferenceExpression cr && cr.ColumnType == ColumnType.Regular ? cr.MultiPartIdentifier.Identifiers.Last().Value : p.ParameterValue is DefaultLiteral ? DBNull.Value : Eval(p.ParameterValue);
                        list.Add((pname, v));
                        if (p.IsOutput && p.ParameterValue is VariableReference vr) outs.Add((pname, vr.Name));
                    }
                    var rc = CallProc(name, list, out var outVals);
                    foreach (var (param, var) in outs) if (outVals.TryGetValue(param, out var ov)) SetVar(var, ov);
                    if (spec.Variable != null) SetVar(spec.Variable.Name, (long)rc);
                    break;
                }
        }
    }

    // Runs a stored procedure (the database's own, or a system one) with named or positional arguments.
    public int CallProc(string name, List<(string name, object value)> a, out Dictionary<string, object> outs)
    {
        outs = new(StringComparer.OrdinalIgnoreCase);
        var i = name.LastIndexOf('.'); if (i >= 0) name = name[(i + 1)..].Trim('[', ']');
        var lname = name.ToLowerInvariant();
        if (lname == "sp_executesql")
        {
            var frame = new Frame();
            var decl = a.Count > 1 ? ParseParamDecl(Fn.Str(a[1].value)) : new();
            for (int k = 2; k < a.Count; k++)
            {
                var nm = a[k].name.StartsWith("#") ? decl.Keys.ElementAtOrDefault(k - 2) : a[k].name;
                decl.TryGetValue(nm ?? "", out var t);
                frame.Vars[nm] = new Var { Type = t, Value = Fn.Conv(a[k].value is DBNull ? null : a[k].value, t) };
            }
            var save = F; F = frame;
            try { foreach (var b in Parse(Fn.Str(a[0].value)).Batches) Run(b.Statements, false); }
            finally { F = save; }
            foreach (var v in frame.Vars) outs[v.Key] = v.Value.Value;
            return 0;
        }
        if (lname.StartsWith("sp_") || lname.StartsWith("xp_"))
        {
            var sys = SysProc(lname, a.Select(x => x.value is DBNull ? null : x.value).ToList());
            if (sys) return 0;
        }
        var sql = Scalar<string>("SELECT sql FROM __meta WHERE kind='P' AND name=@P0", new() { name })
            ?? throw new SqlError(2812, $"Could not find stored procedure '{name}'.");
        var def = Parse(sql).Batches[0].Statements[0] as ProcedureStatementBody;
        var fr = new Frame();
        int pos = 0;
        foreach (var p in def.Parameters)
        {
            var t = TT.Of(TypeStr(p.DataType));
            object v = null; bool given = false;
            foreach (var x in a)
                if (x.name.Equals(p.VariableName.Value, StringComparison.OrdinalIgnoreCase) || x.name == "#" + pos) { v = x.value; given = true; }
            if ((!given || v is DBNull) && p.Value != null) { var sv = F; F = new Frame(); v = Eval(p.Value); F = sv; }
            else if (!given && a.Count > pos && a[pos].name == "") v = a[pos].value;
            else if (!given) throw new SqlError(201, $"Procedure or function '{name}' expects parameter '{p.VariableName.Value}', which was not supplied.");
            fr.Vars[p.VariableName.Value] = new Var { Type = t, Value = Fn.Conv(v is DBNull ? null : v, t) };
            pos++;
        }
        var saveF = F; F = fr; bool nc = NoCount;
        try { Run(def.StatementList.Statements, false); }
        finally { F = saveF; NoCount = nc; }
        foreach (var v in fr.Vars) outs[v.Key] = v.Value.Value;
        return fr.Return == null ? 0 : (int)Fn.Dec(fr.Return);
    }

    // --- scalar user functions, registered in SQLite ---
    public void RegisterUdfs()
    {
        myMetaVersion = metaVersion;
        udfs.Clear();
        List<(string name, string sql)> list = new();
        using (var c = Cmd("SELECT name, sql FROM __meta WHERE kind='FN'", null))
        using (var r = c.ExecuteReader())
            while (r.Read()) list.Add((r.GetString(0), r.GetString(1)));
        foreach (var (name, sql) in list)
        {
            FunctionStatementBody def;
            try { def = Parse(sql).Batches[0].Statements[0] as FunctionStatementBody; } catch { continue; }
            if (def?.ReturnType is not ScalarFunctionReturnType rt) continue;
            var ret = TT.Of(TypeStr(rt.DataType));
            udfs[name] = ret;
            Db.CreateFunction(name.ToLowerInvariant(), (object[] a) => Fn.ToDb(CallFunction(def, ret, a)), false);
        }
    }
    object CallFunction(FunctionStatementBody def, TT ret, object[] a)
    {
        var fr = new Frame(); int k = 0;
        foreach (var p in def.Parameters)
        {
            var t = TT.Of(TypeStr(p.DataType));
            var v = k < a.Length ? a[k] : null; k++;
            fr.Vars[p.VariableName.Value] = new Var { Type = t, Value = Fn.Conv(v is DBNull ? null : v, t) };
        }
        var saveF = F; var saveArgs = args; F = fr;
        try { Run(def.StatementList.Statements, false); }
        finally { F = saveF; args = saveArgs; }
        return Fn.Conv(fr.Return, ret);
    }

    // A table-valued function in FROM: its rows (RETURNS @t TABLE ... or RETURN SELECT ...) put in a temp table.
    string TableFunction(SchemaObjectFunctionTableReference f)
    {
        var text = Scalar<string>("SELECT sql FROM __meta WHERE kind='FN' AND name=@P0", new() { f.SchemaObject.BaseIdentifier.Value });
        if (text == null || Parse(text).Batches[0].Statements[0] is not FunctionStatementBody def || def.ReturnType is ScalarFunctionReturnType) return null;
        var vals = f.Parameters.Select(Eval).ToList();
        var fr = new Frame();
        for (int k = 0; k < def.Parameters.Count; k++)
        {
            var t = TT.Of(TypeStr(def.Parameters[k].DataType));
            fr.Vars[def.Parameters[k].VariableName.Value] = new Var { Type = t, Value = Fn.Conv(k < vals.Count ? vals[k] : null, t) };
        }
        var saveF = F; var saveArgs = args; F = fr;
        try
        {
            var name = "fn_" + def.Name.BaseIdentifier.Value + "_" + Spid + "_" + exprNo++;
            if (def.ReturnType is TableValuedFunctionReturnType tv)
            {
                CreateTable(name, tv.DeclareTableVariableBody.Definition, true);
                fr.Vars[tv.DeclareTableVariableBody.VariableName.Value] = new Var { Table = "temp." + Q(name) };
                Run(def.StatementList.Statements, false);
            }
            else
            {
                args = new(); var hints = new List<TT>(); var names = new List<string>();
                var rs = Query(Query(((SelectFunctionReturnType)def.ReturnType).SelectStatement.QueryExpression, hints, names), args, names.Contains(null) ? null : hints, names.Contains(null) ? null : names);
                NonQuery($"CREATE TEMP TABLE {Q(name)} ({string.Join(", ", rs.Names.Select((n, i) => Q(n) + " " + rs.Types[i] + (rs.Types[i].IsStr ? " COLLATE CI" : "")))})");
                InsertRows("temp." + Q(name), rs);
            }
            return "temp." + Q(name);
        }
        finally { F = saveF; args = saveArgs; }
    }

    public void RegisterSession(SqliteConnection c)
    {
        c.CreateFunction("t_identity", () => LastIdentity == 0 ? null : (object)LastIdentity, false);
        c.CreateFunction("t_ident_current", (string t) => IdentityCol(t) is var id && id != null ? Scalar<object>($"SELECT max({Q(id.Value.col)}) FROM {Q(t)}") : null, false);
        c.CreateFunction("t_object_id", (object[] a) => ObjectId(Fn.Str(a[0])), false);
        c.CreateFunction("t_object_name", (long id) => Scalar<string>("SELECT name FROM sqlite_master WHERE rowid=@P0 UNION ALL SELECT name FROM __meta WHERE rowid+1000000=@P0", new() { id }), false);
        c.CreateFunction("t_objectproperty", (object[] a) => 1L, false);
        c.CreateFunction("t_db_name", (object[] a) => DbName, false);
        c.CreateFunction("t_db_id", (object[] a) => Directory.GetFiles(Program.Data, "*.sqlite").Select(Path.GetFileNameWithoutExtension).OrderBy(x => x).ToList().FindIndex(x => x.Equals(a.Length > 0 && a[0] != null ? (string)a[0] : DbName, StringComparison.OrdinalIgnoreCase)) is int i && i >= 0 ? (object)(i + 1L) : null, false);
        c.CreateFunction("t_has_dbaccess", (object[] a) => 1L, false);
        c.CreateFunction("t_one", (object[] a) => 1L, false);
        c.CreateFunction("t_user", (object[] a) => User, false);
        c.CreateFunction("t_host", () => Host, false);
        c.CreateFunction("t_app", () => App, false);
        c.CreateFunction("t_serverproperty", (string p) => p.ToLowerInvariant() switch { "productversion" => "10.50.1600.1", "edition" => "Express Edition", "servername" or "machinename" => "127.0.0.1", _ => null }, false);
        c.CreateFunction("error_message", () => errMsg, false);
        c.CreateFunction("error_number", () => (long)errNum, false);
        c.CreateFunction("error_severity", () => 16L, false);
        c.CreateFunction("error_state", () => 1L, false);
        c.CreateFunction("error_line", () => 1L, false);
        c.CreateFunction("error_procedure", () => (string)null, false);
        c.CreateFunction("t_col_length", (string t, string col) =>
        {
            var tn = t.Contains('.') ? t[(t.LastIndexOf('.') + 1)..].Trim('[', ']') : t;
            return Cols(Tab(tn)).TryGetValue(col, out var tt) ? (object)(long)(tt.IsStr ? (tt.Len < 0 ? -1 : tt.Name.StartsWith("n") ? tt.Len * 2 : tt.Len) : 8) : null;
        }, false);
    }
}
