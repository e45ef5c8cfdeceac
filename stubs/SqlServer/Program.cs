// Stand-in for Microsoft SQL Server (no SQL Server can be had here): a small TDS server listening on
// 127.0.0.1 at the port given on the command line. It answers System.Data.SqlClient (PRELOGIN without
// encryption, LOGIN7, SQL batches, RPC sp_executesql and stored procedures, transaction-manager requests,
// INSERT BULK) and hands the statements, rewritten from T-SQL by Tsql.cs, to SQLite (Microsoft.Data.Sqlite).
// Usage: dotnet SqlServer.dll PORT [schema.sql] [database file]; it prints "ready" once it listens.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Numerics;
using System.Text;
using System.Threading;
using Microsoft.Data.Sqlite;

namespace SqlServer
{
    static class Program
    {
        public static string DbPath;

        static int Main(string[] args)
        {
            int port = int.Parse(args[0]);
            string schema = args.Length > 1 ? args[1] : Path.Combine(AppContext.BaseDirectory, "schema.sql");
            DbPath = args.Length > 2 ? args[2] : Path.Combine(Path.GetTempPath(), "sqlserver-standin-" + port + ".db");
            foreach (var f in new[] { DbPath, DbPath + "-wal", DbPath + "-shm" }) if (File.Exists(f)) File.Delete(f);
            using (var s = new Session(null))
            {
                s.Exec("PRAGMA journal_mode=WAL");
                if (File.Exists(schema)) s.LoadSchema(File.ReadAllText(schema));
            }
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Console.WriteLine("ready");
            Console.Out.Flush();
            while (true)
            {
                var client = listener.AcceptTcpClient();
                new Thread(() => { using (var s = new Session(client)) s.Run(); }) { IsBackground = true }.Start();
            }
        }
    }

    // Writes TDS tokens (little-endian unless said).
    class Tds : BinaryWriter
    {
        public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };
        public Tds() : base(new MemoryStream()) { }
        public byte[] Bytes => ((MemoryStream)BaseStream).ToArray();
        public void BStr(string s) { s ??= ""; Write((byte)s.Length); Write(Encoding.Unicode.GetBytes(s)); }
        public void UsStr(string s) { Write((ushort)s.Length); Write(Encoding.Unicode.GetBytes(s)); }
        public void EnvChange(byte type, byte[] nv, byte[] ov)
        {
            Write((byte)0xE3); Write((ushort)(3 + nv.Length + ov.Length)); Write(type);
            Write((byte)nv.Length); Write(nv); Write((byte)ov.Length); Write(ov);
        }
        public void EnvStr(byte type, string nv, string ov)
        {
            var n = Encoding.Unicode.GetBytes(nv); var o = Encoding.Unicode.GetBytes(ov);
            Write((byte)0xE3); Write((ushort)(3 + n.Length + o.Length)); Write(type);
            Write((byte)nv.Length); Write(n); Write((byte)ov.Length); Write(o);
        }
        public void Done(byte token, ushort status, ushort cmd, long count)
        {
            Write(token); Write(status); Write(cmd); Write(count);
        }
        public void Message(byte token, int number, byte cls, string text, string proc = "")
        {
            var t = new Tds();
            t.Write(number); t.Write((byte)1); t.Write(cls); t.UsStr(text); t.BStr("SQLSTANDIN"); t.BStr(proc); t.Write(1);
            var b = t.Bytes; Write(token); Write((ushort)b.Length); Write(b);
        }
    }

    // A column of a result set: its TDS type and how each value is written.
    class Col
    {
        public string Name; public byte Type; public int Len; public byte Prec, Scale; public bool Plp, Identity;

        public static Col Of(string name, string decl, List<object[]> rows, int i)
        {
            var c = new Col { Name = name };
            string d = (decl ?? "").ToLowerInvariant().Trim();
            string b = d.Split('(')[0].Trim();
            var vals = rows.Select(r => r[i]).Where(v => v != null && !(v is DBNull)).ToList();
            bool computed = b == "" || b == "integer" || b == "real" || b == "text" || b == "blob" || b == "numeric";
            if (computed)
            {
                if (vals.Count == 0) b = b == "" || b == "blob" ? "nvarchar" : b;
                // ISNULL(number, '') and the like: SQL Server gives the number's type, '' converted to 0.
                if (vals.Any(v => v is long) && vals.All(v => v is long || (v is string e && e == ""))) { for (int k = 0; k < rows.Count; k++) if (rows[k][i] is string) rows[k][i] = 0L; vals = rows.Select(r => r[i]).Where(v => v != null && !(v is DBNull)).ToList(); }
                if (vals.Count > 0 && vals.All(v => v is long)) b = vals.All(v => (long)v >= int.MinValue && (long)v <= int.MaxValue) ? "int" : "bigint";
                else if (vals.Count > 0 && vals.All(v => v is long || v is double)) b = "float";
                else if (vals.Count > 0 && vals.All(v => v is string s && Tsql.IsIsoDate(s))) b = "datetime";
                else if (vals.Count > 0 && vals.All(v => v is byte[])) b = "varbinary";
                else if (vals.Count > 0) b = "nvarchar";
                else if (b == "integer") b = "int";
                else if (b == "real") b = "float";
                else if (b == "numeric") b = "float";
                else b = "nvarchar";
            }
            switch (b)
            {
                case "int": case "integer": c.Type = 0x26; c.Len = 4; break;
                case "bigint": c.Type = 0x26; c.Len = 8; break;
                case "smallint": c.Type = 0x26; c.Len = 2; break;
                case "tinyint": c.Type = 0x26; c.Len = 1; break;
                case "bit": c.Type = 0x68; c.Len = 1; break;
                case "decimal": case "numeric":
                    c.Type = 0x6A; c.Len = 17; c.Prec = 18; c.Scale = 0;
                    var m = System.Text.RegularExpressions.Regex.Match(d, @"\(\s*(\d+)\s*(?:,\s*(\d+))?\s*\)");
                    if (m.Success) { c.Prec = byte.Parse(m.Groups[1].Value); if (m.Groups[2].Success) c.Scale = byte.Parse(m.Groups[2].Value); }
                    break;
                case "money": case "smallmoney": c.Type = 0x6E; c.Len = 8; break;
                case "float": case "real": case "double": c.Type = 0x6D; c.Len = 8; break;
                case "datetime": case "smalldatetime": case "date": case "datetime2": c.Type = 0x6F; c.Len = 8; break;
                case "uniqueidentifier": c.Type = 0x24; c.Len = 16; break;
                case "varbinary": case "binary": case "image": case "timestamp": case "rowversion":
                    c.Type = 0xA5; c.Plp = vals.Any(v => Bin(v).Length > 8000); break;
                default: c.Type = 0xE7; c.Plp = vals.Any(v => Str(v).Length > 4000); break;
            }
            return c;
        }

        public void WriteMeta(Tds w)
        {
            w.Write(0); w.Write((ushort)(Identity ? 0x0019 : 0x0009)); WriteTypeInfo(w);
            w.BStr(Name);
        }

        public void WriteTypeInfo(Tds w)
        {
            w.Write(Type);
            if (Type == 0xE7 || Type == 0xA5) { w.Write((ushort)(Plp ? 0xFFFF : 8000)); if (Type == 0xE7) w.Write(Tds.Collation); }
            else { w.Write((byte)Len); if (Type == 0x6A) { w.Write(Prec); w.Write(Scale); } }
        }

        static string Str(object v) => v is string s ? s : v is double f ? f.ToString("R", Tsql.Inv) : v is byte[] b ? Encoding.UTF8.GetString(b) : Convert.ToString(v, Tsql.Inv);
        static byte[] Bin(object v) => v is byte[] b ? b : Encoding.UTF8.GetBytes(Str(v));

        public void WriteValue(Tds w, object v)
        {
            bool isNull = v == null || v is DBNull;
            if (Type == 0xE7 || Type == 0xA5)
            {
                byte[] b = isNull ? null : Type == 0xE7 ? Encoding.Unicode.GetBytes(Str(v)) : Bin(v);
                if (!Plp) { if (b == null) w.Write((ushort)0xFFFF); else { w.Write((ushort)b.Length); w.Write(b); } return; }
                if (b == null) { w.Write(ulong.MaxValue); return; }
                w.Write((ulong)b.Length); if (b.Length > 0) { w.Write(b.Length); w.Write(b); } w.Write(0);
                return;
            }
            if (isNull) { w.Write((byte)0); return; }
            switch (Type)
            {
                case 0x26:
                    long l = Convert.ToInt64(Tsql.Convert_("bigint", v is double dd ? Math.Truncate(dd) : v, null), Tsql.Inv);
                    w.Write((byte)Len);
                    if (Len == 1) w.Write((byte)l); else if (Len == 2) w.Write((short)l); else if (Len == 4) w.Write(checked((int)l)); else w.Write(l);
                    break;
                case 0x68: w.Write((byte)1); w.Write((byte)((long)Tsql.Convert_("bit", v, null) != 0 ? 1 : 0)); break;
                case 0x6D: w.Write((byte)8); w.Write(Convert.ToDouble(Tsql.Convert_("float", v, null), Tsql.Inv)); break;
                case 0x6E:
                    long mv = (long)Math.Round(Tsql.ToDecimal(v) * 10000m);
                    w.Write((byte)8); w.Write((int)(mv >> 32)); w.Write((uint)mv); break;
                case 0x6A:
                    decimal dv = Math.Round(Tsql.ToDecimal(v), Scale, MidpointRounding.AwayFromZero);
                    var bi = new BigInteger(Math.Abs(dv) * (decimal)Math.Pow(10, Scale));
                    var mag = new byte[16]; var bb = bi.ToByteArray(); Array.Copy(bb, mag, Math.Min(16, bb.Length));
                    w.Write((byte)17); w.Write((byte)(dv < 0 ? 0 : 1)); w.Write(mag); break;
                case 0x6F:
                    var dt = Tsql.ToDate(v);
                    int days = (int)(dt.Date - new DateTime(1900, 1, 1)).TotalDays;
                    long ticks = (long)Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3);
                    if (ticks >= 25920000) { days++; ticks = 0; }
                    w.Write((byte)8); w.Write(days); w.Write((uint)ticks); break;
                case 0x24:
                    var g = v is byte[] gb && gb.Length == 16 ? new Guid(gb) : Guid.Parse(Str(v));
                    w.Write((byte)16); w.Write(g.ToByteArray()); break;
            }
        }
    }

    // One client connection, with its own SQLite connection.
    partial class Session : IDisposable
    {
        readonly TcpClient client; Stream net;
        public SqliteConnection Db; public bool InTran; int packetSize = 4096; long tranId;
        BulkState bulk;

        public Session(TcpClient c)
        {
            client = c; net = c?.GetStream();
            Db = new SqliteConnection("Data Source=" + Program.DbPath + ";Pooling=False;Default Timeout=60");
            Db.Open();
            Tsql.Register(Db);
            Tsql.Db = Db;
            Db.CreateFunction("TSQL_IDENTITY", () => LastIdentity);
            Db.CreateFunction("TSQL_ROWCOUNT", () => RowCount);
            Db.CreateFunction("ERROR_MESSAGE", () => LastError.msg);
            Db.CreateFunction("ERROR_NUMBER", () => (long)LastError.num);
        }

        public object LastIdentity; public long RowCount; public (int num, string msg) LastError;

        public void Dispose() { Db.Dispose(); client?.Close(); }

        byte[] ReadFull(int n)
        {
            var b = new byte[n]; int o = 0;
            while (o < n) { int r = net.Read(b, o, n - o); if (r <= 0) throw new EndOfStreamException(); o += r; }
            return b;
        }

        // Reads one message (all packets up to end-of-message); returns its type and the status of its first packet.
        (byte type, byte status, byte[] data) ReadMessage()
        {
            var ms = new MemoryStream(); byte type = 0, status0 = 0; bool first = true;
            while (true)
            {
                var h = ReadFull(8);
                int len = (h[2] << 8) | h[3];
                if (first) { type = h[0]; status0 = h[1]; first = false; }
                ms.Write(ReadFull(len - 8));
                if ((h[1] & 1) != 0) return (type, status0, ms.ToArray());
            }
        }

        void Send(byte type, byte[] data)
        {
            int max = packetSize - 8, off = 0; byte id = 1;
            do
            {
                int n = Math.Min(max, data.Length - off);
                var p = new byte[n + 8];
                p[0] = type; p[1] = (byte)(off + n >= data.Length ? 1 : 0); p[2] = (byte)((n + 8) >> 8); p[3] = (byte)(n + 8);
                p[6] = id++; Array.Copy(data, off, p, 8, n);
                net.Write(p, 0, p.Length); off += n;
            } while (off < data.Length);
            net.Flush();
        }

        public void Run()
        {
            try
            {
                while (true)
                {
                    var (type, status, data) = ReadMessage();
                    if ((status & 0x08) != 0) ResetConnection();
                    var w = new Tds();
                    try
                    {
                        switch (type)
                        {
                            case 0x12: PreLogin(w); break;
                            case 0x10: Login(w, data); break;
                            case 0x01: Batch(w, Encoding.Unicode.GetString(data, SkipHeaders(data), data.Length - SkipHeaders(data))); break;
                            case 0x03: Rpc(w, data); break;
                            case 0x0E: TranRequest(w, data); break;
                            case 0x07: BulkLoad(w, data); break;
                            case 0x06: w.Done(0xFD, 0x20, 0, 0); break;
                            default: throw new Exception("Unsupported TDS message type " + type);
                        }
                    }
                    catch (Exception ex) when (!(ex is IOException))
                    {
                        w = new Tds(); w.Message(0xAA, 50000, 16, ex.Message); w.Done(0xFD, 2, 0, 0);
                    }
                    Send(0x04, w.Bytes);
                }
            }
            catch (IOException) { }
            catch (ObjectDisposedException) { }
        }

        // A pooled connection taken again: its transaction is rolled back and its #temp tables dropped.
        void ResetConnection()
        {
            if (InTran) { Exec("ROLLBACK"); InTran = false; }
            var temps = new List<string>();
            using (var c = Db.CreateCommand()) { c.CommandText = "SELECT name FROM sqlite_temp_master WHERE type = 'table'"; using var rd = c.ExecuteReader(); while (rd.Read()) temps.Add(rd.GetString(0)); }
            foreach (var t in temps) Exec("DROP TABLE temp.\"" + t.Replace("\"", "\"\"") + "\"");
        }

        static int SkipHeaders(byte[] d) => d.Length >= 4 ? BitConverter.ToInt32(d, 0) : 0;

        void PreLogin(Tds w)
        {
            // VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS; then the terminator.
            byte[][] opts = { new byte[] { 11, 0, 0x0C, 0x38, 0, 0 }, new byte[] { 2 }, new byte[] { 0 }, new byte[4], new byte[] { 0 } };
            int off = opts.Length * 5 + 1;
            for (int i = 0; i < opts.Length; i++)
            {
                w.Write((byte)i); w.Write((byte)(off >> 8)); w.Write((byte)off); w.Write((byte)0); w.Write((byte)opts[i].Length); off += opts[i].Length;
            }
            w.Write((byte)0xFF);
            foreach (var o in opts) w.Write(o);
        }

        void Login(Tds w, byte[] d)
        {
            packetSize = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(d, 8)));
            int dbOff = BitConverter.ToUInt16(d, 68), dbLen = BitConverter.ToUInt16(d, 70);
            string db = dbLen > 0 ? Encoding.Unicode.GetString(d, dbOff, dbLen * 2) : "master";
            w.EnvStr(1, db, "master");
            w.EnvChange(7, Tds.Collation, new byte[0]);
            var t = new Tds();
            t.Write((byte)1); t.Write(new byte[] { 0x74, 0, 0, 4 }); t.BStr("Microsoft SQL Server"); t.Write(new byte[] { 11, 0, 0x0C, 0x38 });
            var b = t.Bytes; w.Write((byte)0xAD); w.Write((ushort)b.Length); w.Write(b);
            w.EnvStr(4, packetSize.ToString(), "4096");
            w.Done(0xFD, 0, 0, 0);
        }

        // Transaction-manager request: begin (5), commit (7), rollback (8), save point (9).
        void TranRequest(Tds w, byte[] d)
        {
            int p = SkipHeaders(d);
            int req = BitConverter.ToUInt16(d, p);
            if (req == 5) { BeginTran(w); }
            else if (req == 7 || req == 8)
            {
                bool again = false;
                int nameLen = d[p + 2]; int fp = p + 3 + nameLen * 2;
                if (fp < d.Length) again = (d[fp] & 1) != 0;
                EndTran(w, req == 7);
                if (again) BeginTran(w);
            }
            w.Done(0xFD, 0, 0, 0);
        }

        public void BeginTran(Tds w)
        {
            if (!InTran) { Exec("BEGIN"); InTran = true; }
            tranId++;
            w.EnvChange(8, BitConverter.GetBytes(tranId), new byte[0]);
        }

        public void EndTran(Tds w, bool commit)
        {
            if (InTran) { Exec(commit ? "COMMIT" : "ROLLBACK"); InTran = false; }
            w.EnvChange((byte)(commit ? 9 : 10), new byte[0], BitConverter.GetBytes(tranId));
        }

        public int Exec(string sql)
        {
            using var c = Db.CreateCommand(); c.CommandText = sql; return c.ExecuteNonQuery();
        }

        void Batch(Tds w, string sql) { Tsql.RunBatch(this, w, sql, new Dictionary<string, object>(), false); }

        // RPC: sp_executesql (id 10) with its statement and parameters, or a stored procedure of the schema by name.
        void Rpc(Tds w, byte[] d)
        {
            var r = new BinaryReader(new MemoryStream(d)); r.BaseStream.Position = SkipHeaders(d);
            while (r.BaseStream.Position < d.Length)
            {
                int nl = r.ReadUInt16(); string name; int procId = 0;
                if (nl == 0xFFFF) { procId = r.ReadUInt16(); name = null; } else name = Encoding.Unicode.GetString(r.ReadBytes(nl * 2));
                r.ReadUInt16();
                var ps = new List<KeyValuePair<string, object>>(); var outs = new List<(int, string, TypeInfo)>();
                while (r.BaseStream.Position < d.Length)
                {
                    byte peek = d[r.BaseStream.Position];
                    if (peek == 0x80 || peek == 0xFF) { r.ReadByte(); break; }
                    string pn = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2)); byte flags = r.ReadByte();
                    var ti = ReadTypeInfo(r);
                    if ((flags & 1) != 0) outs.Add((ps.Count, pn, ti));
                    var v = ReadValue(r, ti);
                    ps.Add(new KeyValuePair<string, object>(pn, v is DBNull ? null : v));
                }
                if (procId == 10 || (name != null && name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase)))
                {
                    var args = ps.Skip(2).ToDictionary(kv => kv.Key.ToLowerInvariant(), kv => kv.Value);
                    Tsql.RunBatch(this, w, Convert.ToString(ps[0].Value), args, true, outs);
                }
                else if (name != null)
                    Tsql.RunProc(this, w, name, ps.ToDictionary(kv => kv.Key.ToLowerInvariant(), kv => kv.Value), outs);
                else throw new Exception("Unsupported RPC procedure id " + procId);
            }
        }

        // TYPE_INFO of an RPC parameter (or a bulk-load column); its value is given as SQLite stores it.
        public class TypeInfo { public byte Type; public int Max; public byte Prec, Scale; }

        // The declared type that an OUTPUT parameter's value goes back in.
        public static string DeclOf(TypeInfo t)
        {
            switch (t.Type)
            {
                case 0x26: return t.Max == 8 ? "bigint" : t.Max == 2 ? "smallint" : t.Max == 1 ? "tinyint" : "int";
                case 0x38: return "int"; case 0x7F: return "bigint"; case 0x34: return "smallint"; case 0x30: return "tinyint";
                case 0x68: case 0x32: return "bit";
                case 0x6A: case 0x6C: case 0x37: case 0x3F: return "decimal(" + t.Prec + "," + t.Scale + ")";
                case 0x6D: case 0x3E: case 0x3B: return "float";
                case 0x6E: case 0x3C: case 0x7A: return "money";
                case 0x6F: case 0x3D: case 0x3A: case 0x28: case 0x29: case 0x2A: case 0x2B: return "datetime";
                case 0x24: return "uniqueidentifier";
                case 0xA5: case 0xAD: case 0x22: return "varbinary";
                default: return "nvarchar";
            }
        }

        public static TypeInfo ReadTypeInfo(BinaryReader r)
        {
            var t = new TypeInfo { Type = r.ReadByte() };
            switch (t.Type)
            {
                case 0x30: t.Max = 1; break; case 0x32: t.Max = 1; break; case 0x34: t.Max = 2; break; case 0x38: t.Max = 4; break;
                case 0x3A: t.Max = 4; break; case 0x3B: t.Max = 4; break; case 0x3C: t.Max = 8; break; case 0x3D: t.Max = 8; break;
                case 0x3E: t.Max = 8; break; case 0x7A: t.Max = 4; break; case 0x7F: t.Max = 8; break; case 0x1F: t.Max = 0; break;
                case 0x24: case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: t.Max = r.ReadByte(); break;
                case 0x6A: case 0x6C: case 0x37: case 0x3F: t.Max = r.ReadByte(); t.Prec = r.ReadByte(); t.Scale = r.ReadByte(); break;
                case 0x28: break;
                case 0x29: case 0x2A: case 0x2B: t.Scale = r.ReadByte(); break;
                case 0xA5: case 0xAD: t.Max = r.ReadUInt16(); break;
                case 0xA7: case 0xAF: case 0xE7: case 0xEF: t.Max = r.ReadUInt16(); r.ReadBytes(5); break;
                case 0x23: case 0x63: t.Max = r.ReadInt32(); r.ReadBytes(5); break;
                case 0x22: t.Max = r.ReadInt32(); break;
                case 0xF1: if (r.ReadByte() != 0) throw new Exception("XML schema collections are not supported"); t.Max = 0xFFFF; break;
                default: throw new Exception("Unsupported parameter type 0x" + t.Type.ToString("X2"));
            }
            return t;
        }

        public static object ReadValue(BinaryReader r, TypeInfo t, bool bulk = false)
        {
            byte ty = t.Type; int len;
            bool fixedLen = ty == 0x30 || ty == 0x32 || ty == 0x34 || ty == 0x38 || ty == 0x3A || ty == 0x3B || ty == 0x3C || ty == 0x3D || ty == 0x3E || ty == 0x7A || ty == 0x7F || ty == 0x1F;
            byte[] b;
            if (fixedLen) { len = t.Max; if (ty == 0x1F) return DBNull.Value; }
            else if (ty == 0xA5 || ty == 0xAD || ty == 0xA7 || ty == 0xAF || ty == 0xE7 || ty == 0xEF || ty == 0xF1)
            {
                if (t.Max == 0xFFFF)
                {
                    ulong total = r.ReadUInt64(); if (total == ulong.MaxValue) return DBNull.Value;
                    var ms = new MemoryStream(); int cl; while ((cl = r.ReadInt32()) > 0) ms.Write(r.ReadBytes(cl));
                    b = ms.ToArray(); return Decode(ty, b, t);
                }
                len = r.ReadUInt16(); if (len == 0xFFFF) return DBNull.Value;
            }
            else if ((ty == 0x23 || ty == 0x63 || ty == 0x22) && bulk)
            {
                int tp = r.ReadByte(); if (tp == 0) return DBNull.Value; r.ReadBytes(tp + 8); len = r.ReadInt32();
            }
            else if (ty == 0x23 || ty == 0x63 || ty == 0x22) { len = r.ReadInt32(); if (len < 0) return DBNull.Value; }
            else { len = r.ReadByte(); if (len == 0) return DBNull.Value; }
            b = r.ReadBytes(len);
            return Decode(ty, b, t);
        }

        static object Decode(byte ty, byte[] b, TypeInfo t)
        {
            switch (ty)
            {
                case 0x30: case 0x32: case 0x34: case 0x38: case 0x7F: case 0x26: case 0x68:
                    long l = 0; for (int i = b.Length - 1; i >= 0; i--) l = (l << 8) | b[i];
                    if (b.Length < 8 && ty != 0x68 && ty != 0x30 && b.Length > 1 && (b[b.Length - 1] & 0x80) != 0) l -= 1L << (8 * b.Length);
                    return l;
                case 0x3B: return (double)BitConverter.ToSingle(b, 0);
                case 0x3E: case 0x6D: return b.Length == 4 ? BitConverter.ToSingle(b, 0) : BitConverter.ToDouble(b, 0);
                case 0x3C: case 0x7A: case 0x6E:
                    long m = b.Length == 4 ? BitConverter.ToInt32(b, 0) : ((long)BitConverter.ToInt32(b, 0) << 32) | BitConverter.ToUInt32(b, 4);
                    return (double)(m / 10000m);
                case 0x6A: case 0x6C: case 0x37: case 0x3F:
                    var mag = new BigInteger(b.Skip(1).Concat(new byte[] { 0 }).ToArray());
                    decimal dv = (decimal)mag / (decimal)Math.Pow(10, t.Scale);
                    return (double)(b[0] == 0 ? -dv : dv);
                case 0x3D: case 0x3A: case 0x6F:
                    DateTime dt = b.Length == 4
                        ? new DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                        : new DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) / 0.3));
                    return Tsql.Iso(dt);
                case 0x28: return Tsql.Iso(new DateTime(1, 1, 1).AddDays(b[0] | b[1] << 8 | b[2] << 16));
                case 0x29: case 0x2A: case 0x2B:
                    int tl = ty == 0x29 ? b.Length : ty == 0x2A ? b.Length - 3 : b.Length - 5;
                    long tt = 0; for (int i = tl - 1; i >= 0; i--) tt = (tt << 8) | b[i];
                    var time = TimeSpan.FromTicks(tt * (long)Math.Pow(10, 7 - t.Scale));
                    if (ty == 0x29) return time.ToString();
                    var date = new DateTime(1, 1, 1).AddDays(b[tl] | b[tl + 1] << 8 | b[tl + 2] << 16) + time;
                    if (ty == 0x2B) date = date.AddMinutes(BitConverter.ToInt16(b, tl + 3));
                    return Tsql.Iso(date);
                case 0x24: return new Guid(b).ToString();
                case 0xE7: case 0xEF: case 0x63: case 0xF1: return Encoding.Unicode.GetString(b);
                case 0xA7: case 0xAF: case 0x23: return Encoding.Latin1.GetString(b);
                default: return b;
            }
        }

        // The declared type of a table column with its size, e.g. decimal(18,2), which the reader gives without it, and its key part.
        static (string type, long pk) DeclType(SqliteConnection db, string table, string col)
        {
            using var c = new SqliteCommand("SELECT type, pk FROM pragma_table_info($t) WHERE name = $c", db);
            c.Parameters.AddWithValue("$t", table); c.Parameters.AddWithValue("$c", col);
            using var r = c.ExecuteReader();
            return r.Read() ? (r.GetString(0), r.GetInt64(1)) : (null, 0);
        }

        // Writes a result set from an open SQLite reader; returns the row count. With browse (SET NO_BROWSETABLE ON,
        // as SqlCommandBuilder and KeyInfo readers ask) the base tables and key columns follow in TABNAME and COLINFO.
        public static long WriteResult(Tds w, SqliteDataReader rd, bool metaOnly, SqliteConnection db, bool browse = false)
        {
            int n = rd.FieldCount;
            var decl = new string[n]; var names = new string[n]; var tables = new string[n]; var baseCols = new string[n]; var keys = new bool[n];
            System.Data.DataTable schema = null;
            try { schema = rd.GetSchemaTable(); } catch { }
            var cols = new Col[n];
            for (int i = 0; i < n; i++)
            {
                names[i] = rd.GetName(i);
                try { decl[i] = rd.GetDataTypeName(i); } catch { decl[i] = ""; }
                if (schema != null && schema.Rows[i]["BaseTableName"] is string bt && schema.Rows[i]["BaseColumnName"] is string bc)
                {
                    var (type, pk) = DeclType(db, bt, bc);
                    if (type != null) { decl[i] = type; tables[i] = bt; baseCols[i] = bc; keys[i] = pk > 0; }
                }
                // an expression without a name: SQL Server gives it none (SQLite names it after its text)
                if (names[i].IndexOfAny("(|+'*/".ToCharArray()) >= 0 || System.Text.RegularExpressions.Regex.IsMatch(names[i], @"^(-?[\d.]+|NULL)$", System.Text.RegularExpressions.RegexOptions.IgnoreCase)) names[i] = "";
            }
            var rows = new List<object[]>();
            while (!metaOnly && rd.Read()) { var row = new object[n]; rd.GetValues(row); rows.Add(row); }
            for (int i = 0; i < n; i++) { cols[i] = Col.Of(names[i], decl[i], rows, i); cols[i].Identity = keys[i] && decl[i].Equals("INTEGER", StringComparison.OrdinalIgnoreCase); }
            w.Write((byte)0x81); w.Write((ushort)n);
            foreach (var c in cols) c.WriteMeta(w);
            if (browse)
            {
                var tl = tables.Where(x => x != null).Distinct(StringComparer.OrdinalIgnoreCase).ToList();
                var t = new Tds(); foreach (var x in tl) { t.Write((byte)1); t.UsStr(x); }
                var b = t.Bytes; w.Write((byte)0xA4); w.Write((ushort)b.Length); w.Write(b);
                t = new Tds();
                for (int i = 0; i < n; i++)
                {
                    bool diff = tables[i] != null && !string.Equals(baseCols[i], names[i], StringComparison.Ordinal);
                    t.Write((byte)(i + 1)); t.Write((byte)(tables[i] == null ? 0 : tl.FindIndex(x => x.Equals(tables[i], StringComparison.OrdinalIgnoreCase)) + 1));
                    t.Write((byte)((tables[i] == null ? 0x04 : 0) | (keys[i] ? 0x08 : 0) | (diff ? 0x20 : 0)));
                    if (diff) t.BStr(baseCols[i]);
                }
                b = t.Bytes; w.Write((byte)0xA5); w.Write((ushort)b.Length); w.Write(b);
            }
            foreach (var row in rows) { w.Write((byte)0xD1); for (int i = 0; i < n; i++) cols[i].WriteValue(w, row[i]); }
            return rows.Count;
        }
    }
}
