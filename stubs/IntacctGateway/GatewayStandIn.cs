// Stand-in for the Intacct XML gateway (a server that can't be had): an HttpListener on 127.0.0.1
// that reads the posted request document, checks the company login against the one it
// holds, answers each get_list function with the records it holds for that object, and keeps
// each balanced create_gltransaction it is sent.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using System.Xml.Linq;

namespace IntacctGateway
{
    public class GatewayStandIn : IDisposable
    {
        static readonly XNamespace A = "http://tempuri.org/api.v2.1";

        public string CompanyId { get; set; }
        public string UserId { get; set; }
        public string Password { get; set; }
        /// <summary>Records by object name ("department", "location", "glaccount"): field name to value.</summary>
        public Dictionary<string, List<Dictionary<string, string>>> Records { get; } =
            new Dictionary<string, List<Dictionary<string, string>>>();
        /// <summary>The create_gltransaction elements accepted, in the order they came.</summary>
        public List<XElement> GLTransactions { get; } = new List<XElement>();
        public string Url { get; }

        readonly HttpListener _listener = new HttpListener();

        public GatewayStandIn()
        {
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            Url = "http://127.0.0.1:" + port + "/ia/xml/xmlgw.phtml";
            _listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            _listener.Start();
            new Thread(Serve) { IsBackground = true }.Start();
        }

        void Serve()
        {
            while (_listener.IsListening)
            {
                HttpListenerContext ctx;
                try { ctx = _listener.GetContext(); } catch { return; }
                XDocument reply;
                try
                {
                    using (var reader = new StreamReader(ctx.Request.InputStream, Encoding.UTF8))
                        reply = Answer(XDocument.Parse(reader.ReadToEnd()));
                }
                catch (Exception ex)
                {
                    reply = new XDocument(new XElement(A + "response", Control(null, "failure"), Error("XL03000006", ex.Message)));
                }
                var bytes = new UTF8Encoding(false).GetBytes(reply.ToString());
                ctx.Response.ContentType = "text/xml";
                ctx.Response.ContentLength64 = bytes.Length;
                ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
                ctx.Response.Close();
            }
        }

        XDocument Answer(XDocument request)
        {
            var control = request.Root.Element(A + "control");
            if (request.Root.Name != A + "request" || control == null)
                throw new InvalidDataException("Not a request document.");
            var operation = request.Root.Element(A + "operation");
            var login = operation.Element(A + "authentication").Element(A + "login");
            // Only the company, user and password of the login are checked. The sender ID and
            // password in the control element, which the Intacct gateway also checks, are ignored
            // here.
            bool loginOk = (string)login.Element(A + "companyid") == CompanyId
                           && (string)login.Element(A + "userid") == UserId
                           && (string)login.Element(A + "password") == Password;
            var op = new XElement(A + "operation",
                new XElement(A + "authentication", new XElement(A + "status", loginOk ? "success" : "failure"),
                    new XElement(A + "userid", (string)login.Element(A + "userid")),
                    new XElement(A + "companyid", (string)login.Element(A + "companyid"))));
            if (!loginOk)
                op.Add(Error("XL03000006", "Sign-in information is incorrect"));
            else
                foreach (var function in operation.Element(A + "content").Elements(A + "function"))
                    op.Add(Result(function));
            return new XDocument(new XElement(A + "response", Control(control, "success"), op));
        }

        XElement Result(XElement function)
        {
            var item = function.Elements().FirstOrDefault();
            var result = new XElement(A + "result", new XElement(A + "status", "success"),
                new XElement(A + "function", item == null ? "" : item.Name.LocalName),
                new XElement(A + "controlid", (string)function.Attribute("controlid")));
            if (item != null && item.Name == A + "create_gltransaction")
                return CreateGLTransaction(item, result);
            var getList = function.Element(A + "get_list");
            var name = getList == null ? null : (string)getList.Attribute("object");
            if (name == null || !Records.ContainsKey(name))
            {
                result.Element(A + "status").Value = "failure";
                result.Add(Error("BL34000061", "Unknown object " + name));
                return result;
            }
            var all = Records[name];
            int max = getList.Attribute("maxitems") == null ? all.Count : (int)getList.Attribute("maxitems");
            var rows = all.Take(max).ToList();
            result.Add(new XElement(A + "listtype", new XAttribute("start", 0), new XAttribute("end", rows.Count),
                    new XAttribute("total", all.Count), name),
                new XElement(A + "data", rows.Select(r => new XElement(A + name,
                    r.Select(f => new XElement(A + f.Key, f.Value))))));
            return result;
        }

        XElement CreateGLTransaction(XElement transaction, XElement result)
        {
            var entries = transaction.Elements(A + "gltransactionentries").Elements(A + "glentry").ToList();
            decimal debits = entries.Where(e => (string)e.Element(A + "trtype") == "debit").Sum(e => (decimal)e.Element(A + "amount"));
            decimal credits = entries.Where(e => (string)e.Element(A + "trtype") == "credit").Sum(e => (decimal)e.Element(A + "amount"));
            string error = null;
            if (string.IsNullOrWhiteSpace((string)transaction.Element(A + "journalid")))
                error = "A journal is required";
            else if (entries.Count == 0)
                error = "The transaction has no entries";
            else if (debits != credits)
                error = "The transaction is not balanced: debits " + debits + ", credits " + credits;
            if (error != null)
            {
                result.Element(A + "status").Value = "failure";
                result.Add(Error("BL03000018", error));
                return result;
            }
            lock (GLTransactions)
                GLTransactions.Add(transaction);
            // The key is the number of transactions held so far, so the first accepted one gets 1.
            // The gateway gives the record number it assigns instead.
            result.Add(new XElement(A + "key", GLTransactions.Count));
            return result;
        }

        static XElement Control(XElement control, string status)
        {
            var reply = new XElement(A + "control", new XElement(A + "status", status));
            if (control != null)
                reply.Add(control.Elements().Where(e => e.Name.LocalName != "password"));
            return reply;
        }

        static XElement Error(string number, string description) =>
            new XElement(A + "errormessage", new XElement(A + "error",
                new XElement(A + "errorno", number), new XElement(A + "description", description),
                new XElement(A + "description2", ""), new XElement(A + "correction", "")));

        public void Dispose()
        {
            _listener.Stop();
            _listener.Close();
        }
    }
}
