// Part of the SQL Server stand-in: runs a T-SQL batch or procedure body. It splits the tokens into statements
// and control flow (IF / ELSE, WHILE, BEGIN ... END, BEGIN TRY / CATCH), keeps scalar variables (DECLARE, SET,
// SELECT @v = ...) and hands them to SQLite as parameters, runs EXEC with named or positional arguments and
// OUTPUT parameters, and writes each statement's tokens only once it has run whole, so an error is answered as
// a SQL error and never leaves half a result on the wire.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using Microsoft.Data.Sqlite;

namespace SqlServer
{
    /// <summary>
    /// Tokens are parsed into a tree of Stmt, Block, IfNode and TryNode, which Exec walks with a
    /// Ctx of its own for each batch, procedure call and dynamic SQL run. Statement handles each
    /// Stmt itself or rewrites it for SQLite, buffers its result and DONE token, and then copies
    /// them to the context's writer. The flags set by RETURN, BREAK and CONTINUE stop ExecAll at
    /// once. Run or RunProc then writes the final DONE, the return status and the OUTPUT values.
    /// </summary>
    abstract class Node { }
    class Stmt : Node { public List<string> T; }
    class Block : Node { public List<Node> Body = new List<Node>(); }
    class IfNode : Node { public List<string> Cond; public Node Then, Else; public bool Loop; }
    class TryNode : Node { public Block Body, Catch; }

    // What a running batch or procedure holds: its variables (lower-case names with their declared types).
    class Ctx
    {
        public Session S; public Tds W; public byte DoneTok;
        public Dictionary<string, object> Vars; public Dictionary<string, string> Types = new Dictionary<string, string>();
        public bool FmtOnly, Browse, Returned, Break, Continue; public long Status; public int Depth;
    }

    class SqlError : Exception { public int Number; public SqlError(int n, string m) : base(m) { Number = n; } }

    static partial class Tsql
    {
        static readonly string[] StmtWords = { "SELECT", "INSERT", "UPDATE", "DELETE", "SET", "DECLARE", "IF", "BEGIN", "EXEC", "EXECUTE", "RETURN", "WHILE",
            "PRINT", "RAISERROR", "THROW", "TRUNCATE", "CREATE", "DROP", "ALTER", "BREAK", "CONTINUE", "COMMIT", "ROLLBACK", "USE", "WITH", "SAVE" };

        // ---- parsing ----
        public static List<Node> Parse(List<string> t)
        {
            int p = 0; var res = new List<Node>();
            while (p < t.Count) { var n = ParseStmt(t, ref p); if (n != null) res.Add(n); }
            return res;
        }

        // Splits a token list into plain statements (the schema's DDL and inserts).
        public static List<List<string>> Split(List<string> t)
        {
            int p = 0; var res = new List<List<string>>();
            while (p < t.Count) { if (t[p] == ";") { p++; continue; } var st = Simple(t, ref p); if (st.Count > 0) res.Add(st); }
            return res;
        }

        static Node ParseStmt(List<string> t, ref int p)
        {
            while (p < t.Count && t[p] == ";") p++;
            if (p >= t.Count) return null;
            string k = t[p], nx = p + 1 < t.Count ? t[p + 1] : "";
            if (Is(k, "BEGIN") && Is(nx, "TRY"))
            {
                p += 2; var body = new Block { Body = UntilEnd(t, ref p) }; if (p < t.Count && Is(t[p], "TRY")) p++;
                while (p < t.Count && t[p] == ";") p++;
                var c = new Block();
                if (p + 1 < t.Count && Is(t[p], "BEGIN") && Is(t[p + 1], "CATCH")) { p += 2; c.Body = UntilEnd(t, ref p); if (p < t.Count && Is(t[p], "CATCH")) p++; }
                return new TryNode { Body = body, Catch = c };
            }
            if (Is(k, "BEGIN") && !Is(nx, "TRAN", "TRANSACTION", "DISTRIBUTED")) { p++; return new Block { Body = UntilEnd(t, ref p) }; }
            if (Is(k, "IF", "WHILE"))
            {
                var n = new IfNode { Cond = new List<string>(), Loop = Is(k, "WHILE") }; p++; int d = 0;
                while (p < t.Count && !(d == 0 && n.Cond.Count > 0 && Is(t[p], StmtWords)))
                {
                    if (t[p] == "(") d++; else if (t[p] == ")") d--;
                    n.Cond.Add(t[p++]);
                }
                n.Then = ParseStmt(t, ref p);
                int q = p; while (q < t.Count && t[q] == ";") q++;
                if (!n.Loop && q < t.Count && Is(t[q], "ELSE")) { p = q + 1; n.Else = ParseStmt(t, ref p); }
                return n;
            }
            return new Stmt { T = Simple(t, ref p) };
        }

        static List<Node> UntilEnd(List<string> t, ref int p)
        {
            var res = new List<Node>();
            while (p < t.Count && !Is(t[p], "END")) { if (t[p] == ";") { p++; continue; } var n = ParseStmt(t, ref p); if (n != null) res.Add(n); }
            p++;
            return res;
        }

        // One statement: up to ';', an ELSE or END of the enclosing block, or the start of the next statement.
        static List<string> Simple(List<string> t, ref int p)
        {
            var cur = new List<string>(); int d = 0, cs = 0;
            while (p < t.Count)
            {
                string x = t[p];
                if (d == 0 && cur.Count > 0)
                {
                    if (x == ";") { p++; break; }
                    if (cs == 0 && Is(x, "ELSE", "END")) break;
                    if (StartsStatement(cur, t, p)) break;
                }
                if (x == "(") d++; else if (x == ")") d--;
                else if (Is(x, "CASE")) cs++; else if (Is(x, "END") && cs > 0) cs--;
                cur.Add(x); p++;
            }
            return cur;
        }

        static bool StartsStatement(List<string> cur, List<string> t, int p)
        {
            string first = cur[0], k = t[p], prev = t[p - 1];
            bool table = Is(first, "CREATE") && cur.Count > 1 && Is(cur[1], "TABLE", "INDEX", "UNIQUE", "CLUSTERED", "NONCLUSTERED");
            if (Is(first, "CREATE", "ALTER") && !table && !Is(k, "CREATE", "ALTER", "DROP")) return Is(first, "ALTER") && Is(k, "INSERT", "UPDATE", "DELETE", "SELECT");
            if (Is(prev, "ON", "FOR", "INSTEAD", "OF") && Is(k, "DELETE", "UPDATE", "INSERT")) return false;
            if (Is(k, "WITH")) return p + 2 < t.Count && Regex.IsMatch(t[p + 1], @"^[\w\[]") && (Is(t[p + 2], "AS") || t[p + 2] == "(") && !Is(t[p + 1], "TIES", "ROLLUP", "CUBE");
            if (Is(first, "WITH"))
            {
                // the statement that the common table expressions are for
                int d = 0; string main = null;
                foreach (var x in cur) { if (x == "(") d++; else if (x == ")") d--; else if (d == 0 && main == null && Is(x, "SELECT", "INSERT", "UPDATE", "DELETE")) main = x; }
                if (main == null && Is(k, "SELECT", "INSERT", "UPDATE", "DELETE")) return false;
                if (main != null) first = main;
            }
            if (Is(k, "INSERT", "UPDATE", "DELETE", "DECLARE", "IF", "WHILE", "EXEC", "EXECUTE", "CREATE", "DROP", "ALTER", "TRUNCATE", "PRINT", "COMMIT", "ROLLBACK", "RETURN", "BREAK", "CONTINUE", "RAISERROR", "THROW")) return true;
            if (Is(k, "BEGIN")) return !Is(first, "BEGIN");
            if (Is(k, "SET")) return !Is(first, "UPDATE");
            if (Is(k, "SELECT"))
            {
                if (Is(prev, "UNION", "ALL", "EXCEPT", "INTERSECT", "AS")) return false;
                if (Is(first, "INSERT") && !cur.Any(x => Is(x, "VALUES"))) return false;
                return true;
            }
            return false;
        }

        static readonly bool Trace = Environment.GetEnvironmentVariable("SQLSTANDIN_TRACE") == "1";

        // ---- running ----
        public static void RunBatch(Session s, Tds w, string sql, IDictionary<string, object> args, bool inProc, List<(int ord, string name, Session.TypeInfo ti)> outs = null)
        {
            var ctx = new Ctx { S = s, W = w, DoneTok = inProc ? (byte)0xFF : (byte)0xFD, Vars = new Dictionary<string, object>(args) };
            Run(ctx, sql, inProc, outs);
        }

        static void Run(Ctx ctx, string body, bool inProc, List<(int ord, string name, Session.TypeInfo ti)> outs)
        {
            var w = ctx.W;
            try
            {
                var t = Tokens(body);
                // CREATE PROCEDURE is the whole batch.
                if (t.Count > 1 && Is(t[0], "CREATE", "ALTER") && Is(t[1], "PROC", "PROCEDURE")) { StoreProc(t, null); w.Done(ctx.DoneTok, 1, 0, 0); }
                else
                {
                    // A procedure's name as the batch's first statement runs it, as EXEC does.
                    if (!inProc && t.Count > 0 && Procs.ContainsKey(Bare(t[0]))) t.Insert(0, "EXEC");
                    ExecAll(ctx, Parse(t));
                }
            }
            catch (Exception ex) when (!(ex is System.IO.IOException))
            {
                var (num, msg) = Map(ex);
                // Every error is reported with severity 16 here, whereas SQL Server reports the
                // error's own severity, such as the one given to RAISERROR.
                w.Message(0xAA, num, 16, msg);
                if (inProc) { w.Done(0xFF, 0x03, 0, 0); w.Write((byte)0x79); w.Write(0); w.Done(0xFE, 0x02, 0, 0); }
                else w.Done(0xFD, 0x02, 0, 0);
                return;
            }
            if (!inProc) { w.Done(0xFD, 0, 0, 0); return; }
            w.Write((byte)0x79); w.Write((int)ctx.Status);
            foreach (var (ord, name, ti) in outs ?? new List<(int, string, Session.TypeInfo)>())
            {
                ctx.Vars.TryGetValue(name.ToLowerInvariant(), out var v);
                var col = Col.Of("", Session.DeclOf(ti), new List<object[]> { new[] { v } }, 0);
                var t = new Tds(); col.WriteValue(t, v);
                w.Write((byte)0xAC); w.Write((ushort)ord); w.BStr(name); w.Write((byte)1); w.Write(0); w.Write((ushort)0x0009);
                col.WriteTypeInfo(w); w.Write(t.Bytes);
            }
            w.Done(0xFE, 0, 0xE0, 0);
        }

        static void ExecAll(Ctx ctx, IEnumerable<Node> nodes)
        {
            foreach (var n in nodes) { Exec(ctx, n); if (ctx.Returned || ctx.Break || ctx.Continue) return; }
        }

        static void Exec(Ctx ctx, Node n)
        {
            switch (n)
            {
                case null: return;
                case Block b: ExecAll(ctx, b.Body); return;
                case IfNode f when !f.Loop: if (Cond(ctx, f.Cond)) Exec(ctx, f.Then); else Exec(ctx, f.Else); return;
                case IfNode f:
                    for (int i = 0; Cond(ctx, f.Cond); i++)
                    {
                        // SQL Server puts no cap on the number of WHILE iterations; this stub
                        // throws error 50000 once a loop passes about a million iterations.
                        if (i > 1000000) throw new SqlError(50000, "WHILE loop did not end");
                        Exec(ctx, f.Then); ctx.Continue = false;
                        if (ctx.Break) { ctx.Break = false; break; }
                        if (ctx.Returned) break;
                    }
                    return;
                case TryNode tr:
                    // The TRY body's output is held back and dropped if the body fails, so results
                    // of its statements that ran before the error never reach the client; SQL
                    // Server sends those results.
                    var saved = ctx.W; var tw = new Tds(); ctx.W = tw;
                    try { Exec(ctx, tr.Body); ctx.W = saved; saved.Write(tw.Bytes); }
                    catch (Exception ex) when (!(ex is System.IO.IOException))
                    {
                        ctx.W = saved; ctx.S.LastError = Map(ex);
                        Exec(ctx, tr.Catch);
                    }
                    return;
                case Stmt st: Statement(ctx, st.T); return;
            }
        }

        static bool Cond(Ctx ctx, List<string> cond)
        {
            var t = new List<string> { "SELECT", "CASE", "WHEN" }; t.AddRange(cond); t.AddRange(new[] { "THEN", "1", "ELSE", "0", "END" });
            return Convert.ToInt64(Scalar(ctx, t)) == 1;
        }

        // The value of an expression: SELECT expr.
        static object Expr(Ctx ctx, List<string> e)
        {
            if (e.Count == 1 && e[0].StartsWith("@") && !e[0].StartsWith("@@")) return ctx.Vars.TryGetValue(e[0].ToLowerInvariant(), out var v) ? v : throw new SqlError(137, "Must declare the scalar variable \"" + e[0] + "\".");
            var t = new List<string> { "SELECT" }; t.AddRange(e);
            return Scalar(ctx, t);
        }

        static object Scalar(Ctx ctx, List<string> t)
        {
            using var cmd = Command(ctx, Rewrite(t, ctx.Vars));
            var v = cmd.ExecuteScalar();
            return v is DBNull ? null : v;
        }

        static SqliteCommand Command(Ctx ctx, string text)
        {
            var cmd = ctx.S.Db.CreateCommand(); cmd.CommandText = text;
            foreach (var a in ctx.Vars) if (text.Contains(a.Key, StringComparison.Ordinal)) cmd.Parameters.AddWithValue(a.Key, a.Value ?? DBNull.Value);
            return cmd;
        }

        static void Assign(Ctx ctx, string name, object v)
        {
            name = name.ToLowerInvariant();
            if (!ctx.Vars.ContainsKey(name)) throw new SqlError(137, "Must declare the scalar variable \"" + name + "\".");
            ctx.Vars[name] = ctx.Types.TryGetValue(name, out var type) && v != null ? Convert_(type, v, null, true) : v;
        }

        // Splits tokens at the commas of depth 0.
        static List<List<string>> Items(List<string> t, int from, int to)
        {
            var res = new List<List<string>> { new List<string>() }; int d = 0;
            for (int i = from; i < to; i++)
            {
                if (t[i] == "(") d++; else if (t[i] == ")") d--;
                if (t[i] == "," && d == 0) res.Add(new List<string>()); else res[^1].Add(t[i]);
            }
            return res;
        }

        static void Statement(Ctx ctx, List<string> st)
        {
            // #table: a temporary table of the session
            if (st.Any(x => x.StartsWith("#"))) st = st.Select(x => x.StartsWith("#") ? "\"" + x + "\"" : x).ToList();
            var s = ctx.S; var w = ctx.W; string first = st[0];
            if (Is(first, "SET"))
            {
                if (st.Count > 2 && st[1].StartsWith("@"))
                {
                    int e = st.IndexOf("="); if (e < 0) throw new SqlError(102, "Incorrect syntax near '" + st[1] + "'.");
                    var expr = st.Skip(e + 1).ToList();
                    if (e == 3) { expr.Insert(0, "("); expr.Add(")"); expr.Insert(0, st[2]); expr.Insert(0, st[1]); }
                    Assign(ctx, st[1], Expr(ctx, expr));
                    return;
                }
                // Only FMTONLY and NO_BROWSETABLE change anything here; every other SET option,
                // NOCOUNT among them, is accepted and ignored, whereas SQL Server applies them.
                if (st.Count > 2 && Is(st[1], "FMTONLY")) ctx.FmtOnly = Is(st[2], "ON");
                if (st.Count > 2 && Is(st[1], "NO_BROWSETABLE")) ctx.Browse = Is(st[2], "ON");
                return;
            }
            if (Is(first, "DECLARE"))
            {
                foreach (var item in Items(st, 1, st.Count))
                {
                    if (item.Count < 2) throw new SqlError(102, "Incorrect syntax near 'DECLARE'.");
                    string name = item[0].ToLowerInvariant(); int e = item.IndexOf("=");
                    var type = item.Skip(1).Take((e < 0 ? item.Count : e) - 1).Where(x => !Is(x, "AS")).ToList();
                    // SQL Server supports cursor and table variables, but this stub rejects both
                    // with error 50000.
                    if (type.Count > 0 && Is(type[0], "CURSOR", "TABLE")) throw new SqlError(50000, "DECLARE " + type[0] + " is not supported by the stand-in.");
                    ctx.Types[name] = string.Join("", type); ctx.Vars[name] = null;
                    if (e > 0) Assign(ctx, name, Expr(ctx, item.Skip(e + 1).ToList()));
                }
                return;
            }
            if (Is(first, "END", "ELSE")) throw new SqlError(156, "Incorrect syntax near the keyword '" + first + "'.");
            if (Is(first, "RETURN")) { if (st.Count > 1) ctx.Status = Convert.ToInt64(Expr(ctx, st.Skip(1).ToList()) ?? 0L); ctx.Returned = true; return; }
            if (Is(first, "BREAK")) { ctx.Break = true; return; }
            if (Is(first, "CONTINUE")) { ctx.Continue = true; return; }
            // In this stub PRINT sends no message, USE switches no database and SAVE TRAN sets no
            // savepoint; SQL Server does all three.
            if (Is(first, "PRINT", "USE") || (Is(first, "SAVE") && st.Count > 1 && Is(st[1], "TRAN", "TRANSACTION"))) return;
            if (Is(first, "RAISERROR", "THROW"))
            {
                var items = Items(st, st.Count > 1 && st[1] == "(" ? 2 : 1, st.Count > 1 && st[1] == "(" ? Close(st, 1) : st.Count);
                var msgItem = Is(first, "THROW") ? (items.Count > 1 ? items[1] : null) : items[0];
                if (msgItem == null) { var (n0, m0) = s.LastError; throw new SqlError(n0, m0); }
                string msg = Convert.ToString(Expr(ctx, msgItem), Inv);
                int sev = Is(first, "THROW") ? 16 : Convert.ToInt32(Expr(ctx, items[1]));
                for (int i = 3; i < items.Count; i++) msg = new Regex("%[-+ 0#]*\\d*[sdiuxX]").Replace(msg, Convert.ToString(Expr(ctx, items[i]), Inv), 1);
                // THROW always raises number 50000 here, though SQL Server raises the number given
                // as its first argument. A RAISERROR with severity 10 or less sends nothing here,
                // while SQL Server sends it as an informational message.
                if (sev > 10) throw new SqlError(50000, msg);
                return;
            }
            if (Is(first, "BEGIN") && st.Count > 1 && Is(st[1], "TRAN", "TRANSACTION")) { s.BeginTran(w); w.Done(ctx.DoneTok, 1, 0, 0); return; }
            if (Is(first, "COMMIT", "ROLLBACK")) { s.EndTran(w, Is(first, "COMMIT")); w.Done(ctx.DoneTok, 1, 0, 0); return; }
            if (Is(first, "CREATE") && st.Count > 1 && Is(st[1], "PROC", "PROCEDURE")) { StoreProc(st, null); w.Done(ctx.DoneTok, 1, 0, 0); return; }
            if (Is(first, "EXEC", "EXECUTE")) { ExecStmt(ctx, st); return; }
            if (Is(first, "INSERT") && st.Count > 1 && Is(st[1], "BULK")) { s.StartBulk(st); w.Done(ctx.DoneTok, 1, 0, 0); return; }
            if (Is(first, "SELECT") && AssignsVars(st)) { SelectInto(ctx, st); return; }
            string text = Is(first, "CREATE", "ALTER", "DROP") ? Ddl(st) : Rewrite(st, ctx.Vars);
            if (text == null) return;
            if (Trace) Console.Error.WriteLine("SQL: " + text);
            var sw = new Tds();
            using (var cmd = Command(ctx, text))
            using (var rd = cmd.ExecuteReader())
            {
                string verb = Is(first, "WITH") ? st.FirstOrDefault(x => Is(x, "SELECT", "INSERT", "UPDATE", "DELETE")) ?? "SELECT" : first;
                ushort code = CmdOf(verb);
                if (rd.FieldCount > 0)
                {
                    long rows = Session.WriteResult(sw, rd, ctx.FmtOnly, s.Db, ctx.Browse);
                    sw.Done(ctx.DoneTok, 0x11, 0xC1, rows); s.RowCount = rows;
                }
                else
                {
                    while (rd.Read()) { }
                    rd.Close();
                    s.RowCount = Math.Max(0, rd.RecordsAffected);
                    if (code != 0) sw.Done(ctx.DoneTok, 0x11, code, rd.RecordsAffected);
                    else sw.Done(ctx.DoneTok, 1, 0, 0);
                    if (Is(verb, "INSERT") && rd.RecordsAffected > 0) NoteIdentity(s, st);
                }
            }
            w.Write(sw.Bytes);
        }

        static ushort CmdOf(string first) =>
            Is(first, "SELECT") ? (ushort)0xC1 : Is(first, "INSERT") ? (ushort)0xC3 : Is(first, "DELETE") ? (ushort)0xC4 : Is(first, "UPDATE") ? (ushort)0xC5 : (ushort)0;

        // @@IDENTITY and SCOPE_IDENTITY(): the last value given to an IDENTITY column; an insert into a table
        // without one makes them NULL, as SQL Server does.
        static void NoteIdentity(Session s, List<string> st)
        {
            int i = st.FindIndex(x => Is(x, "INTO")); if (i < 0) i = st.FindIndex(x => Is(x, "INSERT"));
            if (i + 1 >= st.Count) return;
            int k = i + 1; while (k + 2 < st.Count && st[k + 1] == ".") k += 2;
            string table = Bare(st[k]);
            using var c = s.Db.CreateCommand();
            c.CommandText = "SELECT CASE WHEN EXISTS (SELECT 1 FROM (SELECT name, type, sql FROM sqlite_master UNION ALL SELECT name, type, sql FROM sqlite_temp_master) WHERE type = 'table' AND name = $t COLLATE NOCASE AND sql LIKE '%AUTOINCREMENT%') THEN last_insert_rowid() END";
            c.Parameters.AddWithValue("$t", table);
            s.LastIdentity = c.ExecuteScalar() is long id ? id : null;
        }

        // SELECT @a = expr, @b = expr [FROM ...]: the values of the last row go into the variables.
        static int ListStart(List<string> st)
        {
            int j = 1;
            if (j < st.Count && Is(st[j], "DISTINCT", "ALL")) j++;
            if (j + 1 < st.Count && Is(st[j], "TOP")) j = st[j + 1] == "(" ? Close(st, j + 1) + 1 : j + 2;
            return j;
        }

        static bool AssignsVars(List<string> st) { int j = ListStart(st); return st.Count > j + 2 && st[j].StartsWith("@") && !st[j].StartsWith("@@") && st[j + 1] == "="; }

        static void SelectInto(Ctx ctx, List<string> st)
        {
            int start = ListStart(st), end = start, d = 0;
            for (; end < st.Count; end++) { if (st[end] == "(") d++; else if (st[end] == ")") d--; else if (d == 0 && Is(st[end], "FROM", "WHERE", "GROUP", "ORDER", "HAVING", "UNION")) break; }
            var names = new List<string>(); var t = st.Take(start).ToList();
            foreach (var item in Items(st, start, end))
            {
                if (item.Count < 3 || !item[0].StartsWith("@") || item[1] != "=") throw new SqlError(141, "A SELECT statement that assigns a value to a variable must not be combined with data-retrieval operations.");
                if (names.Count > 0) t.Add(",");
                names.Add(item[0]); t.AddRange(item.Skip(2));
            }
            t.AddRange(st.Skip(end));
            using var cmd = Command(ctx, Rewrite(t, ctx.Vars));
            using var rd = cmd.ExecuteReader();
            long n = 0;
            while (rd.Read()) { n++; for (int i = 0; i < names.Count; i++) Assign(ctx, names[i], rd.IsDBNull(i) ? null : rd.GetValue(i)); }
            ctx.S.RowCount = n;
        }

        // EXEC [@status =] proc [@p =] value [OUTPUT], ...; EXEC (string) and sp_executesql run dynamic SQL.
        static void ExecStmt(Ctx ctx, List<string> st)
        {
            int i = 1; string statusVar = null;
            if (st.Count > 3 && st[1].StartsWith("@") && st[2] == "=") { statusVar = st[1]; i = 3; }
            if (st.Count > i && st[i] == "(")
            {
                var sql = Convert.ToString(Expr(ctx, st.Skip(i + 1).Take(Close(st, i) - i - 1).ToList()), Inv);
                var child = new Ctx { S = ctx.S, W = ctx.W, DoneTok = ctx.DoneTok, Vars = new Dictionary<string, object>(), Depth = ctx.Depth + 1 };
                ExecAll(child, Parse(Tokens(sql)));
                return;
            }
            int ns = i; while (i + 2 < st.Count && st[i + 1] == ".") i += 2;
            string name = Bare(st[i]);
            if (name.StartsWith("sp_tablecollations", StringComparison.OrdinalIgnoreCase)) { Collations(ctx.S, ctx.W, st); return; }
            var args = i + 1 < st.Count ? Items(st, i + 1, st.Count) : new List<List<string>>();
            var given = new List<(string pname, object v, string outVar)>();
            foreach (var a in args)
            {
                if (a.Count == 0) continue;
                string pname = null; var val = a;
                if (a.Count > 2 && a[0].StartsWith("@") && a[1] == "=") { pname = a[0].ToLowerInvariant(); val = a.Skip(2).ToList(); }
                string outVar = null;
                if (val.Count > 1 && Is(val[^1], "OUTPUT", "OUT")) { val = val.Take(val.Count - 1).ToList(); outVar = val[0]; }
                if (val.Count == 1 && Is(val[0], "DEFAULT")) continue;
                object v = val.Count == 1 && !val[0].StartsWith("@") ? Literal(val[0], ctx.Vars) : Expr(ctx, val);
                given.Add((pname, v, outVar));
            }
            if (Is(name, "sp_executesql"))
            {
                var vars = new Dictionary<string, object>();
                var types = new Dictionary<string, string>();
                if (given.Count > 1)
                {
                    var decl = Tokens(Convert.ToString(given[1].v, Inv));
                    var names = Items(decl, 0, decl.Count).Where(x => x.Count > 0).ToList();
                    for (int k = 0; k < names.Count; k++)
                    {
                        string pn = names[k][0].ToLowerInvariant();
                        types[pn] = string.Join("", names[k].Skip(1).Where(x => !Is(x, "OUTPUT", "OUT")));
                        var g = given.Skip(2).Where(x => x.pname == pn).Concat(given.Skip(2 + k).Take(1).Where(x => x.pname == null)).FirstOrDefault();
                        vars[pn] = g.v;
                    }
                }
                var child = new Ctx { S = ctx.S, W = ctx.W, DoneTok = ctx.DoneTok, Vars = vars, Types = types, Depth = ctx.Depth + 1 };
                ExecAll(child, Parse(Tokens(Convert.ToString(given[0].v, Inv))));
                foreach (var g in given.Skip(2).Where(x => x.outVar != null && x.pname != null)) Assign(ctx, g.outVar, child.Vars.TryGetValue(g.pname, out var ov) ? ov : null);
                return;
            }
            if (SystemProc(ctx, name, given.Select(g => g.v).ToList())) return;
            if (!Procs.TryGetValue(name, out var p)) throw new SqlError(2812, "Could not find stored procedure '" + name + "'.");
            var named = given.Where(g => g.pname != null).ToDictionary(g => g.pname, g => g.v);
            var positional = given.Where(g => g.pname == null).ToList();
            if (positional.Count > p.ps.Count) throw new SqlError(8144, "Procedure or function " + name + " has too many arguments specified.");
            for (int k = 0; k < positional.Count; k++) named[p.ps[k].name] = positional[k].v;
            var proc = CallProc(ctx.S, ctx.W, name, named, ctx.DoneTok, ctx.Depth + 1);
            for (int k = 0; k < given.Count; k++)
            {
                var g = given[k]; if (g.outVar == null) continue;
                string pn = g.pname ?? p.ps[positional.IndexOf(g)].name;
                Assign(ctx, g.outVar, proc.Vars.TryGetValue(pn, out var ov) ? ov : null);
            }
            if (statusVar != null) Assign(ctx, statusVar, proc.Status);
        }

        // SQL Server's own procedures that the program calls: sp_helpfile (the database's files and their sizes),
        // sp_MStablespace 'table' (its rows and the space they take) and sp_msforeachtable 'command with ?'.
        static bool SystemProc(Ctx ctx, string name, List<object> args)
        {
            string sql;
            if (Is(name, "sp_helpfile"))
            {
                long kb(string f) => System.IO.File.Exists(f) ? new System.IO.FileInfo(f).Length / 1024 : 0;
                // This sp_helpfile gives two rows with fixed logical names, maxsize and growth,
                // and takes their sizes from the SQLite file and its -wal file; SQL Server reports
                // the database's real file settings.
                sql = "SELECT 'data' AS name, 1 AS fileid, $f AS filename, 'PRIMARY' AS filegroup, $d || ' KB' AS size, 'Unlimited' AS maxsize, '10%' AS growth, 'data only' AS usage "
                    + "UNION ALL SELECT 'log', 2, $f || '-wal', NULL, $l || ' KB', 'Unlimited', '10%', 'log only'";
                using var c = ctx.S.Db.CreateCommand(); c.CommandText = sql;
                c.Parameters.AddWithValue("$f", Program.DbPath); c.Parameters.AddWithValue("$d", kb(Program.DbPath)); c.Parameters.AddWithValue("$l", kb(Program.DbPath + "-wal"));
                Result(ctx, c); return true;
            }
            if (Is(name, "sp_msforeachtable") && args.Count > 0)
            {
                var tables = new List<string>();
                using (var c = ctx.S.Db.CreateCommand()) { c.CommandText = "SELECT name FROM sysobjects WHERE xtype = 'U'"; using var rd = c.ExecuteReader(); while (rd.Read()) tables.Add(rd.GetString(0)); }
                foreach (var tb in tables)
                    ExecAll(new Ctx { S = ctx.S, W = ctx.W, DoneTok = ctx.DoneTok, Vars = new Dictionary<string, object>(), Depth = ctx.Depth + 1 }, Parse(Tokens(Convert.ToString(args[0], Inv).Replace("?", "[dbo].[" + tb + "]"))));
                return true;
            }
            if (Is(name, "sp_MStablespace") && args.Count > 0)
            {
                string table = Bare(Convert.ToString(args[0], Inv).Split('.').Last());
                using var n = ctx.S.Db.CreateCommand(); n.CommandText = "SELECT COUNT(*) FROM \"" + table.Replace("\"", "\"\"") + "\"";
                long rows = Convert.ToInt64(n.ExecuteScalar());
                using var c = ctx.S.Db.CreateCommand();
                // Data space is only an estimate here: one page per 20 rows plus one, so 45 rows
                // with 4096-byte pages gives 4096 * 3 = 12288. Index space is always 0. SQL Server
                // reports measured space.
                c.CommandText = "SELECT $r AS Rows, (SELECT page_size FROM pragma_page_size()) * (1 + $r / 20) AS DataSpaceUsed, 0 AS IndexSpaceUsed";
                c.Parameters.AddWithValue("$r", rows);
                Result(ctx, c); return true;
            }
            return false;
        }

        static void Result(Ctx ctx, SqliteCommand c)
        {
            var sw = new Tds();
            using (var rd = c.ExecuteReader()) { long rows = Session.WriteResult(sw, rd, false, ctx.S.Db); sw.Done(ctx.DoneTok, 0x11, 0xC1, rows); }
            ctx.W.Write(sw.Bytes);
        }

        // Runs a stored procedure of the schema with the given arguments (lower-case names); its variables stay in the result.
        static Ctx CallProc(Session s, Tds w, string name, IDictionary<string, object> args, byte doneTok, int depth)
        {
            if (depth > 32) throw new SqlError(217, "Maximum stored procedure nesting level exceeded (limit 32).");
            var p = Procs[name];
            var ctx = new Ctx { S = s, W = w, DoneTok = doneTok, Vars = new Dictionary<string, object>(), Depth = depth };
            foreach (var (pn, type, def) in p.ps)
            {
                ctx.Types[pn] = type;
                ctx.Vars[pn] = args.TryGetValue(pn, out var v) ? v : def == null ? null : Literal(def, args);
                if (ctx.Vars[pn] != null && type != "") ctx.Vars[pn] = Convert_(type, ctx.Vars[pn], null, true);
            }
            ExecAll(ctx, Parse(Tokens(p.body)));
            return ctx;
        }

        // A stored procedure called by RPC: its results, return status, OUTPUT parameters and DONEPROC.
        public static void RunProc(Session s, Tds w, string name, IDictionary<string, object> args, List<(int ord, string name, Session.TypeInfo ti)> outs)
        {
            name = Bare(name.Split('.').Last());
            Ctx ctx = null; var body = new Tds();
            try
            {
                if (!Procs.ContainsKey(name))
                {
                    ctx = new Ctx { S = s, W = body, DoneTok = 0xFF, Vars = new Dictionary<string, object>(args) };
                    if (!SystemProc(ctx, name, args.Values.ToList())) throw new SqlError(2812, "Could not find stored procedure '" + name + "'.");
                }
                else ctx = CallProc(s, body, name, args, 0xFF, 1);
            }
            catch (Exception ex) when (!(ex is System.IO.IOException))
            {
                w.Write(body.Bytes);
                var (num, msg) = Map(ex);
                w.Message(0xAA, num, 16, msg); w.Done(0xFF, 0x03, 0, 0); w.Write((byte)0x79); w.Write(0); w.Done(0xFE, 0x02, 0, 0);
                return;
            }
            w.Write(body.Bytes);
            ctx.W = w;
            Run(ctx, "", true, outs);
        }
    }
}
