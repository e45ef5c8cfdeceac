// Stand-in for the InterFax fax web service (no fax service can be had here): an HTTP server on 127.0.0.1 at the
// port given on the command line, answering the SOAP 1.1 operations that the program's InterFax proxies call
// (018 WC_Fax and 016 IG_Fax: SendfaxEx; 016 frmFaxStatus: FaxStatus and GetFaxImage) in the shapes they read.
// It dials no fax line: a fax it accepts is kept as delivered, per account, so its status can be read, and its
// files are written to the outbox folder when one is given. The error codes are the ones the program's IG_Fax lists.
// Usage: dotnet InterFax.dll PORT [outbox folder]; it prints "ready" once it listens. The program finds it through
// the app setting InterFaxURL = http://127.0.0.1:PORT/dfs.asmx.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Xml;
using System.Xml.Linq;

namespace InterFax
{
    class Fax
    {
        public long TransactionID;
        public string Username = "", FaxNumber = "", Subject = "";
        public DateTime SubmitTime, PostponeTime, CompletionTime;
        public List<(string Type, byte[] Data)> Files = new List<(string, byte[])>();
    }

    static class Program
    {
        static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        static readonly XNamespace Ns = "http://www.interfax.cc";
        static readonly List<Fax> Faxes = new List<Fax>();
        static string Outbox;

        static int Main(string[] args)
        {
            Outbox = args.Length > 1 ? args[1] : null;
            if (Outbox != null) Directory.CreateDirectory(Outbox);
            var listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + int.Parse(args[0]) + "/");
            listener.Start();
            Console.WriteLine("ready");
            Console.Out.Flush();
            while (true)
            {
                var context = listener.GetContext();
                try { Answer(context); }
                catch (Exception ex) { Reply(context.Response, 500, new XElement(Soap + "Fault", new XElement("faultcode", "soap:Server"), new XElement("faultstring", ex.Message))); }
            }
        }

        static void Answer(HttpListenerContext context)
        {
            var call = XDocument.Load(context.Request.InputStream).Root.Element(Soap + "Body").Elements().First();
            string P(string name) => (string)call.Element(Ns + name) ?? "";
            string op = call.Name.LocalName;
            var result = new List<XElement>();
            lock (Faxes)
            {
                long code = P("Username") == "" || P("Password") == "" ? -1003 : 0;
                var mine = Faxes.Where(f => f.Username == P("Username")).OrderByDescending(f => f.TransactionID).ToList();
                switch (op)
                {
                    case "SendfaxEx":
                        result.Add(new XElement(Ns + "SendfaxExResult", code < 0 ? code : Send(P)));
                        break;
                    case "FaxStatus":
                        int max = int.Parse(P("MaxItems"));
                        if (code == 0 && max < 1) code = -3006;
                        var items = code < 0 ? new List<Fax>() : mine.Where(f => f.TransactionID < long.Parse(P("LastTransactionID"))).Take(max).ToList();
                        result.Add(new XElement(Ns + "FaxStatusResult", items.Select(FaxItem)));
                        result.Add(new XElement(Ns + "TotalCount", code < 0 ? 0 : mine.Count));
                        result.Add(new XElement(Ns + "ListSize", items.Count));
                        result.Add(new XElement(Ns + "ResultCode", code));
                        break;
                    case "GetFaxImage":
                        var fax = mine.FirstOrDefault(f => f.TransactionID == long.Parse(P("TransactionID")));
                        if (code == 0 && fax == null) code = -1005;
                        // No renderer here: only a fax sent as TIFF has an image to give back.
                        var tiff = fax?.Files.FirstOrDefault(f => f.Type == "TIF" || f.Type == "TIFF").Data;
                        if (code == 0 && tiff == null) code = -1009;
                        result.Add(new XElement(Ns + "GetFaxImageResult", code));
                        result.Add(new XElement(Ns + "Image", code == 0 ? Convert.ToBase64String(tiff) : ""));
                        break;
                    default:
                        Reply(context.Response, 500, new XElement(Soap + "Fault", new XElement("faultcode", "soap:Client"), new XElement("faultstring", "The stand-in does not answer " + op + ".")));
                        return;
                }
            }
            Reply(context.Response, 200, new XElement(Ns + (op + "Response"), result));
        }

        // SendfaxEx: one or more files in FilesData, their types and sizes as ";" lists. Gives the transaction ID or an error code.
        static long Send(Func<string, string> P)
        {
            byte[] data = Convert.FromBase64String(P("FilesData"));
            string[] types = P("FileTypes").Split(';'), sizes = P("FileSizes").Split(';');
            if (P("FaxNumbers").Trim() == "") return -112;
            if (data.Length == 0) return -123;
            if (types.Any(t => t.Trim() == "")) return -1004;
            if (types.Length != sizes.Length) return -1002;
            if (sizes.Any(s => !int.TryParse(s, out int n) || n <= 0)) return -1007;
            if (sizes.Sum(int.Parse) != data.Length) return -1008;
            var fax = new Fax { TransactionID = Faxes.Count + 1, Username = P("Username"), FaxNumber = P("FaxNumbers"), Subject = P("Subject"), SubmitTime = DateTime.Now };
            fax.PostponeTime = DateTime.TryParse(P("Postpone"), out var postpone) ? postpone : fax.SubmitTime;
            fax.CompletionTime = fax.SubmitTime;
            int at = 0;
            for (int i = 0; i < types.Length; i++)
            {
                int size = int.Parse(sizes[i]);
                fax.Files.Add((types[i].Trim().ToUpperInvariant(), data.Skip(at).Take(size).ToArray()));
                at += size;
                if (Outbox != null) File.WriteAllBytes(Path.Combine(Outbox, fax.TransactionID + "-" + (i + 1) + "." + fax.Files[i].Type.ToLowerInvariant()), fax.Files[i].Data);
            }
            Faxes.Add(fax);
            return fax.TransactionID;
        }

        // One page a file: the stand-in renders nothing. Status 0 (OK): kept as delivered.
        static XElement FaxItem(Fax f) => new XElement(Ns + "FaxItem",
            new XElement(Ns + "TransactionID", f.TransactionID),
            new XElement(Ns + "SubmitTime", XmlConvert.ToString(f.SubmitTime, XmlDateTimeSerializationMode.RoundtripKind)),
            new XElement(Ns + "PostponeTime", XmlConvert.ToString(f.PostponeTime, XmlDateTimeSerializationMode.RoundtripKind)),
            new XElement(Ns + "CompletionTime", XmlConvert.ToString(f.CompletionTime, XmlDateTimeSerializationMode.RoundtripKind)),
            new XElement(Ns + "DestinationFax", f.FaxNumber),
            new XElement(Ns + "RemoteCSID", ""),
            new XElement(Ns + "PagesSent", f.Files.Count),
            new XElement(Ns + "Status", 0),
            new XElement(Ns + "Duration", 0),
            new XElement(Ns + "Subject", f.Subject),
            new XElement(Ns + "PagesSubmitted", f.Files.Count));

        static void Reply(HttpListenerResponse response, int status, XElement body)
        {
            var envelope = new XDocument(new XElement(Soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", Soap), new XElement(Soap + "Body", body)));
            byte[] bytes = Encoding.UTF8.GetBytes(envelope.Declaration + envelope.ToString(SaveOptions.DisableFormatting));
            response.StatusCode = status;
            response.ContentType = "text/xml; charset=utf-8";
            response.ContentLength64 = bytes.Length;
            response.OutputStream.Write(bytes, 0, bytes.Length);
            response.OutputStream.Close();
        }
    }
}
