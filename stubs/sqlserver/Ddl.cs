// Schema statements, catalog views and database files of the SQL Server stand-in.
using Microsoft.Data.Sqlite;
using Microsoft.SqlServer.TransactSql.ScriptDom;

class ColDef { public string Name, Type, Default, Gen; public bool NotNull; }

partial class Session
{
    static string Base(SchemaObjectName n) => n.BaseIdentifier.Value;
    void Meta(string kind, string tbl, string name, string col = null, string sql = null)
    {
        NonQuery("DELETE FROM __meta WHERE kind=@P0 AND name=@P1 AND ifnull(tbl,'')=ifnull(@P2,'')", new() { kind, name, tbl });
        NonQuery("INSERT INTO __meta(kind, tbl, name, col, sql) VALUES (@P0,@P1,@P2,@P3,@P4)", new() { kind, tbl, name, col, sql });
    }
    bool Exists(string name) => Scalar<long>("SELECT count(*) FROM sqlite_master WHERE name=@P0 COLLATE NOCASE AND type IN ('table','view')", new() { name }) > 0
        || Scalar<long>("SELECT count(*) FROM __meta WHERE name=@P0 AND kind IN ('P','FN','TR')", new() { name }) > 0;
    string RealName(string name) => Scalar<string>("SELECT name FROM sqlite_master WHERE name=@P0 COLLATE NOCASE AND type IN ('table','view')", new() { name }) ?? name;

    public (string col, long seed)? IdentityCol(string table)
    {
        using var c = Cmd("SELECT col, sql FROM __meta WHERE kind='I' AND tbl=@P0", new() { table });
        using var r = c.ExecuteReader();
        return r.Read() ? (r.GetString(0), long.TryParse(r.IsDBNull(1) ? "1" : r.GetString(1), out var s) ? s : 1) : null;
    }

    public List<(string name, bool instead, string sql)> Triggers(string table, string op)
    {
        var l = new List<(string, bool, string)>();
        using var c = Cmd("SELECT name, col, sql FROM __meta WHERE kind='TR' AND tbl=@P0 AND disabled=0", new() { table });
        using var r = c.ExecuteReader();
        while (r.Read()) { var ops = r.GetString(1); if (ops.Contains(op)) l.Add((r.GetString(0), ops.StartsWith("I:"), r.GetString(2))); }
        return l;
    }

    public object ObjectId(string name)
    {
        if (name == null) return null;
        name = name.Split('.').Last().Trim('[', ']');
        if (name.StartsWith("#")) return Scalar<object>("SELECT rowid + 2000000 FROM temp.sqlite_master WHERE name=@P0 COLLATE NOCASE", new() { name });
        return Scalar<object>("SELECT rowid FROM sqlite_master WHERE name=@P0 COLLATE NOCASE AND type IN ('table','view') UNION ALL SELECT rowid + 1000000 FROM __meta WHERE name=@P0 AND kind NOT IN ('I') LIMIT 1", new() { name });
    }

    // --- CREATE TABLE and the table model used to rebuild a table on ALTER ---
    string ColSql(ColDef c, bool ident) =>
        Q(c.Name) + " " + c.Type + (c.Gen != null ? " AS (" + c.Gen + ")" : "") + (c.NotNull && !ident ? " NOT NULL" : "") + (c.Default != null ? " DEFAULT (" + c.Default + ")" : "") + (TT.Of(c.Type)?.IsStr == true ? " COLLATE CI" : "");

    ColDef ColFrom(ColumnDefinition d, string table, List<string> pk, List<Action> after, bool temp)
    {
        var c = new ColDef { Name = d.ColumnIdentifier.Value, Type = d.DataType != null ? TypeStr(d.DataType) : "" };
        if (d.ComputedColumnExpression != null) { c.Gen = Expr(d.ComputedColumnExpression); }
        foreach (var k in d.Constraints)
        {
            if (k is NullableConstraintDefinition n) c.NotNull = !n.Nullable;
            if (k is UniqueConstraintDefinition u)
            {
                if (u.IsPrimaryKey) { pk.Add(c.Name); c.NotNull = true; if (u.ConstraintIdentifier != null && !temp) after.Add(() => Meta("K", table, u.ConstraintIdentifier.Value)); }
                else { var nm = u.ConstraintIdentifier?.Value ?? "UQ_" + table + "_" + c.Name; after.Add(() => NonQuery($"CREATE UNIQUE INDEX {IndexName(table, nm, temp)} ON {Q(table)} ({Q(c.Name)})")); }
            }
        }
        if (d.DefaultConstraint != null)
        {
            c.Default = Expr(d.DefaultConstraint.Expression);
            if (!temp) { var nm = d.DefaultConstraint.ConstraintIdentifier?.Value ?? "DF_" + table + "_" + c.Name; after.Add(() => Meta("D", table, nm, c.Name)); }
        }
        if (d.IdentityOptions != null && !temp)
        {
            var seed = d.IdentityOptions.IdentitySeed != null ? Fn.Str(Eval(d.IdentityOptions.IdentitySeed)) : "1";
            c.NotNull = false;
            after.Add(() => { Meta("I", table, c.Name, c.Name, seed); IdentityTrigger(table); });
        }
        return c;
    }
    static string IndexName(string table, string name, bool temp = false) => (temp ? "temp." : "") + Q(table + "$" + name);

    void IdentityTrigger(string table)
    {
        var id = IdentityCol(table);
        NonQuery($"DROP TRIGGER IF EXISTS {Q("__id_" + table)}");
        if (id == null) return;
        var c = Q(id.Value.col);
        NonQuery($"CREATE TRIGGER {Q("__id_" + table)} AFTER INSERT ON {Q(table)} WHEN NEW.{c} IS NULL BEGIN UPDATE {Q(table)} SET {c} = (SELECT coalesce(max({c}), {id.Value.seed - 1}) + 1 FROM {Q(table)}) WHERE rowid = NEW.rowid; END");
    }

    void CreateTable(string name, TableDefinition def, bool temp)
    {
        if (!temp && Exists(name)) throw new SqlError(2714, $"There is already an object named '{name}' in the database.");
        var pk = new List<string>(); var after = new List<Action>(); var cols = new List<ColDef>();
        string pkName = null;
        foreach (var d in def.ColumnDefinitions) cols.Add(ColFrom(d, name, pk, after, temp));
        foreach (var k in def.TableConstraints) TableConstraint(name, k, pk, ref pkName, after, temp);
        var body = string.Join(", ", cols.Select(c => ColSql(c, false)));
        if (pk.Count > 0) body += ", PRIMARY KEY (" + string.Join(", ", pk.Select(Q)) + ")";
        NonQuery($"CREATE {(temp ? "TEMP " : "")}TABLE {Q(name)} ({body})");
        if (pkName != null && !temp) Meta("K", name, pkName);
        foreach (var a in after) a();
    }

    void TableConstraint(string table, ConstraintDefinition k, List<string> pk, ref string pkName, List<Action> after, bool temp)
    {
        switch (k)
        {
            case UniqueConstraintDefinition u when u.IsPrimaryKey:
                pk.AddRange(u.Columns.Select(c => c.Column.MultiPartIdentifier.Identifiers.Last().Value)); pkName = u.ConstraintIdentifier?.Value; break;
            case UniqueConstraintDefinition u:
                {
                    var nm = u.ConstraintIdentifier?.Value ?? "UQ_" + table + "_" + exprNo++;
                    var cl = string.Join(", ", u.Columns.Select(c => Q(c.Column.MultiPartIdentifier.Identifiers.Last().Value)));
                    after.Add(() => { NonQuery($"CREATE UNIQUE INDEX {IndexName(table, nm, temp)} ON {Q(table)} ({cl})"); if (!temp) Meta("UQ", table, nm); });
                    break;
                }
            case ForeignKeyConstraintDefinition f: if (!temp && f.ConstraintIdentifier != null) after.Add(() => { Meta("F", table, f.ConstraintIdentifier.Value); Cascade(table, f); }); break;
            case CheckConstraintDefinition c: if (!temp && c.ConstraintIdentifier != null) after.Add(() => Meta("C", table, c.ConstraintIdentifier.Value)); break;
        }
    }

    // ON DELETE / ON UPDATE CASCADE of a foreign key: SQLite triggers on the referenced table, named after the key.
    void Cascade(string table, ForeignKeyConstraintDefinition f)
    {
        string name = f.ConstraintIdentifier.Value, parent = RealName(Base(f.ReferenceTableName));
        var cols = f.Columns.Select(c => Q(c.Value)).ToList();
        var refs = f.ReferencedTableColumns.Select(c => Q(c.Value)).ToList();
        if (ReadCols(parent, out var pk).Count == 0) return;
        if (refs.Count == 0) refs = pk.Select(Q).ToList();
        var match = string.Join(" AND ", cols.Select((c, i) => $"{Q(table)}.{c} = OLD.{refs[i]}"));
        if (f.DeleteAction == DeleteUpdateAction.Cascade)
            NonQuery($"CREATE TRIGGER {Q("__fkd_" + name)} AFTER DELETE ON {Q(parent)} BEGIN DELETE FROM {Q(table)} WHERE {match}; END");
        if (f.UpdateAction == DeleteUpdateAction.Cascade)
            NonQuery($"CREATE TRIGGER {Q("__fku_" + name)} AFTER UPDATE OF {string.Join(", ", refs)} ON {Q(parent)} BEGIN UPDATE {Q(table)} SET {string.Join(", ", cols.Select((c, i) => $"{c} = NEW.{refs[i]}"))} WHERE {match}; END");
    }
    void DropCascade(string name) { NonQuery($"DROP TRIGGER IF EXISTS {Q("__fkd_" + name)}"); NonQuery($"DROP TRIGGER IF EXISTS {Q("__fku_" + name)}"); }

    List<ColDef> ReadCols(string table, out List<string> pk)
    {
        var cols = new List<ColDef>(); var pkl = new List<(int, string)>();
        using (var c = Cmd($"PRAGMA table_xinfo({Q(table)})", null))
        using (var r = c.ExecuteReader())
            while (r.Read())
            {
                var cd = new ColDef { Name = r.GetString(1), Type = r.GetString(2), NotNull = r.GetInt64(3) != 0, Default = r.IsDBNull(4) ? null : r.GetString(4) };
                if (cd.Default != null && cd.Default.StartsWith("(") && cd.Default.EndsWith(")")) cd.Default = cd.Default[1..^1];
                if (r.GetInt64(5) > 0) pkl.Add(((int)r.GetInt64(5), cd.Name));
                if (r.GetInt64(6) == 0) cols.Add(cd);
            }
        pk = pkl.OrderBy(p => p.Item1).Select(p => p.Item2).ToList();
        return cols;
    }

    // Rebuilds a table after a change to its columns, keeping rows, indexes and triggers.
    void Rebuild(string table, Action<List<ColDef>, List<string>> change)
    {
        var cols = ReadCols(table, out var pk);
        var oldNames = cols.Select(c => c.Name).ToList();
        change(cols, pk);
        var ident = IdentityCol(table)?.col;
        var extra = new List<string>();
        using (var c = Cmd("SELECT sql FROM sqlite_master WHERE tbl_name=@P0 COLLATE NOCASE AND type IN ('index','trigger') AND sql IS NOT NULL", new() { table }))
        using (var r = c.ExecuteReader()) while (r.Read()) extra.Add(r.GetString(0));
        var body = string.Join(", ", cols.Select(c => ColSql(c, c.Name.Equals(ident, StringComparison.OrdinalIgnoreCase))));
        if (pk.Count > 0) body += ", PRIMARY KEY (" + string.Join(", ", pk.Select(Q)) + ")";
        var common = cols.Where(c => c.Gen == null && oldNames.Contains(c.Name, StringComparer.OrdinalIgnoreCase)).Select(c => Q(c.Name)).ToList();
        NonQuery("SAVEPOINT rebuild");
        try
        {
            NonQuery($"CREATE TABLE {Q("__new_" + table)} ({body})");
            if (common.Count > 0) NonQuery($"INSERT INTO {Q("__new_" + table)} ({string.Join(", ", common)}) SELECT {string.Join(", ", common)} FROM {Q(table)}");
            NonQuery($"DROP TABLE {Q(table)}");
            NonQuery($"ALTER TABLE {Q("__new_" + table)} RENAME TO {Q(table)}");
            foreach (var x in extra) try { NonQuery(x); } catch (SqliteException) { }
            NonQuery("RELEASE rebuild");
        }
        catch { NonQuery("ROLLBACK TO rebuild"); NonQuery("RELEASE rebuild"); throw; }
    }

    void Ddl(TSqlStatement s)
    {
        switch (s)
        {
            case CreateTableStatement ct:
                {
                    var name = Base(ct.SchemaObjectName);
                    CreateTable(name, ct.Definition, name.StartsWith("#"));
                    break;
                }
            case AlterTableAddTableElementStatement at:
                {
                    var table = RealName(Base(at.SchemaObjectName));
                    var have = ReadCols(table, out _);
                    if (have.Count == 0) throw new SqlError(4902, $"Cannot find the object \"{table}\" because it does not exist or you do not have permissions.");
                    var pk = new List<string>(); var after = new List<Action>(); var add = new List<ColDef>(); string pkName = null;
                    foreach (var d in at.Definition.ColumnDefinitions)
                    {
                        if (have.Any(h => h.Name.Equals(d.ColumnIdentifier.Value, StringComparison.OrdinalIgnoreCase)) || add.Any(h => h.Name.Equals(d.ColumnIdentifier.Value, StringComparison.OrdinalIgnoreCase)))
                            throw new SqlError(2705, $"Column names in each table must be unique. Column name '{d.ColumnIdentifier.Value}' in table '{table}' is specified more than once.");
                        add.Add(ColFrom(d, table, pk, after, false));
                    }
                    var defaults = new List<(string col, string expr, string name)>();
                    foreach (var k in at.Definition.TableConstraints)
                    {
                        if (k is DefaultConstraintDefinition dc)
                        {
                            var nm = dc.ConstraintIdentifier?.Value ?? "DF_" + table + "_" + dc.Column.Value;
                            if (Scalar<long>("SELECT count(*) FROM __meta WHERE kind IN ('D','K','F','UQ','C') AND name=@P0", new() { nm }) > 0)
                                throw new SqlError(2714, $"There is already an object named '{nm}' in the database.");
                            defaults.Add((dc.Column.Value, Expr(dc.Expression), nm));
                        }
                        else
                        {
                            var nm = k.ConstraintIdentifier?.Value;
                            if (nm != null && Scalar<long>("SELECT count(*) FROM __meta WHERE kind IN ('D','K','F','UQ','C') AND name=@P0", new() { nm }) > 0)
                                throw new SqlError(2714, $"There is already an object named '{nm}' in the database.");
                            TableConstraint(table, k, pk, ref pkName, after, false);
                        }
                    }
                    bool simple = pk.Count == 0 && defaults.Count == 0 && add.All(c => c.Gen == null && (c.Default == null || !c.Default.Contains('(')) && !(c.NotNull && c.Default == null)) && at.Definition.ColumnDefinitions.All(d => d.IdentityOptions == null);
                    if (simple) foreach (var c in add) NonQuery($"ALTER TABLE {Q(table)} ADD COLUMN {ColSql(c, false)}");
                    else if (add.Count > 0 || pk.Count > 0 || defaults.Count > 0)
                        Rebuild(table, (cols, opk) =>
                        {
                            foreach (var c in add)
                            {
                                if (c.NotNull && c.Default == null && Scalar<long>($"SELECT count(*) FROM {Q(table)}") > 0)
                                    throw new SqlError(4901, $"ALTER TABLE only allows columns to be added that can contain nulls, or have a DEFAULT definition specified. Column '{c.Name}' cannot be added to non-empty table '{table}' because it does not satisfy these conditions.");
                                cols.Add(c);
                            }
                            foreach (var (col, expr, _) in defaults)
                            {
                                var c = cols.FirstOrDefault(x => x.Name.Equals(col, StringComparison.OrdinalIgnoreCase)) ?? throw new SqlError(1752, $"Column '{col}' in table '{table}' is invalid for creating a default constraint.");
                                c.Default = expr;
                            }
                            if (pk.Count > 0) { opk.Clear(); opk.AddRange(pk); foreach (var c in cols) if (pk.Contains(c.Name, StringComparer.OrdinalIgnoreCase)) c.NotNull = true; }
                        });
                    foreach (var (col, _, nm) in defaults) Meta("D", table, nm, col);
                    if (pkName != null) Meta("K", table, pkName);
                    foreach (var a in after) a();
                    break;
                }
            case AlterTableAlterColumnStatement ac:
                {
                    var table = RealName(Base(ac.SchemaObjectName));
                    var col = ac.ColumnIdentifier.Value;
                    Rebuild(table, (cols, pk) =>
                    {
                        var c = cols.FirstOrDefault(x => x.Name.Equals(col, StringComparison.OrdinalIgnoreCase)) ?? throw new SqlError(4924, $"ALTER TABLE ALTER COLUMN failed because column '{col}' does not exist in table '{table}'.");
                        if (ac.DataType != null) c.Type = TypeStr(ac.DataType);
                        if (ac.AlterTableAlterColumnOption == AlterTableAlterColumnOption.NotNull) c.NotNull = true;
                        else if (ac.AlterTableAlterColumnOption == AlterTableAlterColumnOption.Null) c.NotNull = false;
                        else if (ac.DataType != null) c.NotNull = false;
                    });
                    break;
                }
            case AlterTableDropTableElementStatement ad:
                {
                    var table = RealName(Base(ad.SchemaObjectName));
                    foreach (var el in ad.AlterTableDropTableElements)
                    {
                        var nm = el.Name.Value;
                        if (el.TableElementType == TableElementType.Column)
                            Rebuild(table, (cols, pk) => { if (cols.RemoveAll(c => c.Name.Equals(nm, StringComparison.OrdinalIgnoreCase)) == 0) throw new SqlError(4924, $"ALTER TABLE DROP COLUMN failed because column '{nm}' does not exist in table '{table}'."); pk.RemoveAll(p => p.Equals(nm, StringComparison.OrdinalIgnoreCase)); });
                        else
                        {
                            string kind, col;
                            using (var c = Cmd("SELECT kind, col FROM __meta WHERE tbl=@P0 AND name=@P1 AND kind IN ('D','K','F','UQ','C')", new() { table, nm }))
                            using (var r = c.ExecuteReader())
                            {
                                if (!r.Read()) { if (el.IsIfExists) continue; throw new SqlError(3728, $"'{nm}' is not a constraint."); }
                                kind = r.GetString(0); col = r.IsDBNull(1) ? null : r.GetString(1);
                            }
                            if (kind == "D") Rebuild(table, (cols, pk) => { foreach (var c in cols) if (c.Name.Equals(col, StringComparison.OrdinalIgnoreCase)) c.Default = null; });
                            if (kind == "K") Rebuild(table, (cols, pk) => pk.Clear());
                            if (kind == "UQ") NonQuery($"DROP INDEX IF EXISTS {IndexName(table, nm)}");
                            if (kind == "F") DropCascade(nm);
                            NonQuery("DELETE FROM __meta WHERE tbl=@P0 AND name=@P1", new() { table, nm });
                        }
                    }
                    break;
                }
            case AlterTableConstraintModificationStatement: break;
            case AlterTableTriggerModificationStatement tm:
                {
                    var table = Base(tm.SchemaObjectName); int dis = tm.TriggerEnforcement == TriggerEnforcement.Disable ? 1 : 0;
                    if (tm.All) NonQuery("UPDATE __meta SET disabled=@P0 WHERE kind='TR' AND tbl=@P1", new() { dis, table });
                    else foreach (var n in tm.TriggerNames) NonQuery("UPDATE __meta SET disabled=@P0 WHERE kind='TR' AND name=@P1", new() { dis, n.Value });
                    break;
                }
            case AlterTableStatement: break;
            case DropTableStatement dt:
                foreach (var o in dt.Objects)
                {
                    var tab = Tab(o);
                    if (!tab.StartsWith("temp.") && !Exists(Base(o)) || tab.StartsWith("temp.") && ObjectId(Base(o)) == null)
                    { if (dt.IsIfExists) continue; throw new SqlError(3701, $"Cannot drop the table '{Base(o)}', because it does not exist or you do not have permission."); }
                    if (!tab.StartsWith("temp.")) foreach (var fk in Query("SELECT name FROM __meta WHERE kind='F' AND tbl=@P0", new() { Base(o) }).Rows) DropCascade((string)fk[0]);
                    NonQuery("DROP TABLE " + tab);
                    if (!tab.StartsWith("temp.")) NonQuery("DELETE FROM __meta WHERE tbl=@P0", new() { Base(o) });
                }
                break;
            case DropViewStatement dv:
                foreach (var o in dv.Objects)
                {
                    if (Scalar<long>("SELECT count(*) FROM sqlite_master WHERE type='view' AND name=@P0 COLLATE NOCASE", new() { Base(o) }) == 0)
                    { if (dv.IsIfExists) continue; throw new SqlError(3701, $"Cannot drop the view '{Base(o)}', because it does not exist or you do not have permission."); }
                    NonQuery("DROP VIEW " + Q(RealName(Base(o))));
                    NonQuery("DELETE FROM __meta WHERE tbl=@P0 OR (kind='V' AND name=@P0)", new() { Base(o) });
                }
                break;
            case DropProcedureStatement or DropFunctionStatement or DropTriggerStatement:
                {
                    var d = (DropObjectsStatement)s; var kind = s is DropProcedureStatement ? "P" : s is DropFunctionStatement ? "FN" : "TR";
                    foreach (var o in d.Objects)
                        if (NonQuery("DELETE FROM __meta WHERE kind=@P0 AND name=@P1", new() { kind, Base(o) }) == 0 && !d.IsIfExists)
                            throw new SqlError(3701, $"Cannot drop the {(kind == "P" ? "procedure" : kind == "FN" ? "function" : "trigger")} '{Base(o)}', because it does not exist or you do not have permission.");
                    metaVersion++;
                    break;
                }
            case CreateIndexStatement ci:
                {
                    var table = RealName(Base(ci.OnName)); var temp = table.StartsWith("#");
                    var cols = string.Join(", ", ci.Columns.Select(c => Q(c.Column.MultiPartIdentifier.Identifiers.Last().Value) + (c.SortOrder == SortOrder.Descending ? " DESC" : "")));
                    if (Scalar<long>("SELECT count(*) FROM sqlite_master WHERE type='index' AND name=@P0 COLLATE NOCASE", new() { table + "$" + ci.Name.Value }) > 0)
                        throw new SqlError(1913, $"The operation failed because an index or statistics with name '{ci.Name.Value}' already exists on table '{table}'.");
                    NonQuery($"CREATE {(ci.Unique ? "UNIQUE " : "")}INDEX {IndexName(table, ci.Name.Value, temp)} ON {Q(table)} ({cols})");
                    break;
                }
            case DropIndexStatement di:
                foreach (var c in di.DropIndexClauses)
                {
                    var (tbl, idx) = c is DropIndexClause d ? (Base(d.Object), d.Index.Value) : c is BackwardsCompatibleDropIndexClause b ? (b.Index.BaseIdentifier.Value, b.Index.ChildIdentifier.Value) : (null, null);
                    if (tbl == null) continue;
                    if (Scalar<long>("SELECT count(*) FROM sqlite_master WHERE type='index' AND name=@P0 COLLATE NOCASE", new() { tbl + "$" + idx }) == 0)
                    { if (di.IsIfExists) continue; throw new SqlError(3701, $"Cannot drop the index '{tbl}.{idx}', because it does not exist or you do not have permission."); }
                    NonQuery("DROP INDEX " + IndexName(RealName(tbl), idx));
                }
                break;
            case ViewStatementBody v:
                {
                    var name = Base(v.SchemaObjectName);
                    bool alter = s is AlterViewStatement || s is CreateOrAlterViewStatement;
                    bool has = Scalar<long>("SELECT count(*) FROM sqlite_master WHERE type='view' AND name=@P0 COLLATE NOCASE", new() { name }) > 0;
                    if (!alter && Exists(name)) throw new SqlError(2714, $"There is already an object named '{name}' in the database.");
                    if (s is AlterViewStatement && !has) throw new SqlError(208, $"Invalid object name '{name}'.");
                    var sql = Query(v.SelectStatement.QueryExpression, new(), new());
                    if (args.Count > 0) throw new SqlError(4104, "Views cannot use variables.");
                    var cols = v.Columns.Count > 0 ? "(" + string.Join(", ", v.Columns.Select(c => Q(c.Value))) + ")" : "";
                    NonQuery("SAVEPOINT v");
                    try
                    {
                        if (has) NonQuery("DROP VIEW " + Q(RealName(name)));
                        NonQuery($"CREATE VIEW {Q(name)}{cols} AS {sql}");
                        NonQuery("RELEASE v");
                    }
                    catch { NonQuery("ROLLBACK TO v"); NonQuery("RELEASE v"); throw; }
                    Meta("V", null, name, null, Text(s));
                    break;
                }
            case ProcedureStatementBody p:
                {
                    var name = Base(p.ProcedureReference.Name);
                    StoreObject("P", name, null, null, s, s is AlterProcedureStatement, s is CreateOrAlterProcedureStatement);
                    break;
                }
            case FunctionStatementBody f:
                StoreObject("FN", Base(f.Name), null, null, s, s is AlterFunctionStatement, s is CreateOrAlterFunctionStatement);
                metaVersion++; RegisterUdfs();
                break;
            case TriggerStatementBody tr:
                {
                    var ops = (tr.TriggerType == TriggerType.InsteadOf ? "I:" : "A:") + string.Join(",", tr.TriggerActions.Select(a => a.TriggerActionType.ToString().ToUpperInvariant()));
                    StoreObject("TR", Base(tr.Name), Base(tr.TriggerObject.Name), ops, s, s is AlterTriggerStatement, s is CreateOrAlterTriggerStatement);
                    break;
                }
            case CreateDatabaseStatement cd:
                {
                    var name = cd.DatabaseName.Value;
                    if (Program.FindDb(name) != null) throw new SqlError(1801, $"Database '{name}' already exists. Choose a different database name.");
                    CreateDb(name); break;
                }
            case DropDatabaseStatement dd:
                foreach (var d in dd.Databases)
                {
                    var name = Program.FindDb(d.Value);
                    if (name == null) { if (dd.IsIfExists) continue; throw new SqlError(3701, $"Cannot drop the database '{d.Value}', because it does not exist or you do not have permission."); }
                    if (name.Equals(DbName, StringComparison.OrdinalIgnoreCase)) throw new SqlError(3702, $"Cannot drop database \"{name}\" because it is currently in use.");
                    foreach (var ext in new[] { "", "-wal", "-shm" }) File.Delete(Program.DbFile(name) + ext);
                }
                break;
            case BackupDatabaseStatement b:
                {
                    var db = Program.FindDb(DbArg(b.DatabaseName)) ?? throw new SqlError(911, $"Database '{DbArg(b.DatabaseName)}' does not exist.");
                    var path = DevicePath(b.Devices[0]);
                    if (File.Exists(path)) File.Delete(path);
                    using (var src = new SqliteConnection($"Data Source={Program.DbFile(db)};Pooling=False"))
                    using (var dst = new SqliteConnection($"Data Source={path};Pooling=False"))
                    { src.Open(); dst.Open(); Raw(src, "PRAGMA busy_timeout=60000"); Raw(dst, "PRAGMA busy_timeout=60000"); src.BackupDatabase(dst); }
                    Print($"BACKUP DATABASE successfully processed.");
                    break;
                }
            case RestoreStatement r:
                {
                    var name = DbArg(r.DatabaseName);
                    var path = DevicePath(r.Devices[0]);
                    if (!File.Exists(path)) throw new SqlError(3201, $"Cannot open backup device '{path}'. Operating system error 2(The system cannot find the file specified.).");
                    if (r.Kind != RestoreStatementKind.Database) break;
                    var target = Program.FindDb(name) ?? name;
                    using (var src = new SqliteConnection($"Data Source={path};Pooling=False"))
                    using (var dst = new SqliteConnection($"Data Source={Program.DbFile(target)};Pooling=False"))
                    { src.Open(); dst.Open(); Raw(src, "PRAGMA busy_timeout=60000"); Raw(dst, "PRAGMA busy_timeout=60000"); src.BackupDatabase(dst); }
                    if (target.Equals(DbName, StringComparison.OrdinalIgnoreCase)) Open(target);
                    Print("RESTORE DATABASE successfully processed.");
                    break;
                }
            case CreateLoginStatement or CreateUserStatement or AlterLoginStatement or AlterUserStatement or DropLoginStatement or DropUserStatement
                or GrantStatement or RevokeStatement or DenyStatement or AlterAuthorizationStatement or CreateSchemaStatement or CreateRoleStatement
                or AlterRoleStatement or AlterDatabaseStatement or CheckpointStatement or UpdateStatisticsStatement or AlterServerConfigurationStatement
                or ReconfigureStatement or AlterServerRoleStatement:
                break;
            default:
                if (s.GetType().Name.StartsWith("AlterDatabase")) break;
                throw new SqlError(8000, "Unsupported statement " + s.GetType().Name);
        }
    }

    string DbArg(IdentifierOrValueExpression e) => e.Identifier?.Value ?? Fn.Str(Eval(e.ValueExpression));
    string DevicePath(DeviceInfo d)
    {
        var p = Fn.Str(Eval(d.PhysicalDevice));
        if (p.Contains('\\') && !p.Contains('/')) p = p.Replace('\\', '/');
        return p;
    }

    void StoreObject(string kind, string name, string tbl, string col, TSqlStatement s, bool alter, bool createOrAlter)
    {
        bool has = Scalar<long>("SELECT count(*) FROM __meta WHERE kind=@P0 AND name=@P1", new() { kind, name }) > 0;
        if (alter && !has) throw new SqlError(208, $"Invalid object name '{name}'.");
        if (!alter && !createOrAlter && Exists(name)) throw new SqlError(2714, $"There is already an object named '{name}' in the database.");
        var text = Text(s);
        // Stored as CREATE so that it parses alone later.
        text = System.Text.RegularExpressions.Regex.Replace(text, @"^\s*(ALTER|CREATE\s+OR\s+ALTER)\b", "CREATE", System.Text.RegularExpressions.RegexOptions.IgnoreCase);
        NonQuery("DELETE FROM __meta WHERE kind=@P0 AND name=@P1", new() { kind, name });
        NonQuery("INSERT INTO __meta(kind, tbl, name, col, sql) VALUES (@P0,@P1,@P2,@P3,@P4)", new() { kind, tbl, name, col, text });
    }

    // System procedures the code calls.
    bool SysProc(string name, List<object> a)
    {
        switch (name)
        {
            case "sp_rename":
                {
                    var from = Fn.Str(a[0]).Replace("[", "").Replace("]", ""); var to = Fn.Str(a[1]);
                    var kind = a.Count > 2 ? Fn.Str(a[2])?.ToLowerInvariant() : null;
                    var parts = from.Split('.');
                    if (kind == "column")
                    {
                        var tbl = RealName(parts[^2]);
                        NonQuery($"ALTER TABLE {Q(tbl)} RENAME COLUMN {Q(parts[^1])} TO {Q(to)}");
                        NonQuery("UPDATE __meta SET col=@P0 WHERE tbl=@P1 AND col=@P2", new() { to, tbl, parts[^1] });
                    }
                    else
                    {
                        var old = RealName(parts[^1]);
                        if (Scalar<string>("SELECT type FROM sqlite_master WHERE name=@P0", new() { old }) is null) throw new SqlError(15248, $"Either the parameter @objname is ambiguous or the claimed @objtype ({kind}) is wrong.");
                        NonQuery($"ALTER TABLE {Q(old)} RENAME TO {Q(to)}");
                        NonQuery("UPDATE __meta SET tbl=@P0 WHERE tbl=@P1", new() { to, old });
                        IdentityTrigger(to);
                    }
                    Print("Caution: Changing any part of an object name could break scripts and stored procedures.");
                    return true;
                }
            case "sp_tablecollations_100": case "sp_tablecollations_90":
                {
                    var tbl = RealName(Fn.Str(a[0]).Replace("[", "").Replace("]", "").Split('.')[^1]);
                    var rs = new ResultSet { Names = { "colid", "name", "tds_collation", "collation_name" }, Types = { TT.Of("int"), TT.Of("nvarchar(128)"), TT.Of("binary(5)"), TT.Of("nvarchar(128)") } };
                    int id = 1;
                    foreach (var c in ReadCols(tbl, out _))
                    {
                        bool str = TT.Of(c.Type)?.IsStr == true;
                        rs.Rows.Add(new object[] { id++, c.Name, str ? Tds.Collation : null, str ? "Japanese_CI_AS" : null });
                    }
                    Send(rs);
                    return true;
                }
            case "sp_addrolemember": case "sp_droprolemember": case "sp_addsrvrolemember": case "sp_dropsrvrolemember": case "sp_adduser": case "sp_dropuser":
            case "sp_addlogin": case "sp_droplogin": case "sp_grantdbaccess": case "sp_revokedbaccess": case "sp_password": case "sp_defaultdb": case "sp_dbcmptlevel":
            case "sp_updatestats": case "sp_change_users_login": case "sp_configure": case "sp_grantlogin": case "sp_recompile": case "sp_refreshview":
                return true;
        }
        return false;
    }

    // --- catalog views, made as temp tables from the SQLite files ---
    string Catalog(string name, string schema)
    {
        var s = schema?.ToLowerInvariant(); var n = name.ToLowerInvariant();
        if (s != null && s != "sys" && s != "dbo") return null;
        if (s == null || s == "dbo") { if (n is not ("sysdatabases" or "sysprocesses" or "sysaltfiles" or "sysobjects")) return null; }
        var key = "sys." + n;
        if (Exists(name) && s != "sys") return null;
        string cols; var rows = new List<object[]>();
        var dbs = Directory.GetFiles(Program.Data, "*.sqlite").Select(Path.GetFileNameWithoutExtension).OrderBy(x => x).ToList();
        switch (n)
        {
            case "databases": case "sysdatabases":
                cols = "name nvarchar(128), database_id int, dbid int, state_desc nvarchar(60), filename nvarchar(260), create_date datetime, crdate datetime, recovery_model_desc nvarchar(60)";
                for (int i = 0; i < dbs.Count; i++) { var f = Program.DbFile(dbs[i]); rows.Add(new object[] { dbs[i], i + 1, i + 1, "ONLINE", f, File.GetCreationTime(f), File.GetCreationTime(f), "SIMPLE" }); }
                break;
            case "sysaltfiles":
                cols = "fileid int, dbid int, name nvarchar(128), filename nvarchar(260), size int";
                for (int i = 0; i < dbs.Count; i++) { var f = Program.DbFile(dbs[i]); rows.Add(new object[] { 1, i + 1, dbs[i], f, (int)(new FileInfo(f).Length / 8192) }); }
                break;
            case "sysprocesses":
                cols = "spid int, dbid int, loginame nvarchar(128), hostname nvarchar(128), program_name nvarchar(128), status nvarchar(30), cmd nvarchar(32), login_time datetime, last_batch datetime";
                lock (Program.Sessions) foreach (var x in Program.Sessions.Values) rows.Add(new object[] { x.Spid, dbs.FindIndex(d => d.Equals(x.DbName, StringComparison.OrdinalIgnoreCase)) + 1, x.User, x.Host, x.App, x.Status, x.Command, x.Started, x.Started });
                break;
            case "schemas":
                cols = "name nvarchar(128), schema_id int, principal_id int"; rows.Add(new object[] { "dbo", 1, 1 }); rows.Add(new object[] { "sys", 4, 4 });
                break;
            case "objects": case "sysobjects": case "tables": case "views": case "procedures": case "triggers":
                {
                    cols = "name nvarchar(128), object_id int, id int, principal_id int, schema_id int, uid int, parent_object_id int, parent_id int, type nvarchar(2), xtype nvarchar(2), type_desc nvarchar(60), create_date datetime, modify_date datetime, is_ms_shipped bit, is_disabled bit, is_instead_of_trigger bit";
                    var all = new List<object[]>();
                    using (var c = Cmd("SELECT name, rowid, type, tbl_name FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE '\\_\\_%' ESCAPE '\\' UNION ALL SELECT name, rowid + 1000000, kind, tbl FROM __meta WHERE kind NOT IN ('I','V') UNION ALL SELECT name || '', rowid, 'X', tbl_name FROM sqlite_master WHERE type='index' AND name LIKE '%$%'", null))
                    using (var r = c.ExecuteReader())
                        while (r.Read())
                        {
                            var t = r.GetString(2) switch { "table" => "U", "view" => "V", "K" => "PK", "UQ" => "UQ", "X" => null, var k => k };
                            if (t == null) continue;
                            var parent = r.IsDBNull(3) || t is "U" or "V" ? 0L : ObjectId(r.GetString(3)) is object o ? Convert.ToInt64(o) : 0L;
                            var desc = t switch { "U" => "USER_TABLE", "V" => "VIEW", "P" => "SQL_STORED_PROCEDURE", "FN" => "SQL_SCALAR_FUNCTION", "TR" => "SQL_TRIGGER", "PK" => "PRIMARY_KEY_CONSTRAINT", "D" => "DEFAULT_CONSTRAINT", "F" => "FOREIGN_KEY_CONSTRAINT", "UQ" => "UNIQUE_CONSTRAINT", _ => "CHECK_CONSTRAINT" };
                            bool disabled = false, instead = false;
                            if (t == "TR") { disabled = Scalar<long>("SELECT disabled FROM __meta WHERE kind='TR' AND name=@P0", new() { r.GetString(0) }) != 0; instead = (Scalar<string>("SELECT col FROM __meta WHERE kind='TR' AND name=@P0", new() { r.GetString(0) }) ?? "").StartsWith("I:"); }
                            all.Add(new object[] { r.GetString(0), r.GetInt64(1), r.GetInt64(1), null, 1, 1, parent, parent, t, t, desc, Started, Started, false, disabled, instead });
                        }
                    rows = n switch { "tables" => all.Where(x => (string)x[8] == "U").ToList(), "views" => all.Where(x => (string)x[8] == "V").ToList(), "procedures" => all.Where(x => (string)x[8] == "P").ToList(), "triggers" => all.Where(x => (string)x[8] == "TR").ToList(), _ => all };
                    break;
                }
            case "indexes": case "dm_db_index_physical_stats": case "dm_db_partition_stats":
                {
                    cols = "object_id int, name nvarchar(128), index_id int, type int, type_desc nvarchar(60), is_primary_key bit, is_unique bit, database_id int, partition_number int, index_type_desc nvarchar(60), avg_fragmentation_in_percent float, page_count bigint, fragment_count bigint, row_count bigint, reserved_page_count bigint, used_page_count bigint, in_row_data_page_count bigint";
                    long pages = Scalar<long>("PRAGMA page_count") * Scalar<long>("PRAGMA page_size") / 8192; bool first = true;
                    var tables = new List<(string, long)>();
                    using (var c = Cmd("SELECT name, rowid FROM sqlite_master WHERE type='table' AND name NOT LIKE '\\_\\_%' ESCAPE '\\'", null))
                    using (var r = c.ExecuteReader()) while (r.Read()) tables.Add((r.GetString(0), r.GetInt64(1)));
                    foreach (var (t, id) in tables)
                    {
                        long cnt = Scalar<long>($"SELECT count(*) FROM {Q(t)}");
                        var pkName = Scalar<string>("SELECT name FROM __meta WHERE kind='K' AND tbl=@P0", new() { t });
                        bool hasPk = ReadCols(t, out var pk).Count > 0 && pk.Count > 0;
                        long p = first ? Math.Max(1, pages) : 0; first = false;
                        rows.Add(new object[] { id, hasPk ? pkName ?? "PK_" + t : null, hasPk ? 1 : 0, hasPk ? 1 : 0, hasPk ? "CLUSTERED" : "HEAP", hasPk, hasPk, dbs.FindIndex(d => d == DbName) + 1, 1, hasPk ? "CLUSTERED INDEX" : "HEAP", 0.0, p, 1, cnt, p, p, p });
                        int k = 2;
                        using var c2 = Cmd("SELECT name, sql FROM sqlite_master WHERE type='index' AND tbl_name=@P0 AND sql IS NOT NULL", new() { t });
                        using var r2 = c2.ExecuteReader();
                        while (r2.Read())
                        {
                            var nm = r2.GetString(0); nm = nm.Contains('$') ? nm[(nm.IndexOf('$') + 1)..] : nm; bool uq = r2.GetString(1).StartsWith("CREATE UNIQUE", StringComparison.OrdinalIgnoreCase);
                            rows.Add(new object[] { id, nm, k++, 2, "NONCLUSTERED", false, uq, dbs.FindIndex(d => d == DbName) + 1, 1, "NONCLUSTERED INDEX", 0.0, 1, 1, cnt, 1, 1, 1 });
                        }
                    }
                    break;
                }
            default: return null;
        }
        var tname = "temp." + Q(key);
        NonQuery($"DROP TABLE IF EXISTS {tname}");
        NonQuery($"CREATE TEMP TABLE {Q(key)} ({cols.Replace("nvarchar(128)", "nvarchar(128) COLLATE CI")})");
        var names = cols.Split(", ").Select(c => c.Split(' ')[0]).ToList();
        var sql = $"INSERT INTO {tname} VALUES ({string.Join(", ", names.Select((_, i) => "@P" + i))})";
        foreach (var r in rows) NonQuery(sql, r.ToList());
        schemaCache.Remove(tname);
        return tname;
    }
}
