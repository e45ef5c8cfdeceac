// Part of the SQL Server stand-in: splits T-SQL into tokens, rewrites the T-SQL forms the program uses into SQLite
// (TOP / OFFSET, ISNULL with its first argument's type, SCOPE_IDENTITY/@@IDENTITY, + on strings, CONVERT/CAST,
// DATEADD/DATEDIFF, N'' literals, dbo., table hints, SELECT Alias = expr, UPDATE/DELETE with a joined FROM, TRUNCATE,
// SELECT INTO, OUTER APPLY, FOR XML PATH(''), CREATE TABLE with IDENTITY), loads the schema and converts stored values
// to their columns' types as SQL Server does.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using Microsoft.Data.Sqlite;

namespace SqlServer
{
    static partial class Tsql
    {
        public static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        public static readonly HashSet<string> StringCols = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
        // column names that are of one kind in every table: bit, number or date
        static readonly HashSet<string> BitCols = new HashSet<string>(StringComparer.OrdinalIgnoreCase), NumberCols = new HashSet<string>(StringComparer.OrdinalIgnoreCase), DateCols = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
        static readonly System.Collections.Concurrent.ConcurrentDictionary<string, (List<(string name, string type, string def)> ps, string body)> Procs = new System.Collections.Concurrent.ConcurrentDictionary<string, (List<(string, string, string)>, string)>(StringComparer.OrdinalIgnoreCase);

        /// <summary>
        /// Dates are kept to the exact millisecond here, while SQL Server's datetime rounds
        /// milliseconds to steps of .000, .003 and .007.
        /// </summary>
        public static string Iso(DateTime d) => d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv);
        public static bool IsIsoDate(string s) => Regex.IsMatch(s, @"^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3}$");
        public static bool ToBool(object v) => v is string s ? (s.Equals("true", StringComparison.OrdinalIgnoreCase) || s.Trim() == "1") : Convert.ToDouble(v, Inv) != 0;
        public static decimal ToDecimal(object v) => v is string s ? s.Trim() == "" ? 0m : decimal.Parse(s, NumberStyles.Float, Inv) : v is double d ? (decimal)d : Convert.ToDecimal(v, Inv);

        public static DateTime ToDate(object v)
        {
            if (v is long || v is double) return new DateTime(1900, 1, 1).AddDays(Convert.ToDouble(v, Inv));
            string s = Convert.ToString(v, Inv).Trim();
            if (s == "") return new DateTime(1900, 1, 1);
            if (DateTime.TryParseExact(s, new[] { "yyyy-MM-dd HH:mm:ss.fff", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd", "yyyyMMdd", "yyyyMMdd HH:mm:ss.fff", "yyyy-MM-ddTHH:mm:ss.fff", "yyyy-MM-ddTHH:mm:ss" }, Inv, DateTimeStyles.None, out var d)) return d;
            return DateTime.Parse(s, new CultureInfo("en-US"));
        }

        // ---- functions SQLite lacks, registered on each connection ----
        public static void Register(SqliteConnection c)
        {
            // GETDATE and GETUTCDATE give text in the form yyyy-MM-dd HH:mm:ss.fff here, unlike
            // SQL Server, where they return a datetime value.
            c.CreateFunction("GETDATE", () => Iso(DateTime.Now));
            c.CreateFunction("GETUTCDATE", () => Iso(DateTime.UtcNow));
            // NEWID gives a lowercase string here, unlike SQL Server, which returns a
            // uniqueidentifier and writes it as uppercase text.
            c.CreateFunction("NEWID", () => Guid.NewGuid().ToString());
            c.CreateFunction("LEN", (object s) => s is null ? null : (object)(long)Convert.ToString(s, Inv).TrimEnd().Length);
            // Every string is counted at two bytes a character here. SQL Server counts one byte a
            // character for varchar and char, so DATALENGTH('abc') is 3 there and 6 here.
            c.CreateFunction("DATALENGTH", (object s) => s is null ? null : s is byte[] b ? b.Length : (object)(long)Encoding.Unicode.GetByteCount(Convert.ToString(s, Inv)));
            // An empty search string finds position start here, through IndexOf of "". SQL
            // Server's CHARINDEX returns 0 for it.
            c.CreateFunction("CHARINDEX", (object f, object s) => CharIndex(f, s, 1L));
            c.CreateFunction("CHARINDEX", (object f, object s, object st) => CharIndex(f, s, st));
            c.CreateFunction("TSQL_LEFT", (object s, object n) => s is null ? null : Sub(Convert.ToString(s, Inv), 0, Convert.ToInt32(n)));
            c.CreateFunction("TSQL_RIGHT", (object s, object n) => { if (s is null) return null; var t = Convert.ToString(s, Inv); int k = Math.Min(t.Length, Convert.ToInt32(n)); return t.Substring(t.Length - k); });
            // A negative count makes the string constructor throw here, and a null count gives an
            // empty string. SQL Server's SPACE returns NULL in both cases.
            c.CreateFunction("SPACE", (object n) => new string(' ', Convert.ToInt32(n)));
            // A negative count makes Enumerable.Repeat throw here, while SQL Server's REPLICATE
            // returns NULL.
            c.CreateFunction("REPLICATE", (object s, object n) => s is null ? null : string.Concat(Enumerable.Repeat(Convert.ToString(s, Inv), Convert.ToInt32(n))));
            c.CreateFunction("YEAR", (object d) => d is null ? null : (object)(long)ToDate(d).Year);
            c.CreateFunction("MONTH", (object d) => d is null ? null : (object)(long)ToDate(d).Month);
            c.CreateFunction("DAY", (object d) => d is null ? null : (object)(long)ToDate(d).Day);
            c.CreateFunction("DATEADD", (string p, object n, object d) => d is null || n is null ? null : Iso(DateAdd(p, Convert.ToDouble(n, Inv), ToDate(d))));
            c.CreateFunction("DATEDIFF", (string p, object a, object b) => a is null || b is null ? null : (object)DateDiff(p, ToDate(a), ToDate(b)));
            c.CreateFunction("DATEPART", (string p, object d) => d is null ? null : (object)DatePart(p, ToDate(d)));
            c.CreateFunction("DATENAME", (string p, object d) => d is null ? null : Part(p) == "month" ? ToDate(d).ToString("MMMM", Inv) : Part(p) == "weekday" ? ToDate(d).DayOfWeek.ToString() : DatePart(p, ToDate(d)).ToString(Inv));
            c.CreateFunction("ISNUMERIC", (object v) => v is long || v is double || (v is string s && double.TryParse(s, NumberStyles.Float | NumberStyles.AllowThousands | NumberStyles.AllowCurrencySymbol, Inv, out _)) ? 1L : 0L);
            // Only the one-argument STR is registered. SQL Server's STR also takes length and
            // decimals arguments, and writes asterisks when the number does not fit the length.
            c.CreateFunction("STR", (object v) => v is null ? null : Math.Round(Convert.ToDouble(v, Inv)).ToString(Inv).PadLeft(10));
            // SQL Server returns NULL when start is 0, negative or past the string's length. Here
            // such a start makes Remove throw, or, just past the end, appends the replacement.
            c.CreateFunction("STUFF", (object s, object st, object n, object r) => s is null ? null : Convert.ToString(s, Inv).Remove(Convert.ToInt32(st) - 1, Math.Min(Convert.ToInt32(n), Convert.ToString(s, Inv).Length - Convert.ToInt32(st) + 1)).Insert(Convert.ToInt32(st) - 1, Convert.ToString(r, Inv) ?? ""));
            // FLOOR and CEILING always give a double here, while SQL Server returns a value of the
            // argument's own type, such as int for an int.
            c.CreateFunction("FLOOR", (object v) => v is null ? null : (object)Math.Floor(Convert.ToDouble(v, Inv)));
            c.CreateFunction("CEILING", (object v) => v is null ? null : (object)Math.Ceiling(Convert.ToDouble(v, Inv)));
            c.CreateFunction("TSQL_CONVERT", (string t, object v) => Convert_(t, v, null));
            c.CreateFunction("TSQL_STORE", (string t, object v) => Store(t, v));
            c.CreateFunction("TSQL_CONVERT", (string t, object v, object style) => Convert_(t, v, style));
        }

        static string Sub(string s, int start, int n) => start >= s.Length ? "" : s.Substring(start, Math.Max(0, Math.Min(n, s.Length - start)));
        static object CharIndex(object f, object s, object st)
        {
            if (f is null || s is null) return null;
            int i = Math.Max(0, Convert.ToInt32(st) - 1); var str = Convert.ToString(s, Inv);
            return i > str.Length ? 0L : (long)(str.IndexOf(Convert.ToString(f, Inv), i, StringComparison.OrdinalIgnoreCase) + 1);
        }

        static string Part(string p)
        {
            p = p.ToLowerInvariant();
            switch (p)
            {
                case "yy": case "yyyy": case "year": return "year";
                case "qq": case "q": case "quarter": return "quarter";
                case "mm": case "m": case "month": return "month";
                case "dd": case "d": case "day": case "dy": case "y": case "dayofyear": return "day";
                case "wk": case "ww": case "week": return "week";
                case "dw": case "weekday": return "weekday";
                case "hh": case "hour": return "hour";
                case "mi": case "n": case "minute": return "minute";
                case "ss": case "s": case "second": return "second";
                case "ms": case "millisecond": return "millisecond";
                default: throw new Exception("Invalid parameter 1 specified for date function: " + p);
            }
        }

        static DateTime DateAdd(string p, double n, DateTime d)
        {
            switch (Part(p))
            {
                case "year": return d.AddYears((int)n);
                case "quarter": return d.AddMonths(3 * (int)n);
                case "month": return d.AddMonths((int)n);
                case "week": return d.AddDays(7 * (int)n);
                case "hour": return d.AddHours((int)n);
                case "minute": return d.AddMinutes((int)n);
                case "second": return d.AddSeconds((int)n);
                case "millisecond": return d.AddMilliseconds((int)n);
                default: return d.AddDays((int)n);
            }
        }

        static long DateDiff(string p, DateTime a, DateTime b)
        {
            switch (Part(p))
            {
                case "year": return b.Year - a.Year;
                case "quarter": return (b.Year - a.Year) * 4 + (b.Month - 1) / 3 - (a.Month - 1) / 3;
                case "month": return (b.Year - a.Year) * 12 + b.Month - a.Month;
                case "week": return ((long)(b.Date - a.Date).TotalDays + (int)a.DayOfWeek - (int)b.DayOfWeek) / 7;
                case "hour": return (long)(Trunc(b, TimeSpan.TicksPerHour) - Trunc(a, TimeSpan.TicksPerHour)) / TimeSpan.TicksPerHour;
                case "minute": return (long)(Trunc(b, TimeSpan.TicksPerMinute) - Trunc(a, TimeSpan.TicksPerMinute)) / TimeSpan.TicksPerMinute;
                case "second": return (long)(Trunc(b, TimeSpan.TicksPerSecond) - Trunc(a, TimeSpan.TicksPerSecond)) / TimeSpan.TicksPerSecond;
                // The difference is a long here. SQL Server's DATEDIFF returns int and raises an
                // overflow error once a millisecond difference passes about 24 days.
                case "millisecond": return (long)(b - a).TotalMilliseconds;
                default: return (long)(b.Date - a.Date).TotalDays;
            }
        }
        static long Trunc(DateTime d, long unit) => d.Ticks - d.Ticks % unit;

        static long DatePart(string p, DateTime d)
        {
            switch (p.ToLowerInvariant())
            {
                case "dy": case "y": case "dayofyear": return d.DayOfYear;
                // The weekday always counts from Sunday = 1. SQL Server counts from the first day
                // set by SET DATEFIRST.
                case "dw": case "weekday": return (int)d.DayOfWeek + 1;
            }
            switch (Part(p))
            {
                case "year": return d.Year;
                case "quarter": return (d.Month - 1) / 3 + 1;
                case "month": return d.Month;
                case "week": return CultureInfo.InvariantCulture.Calendar.GetWeekOfYear(d, CalendarWeekRule.FirstDay, DayOfWeek.Sunday);
                case "hour": return d.Hour;
                case "minute": return d.Minute;
                case "second": return d.Second;
                case "millisecond": return d.Millisecond;
                default: return d.Day;
            }
        }

        // CONVERT(type, value[, style]) and CAST(value AS type).
        // store: a value going into a column or variable of the type, where '' gives 0 (1900-01-01 for dates).
        public static object Convert_(string type, object v, object style, bool store = false)
        {
            if (v is null) return null;
            // An empty string gives 0 for decimal and numeric here too. SQL Server refuses to
            // convert '' to decimal or numeric, though it gives 0 for int, bit, float and money.
            if (v is string e && e.Trim() == "" && Regex.IsMatch(type, @"^\s*(integer|int|bigint|smallint|tinyint|bit|decimal|numeric|money|smallmoney|float|real|datetime|smalldatetime|date|datetime2)\b", RegexOptions.IgnoreCase))
                return Regex.IsMatch(type, "date", RegexOptions.IgnoreCase) ? Iso(new DateTime(1900, 1, 1)) : (object)0L;
            // A string given to a char or text type keeps its full length here. SQL Server cuts it
            // to the declared length for a variable and refuses it for a column.
            if (store && v is string && Regex.IsMatch(type, @"^\s*(n?(var)?char|n?text|sysname|xml|uniqueidentifier)\b", RegexOptions.IgnoreCase)) return v;
            var m = Regex.Match(type.ToLowerInvariant(), @"^\s*(\w+)\s*(?:\(\s*(\w+)\s*(?:,\s*(\d+))?\s*\))?");
            string t = m.Groups[1].Value; string size = m.Groups[2].Value;
            try
            {
                switch (t)
                {
                    case "int": case "integer": case "bigint": case "smallint": case "tinyint":
                        // A string with a fraction, such as '12.5', gives 12 here. SQL Server
                        // refuses to convert such a string to int. No target type's range is
                        // checked here, so a value too large for tinyint or smallint is kept,
                        // where SQL Server raises an arithmetic overflow.
                        if (v is string s1) return (long)decimal.Truncate(decimal.Parse(s1.Trim(), NumberStyles.Float, Inv));
                        return (long)Math.Truncate(Convert.ToDouble(v, Inv));
                    case "bit":
                        if (v is string b1 && !Regex.IsMatch(b1.Trim(), @"^(true|false|[-+]?\d+(\.\d*)?)$", RegexOptions.IgnoreCase)) throw new FormatException();
                        return ToBool(v) ? 1L : 0L;
                    case "decimal": case "numeric": case "money": case "smallmoney":
                        int sc = t.StartsWith("dec") || t.StartsWith("num") ? (m.Groups[3].Success ? int.Parse(m.Groups[3].Value) : 0) : 4;
                        // The rounded decimal comes back as a double, so its digits are exact only
                        // as far as a double's are, unlike SQL Server's exact decimal and money.
                        return (double)Math.Round(ToDecimal(v), sc, MidpointRounding.AwayFromZero);
                    case "float": case "real": return v is string s2 ? double.Parse(s2, NumberStyles.Float, Inv) : Convert.ToDouble(v, Inv);
                    case "datetime": case "smalldatetime": case "datetime2": return Iso(ToDate(v));
                    case "date": return Iso(ToDate(v).Date);
                    case "uniqueidentifier": return Guid.Parse(Convert.ToString(v, Inv)).ToString();
                    case "varbinary": case "binary": case "image": return v is byte[] ? v : Encoding.UTF8.GetBytes(Convert.ToString(v, Inv));
                    default:
                        string r;
                        if (v is string ds && style != null && IsIsoDate(ds)) r = FormatDate(ToDate(ds), Convert.ToInt32(style));
                        else r = v is double d ? d.ToString("0.############", Inv) : v is byte[] b ? Encoding.UTF8.GetString(b) : Convert.ToString(v, Inv);
                        int n = size == "" ? 30 : size == "max" ? int.MaxValue : int.Parse(size);
                        return r.Length > n ? r.Substring(0, n) : r;
                }
            }
            catch (Exception ex) when (ex is FormatException || ex is OverflowException) { throw new Exception("Conversion failed when converting the value '" + v + "' to data type " + t + "."); }
        }

        static string FormatDate(DateTime d, int style)
        {
            string f;
            switch (style)
            {
                case 1: f = "MM/dd/yy"; break; case 101: f = "MM/dd/yyyy"; break; case 3: f = "dd/MM/yy"; break; case 103: f = "dd/MM/yyyy"; break;
                case 110: f = "MM-dd-yyyy"; break; case 112: f = "yyyyMMdd"; break; case 108: f = "HH:mm:ss"; break; case 23: f = "yyyy-MM-dd"; break;
                case 120: f = "yyyy-MM-dd HH:mm:ss"; break; case 121: f = "yyyy-MM-dd HH:mm:ss.fff"; break; case 126: f = "yyyy-MM-ddTHH:mm:ss.fff"; break;
                case 107: f = "MMM dd, yyyy"; break; case 106: f = "dd MMM yyyy"; break;
                // Any style not listed here falls to this format, where SQL Server rejects an
                // unknown style. For style 0 or 100, SQL Server pads the day to two places with a
                // blank, as in "Jan  1 2020", which this format does not do.
                default: f = "MMM d yyyy h:mmtt"; break;
            }
            return d.ToString(f, Inv);
        }

        // ---- tokens ----
        public static List<string> Tokens(string sql)
        {
            var t = new List<string>(); int i = 0, n = sql.Length;
            while (i < n)
            {
                char c = sql[i]; int s = i;
                if (char.IsWhiteSpace(c)) { i++; continue; }
                if (c == '-' && i + 1 < n && sql[i + 1] == '-') { while (i < n && sql[i] != '\n') i++; continue; }
                if (c == '/' && i + 1 < n && sql[i + 1] == '*') { int e = sql.IndexOf("*/", i + 2); i = e < 0 ? n : e + 2; continue; }
                if ((c == 'N' || c == 'n') && i + 1 < n && sql[i + 1] == '\'') { i++; s = i; c = '\''; }
                if (c == '\'') { i++; while (i < n) { if (sql[i] == '\'') { if (i + 1 < n && sql[i + 1] == '\'') i += 2; else break; } else i++; } i++; }
                else if (c == '[') { i = sql.IndexOf(']', i); i = i < 0 ? n : i + 1; }
                else if (c == '"') { i = sql.IndexOf('"', i + 1); i = i < 0 ? n : i + 1; }
                else if (c == '0' && i + 1 < n && (sql[i + 1] == 'x' || sql[i + 1] == 'X'))
                { i += 2; while (i < n && Uri.IsHexDigit(sql[i])) i++; }
                else if (char.IsDigit(c) || (c == '.' && i + 1 < n && char.IsDigit(sql[i + 1])))
                {
                    // T-SQL ends a number where a letter follows (1INSERT is 1 then INSERT), but for an exponent.
                    while (i < n && (char.IsDigit(sql[i]) || sql[i] == '.')) i++;
                    if (i + 1 < n && (sql[i] == 'e' || sql[i] == 'E') && (char.IsDigit(sql[i + 1]) || ((sql[i + 1] == '+' || sql[i + 1] == '-') && i + 2 < n && char.IsDigit(sql[i + 2]))))
                    { i += 2; while (i < n && char.IsDigit(sql[i])) i++; }
                }
                else if (char.IsLetter(c) || c == '_' || c == '@' || c == '#' || c == '$')
                { i++; while (i < n && (char.IsLetterOrDigit(sql[i]) || sql[i] == '_' || sql[i] == '@' || sql[i] == '#' || sql[i] == '$')) i++; }
                else if (i + 1 < n && new[] { "<=", ">=", "<>", "!=", "||", "!<", "!>" }.Contains(sql.Substring(i, 2))) i += 2;
                else i++;
                string tok = sql.Substring(s, Math.Min(i, n) - s);
                // SQL Server reads "> =", "< =", "< >" and "! =" written with blanks as one operator.
                if (t.Count > 0 && ((tok == "=" && (t[^1] == ">" || t[^1] == "<" || t[^1] == "!")) || (tok == ">" && t[^1] == "<"))) t[^1] += tok;
                else t.Add(tok);
            }
            return t;
        }

        static bool Is(string tok, params string[] words) => words.Any(w => string.Equals(tok, w, StringComparison.OrdinalIgnoreCase));
        static string Bare(string tok) => tok.StartsWith("[") || tok.StartsWith("\"") ? tok.Substring(1, tok.Length - 2) : tok;
        static int Close(List<string> t, int open)
        {
            int d = 0;
            for (int i = open; i < t.Count; i++) { if (t[i] == "(") d++; else if (t[i] == ")" && --d == 0) return i; }
            return t.Count - 1;
        }

        // Rewrites one T-SQL statement into SQLite.
        public static string Rewrite(List<string> src, IDictionary<string, object> args)
        {
            var t = new List<string>(src);
            for (int i = 0; i + 1 < t.Count; i++) if (Is(t[i], "dbo", "[dbo]") && t[i + 1] == ".") t.RemoveRange(i, 2);
            Dml(t); SelectInto(t); Apply(t); ForXml(t); ValuesAlias(t); InsertColumns(t);
            for (int i = 0; i < t.Count; i++)
            {
                string k = t[i]; string nx = i + 1 < t.Count ? t[i + 1] : "";
                if (Is(k, "dbo", "[dbo]") && nx == ".") { t.RemoveRange(i, 2); i--; continue; }
                // @date - n, datecolumn + n: a date less or plus days
                if ((t[i].StartsWith("@") && args != null && args.TryGetValue(t[i].ToLowerInvariant(), out var dv) && dv is string ds && IsIsoDate(ds)) || (DateCols.Contains(Bare(k)) && (i == 0 || t[i - 1] != ".") && !(i + 1 < t.Count && t[i + 1] == ".")) || (DateCols.Contains(Bare(k)) && i >= 2 && t[i - 1] == "."))
                    if (i + 2 < t.Count && (nx == "+" || nx == "-") && !t[i + 2].StartsWith("'") && (t[i + 2] == "(" || Regex.IsMatch(t[i + 2], @"^[\d.]+$") || Regex.IsMatch(t[i + 2], @"^(DATEPART|DAY|MONTH|YEAR|DATEDIFF)$", RegexOptions.IgnoreCase)))
                    {
                        if (t[i].StartsWith("@")) t[i] = t[i].ToLowerInvariant();
                        int s0 = i >= 2 && t[i - 1] == "." ? i - 2 : i, e = OperandEnd(t, i + 2);
                        var rep = new List<string> { "DATEADD", "(", "'day'", ",", nx, "(" }; rep.AddRange(t.GetRange(i + 2, e - i - 1)); rep.AddRange(new[] { ")", "," });
                        rep.AddRange(t.GetRange(s0, i - s0 + 1)); rep.Add(")");
                        t.RemoveRange(s0, e - s0 + 1); t.InsertRange(s0, rep); i = s0 + 5; continue;
                    }
                if (k.StartsWith("@") && !k.StartsWith("@@")) { t[i] = k.ToLowerInvariant(); continue; }
                if (Is(k, "sys", "INFORMATION_SCHEMA") && nx == "." && i + 2 < t.Count && Is(t[i + 2], "objects", "columns", "types", "tables"))
                { t[i] = k + "_" + t[i + 2]; t.RemoveRange(i + 1, 2); continue; }
                if (Is(k, "OBJECT_ID") && nx == "(")
                { int c = Close(t, i + 1); t.Insert(c, "COLLATE NOCASE"); t.RemoveAt(i + 1); t[i] = "(SELECT id FROM sysobjects WHERE name ="; continue; }
                // @@IDENTITY and SCOPE_IDENTITY both become the same TSQL_IDENTITY call. SQL
                // Server's SCOPE_IDENTITY leaves out identity values made by triggers, which
                // @@IDENTITY includes.
                if (Is(k, "@@IDENTITY")) { t[i] = "TSQL_IDENTITY()"; continue; }
                if (Is(k, "@@ROWCOUNT")) { t[i] = "TSQL_ROWCOUNT()"; continue; }
                // Both are the constant 0 here. SQL Server reports the number of open transactions
                // and the last statement's error number.
                if (Is(k, "@@TRANCOUNT", "@@ERROR")) { t[i] = "0"; continue; }
                if (Is(k, "SCOPE_IDENTITY") && nx == "(") { t[i] = "TSQL_IDENTITY"; continue; }
                if (Is(k, "IDENT_CURRENT") && nx == "(") { int c = Close(t, i + 1); t.Insert(c, "COLLATE NOCASE"); t.RemoveAt(i + 1); t[i] = "(SELECT seq FROM sqlite_sequence WHERE name ="; continue; }
                if (k.StartsWith("0x", StringComparison.OrdinalIgnoreCase) && k.Length > 1 && char.IsDigit(k[0])) { t[i] = "X'" + k.Substring(2) + (k.Length % 2 == 1 ? "0" : "") + "'"; continue; }
                if (Is(k, "ISNULL") && nx == "(") { t[i] = "IFNULL"; IsNullType(t, i + 1); continue; }
                // bit column = 'true' / 'false': SQL Server converts the string to the bit
                // and '' compared with a number or date column is 0 or 1900-01-01
                if (Regex.IsMatch(k, "^'(true|false|)'$", RegexOptions.IgnoreCase) && i >= 2 && Is(t[i - 1], "=", "<>", "!=", "<", ">", "<=", ">=") && Compared(t, i, k) is string r1) { t[i] = r1; continue; }
                // GETDATE() - 1: a date less or plus days
                if (Is(k, "GETDATE", "GETUTCDATE") && nx == "(" && i + 4 < t.Count && t[i + 2] == ")" && (t[i + 3] == "-" || t[i + 3] == "+") && Regex.IsMatch(t[i + 4], @"^[\d.]+$"))
                { var rep = new[] { "DATEADD", "(", "'day'", ",", t[i + 3] + t[i + 4], ",", k, "(", ")", ")" }; t.RemoveRange(i, 5); t.InsertRange(i, rep); i += rep.Length - 1; continue; }
                // ORDER BY ... OFFSET n ROWS [FETCH NEXT m ROWS ONLY]
                if (Is(k, "OFFSET") && i + 2 < t.Count && Is(t[i + 2], "ROWS", "ROW"))
                {
                    string off = t[i + 1], lim = "-1"; int e = i + 2;
                    if (e + 5 < t.Count && Is(t[e + 1], "FETCH") && Is(t[e + 2], "NEXT", "FIRST") && Is(t[e + 4], "ROWS", "ROW") && Is(t[e + 5], "ONLY")) { lim = t[e + 3]; e += 5; }
                    t.RemoveRange(i, e - i + 1); t.InsertRange(i, new[] { "LIMIT", lim, "OFFSET", off }); i += 3; continue;
                }
                if (Is(k, "SELECT")) { Aliases(t, i + 1); OrderByList(t, i); }
                if (Is(k, "LEFT", "RIGHT") && nx == "(") { t[i] = "TSQL_" + k.ToUpperInvariant(); continue; }
                if (Is(k, "DATEADD", "DATEDIFF", "DATEPART", "DATENAME") && nx == "(" && i + 2 < t.Count && !t[i + 2].StartsWith("'")) { t[i + 2] = "'" + t[i + 2] + "'"; continue; }
                if (k.StartsWith("'") && Regex.IsMatch(k, @"^'(\d{1,2}/\d{1,2}/\d{4}( \d{1,2}:\d\d(:\d\d(\.\d+)?)?( ?[AP]M)?)?|\d{4}-\d\d-\d\d|\d{8} \d\d:\d\d:\d\d\.\d{3})'$", RegexOptions.IgnoreCase))
                { t[i] = "'" + Iso(ToDate(k.Trim('\''))) + "'"; continue; }
                if (Is(k, "WITH") && nx == "(" && i + 2 < t.Count && Is(t[i + 2], "NOLOCK", "READUNCOMMITTED", "ROWLOCK", "UPDLOCK", "HOLDLOCK", "TABLOCK", "READPAST", "NOWAIT", "XLOCK", "PAGLOCK"))
                { t.RemoveRange(i, Close(t, i + 1) - i + 1); i--; continue; }
                if (Is(k, "OPTION") && nx == "(") { t.RemoveRange(i, Close(t, i + 1) - i + 1); i--; continue; }
                if (k == "(" && Is(nx, "NOLOCK") && i + 2 < t.Count && t[i + 2] == ")") { t.RemoveRange(i, 3); i--; continue; }
                if (Is(k, "CONVERT") && nx == "(")
                {
                    int c = Close(t, i + 1), comma = i + 2; int d = 0;
                    while (comma < c && !(t[comma] == "," && d == 0)) { if (t[comma] == "(") d++; else if (t[comma] == ")") d--; comma++; }
                    string type = string.Join("", t.GetRange(i + 2, comma - i - 2));
                    t.RemoveRange(i + 2, comma - i - 2); t.Insert(i + 2, "'" + type + "'"); t[i] = "TSQL_CONVERT"; continue;
                }
                if (Is(k, "CAST") && nx == "(")
                {
                    int c = Close(t, i + 1), a = -1, d = 0;
                    for (int j = i + 2; j < c; j++) { if (t[j] == "(") d++; else if (t[j] == ")") d--; else if (d == 0 && Is(t[j], "AS")) a = j; }
                    if (a < 0) continue;
                    var rep = new List<string> { "TSQL_CONVERT", "(", "'" + string.Join("", t.GetRange(a + 1, c - a - 1)) + "'", "," };
                    rep.AddRange(t.GetRange(i + 2, a - i - 2)); rep.Add(")");
                    t.RemoveRange(i, c - i + 1); t.InsertRange(i, rep); i += 2; continue;
                }
                if (Is(k, "INSERT") && !Is(nx, "INTO")) { t.Insert(i + 1, "INTO"); continue; }
                if (Is(k, "DELETE") && !Is(nx, "FROM") && i == 0) { t.Insert(i + 1, "FROM"); continue; }
            }
            Top(t);
            Concat(t, args);
            return string.Join(" ", t);
        }

        [ThreadStatic] public static SqliteConnection Db;

        // SELECT ... INTO table FROM ... creates the table from the query (a #table is a temporary table).
        static void SelectInto(List<string> t)
        {
            if (t.Count < 4 || !Is(t[0], "SELECT", "WITH")) return;
            int d = 0; string verb = null;
            for (int i = 1; i + 1 < t.Count; i++)
            {
                if (t[i] == "(") d++; else if (t[i] == ")") d--;
                else if (d == 0 && Is(t[i], "SELECT", "INSERT", "UPDATE", "DELETE")) verb = t[i];
                else if (d == 0 && Is(t[i], "INTO") && (Is(t[0], "SELECT") ? verb == null : Is(verb, "SELECT")))
                {
                    string name = t[i + 1]; t.RemoveRange(i, 2);
                    t.InsertRange(0, new[] { "CREATE", name.StartsWith("\"#") ? "TEMP" : "", "TABLE", name, "AS" });
                    return;
                }
            }
        }

        // OUTER APPLY (SELECT TOP 1 a, b FROM ... WHERE <correlated>) AS x: each x.a of the query becomes the
        // subquery of that one column, which is what the apply gives for each row.
        static void Apply(List<string> t)
        {
            for (int i = 0; i + 3 < t.Count; i++)
            {
                if (!(Is(t[i], "OUTER", "CROSS") && Is(t[i + 1], "APPLY") && t[i + 2] == "(" && Is(t[i + 3], "SELECT"))) continue;
                int close = Close(t, i + 2), a = close + 1;
                if (a < t.Count && Is(t[a], "AS")) a++;
                if (a >= t.Count) return;
                string alias = Bare(t[a]);
                var sub = t.GetRange(i + 4, close - i - 4);
                t.RemoveRange(i, a - i + 1);
                var head = new List<string>();
                if (sub.Count > 1 && Is(sub[0], "TOP")) { int e = sub[1] == "(" ? Close(sub, 1) : 1; head.AddRange(sub.GetRange(0, e + 1)); sub.RemoveRange(0, e + 1); }
                int d = 0, from = sub.Count;
                for (int j = 0; j < sub.Count; j++) { if (sub[j] == "(") d++; else if (sub[j] == ")") d--; else if (d == 0 && Is(sub[j], "FROM")) { from = j; break; } }
                var cols = new Dictionary<string, List<string>>(StringComparer.OrdinalIgnoreCase);
                foreach (var item in Items(sub, 0, from))
                {
                    if (item.Count == 0) continue;
                    string name; var expr = item;
                    if (item.Count > 2 && Is(item[^2], "AS")) { name = Bare(item[^1]); expr = item.Take(item.Count - 2).ToList(); }
                    else if (item.Count > 2 && item[1] == "=") { name = Bare(item[0]); expr = item.Skip(2).ToList(); }
                    else name = Bare(item[^1]);
                    var q = new List<string> { "(", "SELECT" }; q.AddRange(head); q.AddRange(expr); q.AddRange(sub.Skip(from)); q.Add(")");
                    cols[name] = q;
                }
                for (int j = 0; j + 2 < t.Count; j++)
                    if (Is(Bare(t[j]), alias) && t[j + 1] == "." && (j == 0 || t[j - 1] != "."))
                    {
                        if (t[j + 2] == "*") { var all = new List<string>(); foreach (var c in cols) { if (all.Count > 0) all.Add(","); all.AddRange(c.Value); all.AddRange(new[] { "AS", c.Key }); } t.RemoveRange(j, 3); t.InsertRange(j, all); j += all.Count - 1; }
                        else if (cols.TryGetValue(Bare(t[j + 2]), out var q))
                        {
                            string col = Bare(t[j + 2]); bool named = j + 3 < t.Count && Is(t[j + 3], "AS");
                            t.RemoveRange(j, 3); t.InsertRange(j, q);
                            if (!named && SelectItem(t, j, j + q.Count)) t.InsertRange(j + q.Count, new[] { "AS", "[" + col + "]" });
                            j += q.Count - 1;
                        }
                    }
                i--;
            }
        }

        // Whether tokens s..e-1 are a whole item of a select list (so keep the column's name).
        static bool SelectItem(List<string> t, int s, int e)
        {
            if (e < t.Count && t[e] != "," && !Is(t[e], "FROM", "INTO")) return false;
            int d = 0;
            for (int k = s - 1; k >= 0; k--)
            {
                if (t[k] == ")") d++;
                else if (t[k] == "(") { if (d-- == 0) return false; }
                else if (d == 0 && Is(t[k], "SELECT", "DISTINCT")) return k == s - 1 || t[s - 1] == "," || Is(t[s - 1], "DISTINCT");
                else if (d == 0 && t[k] != "," && k == s - 1) return false;
                else if (d == 0 && Is(t[k], "WHERE", "ON", "HAVING", "BY", "SET", "VALUES", "FROM", "JOIN", "IN", "WHEN", "THEN", "ELSE", "AND", "OR", "=")) return false;
            }
            return false;
        }

        // (VALUES (...), ...) AS name(a, b): SQLite names VALUES' columns column1, column2, ...
        static void ValuesAlias(List<string> t)
        {
            for (int i = 0; i + 1 < t.Count; i++)
            {
                if (!(t[i] == "(" && Is(t[i + 1], "VALUES"))) continue;
                int close = Close(t, i), a = close + 1;
                if (a < t.Count && Is(t[a], "AS")) a++;
                if (a + 1 >= t.Count || t[a + 1] != "(") continue;
                int ce = Close(t, a + 1);
                var names = Items(t, a + 2, ce).Where(x => x.Count > 0).Select(x => x[0]).ToList();
                var sel = new List<string> { "(", "SELECT" };
                for (int k = 0; k < names.Count; k++) { if (k > 0) sel.Add(","); sel.AddRange(new[] { "column" + (k + 1), "AS", names[k] }); }
                sel.Add("FROM");
                t.RemoveRange(a + 1, ce - a); // the column list
                t.Insert(close, ")");
                t.InsertRange(i, sel);
                i += sel.Count;
            }
        }

        // (SELECT ', ' + x FROM ... FOR XML PATH('')) joins the rows' values into one string.
        static void ForXml(List<string> t)
        {
            for (int i = 0; i + 5 < t.Count; i++)
            {
                if (!(Is(t[i], "FOR") && Is(t[i + 1], "XML") && Is(t[i + 2], "PATH") && t[i + 3] == "(")) continue;
                int end = Close(t, i + 3), open = i, d = 0;
                for (; open >= 0; open--) { if (t[open] == ")") d++; else if (t[open] == "(" && d-- == 0) break; }
                if (open < 0 || !Is(t[open + 1], "SELECT")) return;
                if (end + 2 < t.Count && t[end + 1] == "," && Is(t[end + 2], "TYPE")) end += 2;
                var sub = t.GetRange(open + 2, i - open - 2);
                int from = sub.FindIndex(x => Is(x, "FROM")); if (from < 0) from = sub.Count;
                var items = Items(sub, 0, from).Where(x => x.Count > 0).Select(x => x.Count > 2 && Is(x[^2], "AS") ? x.Take(x.Count - 2).ToList() : x).ToList();
                var rep = new List<string> { "SELECT", "group_concat", "(", "tsql_x", ",", "''", ")", "FROM", "(", "SELECT" };
                for (int k = 0; k < items.Count; k++) { if (k > 0) rep.Add("||"); rep.Add("("); rep.AddRange(items[k]); rep.Add(")"); }
                rep.AddRange(new[] { "AS", "tsql_x" }); rep.AddRange(sub.Skip(from)); rep.Add(")");
                t.RemoveRange(open + 1, end - open); t.InsertRange(open + 1, rep);
                i = open;
            }
        }

        // T-SQL's TRUNCATE TABLE, and UPDATE / DELETE with a FROM clause of joins, in SQLite's terms: the rows of the
        // target (a table or the alias of one in the FROM clause) are found by rowid through the joins.
        static void Dml(List<string> t)
        {
            if (t.Count == 3 && Is(t[0], "TRUNCATE") && Is(t[1], "TABLE"))
            {
                string tb = t[2]; t.Clear(); t.AddRange(new[] { "DELETE", "FROM", tb, ";", "DELETE", "FROM", "sqlite_sequence", "WHERE", "name", "=", "'" + Bare(tb) + "'", "COLLATE", "NOCASE" });
                return;
            }
            if (t.Count < 4 || !Is(t[0], "UPDATE", "DELETE")) return;
            var top = new List<int>(); int d = 0;
            for (int i = 0; i < t.Count; i++) { if (t[i] == "(") d++; else if (t[i] == ")") d--; else if (d == 0) top.Add(i); }
            int set = Is(t[0], "UPDATE") ? top.FirstOrDefault(i => Is(t[i], "SET")) : 0;
            int ti = Is(t[0], "DELETE") && Is(t[1], "FROM") ? 2 : 1;
            string target = Bare(t[ti]);
            int from = top.FirstOrDefault(i => i > Math.Max(set, ti) && Is(t[i], "FROM"));
            int where = top.FirstOrDefault(i => i > from && Is(t[i], "WHERE"));
            if (set > 0) // SET a.col = ...: SQLite names the column alone
                for (int i = set + 1; i + 3 < t.Count && (from == 0 || i < from); i++)
                    if ((t[i - 1] == "," || i == set + 1) && t[i + 1] == "." && t[i + 3] == "=" && top.Contains(i)) { t.RemoveRange(i, 2); if (from > 0) from -= 2; if (where > 0) where -= 2; top = top.Select(x => x > i ? x - 2 : x).ToList(); }
            if (from == 0) return;
            // the target among the FROM clause's tables: "table alias", "table AS alias" or the table itself
            string table = null;
            int end = where > 0 ? where : t.Count;
            for (int i = from; i + 1 < end; i++)
                if ((i == from || Is(t[i], "JOIN") || t[i] == ",") && top.Contains(i))
                {
                    string tb = Bare(t[i + 1]); int k = i + 2; if (k < end && Is(t[k], "AS")) k++;
                    string al = k < end && Regex.IsMatch(t[k], @"^[\w\[]") && !Is(t[k], "INNER", "LEFT", "RIGHT", "FULL", "CROSS", "JOIN", "ON", "WHERE", "OUTER") ? Bare(t[k]) : null;
                    if (Is(al ?? tb, target) || Is(tb, target)) { table = tb; target = al ?? tb; break; }
                }
            if (table == null) return; // UPDATE t SET ... FROM other tables: SQLite's own UPDATE ... FROM
            var fromPart = t.GetRange(from, t.Count - from);
            var cond = where > 0 ? t.GetRange(where + 1, t.Count - where - 1) : new List<string>();
            var rows = new List<string> { "rowid", "IN", "(", "SELECT", target, ".", "rowid" }; rows.AddRange(fromPart); rows.Add(")");
            if (Is(t[0], "DELETE")) { t.Clear(); t.AddRange(new[] { "DELETE", "FROM", table, "WHERE" }); t.AddRange(rows); return; }
            var res = new List<string> { "UPDATE", table, "AS", "tsql_target", "SET" };
            foreach (var a in Items(t, set + 1, from))
            {
                int eq = a.IndexOf("="); if (eq < 0) continue;
                if (res.Count > 5) res.Add(",");
                res.AddRange(a.Take(eq)); res.AddRange(new[] { "=", "(", "SELECT" }); res.AddRange(a.Skip(eq + 1));
                res.AddRange(t.GetRange(from, end - from)); res.AddRange(new[] { "WHERE", target, ".", "rowid", "=", "tsql_target", ".", "rowid" });
                if (cond.Count > 0) { res.AddRange(new[] { "AND", "(" }); res.AddRange(cond); res.Add(")"); }
                res.AddRange(new[] { "LIMIT", "1", ")" });
            }
            res.Add("WHERE"); res.AddRange(new[] { "tsql_target", "." }); res.AddRange(rows);
            t.Clear(); t.AddRange(res);
        }

        static string Compared(List<string> t, int i, string lit)
        {
            string col = Bare(t[i - 2]);
            if (i >= 4 && t[i - 3] == "." ) { } else if (!Regex.IsMatch(t[i - 2], @"^[\w\[]")) return null;
            if (lit == "''") return NumberCols.Contains(col) || BitCols.Contains(col) ? "0" : DateCols.Contains(col) ? "'1900-01-01 00:00:00.000'" : null;
            return BitCols.Contains(col) && Is(t[i - 1], "=", "<>", "!=") ? (Is(lit, "'true'") ? "1" : "0") : null;
        }

        // SELECT Alias = expression: the select list's T-SQL alias form becomes expression AS Alias.
        static void Aliases(List<string> t, int j)
        {
            if (j < t.Count && Is(t[j], "DISTINCT", "ALL")) j++;
            if (j < t.Count && Is(t[j], "TOP")) { j = j + 1 < t.Count && t[j + 1] == "(" ? Close(t, j + 1) + 1 : j + 2; if (j < t.Count && Is(t[j], "PERCENT")) j++; if (j + 1 < t.Count && Is(t[j], "WITH") && Is(t[j + 1], "TIES")) j += 2; }
            int start = j, d = 0;
            for (; j <= t.Count; j++)
            {
                bool end = j == t.Count || (d == 0 && (t[j] == "," || t[j] == ")" || Is(t[j], "FROM", "INTO", "WHERE", "GROUP", "ORDER", "HAVING", "UNION", "EXCEPT", "INTERSECT")));
                if (end)
                {
                    if (j - start > 2 && t[start + 1] == "=" && Regex.IsMatch(t[start], @"^([A-Za-z_][\w$#]*|\[.*\])$") && !Is(t[start], "CASE", "NOT", "EXISTS", "NULL"))
                    { t.Insert(j, t[start]); t.Insert(j, "AS"); t.RemoveRange(start, 2); j += 0; }
                    if (j >= t.Count || t[j] != ",") return;
                    start = j + 1; continue;
                }
                if (t[j] == "(") d++; else if (t[j] == ")") d--;
            }
        }

        // INSERT INTO t SELECT / VALUES without a column list: SQL Server leaves out the IDENTITY column.
        static void InsertColumns(List<string> t)
        {
            if (t.Count < 4 || !Is(t[0], "INSERT") || Db == null) return;
            int k = Is(t[1], "INTO") ? 2 : 1;
            if (k + 1 >= t.Count || !Is(t[k + 1], "SELECT", "VALUES", "EXEC", "EXECUTE")) return;
            var cols = new List<string>(); bool ident = false;
            using (var c = Db.CreateCommand())
            {
                c.CommandText = "SELECT p.name, p.pk = 1 AND upper(p.type) = 'INTEGER' AND m.sql LIKE '%AUTOINCREMENT%' FROM sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type = 'table' AND m.name = $t COLLATE NOCASE ORDER BY p.cid";
                c.Parameters.AddWithValue("$t", Bare(t[k]));
                using var rd = c.ExecuteReader();
                while (rd.Read()) { if (rd.GetInt64(1) == 1) ident = true; else cols.Add("[" + rd.GetString(0) + "]"); }
            }
            if (!ident) return;
            var list = new List<string> { "(" };
            for (int i = 0; i < cols.Count; i++) { if (i > 0) list.Add(","); list.Add(cols[i]); }
            list.Add(")");
            t.InsertRange(k + 1, list);
        }

        // ORDER BY name, where name is a select-list column t.name: SQL Server takes the select list's column (SQLite
        // would find the name in more than one joined table).
        static void OrderByList(List<string> t, int sel)
        {
            var cols = new Dictionary<string, (string q, string n)>(StringComparer.OrdinalIgnoreCase);
            int d = 0, start = sel + 1, order = -1;
            if (start < t.Count && Is(t[start], "DISTINCT", "ALL")) start++;
            if (start + 1 < t.Count && Is(t[start], "TOP")) start = t[start + 1] == "(" ? Close(t, start + 1) + 1 : start + 2;
            for (int j = start; j < t.Count; j++)
            {
                if (t[j] == "(") d++;
                else if (t[j] == ")") { if (d-- == 0) break; }
                else if (d == 0 && (t[j] == "," || Is(t[j], "FROM")) && start >= 0)
                {
                    if (j - start == 3 && t[start + 1] == "." && Regex.IsMatch(t[start], @"^[\w\[]")) cols[Bare(t[start + 2])] = (t[start], t[start + 2]);
                    start = Is(t[j], "FROM") ? -1 : j + 1;
                }
                else if (d == 0 && Is(t[j], "UNION", "EXCEPT", "INTERSECT")) return;
                else if (d == 0 && Is(t[j], "ORDER") && j + 1 < t.Count && Is(t[j + 1], "BY")) { order = j + 2; break; }
            }
            if (order < 0 || cols.Count == 0) return;
            d = 0;
            for (int j = order; j < t.Count; j++)
            {
                if (t[j] == "(") d++;
                else if (t[j] == ")") { if (d-- == 0) return; }
                else if (d == 0 && (j == order || t[j - 1] == ",") && (j + 1 >= t.Count || t[j + 1] != ".") && cols.TryGetValue(Bare(t[j]), out var c))
                { t[j] = c.n; t.Insert(j, "."); t.Insert(j, c.q); j += 2; }
            }
        }

        // ISNULL(x, '') takes x's type, as SQL Server does: where x is a column (or a subquery of one column) of a
        // number or date type, the replacement is converted to it ('' gives 0 or 1900-01-01).
        static void IsNullType(List<string> t, int open)
        {
            int close = Close(t, open), comma = -1, d = 0;
            for (int j = open + 1; j < close; j++) { if (t[j] == "(") d++; else if (t[j] == ")") d--; else if (d == 0 && t[j] == ",") { comma = j; break; } }
            if (comma < 0 || comma + 2 != close || !t[comma + 1].StartsWith("'") || Db == null) return;
            var x = t.GetRange(open + 1, comma - open - 1);
            if (x.Count > 2 && x[0] == "(" && Is(x[1], "SELECT") && x[^1] == ")")
            {
                x = x.GetRange(2, x.Count - 3);
                if (x.Count > 1 && Is(x[0], "TOP")) x.RemoveRange(0, x[1] == "(" ? Close(x, 1) + 1 : 2);
            }
            int f = x.FindIndex(y => Is(y, "FROM"));
            var col = f < 0 ? x : x.Take(f).ToList();
            if (!(col.Count == 1 || (col.Count == 3 && col[1] == "."))) return;
            var scope = f < 0 ? t : x;
            string alias = col.Count == 3 ? Bare(col[0]) : null, name = Bare(col[^1]);
            var tables = new List<string>();
            for (int j = 0; j + 1 < scope.Count; j++)
                if (Is(scope[j], "FROM", "JOIN") && Regex.IsMatch(scope[j + 1], @"^[\w\[]"))
                {
                    int k = j + 1; while (k + 2 < scope.Count && scope[k + 1] == ".") k += 2;
                    string tb = Bare(scope[k]); string al = k + 1 < scope.Count && Is(scope[k + 1], "AS") ? scope[k + 2] : k + 1 < scope.Count ? scope[k + 1] : "";
                    if (alias == null || Is(alias, tb) || Is(alias, Bare(al))) tables.Add(tb);
                }
            foreach (var tb in tables)
            {
                using var c = Db.CreateCommand();
                c.CommandText = "SELECT lower(type) FROM pragma_table_info($t) WHERE name = $c COLLATE NOCASE";
                c.Parameters.AddWithValue("$t", tb); c.Parameters.AddWithValue("$c", name);
                if (!(c.ExecuteScalar() is string type)) continue;
                if (Regex.IsMatch(type, @"^(integer|int|bigint|smallint|tinyint|bit|decimal|numeric|money|smallmoney|float|real|datetime|smalldatetime|date|datetime2)\b"))
                { t.InsertRange(comma + 1, new[] { "TSQL_CONVERT", "(", "'" + type + "'", "," }); t.Insert(comma + 6, ")"); }
                return;
            }
        }

        // SELECT [DISTINCT] TOP n ... becomes ... LIMIT n at the end of its query.
        static void Top(List<string> t)
        {
            var pending = new Dictionary<int, string>(); int depth = 0;
            for (int i = 0; i < t.Count; i++)
            {
                if (t[i] == "(") depth++;
                else if (t[i] == ")") { if (pending.TryGetValue(depth, out var l)) { pending.Remove(depth); t.Insert(i, "LIMIT " + l); i++; } depth--; }
                else if (Is(t[i], "SELECT"))
                {
                    int j = i + 1; if (j < t.Count && Is(t[j], "DISTINCT", "ALL")) j++;
                    if (j < t.Count && Is(t[j], "TOP"))
                    {
                        int e = t[j + 1] == "(" ? Close(t, j + 1) : j + 1;
                        string lim = string.Join(" ", t.GetRange(j + 1, e - j));
                        int cnt = e - j + 1;
                        // TOP n PERCENT removes the TOP and sets no limit, so every row is
                        // returned. SQL Server returns only that percent of the rows.
                        if (e + 1 < t.Count && Is(t[e + 1], "PERCENT")) { cnt++; lim = null; }
                        t.RemoveRange(j, cnt);
                        if (lim != null) pending[depth] = lim;
                    }
                }
            }
            if (pending.TryGetValue(0, out var last)) t.Add("LIMIT " + last);
        }

        // '+' between strings becomes '||': where an operand in a chain of '+' is a string literal, a text column
        // of the schema, a string parameter or a string function's result.
        static void Concat(List<string> t, IDictionary<string, object> args)
        {
            for (int i = 0; i < t.Count; i++)
            {
                if (t[i] != "+") continue;
                int start = OperandStart(t, i - 1);
                var ops = new List<int>(); bool str = IsStr(t, start, i - 1, args); int p = i;
                while (p < t.Count && t[p] == "+")
                {
                    ops.Add(p); int e = OperandEnd(t, p + 1);
                    if (e < 0) break;
                    str |= IsStr(t, p + 1, e, args); p = e + 1;
                }
                // Where no operand in the chain is recognised as a string, such as two columns
                // that are not in StringCols, the + stays and SQLite adds the values as numbers.
                // SQL Server would concatenate them.
                if (str) foreach (var o in ops) t[o] = "||";
                i = p;
            }
        }

        static int OperandStart(List<string> t, int e)
        {
            if (e < 0) return 0;
            if (t[e] == ")")
            {
                int d = 0, s = e; for (; s >= 0; s--) { if (t[s] == ")") d++; else if (t[s] == "(" && --d == 0) break; }
                if (s > 0 && Regex.IsMatch(t[s - 1], @"^[\w\[]")) s--;
                return Math.Max(0, s);
            }
            while (e >= 2 && t[e - 1] == ".") e -= 2;
            return e;
        }

        static int OperandEnd(List<string> t, int s)
        {
            if (s >= t.Count) return -1;
            if (t[s] == "(") return Close(t, s);
            if (s + 1 < t.Count && t[s + 1] == "(" && Regex.IsMatch(t[s], @"^[\w]")) return Close(t, s + 1);
            while (s + 2 < t.Count && t[s + 1] == ".") s += 2;
            return s;
        }

        static bool IsStr(List<string> t, int s, int e, IDictionary<string, object> args)
        {
            if (s > e || s < 0) return false;
            string f = t[s];
            if (s == e)
            {
                if (f.StartsWith("'")) return true;
                if (f.StartsWith("@")) return args != null && args.TryGetValue(f.ToLowerInvariant(), out var v) && v is string && !IsIsoDate((string)v);
                return StringCols.Contains(Bare(f));
            }
            if (t[e - 1] == "." && e == s + 2) return StringCols.Contains(Bare(t[e]));
            if (f == "(") return IsStr(t, s + 1, OperandEnd(t, s + 1) == e - 1 ? e - 1 : s, args) || t.Skip(s).Take(e - s).Contains("||");
            if (Is(f, "TSQL_CONVERT") && s + 2 < t.Count) return Regex.IsMatch(t[s + 2], @"^'(n?(var)?char|n?text|sysname)", RegexOptions.IgnoreCase);
            if (Is(f, "LTRIM", "RTRIM", "UPPER", "LOWER", "SUBSTRING", "SUBSTR", "REPLACE", "TSQL_LEFT", "TSQL_RIGHT", "SPACE", "REPLICATE", "NEWID")) return true;
            if (Is(f, "IFNULL", "COALESCE") && s + 2 < t.Count) return IsStr(t, s + 2, OperandEnd(t, s + 2), args);
            return false;
        }

        static object Literal(string tok, IDictionary<string, object> args)
        {
            if (tok.StartsWith("'")) return tok.Substring(1, tok.Length - 2).Replace("''", "'");
            if (tok.StartsWith("@")) return args.TryGetValue(tok.ToLowerInvariant(), out var v) ? v : null;
            if (Is(tok, "NULL")) return null;
            return tok.Contains('.') ? (object)double.Parse(tok, Inv) : long.Parse(tok, Inv);
        }

        static (int, string) Map(Exception ex)
        {
            string m = ex.Message;
            if (ex is SqliteException se)
            {
                m = Regex.Replace(m, @"^SQLite Error \d+: '(.*)'\.?$", "$1", RegexOptions.Singleline);
                if (m.Contains("UNIQUE constraint failed")) return (2627, "Violation of PRIMARY KEY or UNIQUE KEY constraint. " + m);
                if (m.Contains("NOT NULL constraint failed")) return (515, "Cannot insert the value NULL into column. " + m);
                if (m.Contains("no such table")) return (208, "Invalid object name. " + m);
                if (m.Contains("no such column")) return (207, "Invalid column name. " + m);
                if (m.Contains("syntax error")) return (102, "Incorrect syntax. " + m);
                if (m.Contains("Conversion failed")) return (245, m);
                // Any other SQLite error comes back as number 50000, the number SQL Server gives
                // user messages raised without one.
                return (50000, m);
            }
            if (ex is SqlError e) return (e.Number, m);
            if (ex.InnerException != null && ex is System.Reflection.TargetInvocationException) m = ex.InnerException.Message;
            if (m.Contains("Conversion failed")) return (245, m);
            return (50000, m);
        }

        // sp_tablecollations_100 for SqlBulkCopy: colid, name, tds_collation_100, collation_name of the table's columns.
        static void Collations(Session s, Tds w, List<string> st)
        {
            string table = Bare(st.Last().Trim('\'')); table = Bare(table.Split('.').Last());
            using var cmd = s.Db.CreateCommand();
            // Every char or text column is reported with the same collation, even one declared
            // with a case-sensitive _CS_ collation, which Column turns into BINARY.
            cmd.CommandText = "SELECT cid + 1 AS colid, name, CASE WHEN lower(type) LIKE '%char%' OR lower(type) LIKE '%text%' THEN X'0904D00034' END AS tds_collation_100, "
                + "CASE WHEN lower(type) LIKE '%char%' OR lower(type) LIKE '%text%' THEN 'SQL_Latin1_General_CP1_CI_AS' END AS collation_name FROM pragma_table_info($t)";
            cmd.Parameters.AddWithValue("$t", table);
            using var rd = cmd.ExecuteReader();
            long rows = Session.WriteResult(w, rd, false, s.Db);
            w.Done(0xFD, 0x11, 0xC1, rows);
        }

        // ---- DDL: CREATE TABLE (IDENTITY, types, collations), CREATE VIEW / INDEX, ALTER TABLE ADD ----
        static string Ddl(List<string> st)
        {
            var t = st.Where(x => !Is(x, "CLUSTERED", "NONCLUSTERED")).ToList();
            for (int i = 0; i + 1 < t.Count; i++) if (Is(t[i], "dbo", "[dbo]") && t[i + 1] == ".") t.RemoveRange(i, 2);
            for (int i = 0; i + 1 < t.Count; i++)
                if (Is(t[i], "ON", "TEXTIMAGE_ON") && Is(Bare(t[i + 1]), "PRIMARY")) t.RemoveRange(i, 2);
                else if (Is(t[i], "WITH") && t[i + 1] == "(") t.RemoveRange(i, Close(t, i + 1) - i + 1);
            if (Is(t[0], "CREATE") && Is(t[1], "VIEW")) { int a = t.FindIndex(x => Is(x, "AS")); return string.Join(" ", t.Take(a + 1)) + " " + Rewrite(t.Skip(a + 1).ToList(), null); }
            if (Is(t[0], "ALTER") && Is(t[1], "TABLE"))
            {
                // An ALTER TABLE that adds a constraint or check is skipped entirely, so SQL
                // Server would enforce a rule here that is never applied.
                if (t.Any(x => Is(x, "CONSTRAINT", "CHECK", "NOCHECK"))) return null;
                int a = t.FindIndex(x => Is(x, "ADD")); if (a < 0) return string.Join(" ", t);
                return "ALTER TABLE " + t[2] + " ADD COLUMN " + string.Join(" ", Column(t.Skip(a + 1).ToList(), out _));
            }
            if (!(Is(t[0], "CREATE") && Is(t[1], "TABLE"))) return string.Join(" ", t);
            int open = t.IndexOf("("), close = Close(t, open);
            var parts = new List<List<string>>(); var cur = new List<string>(); int d = 0;
            for (int i = open + 1; i < close; i++)
            {
                if (t[i] == "(") d++; else if (t[i] == ")") d--;
                if (t[i] == "," && d == 0) { parts.Add(cur); cur = new List<string>(); } else cur.Add(t[i]);
            }
            parts.Add(cur);
            string ident = null; var outp = new List<string>();
            foreach (var p in parts)
            {
                // CHECK and FOREIGN KEY clauses are dropped here, so neither is enforced, unlike
                // in SQL Server.
                if (Is(p[0], "CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK")) continue;
                var c = Column(p, out bool isIdent);
                if (isIdent) ident = Bare(p[0]);
                outp.Add(string.Join(" ", c));
            }
            foreach (var p in parts.Where(p => Is(p[0], "CONSTRAINT", "PRIMARY", "UNIQUE")))
            {
                int k = p.FindIndex(x => Is(x, "PRIMARY", "UNIQUE")); if (k < 0) continue;
                var cols = p.Skip(p.IndexOf("(")).ToList();
                bool pk = Is(p[k], "PRIMARY");
                if (pk && ident != null && cols.Count == 3 && Is(Bare(cols[1]), ident)) continue;
                outp.Add((pk && ident == null ? "PRIMARY KEY " : "UNIQUE ") + string.Join(" ", cols));
            }
            return "CREATE " + (t[open - 1].StartsWith("\"#") ? "TEMP " : "") + "TABLE " + t[open - 1] + " (" + string.Join(", ", outp) + ")";
        }

        static List<string> Column(List<string> p, out bool ident)
        {
            var c = new List<string>(p); ident = false;
            string type = c.Count > 1 ? Bare(c[1]).ToLowerInvariant() : "";
            int ti = c.FindIndex(x => Is(x, "IDENTITY"));
            if (ti >= 0)
            {
                // The IDENTITY seed and increment are dropped, so IDENTITY(100, 5) numbers rows 1,
                // 2, 3 as SQLite's AUTOINCREMENT does, not 100, 105, 110 as SQL Server does.
                ident = true; int e = ti + 1 < c.Count && c[ti + 1] == "(" ? Close(c, ti + 1) : ti;
                c.RemoveRange(ti, e - ti + 1);
                int te = c.Count > 2 && c[2] == "(" ? Close(c, 2) : 1;
                c.RemoveRange(1, te); c.Insert(1, "INTEGER PRIMARY KEY AUTOINCREMENT");
                int pk = c.FindIndex(x => Is(x, "PRIMARY")); if (pk > 1 && pk + 1 < c.Count && Is(c[pk + 1], "KEY")) c.RemoveRange(pk, 2);
                return c;
            }
            if (c.Count > 1) c[1] = Bare(c[1]);
            if (c.Count > 3 && c[2] == "(" && Is(c[3], "MAX")) c.RemoveRange(2, 3);
            for (int i = 0; i < c.Count; i++)
                if (Is(c[i], "GETDATE") && i + 2 < c.Count && c[i + 1] == "(" && c[i + 2] == ")") { c.RemoveRange(i, 3); c.Insert(i, "strftime('%Y-%m-%d %H:%M:%f','now','localtime')"); }
                else if (Is(c[i], "NEWID") && i + 2 < c.Count && c[i + 1] == "(") { c.RemoveRange(i, 3); c.Insert(i, "lower(hex(randomblob(4))||'-'||hex(randomblob(2))||'-4'||substr(hex(randomblob(2)),2)||'-a'||substr(hex(randomblob(2)),2)||'-'||hex(randomblob(6)))"); }
                else if (Is(c[i], "DEFAULT") && i + 1 < c.Count && c[i + 1] != "(") { c.Insert(i + 2, ")"); c.Insert(i + 1, "("); }
            int col = c.FindIndex(x => Is(x, "COLLATE"));
            if (col > 0) { bool cs = c[col + 1].Contains("_CS_"); c[col + 1] = cs ? "BINARY" : "NOCASE"; }
            else if (Regex.IsMatch(type, @"^(n?(var)?char|n?text|sysname|uniqueidentifier|xml)$"))
            {
                int te = c.Count > 2 && c[2] == "(" ? Close(c, 2) : 1;
                // SQLite's NOCASE folds only ASCII letters. SQL Server's case-insensitive
                // collations also match accented and other non-ASCII letters with their other
                // case.
                c.Insert(te + 1, "COLLATE NOCASE");
            }
            return c;
        }

        // ---- stored procedures: CREATE PROCEDURE name @p type [= default], ... AS body ----
        static void StoreProc(List<string> st, string sql)
        {
            int a = st.FindIndex(x => Is(x, "AS"));
            string name = Bare(st[2] == "dbo" || Is(st[2], "[dbo]") ? st[4] : st[2]);
            var ps = new List<(string, string, string)>();
            for (int i = 3; i < a; i++)
                if (st[i].StartsWith("@"))
                {
                    string def = null; int j = i + 1, d = 0; var type = new List<string>();
                    while (j < a && !(d == 0 && st[j] == ","))
                    {
                        if (st[j] == "(") d++; else if (st[j] == ")") d--;
                        if (st[j] == "=" && d == 0) def = st[j + 1];
                        if (def == null && d >= 0 && !Is(st[j], "AS", "OUTPUT", "OUT", "READONLY")) type.Add(st[j]);
                        j++;
                    }
                    ps.Add((st[i].ToLowerInvariant(), string.Join("", type), def)); i = j;
                }
            Procs[name] = (ps, string.Join(" ", st.Skip(a + 1)));
        }

        // SQL Server's catalog (sysobjects, syscolumns, systypes, sys.objects/columns/types/tables, INFORMATION_SCHEMA) as views.
        const string BaseType = "lower(CASE WHEN instr(p.type, '(') > 0 THEN trim(substr(p.type, 1, instr(p.type, '(') - 1)) WHEN upper(p.type) = 'INTEGER' THEN 'int' ELSE trim(p.type) END)";
        const string Size = "CAST(CASE WHEN instr(p.type, '(') > 0 THEN substr(p.type, instr(p.type, '(') + 1) END AS INTEGER)";
        static readonly string[] Catalog = {
            "CREATE VIEW IF NOT EXISTS systypes AS SELECT column1 AS name, column2 AS xtype, column2 AS system_type_id, column2 AS user_type_id, column3 AS length FROM (VALUES ('int',56,4),('bigint',127,8),('smallint',52,2),('tinyint',48,1),('bit',104,1),('decimal',106,17),('numeric',108,17),('money',60,8),('smallmoney',122,4),('float',62,8),('real',59,4),('datetime',61,8),('smalldatetime',58,4),('date',40,3),('datetime2',42,8),('nvarchar',231,8000),('nchar',239,8000),('ntext',99,16),('varchar',167,8000),('char',175,8000),('text',35,16),('uniqueidentifier',36,16),('varbinary',165,8000),('binary',173,8000),('image',34,16),('xml',241,-1),('timestamp',189,8))",
            "CREATE VIEW IF NOT EXISTS sysobjects AS SELECT m.name AS name, m.rowid AS id, CASE m.type WHEN 'table' THEN 'U' ELSE 'V' END AS xtype, m.rowid AS object_id, CASE m.type WHEN 'table' THEN 'U ' ELSE 'V ' END COLLATE RTRIM AS type, CASE m.type WHEN 'table' THEN 'USER_TABLE' ELSE 'VIEW' END AS type_desc FROM sqlite_master m WHERE m.type IN ('table', 'view') AND m.name NOT LIKE 'sqlite%' AND m.name NOT LIKE 'sys%' AND m.name NOT LIKE 'INFORMATION_SCHEMA%'",
            "CREATE VIEW IF NOT EXISTS syscolumns AS SELECT o.id AS id, o.id AS object_id, p.name AS name, p.cid + 1 AS colid, p.cid + 1 AS column_id, t.xtype AS xtype, t.xtype AS system_type_id, t.xtype AS user_type_id, "
                + "CASE WHEN " + BaseType + " IN ('nvarchar', 'nchar') THEN IFNULL(2 * " + Size + ", -1) WHEN " + BaseType + " IN ('varchar', 'char', 'varbinary', 'binary') THEN IFNULL(" + Size + ", -1) ELSE t.length END AS length, "
                + "CASE WHEN " + BaseType + " IN ('nvarchar', 'nchar') THEN IFNULL(2 * " + Size + ", -1) WHEN " + BaseType + " IN ('varchar', 'char', 'varbinary', 'binary') THEN IFNULL(" + Size + ", -1) ELSE t.length END AS max_length, "
                + "CASE WHEN p.pk = 1 AND upper(p.type) = 'INTEGER' THEN 1 ELSE 0 END AS is_identity, 1 - p.\"notnull\" AS is_nullable, 1 - p.\"notnull\" AS isnullable, " + BaseType + " AS type_name "
                + "FROM sysobjects o JOIN pragma_table_info(o.name) p LEFT JOIN systypes t ON t.name = " + BaseType,
            "CREATE VIEW IF NOT EXISTS sys_objects AS SELECT * FROM sysobjects",
            "CREATE VIEW IF NOT EXISTS sys_tables AS SELECT * FROM sysobjects WHERE xtype = 'U'",
            "CREATE VIEW IF NOT EXISTS sys_columns AS SELECT * FROM syscolumns",
            "CREATE VIEW IF NOT EXISTS sys_types AS SELECT * FROM systypes",
            "CREATE VIEW IF NOT EXISTS INFORMATION_SCHEMA_TABLES AS SELECT 'dbo' AS TABLE_SCHEMA, name AS TABLE_NAME, CASE xtype WHEN 'U' THEN 'BASE TABLE' ELSE 'VIEW' END AS TABLE_TYPE FROM sysobjects",
            "CREATE VIEW IF NOT EXISTS INFORMATION_SCHEMA_COLUMNS AS SELECT 'dbo' AS TABLE_SCHEMA, o.name AS TABLE_NAME, c.name AS COLUMN_NAME, c.colid AS ORDINAL_POSITION, c.type_name AS DATA_TYPE, "
                + "CASE WHEN c.type_name LIKE 'n%char' THEN c.length / 2 WHEN c.type_name LIKE '%char' THEN c.length END AS CHARACTER_MAXIMUM_LENGTH, CASE c.is_nullable WHEN 1 THEN 'YES' ELSE 'NO' END AS IS_NULLABLE FROM syscolumns c JOIN sysobjects o ON o.id = c.id" };

        // Loads db/schema.sql: batches separated by GO; CREATE PROCEDURE batches are kept whole.
        public static void LoadSchema(Session s, string text)
        {
            foreach (var batch in Regex.Split(text, @"^\s*GO\s*$", RegexOptions.Multiline | RegexOptions.IgnoreCase))
            {
                var toks = Tokens(batch); if (toks.Count == 0) continue;
                if (Is(toks[0], "CREATE") && toks.Count > 1 && Is(toks[1], "PROC", "PROCEDURE")) { StoreProc(toks, batch); continue; }
                foreach (var st in Split(toks))
                {
                    string sql = Is(st[0], "CREATE", "ALTER", "DROP") ? Ddl(st) : Rewrite(st, null);
                    if (sql == null) continue;
                    try { s.Exec(sql); }
                    catch (Exception ex) { throw new Exception("schema: " + ex.Message + "\n" + sql); }
                }
            }
            foreach (var v in Catalog) s.Exec(v);
            Conversions(s);
            using var cmd = s.Db.CreateCommand();
            cmd.CommandText = "SELECT p.name, lower(p.type) FROM sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type IN ('table','view')";
            var kinds = new Dictionary<string, HashSet<string>>(StringComparer.OrdinalIgnoreCase);
            using (var rd = cmd.ExecuteReader())
                while (rd.Read())
                {
                    string ty = rd.GetString(1), kind = Regex.IsMatch(ty, "char|text|sysname") ? "text" : ty.StartsWith("bit") ? "bit" : ty.Contains("date") ? "date"
                        : Regex.IsMatch(ty, @"^(int|integer|bigint|smallint|tinyint|decimal|numeric|money|smallmoney|float|real)\b") ? "number" : "other";
                    if (!kinds.TryGetValue(rd.GetString(0), out var set)) kinds[rd.GetString(0)] = set = new HashSet<string>();
                    set.Add(kind);
                }
            foreach (var kv in kinds)
                if (kv.Value.Count == 1) (kv.Value.First() switch { "text" => StringCols, "bit" => BitCols, "date" => DateCols, "number" => NumberCols, _ => new HashSet<string>() }).Add(kv.Key);
        }
    }

    static partial class Tsql
    {
        // SQL Server converts a value to its column's type as it stores it ('' into an int, bit or decimal column is 0,
        // into a datetime column 1900-01-01; '12' is 12; 'abc' is refused): after each insert and update, triggers
        // convert what SQLite kept as text in the number and date columns of each table.
        static void Conversions(Session s)
        {
            var cols = new List<(string table, string col, string type)>();
            using (var cmd = s.Db.CreateCommand())
            {
                cmd.CommandText = "SELECT m.name, p.name, lower(p.type) FROM sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type = 'table' AND m.name NOT LIKE 'sqlite%'";
                using var rd = cmd.ExecuteReader();
                while (rd.Read())
                    if (Regex.IsMatch(rd.GetString(2), @"^(int|bigint|smallint|tinyint|bit|decimal|numeric|money|smallmoney|float|real|datetime|smalldatetime|date|datetime2)\b"))
                        cols.Add((rd.GetString(0), rd.GetString(1), rd.GetString(2)));
            }
            const string iso = "'[0-9][0-9][0-9][0-9]-[0-9][0-9]-[0-9][0-9] [0-9][0-9]:[0-9][0-9]:[0-9][0-9].[0-9][0-9][0-9]'";
            foreach (var g in cols.GroupBy(c => c.table))
            {
                string q(string x) => "\"" + x.Replace("\"", "\"\"") + "\"";
                string when = string.Join(" OR ", g.Select(c => c.type.Contains("date")
                    ? "(NEW." + q(c.col) + " IS NOT NULL AND (typeof(NEW." + q(c.col) + ") <> 'text' OR NEW." + q(c.col) + " NOT GLOB " + iso + "))"
                    : "typeof(NEW." + q(c.col) + ") = 'text'"));
                string set = string.Join(", ", g.Select(c => q(c.col) + " = TSQL_STORE('" + c.type + "', " + q(c.col) + ")"));
                foreach (var ev in new[] { "INSERT", "UPDATE" })
                    s.Exec("CREATE TRIGGER " + q("tsql_" + ev + "_" + g.Key) + " AFTER " + ev + " ON " + q(g.Key) + " WHEN " + when + " BEGIN UPDATE " + q(g.Key) + " SET " + set + " WHERE rowid = NEW.rowid; END");
            }
        }

        static object Store(string type, object v)
        {
            if (v is null) return null;
            if (type.Contains("date")) return v is string d && IsIsoDate(d) ? v : Iso(ToDate(v));
            return v is string ? Convert_(type, v, null, true) : v;
        }
    }

    partial class Session
    {
        public void LoadSchema(string text) => Tsql.LoadSchema(this, text);
    }
}
