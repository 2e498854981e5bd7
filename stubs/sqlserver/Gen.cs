// T-SQL syntax tree to SQLite SQL, for the SQL Server stand-in.
using Microsoft.SqlServer.TransactSql.ScriptDom;

partial class Session
{
    List<object> args = new();
    readonly List<List<(string alias, string table, Dictionary<string, TT> cols)>> scopes = new();
    readonly Dictionary<string, Dictionary<string, TT>> schemaCache = new(StringComparer.OrdinalIgnoreCase);
    readonly HashSet<string> attached = new(StringComparer.OrdinalIgnoreCase);
    int exprNo;

    public static string Q(string id) => "\"" + id.Replace("\"", "\"\"") + "\"";
    static string Lit(string s) => "'" + s.Replace("'", "''") + "'";
    public static string Text(TSqlFragment f)
    {
        var sb = new System.Text.StringBuilder();
        for (int i = f.FirstTokenIndex; i <= f.LastTokenIndex; i++) sb.Append(f.ScriptTokenStream[i].Text);
        return sb.ToString();
    }
    string Arg(object v) { args.Add(v); return "@P" + (args.Count - 1); }

    // Columns of a SQLite table or view (declared T-SQL types), cached per statement run.
    public Dictionary<string, TT> Cols(string sqlName)
    {
        if (schemaCache.TryGetValue(sqlName, out var d)) return d;
        d = new(StringComparer.OrdinalIgnoreCase);
        string schema = "main", tbl = sqlName;
        int dot = sqlName.IndexOf("\".\""); if (sqlName.StartsWith("temp.")) { schema = "temp"; tbl = sqlName[5..]; }
        else if (dot > 0) { schema = sqlName[..(dot + 1)].Trim('"'); tbl = sqlName[(dot + 2)..]; }
        using (var c = Cmd($"PRAGMA {Q(schema)}.table_info({tbl})", null))
        using (var r = c.ExecuteReader())
            while (r.Read()) d[r.GetString(1)] = TT.Of(r.GetString(2)) ?? new TT();
        if (d.Count > 0) schemaCache[sqlName] = d;
        return d;
    }

    // Maps a table name as T-SQL writes it to the SQLite one.
    public string Tab(SchemaObjectName n) => Tab(n.BaseIdentifier.Value, n.SchemaIdentifier?.Value, n.DatabaseIdentifier?.Value);
    public string Tab(string name, string schema = null, string db = null)
    {
        if (schema == null && db == null)
            for (var f = F; f != null; f = f.Up) if (f.Alias.TryGetValue(name, out var a)) return a;
        if (name.StartsWith("#")) return "temp." + Q(name);
        var cat = Catalog(name, schema);
        if (cat != null) return cat;
        if (db != null && !db.Equals(DbName, StringComparison.OrdinalIgnoreCase))
        {
            var real = Program.FindDb(db) ?? throw new SqlError(911, $"Database '{db}' does not exist. Make sure that the name is entered correctly.");
            if (attached.Add(real)) NonQuery($"ATTACH DATABASE {Lit(Program.DbFile(real))} AS {Q(real)}");
            return Q(real) + "." + Q(name);
        }
        return Q(name);
    }

    static string TypeStr(DataTypeReference t) => System.Text.RegularExpressions.Regex.Replace(Text(t), @"[\[\]\s]", "").ToLowerInvariant().Replace("(max)", "(-1)").Replace("dbo.", "");

    // --- queries ---
    public string Query(QueryExpression q, List<TT> hints = null, List<string> names = null)
    {
        switch (q)
        {
            case QuerySpecification s: return Spec(s, hints, names);
            case QueryParenthesisExpression p:
                {
                    var inner = Query(p.QueryExpression, hints, names);
                    return Tail(inner, p.OrderByClause, null);
                }
            case BinaryQueryExpression b:
                {
                    string Part(QueryExpression x, List<TT> h, List<string> nm)
                    {
                        var s = Query(x, h, nm);
                        return x is QueryParenthesisExpression || x.OrderByClause != null || x is QuerySpecification { TopRowFilter: not null } ? "SELECT * FROM (" + s + ")" : s;
                    }
                    var l = Part(b.FirstQueryExpression, hints, names); var r = Part(b.SecondQueryExpression, null, null);
                    var op = b.BinaryQueryExpressionType switch { BinaryQueryExpressionType.Union => b.All ? " UNION ALL " : " UNION ", BinaryQueryExpressionType.Except => " EXCEPT ", _ => " INTERSECT " };
                    var sql = l + op + r;
                    if (b.OrderByClause != null) sql += " ORDER BY " + string.Join(", ", b.OrderByClause.OrderByElements.Select(e => (e.Expression is ColumnReferenceExpression c ? Q(c.MultiPartIdentifier.Identifiers.Last().Value) : Expr(e.Expression)) + (e.SortOrder == SortOrder.Descending ? " DESC" : "")));
                    return sql;
                }
        }
        throw new SqlError(8000, "Unsupported query " + q.GetType().Name);
    }

    string Tail(string sql, OrderByClause ob, TopRowFilter top)
    {
        if (ob != null) sql += " ORDER BY " + string.Join(", ", ob.OrderByElements.Select(e => Expr(e.Expression) + (e.SortOrder == SortOrder.Descending ? " DESC" : "")));
        if (top != null)
        {
            if (top.Percent) sql += $" LIMIT (SELECT CAST((count(*) * ({Expr(top.Expression)}) + 99) / 100 AS INT) FROM ({sql}))";
            else sql += " LIMIT " + Expr(top.Expression);
        }
        return sql;
    }

    string Spec(QuerySpecification s, List<TT> hints, List<string> names)
    {
        var scope = new List<(string, string, Dictionary<string, TT>)>();
        scopes.Add(scope);
        try
        {
            string from = s.FromClause == null ? "" : " FROM " + string.Join(", ", s.FromClause.TableReferences.Select(t => From(t, scope)));
            var els = new List<string>();
            foreach (var e in s.SelectElements)
            {
                switch (e)
                {
                    case SelectStarExpression st:
                        els.Add(st.Qualifier == null ? "*" : Q(st.Qualifier.Identifiers.Last().Value) + ".*");
                        names?.Add(null); hints?.Add(null); break;
                    case SelectScalarExpression se:
                        {
                            var x = Expr(se.Expression);
                            string nm = se.ColumnName?.Value;
                            if (nm == null && se.Expression is ColumnReferenceExpression cr && cr.ColumnType == ColumnType.Regular) nm = cr.MultiPartIdentifier.Identifiers.Last().Value;
                            els.Add(x + " AS " + Q(nm ?? "__e" + exprNo++));
                            names?.Add(nm ?? ""); hints?.Add(TypeOf(se.Expression));
                            break;
                        }
                    case SelectSetVariable sv:
                        els.Add(Expr(sv.Expression)); names?.Add(sv.Variable.Name); hints?.Add(null); break;
                }
            }
            var sql = "SELECT " + (s.UniqueRowFilter == UniqueRowFilter.Distinct ? "DISTINCT " : "") + string.Join(", ", els) + from;
            if (s.WhereClause != null) sql += " WHERE " + Bool(s.WhereClause.SearchCondition);
            if (s.GroupByClause != null) sql += " GROUP BY " + string.Join(", ", s.GroupByClause.GroupingSpecifications.Select(g => g is ExpressionGroupingSpecification eg ? Expr(eg.Expression) : throw new SqlError(8000, "Unsupported GROUP BY")));
            if (s.HavingClause != null) sql += " HAVING " + Bool(s.HavingClause.SearchCondition);
            return Tail(sql, s.OrderByClause, s.TopRowFilter);
        }
        finally { scopes.RemoveAt(scopes.Count - 1); }
    }

    string From(TableReference t, List<(string alias, string table, Dictionary<string, TT> cols)> scope)
    {
        switch (t)
        {
            case NamedTableReference n:
                {
                    var tab = Tab(n.SchemaObject);
                    var alias = n.Alias?.Value ?? n.SchemaObject.BaseIdentifier.Value;
                    scope.Add((alias, tab, null));
                    return tab + (n.Alias != null || tab != Q(alias) ? " AS " + Q(alias) : "");
                }
            case QualifiedJoin j:
                {
                    var l = From(j.FirstTableReference, scope); var r = From(j.SecondTableReference, scope);
                    if (j.SecondTableReference is JoinTableReference) r = "(" + r + ")"; // A JOIN B JOIN C ON bc ON ab
                    var k = j.QualifiedJoinType switch { QualifiedJoinType.LeftOuter => " LEFT JOIN ", QualifiedJoinType.RightOuter => " RIGHT JOIN ", QualifiedJoinType.FullOuter => " FULL JOIN ", _ => " JOIN " };
                    return l + k + r + " ON " + Bool(j.SearchCondition);
                }
            case UnqualifiedJoin u:
                if (u.UnqualifiedJoinType != UnqualifiedJoinType.CrossJoin) throw new SqlError(8000, "APPLY is not supported");
                return From(u.FirstTableReference, scope) + " CROSS JOIN " + From(u.SecondTableReference, scope);
            case JoinParenthesisTableReference p: return "(" + From(p.Join, scope) + ")";
            case QueryDerivedTable d: return Derived(d, scope, new List<string>());
            case PivotedTableReference pv: return Pivot(pv, scope);
            case VariableTableReference v:
                {
                    var tab = TableVar(v.Variable.Name); var alias = v.Alias?.Value ?? v.Variable.Name;
                    scope.Add((alias, tab, null)); return tab + " AS " + Q(alias);
                }
            case SchemaObjectFunctionTableReference f:
                {
                    var tab = TableFunction(f) ?? Tab(f.SchemaObject); var alias = f.Alias?.Value ?? f.SchemaObject.BaseIdentifier.Value;
                    scope.Add((alias, tab, null)); return tab + " AS " + Q(alias);
                }
        }
        throw new SqlError(8000, "Unsupported table source " + t.GetType().Name);
    }

    string Derived(QueryDerivedTable d, List<(string alias, string table, Dictionary<string, TT> cols)> scope, List<string> names)
    {
        var hints = new List<TT>();
        var sql = "(" + Query(d.QueryExpression, hints, names) + ")";
        var cols = new Dictionary<string, TT>(StringComparer.OrdinalIgnoreCase);
        for (int i = 0; i < names.Count; i++) if (names[i] != null && hints[i] != null) cols[names[i]] = hints[i];
        scope.Add((d.Alias.Value, null, cols));
        return sql + " AS " + Q(d.Alias.Value);
    }

    // src PIVOT (AGG(v) FOR p IN ([a], ...)): grouped by src's other columns, one AGG(CASE WHEN p = 'a' THEN v END) per listed value.
    string Pivot(PivotedTableReference pv, List<(string alias, string table, Dictionary<string, TT> cols)> scope)
    {
        var inner = new List<(string alias, string table, Dictionary<string, TT> cols)>();
        scopes.Add(inner);
        try
        {
            var names = new List<string>();
            var src = pv.TableReference is QueryDerivedTable d ? Derived(d, inner, names) : From(pv.TableReference, inner);
            if (inner.Count != 1) throw new SqlError(8000, "Unsupported PIVOT source " + pv.TableReference.GetType().Name);
            var types = inner[0].cols ?? Cols(inner[0].table);
            if (pv.TableReference is not QueryDerivedTable) names = types.Keys.ToList();
            var val = pv.ValueColumns[0]; var piv = pv.PivotColumn;
            string vn = val.MultiPartIdentifier.Identifiers[^1].Value, pn = piv.MultiPartIdentifier.Identifiers[^1].Value;
            var keep = names.Where(n => !string.IsNullOrEmpty(n) && !n.Equals(vn, StringComparison.OrdinalIgnoreCase) && !n.Equals(pn, StringComparison.OrdinalIgnoreCase)).ToList();
            var agg = pv.AggregateFunctionIdentifier.Identifiers[^1].Value.ToLowerInvariant();
            var fn = fmap.TryGetValue(agg, out var m) ? m : agg;
            TT pt = TypeOf(piv), vt = fn == "count" ? TT.Of("int") : TypeOf(val);
            string Match(string v) => pt?.IsDate == true ? $"{Q(pn)} = t_dt({Lit(v)})"
                : pt?.IsNum == true && decimal.TryParse(v, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture, out _) ? $"{Q(pn)} = {v}"
                : $"{Q(pn)} COLLATE CI = {Lit(v)}";
            var cols = new Dictionary<string, TT>(StringComparer.OrdinalIgnoreCase);
            foreach (var k in keep) if (types.TryGetValue(k, out var t)) cols[k] = t;
            foreach (var c in pv.InColumns) if (vt != null) cols[c.Value] = vt;
            var els = keep.Select(Q).Concat(pv.InColumns.Select(c => $"{fn}(CASE WHEN {Match(c.Value)} THEN {Q(vn)} END) AS {Q(c.Value)}"));
            var sql = "(SELECT " + string.Join(", ", els) + " FROM " + src + (keep.Count > 0 ? " GROUP BY " + string.Join(", ", keep.Select(Q)) : "") + ")";
            scope.Add((pv.Alias.Value, null, cols));
            return sql + " AS " + Q(pv.Alias.Value);
        }
        finally { scopes.RemoveAt(scopes.Count - 1); }
    }

    public string TableVar(string name)
    {
        for (var f = F; f != null; f = f.Up) if (f.Vars.TryGetValue(name, out var v) && v.Table != null) return v.Table;
        throw new SqlError(137, $"Must declare the table variable \"{name}\".");
    }

    // --- expressions ---
    public string Expr(ScalarExpression e)
    {
        switch (e)
        {
            case ColumnReferenceExpression c:
                {
                    if (c.ColumnType == ColumnType.Wildcard) return "*";
                    var ids = c.MultiPartIdentifier.Identifiers;
                    if (ids.Count == 1) return Q(ids[0].Value);
                    return Q(ids[^2].Value) + "." + Q(ids[^1].Value);
                }
            case IntegerLiteral i: return i.Value;
            case NumericLiteral n: return n.Value;
            case RealLiteral r: return r.Value;
            case MoneyLiteral m: return m.Value.TrimStart('$', '\\', '¥');
            case StringLiteral s: return Lit(s.Value);
            case NullLiteral: return "NULL";
            case BinaryLiteral b: return b.Value.Length > 2 ? "X'" + b.Value[2..] + "'" : "X''";
            case DefaultLiteral: return "DEFAULT";
            case VariableReference v: return Arg(GetVar(v.Name));
            case GlobalVariableExpression g: return Arg(Global(g.Name));
            case ParenthesisExpression p: return "(" + Expr(p.Expression) + ")";
            case UnaryExpression u: return (u.UnaryExpressionType == UnaryExpressionType.Negative ? "-" : u.UnaryExpressionType == UnaryExpressionType.BitwiseNot ? "~" : "") + Expr(u.Expression);
            case BinaryExpression b:
                {
                    string l = Expr(b.FirstExpression), r = Expr(b.SecondExpression);
                    TT lt = TypeOf(b.FirstExpression), rt = TypeOf(b.SecondExpression);
                    switch (b.BinaryExpressionType)
                    {
                        case BinaryExpressionType.Add:
                            if (lt?.IsStr == true && rt?.IsStr == true) return $"({l} || {r})";
                            if (lt?.IsNum == true && rt?.IsNum == true) return $"({l} + {r})";
                            return $"t_add({l}, {r})";
                        case BinaryExpressionType.Subtract: return lt?.IsNum == true && rt?.IsNum == true ? $"({l} - {r})" : $"t_sub({l}, {r})";
                        case BinaryExpressionType.Multiply: return $"({l} * {r})";
                        case BinaryExpressionType.Divide:
                            return lt?.IsInt == true && rt?.IsInt == true ? $"({l} / {r})" : $"(CAST({l} AS REAL) / {r})";
                        case BinaryExpressionType.Modulo: return $"({l} % {r})";
                        case BinaryExpressionType.BitwiseAnd: return $"({l} & {r})";
                        case BinaryExpressionType.BitwiseOr: return $"({l} | {r})";
                        default: return $"(({l} | {r}) - ({l} & {r}))";
                    }
                }
            case CastCall cc: return $"t_convert({Lit(TypeStr(cc.DataType))}, {Expr(cc.Parameter)})";
            case ConvertCall cv: return $"t_convert({Lit(TypeStr(cv.DataType))}, {Expr(cv.Parameter)}{(cv.Style != null ? ", " + Expr(cv.Style) : "")})";
            case TryCastCall tc: return $"t_convert({Lit(TypeStr(tc.DataType))}, {Expr(tc.Parameter)})";
            case TryConvertCall tv: return $"t_convert({Lit(TypeStr(tv.DataType))}, {Expr(tv.Parameter)}{(tv.Style != null ? ", " + Expr(tv.Style) : "")})";
            case LeftFunctionCall lf: return $"t_left({string.Join(", ", lf.Parameters.Select(Expr))})";
            case RightFunctionCall rf: return $"t_right({string.Join(", ", rf.Parameters.Select(Expr))})";
            case IIfCall ii: return $"(CASE WHEN {Bool(ii.Predicate)} THEN {Expr(ii.ThenExpression)} ELSE {Expr(ii.ElseExpression)} END)";
            case CoalesceExpression co: return $"coalesce({string.Join(", ", co.Expressions.Select(Expr))})";
            case NullIfExpression ni: return $"nullif({Expr(ni.FirstExpression)}, {Expr(ni.SecondExpression)})";
            case SearchedCaseExpression sc:
                return "(CASE" + string.Concat(sc.WhenClauses.Select(w => $" WHEN {Bool(w.WhenExpression)} THEN {Expr(w.ThenExpression)}")) + (sc.ElseExpression != null ? " ELSE " + Expr(sc.ElseExpression) : "") + " END)";
            case SimpleCaseExpression sc:
                {
                    return "(CASE " + Expr(sc.InputExpression) + " COLLATE CI" + string.Concat(sc.WhenClauses.Select(w => $" WHEN {Expr(w.WhenExpression)} THEN {Expr(w.ThenExpression)}")) + (sc.ElseExpression != null ? " ELSE " + Expr(sc.ElseExpression) : "") + " END)";
                }
            case ScalarSubquery sq: return "(" + Query(sq.QueryExpression) + ")";
            case ParameterlessCall pc:
                return pc.ParameterlessCallType == ParameterlessCallType.CurrentTimestamp ? "t_getdate()" : "t_user()";
            case FunctionCall f: return Call(f);
            case ParseCall pa: return $"t_convert({Lit(TypeStr(pa.DataType))}, {Expr(pa.StringValue)})";
        }
        throw new SqlError(8000, "Unsupported expression " + e.GetType().Name + ": " + Text(e));
    }

    static readonly Dictionary<string, string> fmap = new(StringComparer.OrdinalIgnoreCase)
    {
        ["isnull"] = "ifnull", ["getdate"] = "t_getdate", ["sysdatetime"] = "t_getdate", ["getutcdate"] = "t_getutcdate", ["len"] = "t_len", ["substring"] = "t_substring",
        ["charindex"] = "t_charindex", ["replace"] = "t_replace", ["replicate"] = "t_replicate", ["space"] = "t_space", ["ltrim"] = "t_ltrim", ["rtrim"] = "t_rtrim",
        ["trim"] = "t_trim", ["upper"] = "t_upper", ["lower"] = "t_lower", ["str"] = "t_str", ["round"] = "t_round", ["floor"] = "t_floor", ["ceiling"] = "t_ceiling",
        ["abs"] = "t_abs", ["power"] = "t_power", ["sqrt"] = "t_sqrt", ["sign"] = "t_sign", ["newid"] = "t_newid", ["year"] = "t_year", ["month"] = "t_month", ["day"] = "t_day",
        ["eomonth"] = "t_eomonth", ["datefromparts"] = "t_datefromparts", ["isdate"] = "t_isdate", ["isnumeric"] = "t_isnumeric", ["datalength"] = "t_datalength",
        ["quotename"] = "t_quotename", ["format"] = "t_format", ["nchar"] = "t_nchar", ["char"] = "t_nchar", ["unicode"] = "t_unicode", ["ascii"] = "t_ascii", ["reverse"] = "t_reverse",
        ["patindex"] = "t_patindex", ["stuff"] = "t_stuff", ["count_big"] = "count", ["string_agg"] = "group_concat", ["concat"] = "t_cat",
        ["dateadd"] = "t_dateadd", ["datediff"] = "t_datediff", ["datepart"] = "t_datepart", ["datename"] = "t_datename",
        ["scope_identity"] = "t_identity", ["ident_current"] = "t_ident_current", ["object_id"] = "t_object_id", ["db_name"] = "t_db_name", ["db_id"] = "t_db_id",
        ["col_length"] = "t_col_length", ["suser_sname"] = "t_user", ["user_name"] = "t_user", ["host_name"] = "t_host", ["app_name"] = "t_app", ["serverproperty"] = "t_serverproperty",
        ["object_name"] = "t_object_name", ["objectproperty"] = "t_objectproperty", ["has_dbaccess"] = "t_has_dbaccess", ["is_srvrolemember"] = "t_one", ["is_member"] = "t_one",
    };

    string Call(FunctionCall f)
    {
        var name = f.FunctionName.Value;
        var ps = f.Parameters.ToList();
        if (f.CallTarget is MultiPartIdentifierCallTarget || udfs.ContainsKey(name))
            if (udfs.ContainsKey(name)) return Q(name.ToLowerInvariant()) + "(" + string.Join(", ", ps.Select(Expr)) + ")";
        var lname = name.ToLowerInvariant();
        var a = new List<string>();
        for (int i = 0; i < ps.Count; i++)
        {
            if (i == 0 && lname is "dateadd" or "datediff" or "datepart" or "datename" && ps[0] is ColumnReferenceExpression dp) a.Add(Lit(dp.MultiPartIdentifier.Identifiers.Last().Value));
            else if (ps[i] is IdentifierLiteral il) a.Add(Lit(il.Value));
            else a.Add(Expr(ps[i]));
        }
        var fn = fmap.TryGetValue(name, out var m) ? m : lname;
        if (lname == "count" && ps.Count == 1 && ps[0] is ColumnReferenceExpression { ColumnType: ColumnType.Wildcard }) a = new() { "*" };
        var sql = fn + "(" + (f.UniqueRowFilter == UniqueRowFilter.Distinct ? "DISTINCT " : "") + string.Join(", ", a) + ")";
        if (f.OverClause != null)
        {
            var o = new List<string>();
            if (f.OverClause.Partitions.Count > 0) o.Add("PARTITION BY " + string.Join(", ", f.OverClause.Partitions.Select(Expr)));
            if (f.OverClause.OrderByClause != null) o.Add("ORDER BY " + string.Join(", ", f.OverClause.OrderByClause.OrderByElements.Select(e => Expr(e.Expression) + (e.SortOrder == SortOrder.Descending ? " DESC" : ""))));
            sql += " OVER (" + string.Join(" ", o) + ")";
        }
        return sql;
    }

    // --- conditions ---
    public string Bool(BooleanExpression b)
    {
        switch (b)
        {
            case BooleanBinaryExpression bb: return "(" + Bool(bb.FirstExpression) + (bb.BinaryExpressionType == BooleanBinaryExpressionType.And ? " AND " : " OR ") + Bool(bb.SecondExpression) + ")";
            case BooleanNotExpression n: return "NOT (" + Bool(n.Expression) + ")";
            case BooleanParenthesisExpression p: return "(" + Bool(p.Expression) + ")";
            case BooleanIsNullExpression i: return Expr(i.Expression) + (i.IsNot ? " IS NOT NULL" : " IS NULL");
            case BooleanComparisonExpression c:
                {
                    var (l, r) = Pair(c.FirstExpression, c.SecondExpression);
                    var op = c.ComparisonType switch
                    {
                        BooleanComparisonType.Equals => "=", BooleanComparisonType.GreaterThan => ">", BooleanComparisonType.LessThan => "<",
                        BooleanComparisonType.GreaterThanOrEqualTo => ">=", BooleanComparisonType.LessThanOrEqualTo => "<=", BooleanComparisonType.NotLessThan => ">=",
                        BooleanComparisonType.NotGreaterThan => "<=", _ => "<>"
                    };
                    return $"{l} {op} {r}";
                }
            case BooleanTernaryExpression t:
                {
                    var (l, r1) = Pair(t.FirstExpression, t.SecondExpression); var (_, r2) = Pair(t.FirstExpression, t.ThirdExpression);
                    return $"{l}{(t.TernaryExpressionType == BooleanTernaryExpressionType.NotBetween ? " NOT" : "")} BETWEEN {r1} AND {r2}";
                }
            case InPredicate ip:
                {
                    var l = Expr(ip.Expression); var lt = TypeOf(ip.Expression);
                    var inner = ip.Subquery != null ? Query(ip.Subquery.QueryExpression) : string.Join(", ", ip.Values.Select(v => lt?.IsDate == true && TypeOf(v)?.IsDate != true ? $"t_dt({Expr(v)})" : Expr(v)));
                    return $"{l}{(TypeOf(ip.Expression)?.IsStr == true ? " COLLATE CI" : "")}{(ip.NotDefined ? " NOT" : "")} IN ({inner})";
                }
            case LikePredicate lk:
                return $"{Expr(lk.FirstExpression)}{(lk.NotDefined ? " NOT" : "")} LIKE {Expr(lk.SecondExpression)}" + (lk.EscapeExpression != null ? " ESCAPE " + Expr(lk.EscapeExpression) : "");
            case ExistsPredicate ex: return "EXISTS (" + Query(ex.Subquery.QueryExpression) + ")";
            case UpdateCall uc: return F.Updated == null || F.Updated.Contains(uc.Identifier.Value) ? "(1=1)" : "(1=0)";
        }
        throw new SqlError(8000, "Unsupported condition " + b.GetType().Name + ": " + Text(b));
    }

    (string, string) Pair(ScalarExpression a, ScalarExpression b)
    {
        TT at = TypeOf(a), bt = TypeOf(b);
        string l = Expr(a), r = Expr(b);
        if (at?.IsDate == true && bt?.IsDate != true) r = $"t_dt({r})";
        else if (bt?.IsDate == true && at?.IsDate != true) l = $"t_dt({l})";
        else if (at?.IsStr == true && bt?.IsNum == true) l = $"t_num({l})"; // a number outranks a string: '001' = 1
        else if (bt?.IsStr == true && at?.IsNum == true) r = $"t_num({r})";
        else if (at?.IsStr == true || bt?.IsStr == true) l += " COLLATE CI";
        return (l, r);
    }

    // --- static types, where the tree tells them ---
    public TT TypeOf(ScalarExpression e)
    {
        switch (e)
        {
            case ColumnReferenceExpression c when c.ColumnType == ColumnType.Regular:
                {
                    var ids = c.MultiPartIdentifier.Identifiers;
                    string col = ids[^1].Value, al = ids.Count > 1 ? ids[^2].Value : null;
                    for (int i = scopes.Count - 1; i >= 0; i--)
                        foreach (var (alias, table, cols) in scopes[i])
                        {
                            if (al != null && !alias.Equals(al, StringComparison.OrdinalIgnoreCase)) continue;
                            var d = cols ?? (table != null ? Cols(table) : null);
                            if (d != null && d.TryGetValue(col, out var t)) return t;
                        }
                    return null;
                }
            case StringLiteral: return TT.Of("nvarchar(4000)");
            case IntegerLiteral: return TT.Of("int");
            case NumericLiteral: return TT.Of("decimal(38,10)");
            case MoneyLiteral: return TT.Of("money");
            case RealLiteral: return TT.Of("float");
            case VariableReference v: return FindVar(v.Name)?.Type;
            case ParenthesisExpression p: return TypeOf(p.Expression);
            case CastCall cc: return TT.Of(TypeStr(cc.DataType));
            case ConvertCall cv: return TT.Of(TypeStr(cv.DataType));
            case TryCastCall tc: return TT.Of(TypeStr(tc.DataType));
            case TryConvertCall tv: return TT.Of(TypeStr(tv.DataType));
            case LeftFunctionCall or RightFunctionCall: return TT.Of("nvarchar(4000)");
            case IIfCall ii: return TypeOf(ii.ThenExpression) ?? TypeOf(ii.ElseExpression);
            case CoalesceExpression co: return co.Expressions.Select(TypeOf).FirstOrDefault(x => x != null);
            case NullIfExpression ni: return TypeOf(ni.FirstExpression);
            case SearchedCaseExpression sc: return sc.WhenClauses.Select(w => TypeOf(w.ThenExpression)).Append(sc.ElseExpression == null ? null : TypeOf(sc.ElseExpression)).FirstOrDefault(x => x != null && !(x.IsStr && x.Len == 4000)) ?? sc.WhenClauses.Select(w => TypeOf(w.ThenExpression)).FirstOrDefault(x => x != null);
            case SimpleCaseExpression sc: return sc.WhenClauses.Select(w => TypeOf(w.ThenExpression)).Append(sc.ElseExpression == null ? null : TypeOf(sc.ElseExpression)).FirstOrDefault(x => x != null);
            case ParameterlessCall pc: return TT.Of(pc.ParameterlessCallType == ParameterlessCallType.CurrentTimestamp ? "datetime" : "nvarchar(128)");
            case UnaryExpression u: return TypeOf(u.Expression);
            case BinaryExpression b:
                {
                    TT l = TypeOf(b.FirstExpression), r = TypeOf(b.SecondExpression);
                    if (b.BinaryExpressionType == BinaryExpressionType.Add && (l?.IsStr == true && r?.IsStr == true)) return l.Len > 0 && r.Len > 0 ? new TT { Name = "nvarchar", Len = l.Len + r.Len } : TT.Of("nvarchar(max)");
                    if (l?.IsDate == true) return l;
                    if (l?.IsStr == true) return r?.IsNum == true ? r : null;
                    if (l == null || r == null) return l ?? r;
                    if (l.Name == "float" || r.Name == "float") return TT.Of("float");
                    if (l.Name is "decimal" or "money" || r.Name is "decimal" or "money") return new TT { Name = "decimal", Prec = 38, Scale = Math.Max(l.Name == "decimal" ? l.Scale : 4, r.Name == "decimal" ? r.Scale : 4) };
                    return l.Name == "bigint" || r.Name == "bigint" ? TT.Of("bigint") : TT.Of("int");
                }
            case ScalarSubquery sq when sq.QueryExpression is QuerySpecification qs && qs.SelectElements.Count == 1 && qs.SelectElements[0] is SelectScalarExpression se:
                {
                    var scope = new List<(string, string, Dictionary<string, TT>)>(); scopes.Add(scope);
                    try
                    {
                        if (qs.FromClause != null) { var save = args; args = new(); foreach (var t in qs.FromClause.TableReferences) From(t, scope); args = save; }
                        return TypeOf(se.Expression);
                    }
                    catch (SqlError) { return null; }
                    finally { scopes.RemoveAt(scopes.Count - 1); }
                }
            case FunctionCall f:
                {
                    var n = f.FunctionName.Value.ToLowerInvariant();
                    if (udfs.TryGetValue(n, out var u)) return u;
                    switch (n)
                    {
                        case "getdate": case "sysdatetime": case "getutcdate": case "dateadd": case "eomonth": case "datefromparts": return TT.Of("datetime");
                        case "len": case "charindex": case "datediff": case "datepart": case "year": case "month": case "day": case "count": case "row_number":
                        case "rank": case "dense_rank": case "isnumeric": case "isdate": case "datalength": case "unicode": case "ascii": case "patindex": case "col_length": case "object_id": case "db_id": return TT.Of("int");
                        case "count_big": return TT.Of("bigint");
                        case "substring": case "replace": case "ltrim": case "rtrim": case "trim": case "upper": case "lower": case "replicate": case "space": case "str": case "datename":
                        case "newid": case "quotename": case "format": case "char": case "nchar": case "reverse": case "stuff": case "concat": case "db_name": case "suser_sname": case "user_name": case "host_name": case "string_agg": case "object_name": return TT.Of("nvarchar(4000)");
                        case "isnull": case "coalesce": return f.Parameters.Select(TypeOf).FirstOrDefault(x => x != null);
                        case "sum": case "max": case "min": case "round": case "abs": case "floor": case "ceiling":
                            {
                                var t = f.Parameters.Count > 0 ? TypeOf(f.Parameters[0]) : null;
                                if (n == "sum" && t?.Name == "decimal") return new TT { Name = "decimal", Prec = 38, Scale = t.Scale };
                                if (n == "sum" && t?.IsInt == true) return TT.Of(t.Name == "bigint" ? "bigint" : "int");
                                return t;
                            }
                        case "avg": { var t = f.Parameters.Count > 0 ? TypeOf(f.Parameters[0]) : null; return t?.IsInt == true ? TT.Of("int") : t?.Name == "decimal" ? new TT { Name = "decimal", Prec = 38, Scale = 6 } : t; }
                        case "power": case "sqrt": return TT.Of("float");
                        case "sign": return TT.Of("int");
                        case "scope_identity": case "ident_current": return TT.Of("decimal(38,0)");
                    }
                    return null;
                }
            case GlobalVariableExpression: return TT.Of("int");
        }
        return null;
    }
}
