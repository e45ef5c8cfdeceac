// Stand-in for the Bigcommerce store API v2 (a server that can't be had): an HttpListener on
// 127.0.0.1 that serves the customer group routes from the groups it holds, checks the
// X-Auth-Client/X-Auth-Token headers against its one store, and pages with page/limit.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using Newtonsoft.Json;

namespace BigcommerceStore
{
    public class StoreStandIn : IDisposable
    {
        public class Group
        {
            public int id { get; set; }
            public string name { get; set; }
            public bool is_default { get; set; }
        }

        public string StoreHash { get; set; }
        public string ClientId { get; set; }
        public string AuthToken { get; set; }
        public List<Group> Groups { get; } = new List<Group>();
        /// <summary>Root to put in front of /stores/{hash}/v2, e.g. http://127.0.0.1:5123</summary>
        public string BaseUrl { get; }

        readonly HttpListener _listener = new HttpListener();
        readonly Thread _thread;

        public StoreStandIn()
        {
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            BaseUrl = "http://127.0.0.1:" + port;
            _listener.Prefixes.Add(BaseUrl + "/");
            _listener.Start();
            _thread = new Thread(Serve) { IsBackground = true };
            _thread.Start();
        }

        void Serve()
        {
            while (_listener.IsListening)
            {
                HttpListenerContext ctx;
                try { ctx = _listener.GetContext(); } catch { return; }
                int status; object body;
                try { status = Answer(ctx.Request, out body); }
                catch (Exception ex) { status = 500; body = new[] { new { status = 500, message = ex.Message } }; }
                var bytes = Encoding.UTF8.GetBytes(body == null ? "" : JsonConvert.SerializeObject(body));
                ctx.Response.StatusCode = status;
                ctx.Response.ContentType = "application/json";
                ctx.Response.ContentLength64 = bytes.Length;
                ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
                ctx.Response.Close();
            }
        }

        int Answer(HttpListenerRequest req, out object body)
        {
            body = null;
            var path = req.Url.AbsolutePath.TrimEnd('/');
            var prefix = "/stores/" + StoreHash + "/v2";
            if (!path.StartsWith(prefix + "/")) return 404;
            if (req.Headers["X-Auth-Client"] != ClientId || req.Headers["X-Auth-Token"] != AuthToken)
            {
                body = new[] { new { status = 401, message = "You are not authorized to access this resource." } };
                return 401;
            }
            var route = path.Substring(prefix.Length);
            var q = req.QueryString;
            IEnumerable<Group> found = Groups;
            if (!string.IsNullOrEmpty(q["name"])) found = found.Where(g => g.name == q["name"]);
            if (!string.IsNullOrEmpty(q["is_default"])) found = found.Where(g => g.is_default == bool.Parse(q["is_default"]));
            if (route == "/customer_groups/count") { body = new { count = found.Count() }; return 200; }
            // Only the customer group list and its count are served. Every other store route,
            // including a single group by id, gets 404 here, whereas the real store serves those
            // routes.
            if (route != "/customer_groups" || req.HttpMethod != "GET") return 404;
            int page = int.Parse(q["page"] ?? "1"), limit = int.Parse(q["limit"] ?? "50");
            var pageOf = found.Skip((page - 1) * limit).Take(limit).ToList();
            // The store answers 204 with no body when a page holds nothing.
            if (pageOf.Count == 0) return 204;
            body = pageOf;
            return 200;
        }

        public void Dispose()
        {
            _listener.Stop();
            _listener.Close();
        }
    }
}
