// Stand-in for the program's internal Web API and the sign-in server's authorize, token and userinfo endpoints:
// an HttpListener on 127.0.0.1 that keeps the entities posted to any route in memory. A route is
// a collection ("ProfileRelations/Roles"); "route/{id}" is one of its entities, and a route's singular
// and plural ("Certifications/Type", "Certifications/Types") name the same collection. A GET with
// PageNumber/PageSize (the entity clients' search) answers a WC_SearchResult; one without, a bare list.
// A posted entity gets its key: its first property named ...ID (or "ID"). Errors come back with the
// WC_API_Error header, as the real service sends them. The sign-in server knows the users it is given:
// /connect/authorize shows a sign-in form and, for a known user's name and password, sends the browser to the
// redirect URI with the access token in the fragment (as 026 frmLogin reads it from /sclogin.aspx, whose page
// gives its address to the program's getUrl call); /connect/token gives a token for a known user (password grant)
// or for the client (client credentials); /connect/userinfo answers the user's claims for a token it gave.
// It refuses unknown users and tokens. Run on its own: WebApi.exe PORT [USER:PASSWORD:USERNUM[:NAME] ...]
// (mono WebApi.exe on Linux); the program finds it through the environment file's WebApiUrl and BelbenixAuthUrl.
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
        /// <summary>A user of the sign-in server: the program's user number is its pelnovel_usernum claim.</summary>
        public class User
        {
            public string UserName, Password, Name;
            public int UserNum;
        }

        readonly HttpListener _listener = new HttpListener();
        readonly User[] _users;
        readonly Dictionary<string, User> _tokens = new Dictionary<string, User>();
        readonly Dictionary<string, SortedDictionary<int, JObject>> _routes = new Dictionary<string, SortedDictionary<int, JObject>>(StringComparer.OrdinalIgnoreCase);
        readonly Thread _thread;

        public string BaseUrl { get; }

        public WebApiStandIn(params User[] users) : this(FreePort(), users) { }

        public WebApiStandIn(int port, params User[] users)
        {
            _users = users;
            BaseUrl = "http://127.0.0.1:" + port + "/";
            _listener.Prefixes.Add(BaseUrl);
            _listener.Start();
            _thread = new Thread(Serve) { IsBackground = true };
            _thread.Start();
        }

        static int FreePort()
        {
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            return port;
        }

        static int Main(string[] args)
        {
            var users = args.Skip(1).Select(a => a.Split(new[] { ':' }, 4)).Select(u => new User { UserName = u[0], Password = u[1], UserNum = int.Parse(u[2]), Name = u.Length > 3 ? u[3] : u[0] }).ToArray();
            using (var server = new WebApiStandIn(int.Parse(args[0]), users))
            {
                Console.WriteLine("ready");
                Console.Out.Flush();
                Thread.Sleep(Timeout.Infinite);
            }
            return 0;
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

            if (path.Equals("connect/authorize", StringComparison.OrdinalIgnoreCase))
            {
                var form = System.Web.HttpUtility.ParseQueryString(body);
                User user = _users.FirstOrDefault(u => u.UserName == form["username"] && u.Password == form["password"]);
                if (request.HttpMethod == "POST" && user != null)
                {
                    string token = Guid.NewGuid().ToString("N");
                    lock (_tokens) _tokens[token] = user;
                    context.Response.Redirect(request.QueryString["redirect_uri"] + "#access_token=" + token + "&token_type=Bearer&expires_in=3600&state=" + Uri.EscapeDataString(request.QueryString["state"] ?? ""));
                    context.Response.Close();
                    return;
                }
                string refused = request.HttpMethod == "POST" ? "<p>The user name or password is not valid.</p>" : "";
                Page(context.Response, "<form method=\"post\">" + refused + "<p>User name <input name=\"username\"></p><p>Password <input name=\"password\" type=\"password\"></p><p><input type=\"submit\" value=\"Sign in\"></p></form>");
                return;
            }
            if (path.Equals("sclogin.aspx", StringComparison.OrdinalIgnoreCase))
            {
                Page(context.Response, "<script>function getUrl() { return window.location.href; }</script>");
                return;
            }
            if (path.Equals("connect/token", StringComparison.OrdinalIgnoreCase))
            {
                var form = System.Web.HttpUtility.ParseQueryString(body);
                User user = _users.FirstOrDefault(u => u.UserName == form["username"] && u.Password == form["password"]);
                if (form["grant_type"] == "password" && user == null) { Reply(context.Response, 400, new JObject { ["error"] = "invalid_grant" }.ToString(), null); return; }
                string token = Guid.NewGuid().ToString("N");
                lock (_tokens) _tokens[token] = user;
                Reply(context.Response, 200, new JObject { ["access_token"] = token, ["token_type"] = "Bearer", ["expires_in"] = 3600 }.ToString(), null);
                return;
            }
            string bearer = (request.Headers["Authorization"] ?? "").Replace("Bearer ", "");
            User caller;
            bool known;
            lock (_tokens) known = _tokens.TryGetValue(bearer, out caller);
            if (!known || (caller == null && path.Equals("connect/userinfo", StringComparison.OrdinalIgnoreCase)))
            {
                Reply(context.Response, 401, null, "Authorization has been denied for this request.");
                return;
            }
            if (path.Equals("connect/userinfo", StringComparison.OrdinalIgnoreCase))
            {
                Reply(context.Response, 200, new JObject { ["sub"] = caller.UserName, ["name"] = caller.Name, ["pelnovel_username"] = caller.UserName, ["pelnovel_usernum"] = caller.UserNum.ToString() }.ToString(), null);
                return;
            }

            int id = 0;
            string last = path.Split('/').Last();
            bool hasId = int.TryParse(last, out id);
            string route = hasId ? path.Substring(0, path.Length - last.Length).TrimEnd('/') : path;
            // "…/LastBatch" is the newest entity of "…/Batches" (null while there is none)
            bool newest = !hasId && request.HttpMethod == "GET" && last.StartsWith("Last") && last.Length > 4;
            if (newest) route = route.Substring(0, route.Length - last.Length) + last.Substring(4);
            string collection = route.EndsWith("ies") ? route.Substring(0, route.Length - 3) + "y"
                : System.Text.RegularExpressions.Regex.Replace(route, "(?<=(ss|ch|sh|x))es$|(?<!s)s$", "");
            SortedDictionary<int, JObject> items;
            lock (_routes)
            {
                if (!_routes.TryGetValue(collection, out items)) _routes[collection] = items = new SortedDictionary<int, JObject>();
                JObject item;
                switch (request.HttpMethod)
                {
                    case "GET":
                        if (newest) { Reply(context.Response, 200, items.Count == 0 ? "null" : items.Values.Last().ToString(), null); return; }
                        var query = request.QueryString;
                        if (!hasId && query["PageSize"] == null) { Reply(context.Response, 200, new JArray(items.Values).ToString(), null); return; }
                        if (!hasId)
                        {
                            int size = int.Parse(query["PageSize"]), page = Math.Max(1, int.Parse(query["PageNumber"] ?? "1"));
                            var result = size > 0 ? items.Values.Skip((page - 1) * size).Take(size) : items.Values;
                            Reply(context.Response, 200, new JObject { ["Result"] = new JArray(result), ["TotalCount"] = items.Count, ["TotalPages"] = size > 0 ? (items.Count + size - 1) / size : 1, ["CurrentPageNumber"] = page, ["PageSize"] = size }.ToString(), null);
                            return;
                        }
                        if (items.TryGetValue(id, out item)) { Reply(context.Response, 200, item.ToString(), null); return; }
                        break;
                    case "POST":
                        item = JObject.Parse(body);
                        int newId = items.Count == 0 ? 1 : items.Keys.Max() + 1;
                        item[item.Properties().Select(p => p.Name).FirstOrDefault(n => n.EndsWith("ID", StringComparison.OrdinalIgnoreCase)) ?? "ID"] = newId;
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

        static void Page(HttpListenerResponse response, string body)
        {
            byte[] bytes = Encoding.UTF8.GetBytes("<html><head><title>Sign in</title></head><body>" + body + "</body></html>");
            response.ContentType = "text/html";
            response.ContentLength64 = bytes.Length;
            response.OutputStream.Write(bytes, 0, bytes.Length);
            response.OutputStream.Close();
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
