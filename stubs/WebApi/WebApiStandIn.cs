// Stand-in for the program's internal Web API and the sign-in server's token endpoint: an
// HttpListener on 127.0.0.1 that keeps the entities posted to any route in memory. A route is
// a collection ("ProfileRelations/Roles"); "route/{id}" is one of its entities. Errors come back
// with the WC_API_Error header, as the real service sends them.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using Newtonsoft.Json.Linq;

namespace WebApi
{
    public class WebApiStandIn : IDisposable
    {
        public const string Token = "stand-in-token";
        readonly HttpListener _listener = new HttpListener();
        readonly Dictionary<string, SortedDictionary<int, JObject>> _routes = new Dictionary<string, SortedDictionary<int, JObject>>(StringComparer.OrdinalIgnoreCase);
        readonly Thread _thread;

        public string BaseUrl { get; }

        public WebApiStandIn()
        {
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            BaseUrl = "http://127.0.0.1:" + port + "/";
            _listener.Prefixes.Add(BaseUrl);
            _listener.Start();
            _thread = new Thread(Serve) { IsBackground = true };
            _thread.Start();
        }

        void Serve()
        {
            while (_listener.IsListening)
            {
                HttpListenerContext context;
                try { context = _listener.GetContext(); } catch { return; }
                try { Answer(context); }
                catch (Exception ex) { Reply(context.Response, 500, null, ex.Message); }
            }
        }

        void Answer(HttpListenerContext context)
        {
            var request = context.Request;
            string path = request.Url.AbsolutePath.Trim('/');
            string body = new StreamReader(request.InputStream, Encoding.UTF8).ReadToEnd();

            if (path.Equals("connect/token", StringComparison.OrdinalIgnoreCase))
            {
                Reply(context.Response, 200, new JObject { ["access_token"] = Token, ["token_type"] = "Bearer" }.ToString(), null);
                return;
            }
            if (request.Headers["Authorization"] != "Bearer " + Token)
            {
                Reply(context.Response, 401, null, "Authorization has been denied for this request.");
                return;
            }

            int id = 0;
            string last = path.Split('/').Last();
            bool hasId = int.TryParse(last, out id);
            string route = hasId ? path.Substring(0, path.Length - last.Length).TrimEnd('/') : path;
            SortedDictionary<int, JObject> items;
            lock (_routes)
            {
                if (!_routes.TryGetValue(route, out items)) _routes[route] = items = new SortedDictionary<int, JObject>();
                JObject item;
                switch (request.HttpMethod)
                {
                    case "GET":
                        if (!hasId) { Reply(context.Response, 200, new JArray(items.Values).ToString(), null); return; }
                        if (items.TryGetValue(id, out item)) { Reply(context.Response, 200, item.ToString(), null); return; }
                        break;
                    case "POST":
                        item = JObject.Parse(body);
                        int newId = items.Count == 0 ? 1 : items.Keys.Max() + 1;
                        item["ID"] = newId;
                        items[newId] = item;
                        Reply(context.Response, 200, newId.ToString(), null);
                        return;
                    case "PUT":
                        if (items.ContainsKey(id)) { items[id] = JObject.Parse(body); Reply(context.Response, 200, "", null); return; }
                        if (!hasId)
                        {
                            // a change sent to an action route (e.g. a list of changes): kept as the route's entities
                            JToken sent = JToken.Parse(body);
                            foreach (JObject change in sent is JArray ? sent.Children<JObject>().ToList() : new List<JObject> { (JObject)sent })
                                items[items.Count == 0 ? 1 : items.Keys.Max() + 1] = change;
                            Reply(context.Response, 200, "", null);
                            return;
                        }
                        break;
                    case "DELETE":
                        if (items.Remove(id)) { Reply(context.Response, 200, "", null); return; }
                        break;
                }
            }
            Reply(context.Response, 404, null, "No entity " + id + " at " + route + ".");
        }

        static void Reply(HttpListenerResponse response, int status, string json, string error)
        {
            response.StatusCode = status;
            if (error != null) response.Headers.Add("WC_API_Error", error);
            byte[] bytes = Encoding.UTF8.GetBytes(json ?? "");
            response.ContentType = "application/json";
            response.ContentLength64 = bytes.Length;
            response.OutputStream.Write(bytes, 0, bytes.Length);
            response.OutputStream.Close();
        }

        public void Dispose()
        {
            _listener.Stop();
            _listener.Close();
        }
    }
}
