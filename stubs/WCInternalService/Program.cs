// Stand-in for the program's internal SOAP web service (wcinternalservice.asmx), a server that can't be had
// here: an HttpListener on 127.0.0.1 that reads each SOAP 1.1 request in the shape the generated proxy of 021
// (ws_WCInternalService) sends and answers in the shape it reads, by reading and writing the proxy's own
// parameter and result types. It also serves the files of a folder (the shared folder: /shared/...).
// The operations are done by InternalService.
//
// Run: mono WCInternalService.exe PORT [folder to serve] [settings file]
// It prints "ready" once it listens.
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Reflection;
using System.Text;
using System.Threading;
using System.Web.Services.Protocols;
using System.Xml;
using System.Xml.Serialization;

namespace WCInternalService
{
    public static class Program
    {
        const string SoapNs = "http://schemas.xmlsoap.org/soap/envelope/";

        public static int Main(string[] args)
        {
            if (args.Length < 1) { Console.Error.WriteLine("usage: WCInternalService.exe PORT [folder] [settings file]"); return 2; }
            string baseUrl = "http://127.0.0.1:" + int.Parse(args[0]);
            string folder = args.Length > 1 ? Path.GetFullPath(args[1]) : Path.GetFullPath(".");
            string settingsFile = args.Length > 2 ? Path.GetFullPath(args[2]) : null;
            var internalService = new InternalService(folder, baseUrl + "/shared", settingsFile);

            var listener = new HttpListener();
            listener.Prefixes.Add(baseUrl + "/");
            listener.Start();
            Console.WriteLine("ready");
            Console.Out.Flush();
            while (listener.IsListening)
            {
                HttpListenerContext ctx = listener.GetContext();
                ThreadPool.QueueUserWorkItem(_ => Answer(ctx, folder, internalService));
            }
            return 0;
        }

        static void Answer(HttpListenerContext ctx, string folder, InternalService internalService)
        {
            try
            {
                string path = Uri.UnescapeDataString(ctx.Request.Url.AbsolutePath);
                if (ctx.Request.HttpMethod == "POST" && path.EndsWith("/wcinternalservice.asmx", StringComparison.OrdinalIgnoreCase))
                    AnswerSoap(ctx, typeof(BelreNo.ws_WCInternalService.WCInternalService), internalService);
                else if (path.StartsWith("/shared/", StringComparison.OrdinalIgnoreCase))
                    ServeFile(ctx, InternalService.FindFile(folder, path.Substring("/shared/".Length)));
                else if (path.EndsWith(".asmx", StringComparison.OrdinalIgnoreCase))
                    Send(ctx, 200, "text/html", "<html><body>" + Path.GetFileName(path) + "</body></html>");
                else
                    Send(ctx, 404, "text/plain", "Not found");
            }
            catch (Exception ex)
            {
                try { Send(ctx, 500, "text/plain", ex.Message); } catch { }
            }
        }

        /// <summary>
        /// Files are looked up without regard to case (the program asks for "/Client/" and "/client/").
        /// </summary>
        static void ServeFile(HttpListenerContext ctx, string file)
        {
            if (file == null) { Send(ctx, 404, "text/plain", "Not found"); return; }
            ctx.Response.StatusCode = 200;
            ctx.Response.ContentType = "application/octet-stream";
            if (ctx.Request.HttpMethod == "HEAD") { ctx.Response.ContentLength64 = new FileInfo(file).Length; ctx.Response.Close(); return; }
            byte[] data = File.ReadAllBytes(file);
            ctx.Response.ContentLength64 = data.Length;
            ctx.Response.OutputStream.Write(data, 0, data.Length);
            ctx.Response.Close();
        }

        static void Send(HttpListenerContext ctx, int status, string contentType, string body)
        {
            byte[] data = Encoding.UTF8.GetBytes(body);
            ctx.Response.StatusCode = status;
            ctx.Response.ContentType = contentType;
            ctx.Response.ContentLength64 = data.Length;
            ctx.Response.OutputStream.Write(data, 0, data.Length);
            ctx.Response.Close();
        }

        /// <summary>
        /// The operation is the proxy method named by the body's first element; its parameters are read, and its
        /// result written, with serializers built from that method's own signature and SOAP attributes.
        /// </summary>
        static void AnswerSoap(HttpListenerContext ctx, Type proxy, object service)
        {
            string reply;
            int status = 200;
            try
            {
                var doc = new XmlDocument();
                using (var reader = new StreamReader(ctx.Request.InputStream, Encoding.UTF8)) doc.LoadXml(reader.ReadToEnd());
                var nsm = new XmlNamespaceManager(doc.NameTable);
                nsm.AddNamespace("soap", SoapNs);
                XmlElement request = doc.SelectSingleNode("/soap:Envelope/soap:Body", nsm).ChildNodes.OfType<XmlElement>().First();
                MethodInfo proxyMethod = proxy.GetMethods().First(m => m.Name == request.LocalName && m.GetCustomAttribute<SoapDocumentMethodAttribute>() != null);
                var soap = proxyMethod.GetCustomAttribute<SoapDocumentMethodAttribute>();

                var inMembers = proxyMethod.GetParameters().Select(p => new XmlReflectionMember { MemberName = p.Name, MemberType = p.ParameterType, XmlAttributes = new XmlAttributes(p) }).ToArray();
                var importer = new XmlReflectionImporter();
                var inMapping = importer.ImportMembersMapping(request.LocalName, soap.RequestNamespace, inMembers, true);
                object[] values;
                using (var reader = new XmlNodeReader(request)) values = (object[])XmlSerializer.FromMappings(new[] { inMapping })[0].Deserialize(reader);

                MethodInfo work = service.GetType().GetMethod(request.LocalName);
                // Operations that the proxy declares but InternalService has no method for come
                // back here as a SOAP fault with status 500, whereas the web service the proxy was
                // generated from answers each operation it declares.
                if (work == null) throw new NotSupportedException(request.LocalName + " is not answered by the stand-in.");
                object result = work.Invoke(service, values);

                var outMembers = proxyMethod.ReturnType == typeof(void) ? new XmlReflectionMember[0] : new[] { new XmlReflectionMember { MemberName = request.LocalName + "Result", MemberType = proxyMethod.ReturnType, XmlAttributes = new XmlAttributes(proxyMethod.ReturnTypeCustomAttributes) } };
                var outMapping = new XmlReflectionImporter().ImportMembersMapping(request.LocalName + "Response", soap.ResponseNamespace, outMembers, true);
                var sw = new StringWriter();
                using (var writer = XmlWriter.Create(sw, new XmlWriterSettings { OmitXmlDeclaration = true }))
                {
                    writer.WriteStartElement("soap", "Envelope", SoapNs);
                    writer.WriteStartElement("soap", "Body", SoapNs);
                    XmlSerializer.FromMappings(new[] { outMapping })[0].Serialize(writer, outMembers.Length == 0 ? new object[0] : new[] { result });
                    writer.WriteEndElement();
                    writer.WriteEndElement();
                }
                reply = sw.ToString();
            }
            catch (Exception ex)
            {
                Exception inner = ex is TargetInvocationException && ex.InnerException != null ? ex.InnerException : ex;
                status = 500;
                Console.Error.WriteLine(inner);
                reply = "<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"" + SoapNs + "\"><soap:Body><soap:Fault><faultcode>soap:Server</faultcode><faultstring>"
                    + System.Security.SecurityElement.Escape(inner.Message) + "</faultstring></soap:Fault></soap:Body></soap:Envelope>";
            }
            Send(ctx, status, "text/xml; charset=utf-8", reply);
        }
    }
}
