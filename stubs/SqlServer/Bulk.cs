// Part of the SQL Server stand-in: INSERT BULK and the bulk-load message that SqlBulkCopy sends.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;

namespace SqlServer
{
    class BulkState { public string Table; }

    partial class Session
    {
        // "insert bulk [table] ([col] type, ...) with (...)": the rows follow in a bulk-load message.
        public void StartBulk(List<string> st) => bulk = new BulkState { Table = st[2] == "dbo" || st[2].Equals("[dbo]", StringComparison.OrdinalIgnoreCase) ? st[4] : st[2] };

        void BulkLoad(Tds w, byte[] d)
        {
            if (bulk == null) throw new Exception("Bulk load without INSERT BULK");
            var r = new BinaryReader(new MemoryStream(d));
            if (r.ReadByte() != 0x81) throw new Exception("Bulk load without COLMETADATA");
            int n = r.ReadUInt16();
            var types = new TypeInfo[n]; var names = new string[n];
            for (int i = 0; i < n; i++)
            {
                r.ReadInt32(); r.ReadUInt16(); types[i] = ReadTypeInfo(r);
                if (types[i].Type == 0x23 || types[i].Type == 0x63 || types[i].Type == 0x22) { int parts = r.ReadByte(); for (int k = 0; k < parts; k++) r.ReadBytes(r.ReadUInt16() * 2); }
                names[i] = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2));
            }
            using var cmd = Db.CreateCommand();
            cmd.CommandText = "INSERT INTO " + bulk.Table + " (" + string.Join(", ", names.Select(x => "[" + x + "]")) + ") VALUES (" + string.Join(", ", names.Select((x, i) => "$p" + i)) + ")";
            var ps = names.Select((x, i) => cmd.Parameters.Add(new Microsoft.Data.Sqlite.SqliteParameter("$p" + i, null))).ToArray();
            long count = 0;
            while (r.BaseStream.Position < d.Length && d[r.BaseStream.Position] == 0xD1)
            {
                r.ReadByte();
                for (int i = 0; i < n; i++) ps[i].Value = ReadValue(r, types[i], true) ?? DBNull.Value;
                cmd.ExecuteNonQuery(); count++;
            }
            bulk = null;
            w.Done(0xFD, 0x10, 0xF0, count);
        }
    }
}
