// T-SQL built-in functions and value conversions of the SQL Server stand-in, as SQLite functions.
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;
using Microsoft.Data.Sqlite;

static class Fn
{
    static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
    public const string DtFmt = "yyyy-MM-dd HH:mm:ss.fff";
    static readonly string[] DateForms = {
        "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss",
        "yyyy/M/d H:m:s.FFFFFFF", "yyyy/M/d H:m:s:FFF", "yyyy/M/d H:m:s", "yyyy/M/d H:m", "yyyy/M/d", "yyyy-M-d H:m:s", "yyyy-M-d", "yyyyMMdd", "yyyyMMdd H:m:s", "yyyy/M", "yyyy-M",
        "M/d/yyyy H:m:s", "M/d/yyyy", "yyyy.M.d", "yyyy年M月d日", "H:m:s", "H:m" };

    public static DateTime? ToDate(object v)
    {
        switch (v)
        {
            case null: case DBNull: return null;
            case DateTime d: return d;
            case long l: return new DateTime(1900, 1, 1).AddDays(l);
            case double f: return new DateTime(1900, 1, 1).AddDays(f);
            case string s:
                s = s.Trim();
                if (s == "") return new DateTime(1900, 1, 1);
                if (DateTime.TryParseExact(s, DateForms, Inv, DateTimeStyles.AllowWhiteSpaces | DateTimeStyles.NoCurrentDateDefault, out var r)) return r.Year < 2 ? new DateTime(1900, 1, 1) + r.TimeOfDay : r;
                if (DateTime.TryParse(s, Inv, DateTimeStyles.None, out r)) return r;
                throw new SqlError(241, "Conversion failed when converting date and/or time from character string.");
        }
        return Convert.ToDateTime(v, Inv);
    }
    public static string DtStr(object v) => ToDate(v) is DateTime d ? Dt300(d).ToString(DtFmt, Inv) : null;
    // SQL Server's datetime keeps 1/300 seconds (.000, .003, .007): a stored value is rounded so, as the TDS answer sends it.
    static DateTime Dt300(DateTime d) => d.Date.AddMilliseconds(Math.Round(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3) / 0.3));

    // Value as bound into SQLite.
    public static object ToDb(object v) => v switch
    {
        null => DBNull.Value,
        DateTime d => DtStr(d),
        bool b => b ? 1L : 0L,
        decimal m => m == Math.Truncate(m) && Math.Abs(m) < long.MaxValue ? (object)(long)m : (double)m,
        int or short or byte or sbyte or ushort or uint => Convert.ToInt64(v),
        float f => (double)f,
        Guid g => g.ToString().ToUpperInvariant(),
        _ => v
    };

    public static decimal Dec(object v) => v switch
    {
        string s => decimal.Parse(s.Trim() == "" ? "0" : s.Trim(), NumberStyles.Float, Inv),
        double d => (decimal)d,
        bool b => b ? 1 : 0,
        _ => Convert.ToDecimal(v, Inv)
    };
    public static double Dbl(object v) => v is string s ? double.Parse(s.Trim() == "" ? "0" : s, NumberStyles.Float, Inv) : Convert.ToDouble(v, Inv);
    public static string Str(object v) => v switch
    {
        null or DBNull => null,
        double d => d.ToString("0.##############", Inv),
        decimal m => m.ToString(Inv),
        DateTime t => t.ToString("MMM d yyyy h:mmtt", Inv),
        byte[] b => Encoding.Unicode.GetString(b),
        bool b => b ? "1" : "0",
        _ => Convert.ToString(v, Inv)
    };

    // Converts a value to a T-SQL type (CAST/CONVERT and assignment), as a .NET value.
    public static object Conv(object v, TT t, int style = -1)
    {
        if (v == null || v is DBNull || t == null) return v is DBNull ? null : v;
        try
        {
            if (t.IsStr)
            {
                string s;
                if (v is DateTime || (style >= 0 && v is string ds && ToDateOrNull(ds) is DateTime))
                    s = DateStyle(ToDate(v).Value, style);
                else if (v is string vs && style < 0 && LooksIso(vs)) s = vs;
                else s = Str(v);
                if (t.Len > 0 && s.Length > t.Len) s = s[..t.Len];
                return s;
            }
            if (t.IsDate) { var d = ToDate(v); return t.Name == "date" ? d?.Date : t.Name == "smalldatetime" ? d?.AddSeconds(d.Value.Second >= 30 ? 60 - d.Value.Second : -d.Value.Second).AddMilliseconds(-d.Value.Millisecond) : d; }
            if (t.Name == "bit") return v is string bs ? (bs.Equals("true", StringComparison.OrdinalIgnoreCase) || (bs != "0" && !bs.Equals("false", StringComparison.OrdinalIgnoreCase) && Dec(bs) != 0)) : Dec(v) != 0;
            if (t.IsInt)
            {
                if (v is string s0 && !decimal.TryParse(s0.Trim() == "" ? "0" : s0, NumberStyles.Float, Inv, out _))
                    throw new SqlError(245, $"Conversion failed when converting the nvarchar value '{s0}' to data type {t.Name}.");
                var d = Dec(v); return (long)Math.Truncate(d);
            }
            if (t.Name is "float") return Dbl(v);
            if (t.Name is "decimal" or "money" or "smallmoney") { var d = Dec(v); return Math.Round(d, t.Name == "decimal" ? Math.Min(t.Scale, 28) : 4, MidpointRounding.AwayFromZero); }
            if (t.IsBin) return v is byte[] ? v : v is string s2 ? Encoding.Unicode.GetBytes(s2) : BitConverter.GetBytes(Convert.ToInt64(v));
        }
        catch (SqlError) { throw; }
        catch (Exception) { throw new SqlError(8114, $"Error converting data type {v.GetType().Name} to {t.Name}."); }
        return v;
    }
    static bool LooksIso(string s) => s.Length == 23 && s[4] == '-' && s[10] == ' ' && s[19] == '.';
    static DateTime? ToDateOrNull(string s) { if (!LooksIso(s)) return null; return ToDate(s); }
    static string DateStyle(DateTime d, int style) => style switch
    {
        1 => d.ToString("MM/dd/yy", Inv), 101 => d.ToString("MM/dd/yyyy", Inv),
        11 => d.ToString("yy/MM/dd", Inv), 111 => d.ToString("yyyy/MM/dd", Inv),
        12 => d.ToString("yyMMdd", Inv), 112 => d.ToString("yyyyMMdd", Inv),
        8 or 108 => d.ToString("HH:mm:ss", Inv), 23 => d.ToString("yyyy-MM-dd", Inv),
        20 or 120 => d.ToString("yyyy-MM-dd HH:mm:ss", Inv), 21 or 121 or 25 => d.ToString(DtFmt, Inv),
        126 => d.ToString("yyyy-MM-ddTHH:mm:ss.fff", Inv), 102 => d.ToString("yyyy.MM.dd", Inv),
        _ => d.ToString("MMM d yyyy h:mmtt", Inv)
    };

    public static string Part(object p)
    {
        var s = Str(p).ToLowerInvariant();
        return s switch
        {
            "yy" or "yyyy" or "year" => "year", "qq" or "q" or "quarter" => "quarter", "mm" or "m" or "month" => "month",
            "dy" or "y" or "dayofyear" => "dayofyear", "dd" or "d" or "day" => "day", "wk" or "ww" or "week" => "week",
            "dw" or "weekday" => "weekday", "hh" or "hour" => "hour", "mi" or "n" or "minute" => "minute",
            "ss" or "s" or "second" => "second", "ms" or "millisecond" => "millisecond", _ => s
        };
    }
    static DateTime Add(string part, long n, DateTime d) => part switch
    {
        "year" => d.AddYears((int)n), "quarter" => d.AddMonths((int)n * 3), "month" => d.AddMonths((int)n),
        "week" => d.AddDays(7 * n), "hour" => d.AddHours(n), "minute" => d.AddMinutes(n), "second" => d.AddSeconds(n),
        "millisecond" => d.AddMilliseconds(n), _ => d.AddDays(n)
    };
    static long Diff(string part, DateTime a, DateTime b) => part switch
    {
        "year" => b.Year - a.Year, "quarter" => (b.Year - a.Year) * 4 + (b.Month - 1) / 3 - (a.Month - 1) / 3,
        "month" => (b.Year - a.Year) * 12 + b.Month - a.Month,
        "week" => ((b.Date - a.Date).Days + (int)a.DayOfWeek - (int)b.DayOfWeek) / 7,
        "hour" => (long)(Trunc(b, 3600) - Trunc(a, 3600)) / 3600, "minute" => (long)(Trunc(b, 60) - Trunc(a, 60)) / 60,
        "second" => (long)(Trunc(b, 1) - Trunc(a, 1)), "millisecond" => (long)(b - a).TotalMilliseconds,
        _ => (b.Date - a.Date).Days
    };
    static double Trunc(DateTime d, int sec) => Math.Floor((d - DateTime.MinValue).TotalSeconds / sec) * sec;
    static long DatePart(string part, DateTime d) => part switch
    {
        "year" => d.Year, "quarter" => (d.Month - 1) / 3 + 1, "month" => d.Month, "dayofyear" => d.DayOfYear,
        "week" => (d.DayOfYear + (int)new DateTime(d.Year, 1, 1).DayOfWeek - 1) / 7 + 1, "weekday" => (int)d.DayOfWeek + 1,
        "hour" => d.Hour, "minute" => d.Minute, "second" => d.Second, "millisecond" => d.Millisecond, _ => d.Day
    };

    static object N(object v) => v is DBNull ? null : v;
    static bool Nul(params object[] a) => a.Any(x => x == null || x is DBNull);
    static long Num(object v) => v is long l ? l : (long)Dec(v);
    static bool IsText(object v) => v is string;

    // T-SQL LIKE pattern to a regular expression ([...] classes, %, _), case-insensitive.
    static readonly Dictionary<string, Regex> likeCache = new();
    public static bool Like(string pat, string s, string esc = null)
    {
        if (pat == null || s == null) return false;
        Regex re;
        lock (likeCache)
            if (!likeCache.TryGetValue(pat + "\0" + esc, out re))
            {
                var sb = new StringBuilder("^");
                for (int i = 0; i < pat.Length; i++)
                {
                    char c = pat[i];
                    if (esc != null && esc.Length > 0 && c == esc[0] && i + 1 < pat.Length) { sb.Append(Regex.Escape(pat[++i].ToString())); continue; }
                    if (c == '%') sb.Append(".*");
                    else if (c == '_') sb.Append('.');
                    else if (c == '[')
                    {
                        int j = pat.IndexOf(']', i + 1);
                        if (j < 0) { sb.Append("\\["); continue; }
                        var cls = pat.Substring(i + 1, j - i - 1);
                        sb.Append('[').Append(cls.StartsWith("^") ? "^" + cls[1..].Replace("\\", "\\\\") : cls.Replace("\\", "\\\\")).Append(']');
                        i = j;
                    }
                    else sb.Append(Regex.Escape(c.ToString()));
                }
                sb.Append(" *$");
                likeCache[pat + "\0" + esc] = re = new Regex(sb.ToString(), RegexOptions.IgnoreCase | RegexOptions.Singleline | RegexOptions.CultureInvariant);
            }
        return re.IsMatch(s);
    }

    public static int Ci(string a, string b) => string.Compare(a?.TrimEnd(' '), b?.TrimEnd(' '), CultureInfo.InvariantCulture, CompareOptions.IgnoreCase | CompareOptions.IgnoreWidth | CompareOptions.IgnoreKanaType);

    public static void Register(SqliteConnection c, Session s)
    {
        c.CreateCollation("CI", Ci);
        void F(string name, Func<object[], object> f) => c.CreateFunction(name, (object[] a) => { try { return f(a.Select(N).ToArray()); } catch (SqlError) { throw; } catch (Exception e) { throw new SqlError(8114, e.Message); } }, false);
        F("like", a => Nul(a[0], a[1]) ? null : Like(Str(a[0]), Str(a[1]), a.Length > 2 ? Str(a[2]) : null) ? 1L : 0L);
        F("t_add", a => Nul(a) ? null : IsText(a[0]) && IsText(a[1]) ? (string)a[0] + (string)a[1]
            : a[0] is long x && a[1] is long y ? x + y : (a[0] is string sa && ToDateOrNull(sa) is DateTime da) ? DtStr(da.AddDays(Dbl(a[1]))) : Norm(Dec(a[0]) + Dec(a[1])));
        F("t_sub", a => Nul(a) ? null : a[0] is long x && a[1] is long y ? x - y : (a[0] is string sa && ToDateOrNull(sa) is DateTime da) ? DtStr(da.AddDays(-Dbl(a[1]))) : Norm(Dec(a[0]) - Dec(a[1])));
        F("t_cat", a => Nul(a) ? null : string.Concat(a.Select(Str)));
        F("t_convert", a => { var t = TT.Of((string)a[0]); if (t.IsStr && !((string)a[0]).Contains('(')) t.Len = 30; return ToDb(Conv(a[1], t, a.Length > 2 && a[2] != null ? (int)Num(a[2]) : -1)); });
        F("t_dt", a => DtStr(a[0]));
        // A string compared with a number, as a number; one that is no number matches nothing (SQL Server's index seek
        // seldom meets the rows that would fail its conversion).
        F("t_num", a => a[0] is string s ? (decimal.TryParse(s.Trim() == "" ? "0" : s.Trim(), NumberStyles.Float, Inv, out var d) ? Norm(d) : null) : a[0]);
        F("t_getdate", a => DtStr(DateTime.Now));
        F("t_getutcdate", a => DtStr(DateTime.UtcNow));
        F("t_dateadd", a => Nul(a[1], a[2]) ? null : DtStr(Add(Part(a[0]), Num(a[1]), ToDate(a[2]).Value)));
        F("t_datediff", a => Nul(a[1], a[2]) ? null : Diff(Part(a[0]), ToDate(a[1]).Value, ToDate(a[2]).Value));
        F("t_datepart", a => Nul(a[1]) ? null : DatePart(Part(a[0]), ToDate(a[1]).Value));
        F("t_datename", a => Nul(a[1]) ? null : Part(a[0]) switch { "weekday" => ToDate(a[1]).Value.DayOfWeek.ToString(), "month" => ToDate(a[1]).Value.ToString("MMMM", Inv), var p => DatePart(p, ToDate(a[1]).Value).ToString() });
        F("t_year", a => Nul(a) ? null : ToDate(a[0]).Value.Year);
        F("t_month", a => Nul(a) ? null : ToDate(a[0]).Value.Month);
        F("t_day", a => Nul(a) ? null : ToDate(a[0]).Value.Day);
        F("t_eomonth", a => { if (Nul(a[0])) return null; var d = ToDate(a[0]).Value; d = new DateTime(d.Year, d.Month, 1).AddMonths(1 + (a.Length > 1 ? (int)Num(a[1]) : 0)).AddDays(-1); return DtStr(d); });
        F("t_datefromparts", a => Nul(a) ? null : DtStr(new DateTime((int)Num(a[0]), (int)Num(a[1]), (int)Num(a[2]))));
        F("t_isdate", a => { try { return a[0] != null && ToDate(a[0] is string ? a[0] : Str(a[0])) != null ? 1L : 0L; } catch { return 0L; } });
        F("t_isnumeric", a => a[0] is long or double || a[0] is string s && s.Trim() != "" && decimal.TryParse(s, NumberStyles.Float | NumberStyles.AllowThousands | NumberStyles.AllowCurrencySymbol, Inv, out _) ? 1L : 0L);
        F("t_len", a => a[0] == null ? null : (long)Str(a[0]).TrimEnd(' ').Length);
        F("t_datalength", a => a[0] == null ? null : a[0] is byte[] b ? b.Length : a[0] is string s ? s.Length * 2L : 8L);
        F("t_left", a => Nul(a) ? null : Str(a[0]) is var s && Num(a[1]) < s.Length ? s[..(int)Math.Max(0, Num(a[1]))] : Str(a[0]));
        F("t_right", a => Nul(a) ? null : Str(a[0]) is var s && Num(a[1]) < s.Length ? s[(s.Length - (int)Math.Max(0, Num(a[1])))..] : Str(a[0]));
        F("t_substring", a =>
        {
            if (Nul(a)) return null; var s = Str(a[0]); long st = Num(a[1]), n = Num(a[2]);
            long e = st + n; st = Math.Max(st, 1); e = Math.Min(e, s.Length + 1);
            return e <= st ? "" : s.Substring((int)st - 1, (int)(e - st));
        });
        F("t_charindex", a => Nul(a[0], a[1]) ? null : (long)(Str(a[1]).IndexOf(Str(a[0]), Math.Max(0, Math.Min(Str(a[1]).Length, (a.Length > 2 && a[2] != null ? (int)Num(a[2]) : 1) - 1)), StringComparison.OrdinalIgnoreCase) + 1));
        F("t_patindex", a => { if (Nul(a)) return null; var s = Str(a[1]); for (int i = 0; i < s.Length; i++) for (int j = i + 1; j <= s.Length; j++) if (Like(Str(a[0]).Trim('%'), s[i..j])) return i + 1L; return 0L; });
        F("t_replace", a => Nul(a) ? null : Str(a[1]) == "" ? Str(a[0]) : Regex.Replace(Str(a[0]), Regex.Escape(Str(a[1])), Str(a[2]).Replace("$", "$$"), RegexOptions.IgnoreCase));
        F("t_replicate", a => Nul(a) ? null : string.Concat(Enumerable.Repeat(Str(a[0]), (int)Math.Max(0, Num(a[1])))));
        F("t_space", a => Nul(a) ? null : new string(' ', (int)Num(a[0])));
        F("t_ltrim", a => Str(a[0])?.TrimStart(' '));
        F("t_rtrim", a => Str(a[0])?.TrimEnd(' '));
        F("t_trim", a => Str(a[0])?.Trim(' '));
        F("t_upper", a => Str(a[0])?.ToUpperInvariant());
        F("t_lower", a => Str(a[0])?.ToLowerInvariant());
        F("t_reverse", a => a[0] == null ? null : new string(Str(a[0]).Reverse().ToArray()));
        F("t_str", a => Nul(a[0]) ? null : Dec(a[0]).ToString("F" + (a.Length > 2 ? Num(a[2]) : 0), Inv).PadLeft(a.Length > 1 ? (int)Num(a[1]) : 10));
        F("t_round", a =>
        {
            if (Nul(a[0], a[1])) return null; int n = (int)Num(a[1]); bool tr = a.Length > 2 && a[2] != null && Num(a[2]) != 0;
            decimal d = Dec(a[0]), f = (decimal)Math.Pow(10, Math.Abs(n)); decimal r;
            if (n >= 0) r = tr ? Math.Truncate(d * f) / f : Math.Round(d, Math.Min(n, 28), MidpointRounding.AwayFromZero);
            else r = (tr ? Math.Truncate(d / f) : Math.Round(d / f, MidpointRounding.AwayFromZero)) * f;
            return a[0] is long ? (long)r : Norm(r);
        });
        F("t_floor", a => Nul(a) ? null : Norm(Math.Floor(Dec(a[0]))));
        F("t_ceiling", a => Nul(a) ? null : Norm(Math.Ceiling(Dec(a[0]))));
        F("t_abs", a => Nul(a) ? null : a[0] is long l ? Math.Abs(l) : Norm(Math.Abs(Dec(a[0]))));
        F("t_power", a => Nul(a) ? null : Math.Pow(Dbl(a[0]), Dbl(a[1])));
        F("t_sqrt", a => Nul(a) ? null : Math.Sqrt(Dbl(a[0])));
        F("t_sign", a => Nul(a) ? null : (long)Math.Sign(Dec(a[0])));
        F("t_newid", a => Guid.NewGuid().ToString().ToUpperInvariant());
        F("t_quotename", a => a[0] == null ? null : "[" + Str(a[0]).Replace("]", "]]") + "]");
        F("t_format", a => Nul(a[0]) ? null : a[0] is string sv && ToDateOrNull(sv) is DateTime fd ? fd.ToString(Str(a[1]), Inv) : Dec(a[0]).ToString(Str(a[1]), Inv));
        F("t_nchar", a => Nul(a) ? null : ((char)Num(a[0])).ToString());
        F("t_unicode", a => Nul(a) || Str(a[0]) == "" ? null : (long)Str(a[0])[0]);
        F("t_ascii", a => Nul(a) || Str(a[0]) == "" ? null : (long)Encoding.GetEncoding(932).GetBytes(Str(a[0]))[0]);
        F("t_stuff", a => { if (Nul(a[0], a[1], a[2])) return null; var st = Str(a[0]); int p = (int)Num(a[1]) - 1, n = (int)Num(a[2]); if (p < 0 || p > st.Length) return null; return st.Remove(p, Math.Min(n, st.Length - p)).Insert(p, Str(a[3]) ?? ""); });
        F("t_bool", a => a[0] == null ? null : Convert.ToBoolean(Conv(a[0], TT.Of("bit"))) ? 1L : 0L);
        s.RegisterSession(c);
    }
    public static object Norm(decimal d) => d == Math.Truncate(d) && Math.Abs(d) < long.MaxValue ? (long)d : (double)d;
}
