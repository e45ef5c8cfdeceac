// Stand-in for Microsoft.Dynamics.GP.eConnect (not available). GP is a server: this plain stand-in runs
// the GP company database's own eConnect procedures through SqlClient, one call per document node.
using System;
using System.Data;
using System.Data.SqlClient;
using System.Xml;

namespace Microsoft.Dynamics.GP.eConnect
{
    public class eConnectException : Exception
    {
        public eConnectException(string message) : base(message) { }
        public eConnectException(string message, Exception inner) : base(message, inner) { }
    }

    public static class EnumTypes
    {
        public enum ConnectionStringType { SqlClient = 0, OleDB = 1 }
        public enum SchemaValidationType { None = 0, XSD = 1, IncomingMessage = 2 }
    }

    public class eConnectMethods
    {
        /// <summary>Each element under a transaction type (e.g. taGLTransactionLineInsert) is the procedure of that
        /// name; its child elements are the procedure's @I_v parameters. All run in one transaction.</summary>
        public bool eConnect_EntryPoint(string connectionString, EnumTypes.ConnectionStringType connectionType, string xml, EnumTypes.SchemaValidationType validation, string schema)
        {
            // The connectionType, validation and schema arguments are ignored here, so no document
            // is checked against a schema; the real eConnect_EntryPoint can validate the document
            // against an XSD schema when asked to.
            var doc = new XmlDocument();
            try { doc.LoadXml(xml); } catch (XmlException ex) { throw new eConnectException("The eConnect document is not well-formed XML: " + ex.Message, ex); }
            using (var cn = new SqlConnection(connectionString))
            {
                cn.Open();
                using (var tx = cn.BeginTransaction())
                {
                    foreach (XmlNode node in doc.SelectNodes("//*[starts-with(local-name(),'ta')]"))
                    {
                        if (node.SelectSingleNode("*[starts-with(local-name(),'ta')]") != null) continue;
                        var cmd = new SqlCommand(node.LocalName, cn, tx) { CommandType = CommandType.StoredProcedure };
                        foreach (XmlNode p in node.ChildNodes)
                            if (p.NodeType == XmlNodeType.Element) cmd.Parameters.AddWithValue("@I_v" + p.LocalName, p.InnerText);
                        var state = cmd.Parameters.Add("@O_iErrorState", SqlDbType.Int); state.Direction = ParameterDirection.Output;
                        var errs = cmd.Parameters.Add("@oErrString", SqlDbType.VarChar, 255); errs.Direction = ParameterDirection.Output;
                        cmd.ExecuteNonQuery();
                        if (state.Value is int s && s != 0) { tx.Rollback(); throw new eConnectException(node.LocalName + " error state " + s + ": " + errs.Value); }
                    }
                    tx.Commit();
                }
            }
            return true;
        }
    }

    namespace MiscRoutines
    {
        static class Proc
        {
            /// <summary>Runs a GP numbering procedure and returns its output number.</summary>
            public static string Run(string connectionString, string name, string outName, params (string, object)[] inputs)
            {
                using (var cn = new SqlConnection(connectionString))
                using (var cmd = new SqlCommand(name, cn) { CommandType = CommandType.StoredProcedure })
                {
                    foreach (var (n, v) in inputs) cmd.Parameters.AddWithValue(n, v);
                    var o = outName == null ? null : cmd.Parameters.Add(outName, SqlDbType.VarChar, 21);
                    if (o != null) o.Direction = ParameterDirection.Output;
                    var state = cmd.Parameters.Add("@O_iErrorState", SqlDbType.Int); state.Direction = ParameterDirection.Output;
                    cn.Open(); cmd.ExecuteNonQuery();
                    if (state.Value is int s && s != 0) throw new eConnectException(name + " error state " + s);
                    return o == null ? "" : Convert.ToString(o.Value).Trim();
                }
            }
        }

        public class GetNextDocNumbers
        {
            public enum IncrementDecrement { Increment = 1, Decrement = 2 }
            public string GetNextGLJournalEntryNumber(IncrementDecrement incDec, string connectionString) =>
                Proc.Run(connectionString, "taGetNextJournalEntry", "@O_vJournalEntryNumber", ("@I_vInc_Dec", (int)incDec));
        }

        public class GetSopNumber
        {
            public string GetNextSopNumber(short sopType, string docId, string connectionString) =>
                Proc.Run(connectionString, "taGetSopNumber", "@O_vSopNumber", ("@I_tSOPTYPE", sopType), ("@I_cDOCID", docId), ("@I_tInc_Dec", 1));
            public bool RollBackSopNumber(string sopNumber, short sopType, string docId, string connectionString)
            {
                Proc.Run(connectionString, "taGetSopNumber", null, ("@I_tSOPTYPE", sopType), ("@I_cDOCID", docId), ("@I_tInc_Dec", 2), ("@I_vSOPNUMBE", sopNumber));
                return true;
            }
        }
    }
}
