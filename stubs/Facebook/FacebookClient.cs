// Stand-in for the Facebook client library (not available here): only the members the program calls.
// Get/Post/Delete send the request to the Graph API with the access token and return the JSON
// answer as a JsonObject (late-bound members, as the program reads them).
using System;
using System.Collections.Generic;
using System.Dynamic;
using System.IO;
using System.Net;
using System.Text;
using System.Web.Script.Serialization;

namespace Facebook
{
    public class FacebookClient
    {
        public string AccessToken { get; set; }
        public string AppId { get; set; }
        public string AppSecret { get; set; }

        private const string GraphUrl = "https://graph.facebook.com/";

        public object Get(string path) { return Send("GET", path, null); }
        public object Post(string path, object parameters) { return Send("POST", path, parameters); }
        public object Delete(string path) { return Send("DELETE", path, null); }

        private static IEnumerable<KeyValuePair<string, object>> Fields(object parameters)
        {
            if (parameters == null) yield break;
            if (parameters is IDictionary<string, object> dict)
            {
                foreach (var kv in dict) yield return kv;
                yield break;
            }
            foreach (var p in parameters.GetType().GetProperties())
                yield return new KeyValuePair<string, object>(p.Name, p.GetValue(parameters, null));
        }

        private object Send(string method, string path, object parameters)
        {
            var form = new StringBuilder();
            foreach (var kv in Fields(parameters))
            {
                if (form.Length > 0) form.Append('&');
                form.Append(Uri.EscapeDataString(kv.Key)).Append('=').Append(Uri.EscapeDataString(Convert.ToString(kv.Value) ?? ""));
            }
            string url = GraphUrl + path.TrimStart('/');
            if (!string.IsNullOrEmpty(AccessToken))
                url += (url.Contains("?") ? "&" : "?") + "access_token=" + Uri.EscapeDataString(AccessToken);
            if (method != "POST" && form.Length > 0)
                url += (url.Contains("?") ? "&" : "?") + form;

            var request = (HttpWebRequest)WebRequest.Create(url);
            request.Method = method;
            if (method == "POST")
            {
                byte[] body = Encoding.UTF8.GetBytes(form.ToString());
                request.ContentType = "application/x-www-form-urlencoded";
                request.ContentLength = body.Length;
                using (var s = request.GetRequestStream()) s.Write(body, 0, body.Length);
            }
            string json;
            using (var response = request.GetResponse())
            using (var reader = new StreamReader(response.GetResponseStream()))
                json = reader.ReadToEnd();
            return JsonObject.Wrap(new JavaScriptSerializer().DeserializeObject(json));
        }
    }

    /// <summary>A JSON object whose members are read late-bound; a missing member reads as null.</summary>
    public class JsonObject : DynamicObject
    {
        private readonly IDictionary<string, object> _values;

        public JsonObject(IDictionary<string, object> values) { _values = values; }

        internal static object Wrap(object value)
        {
            if (value is IDictionary<string, object> d)
            {
                var copy = new Dictionary<string, object>();
                foreach (var kv in d) copy[kv.Key] = Wrap(kv.Value);
                return new JsonObject(copy);
            }
            if (value is object[] arr)
            {
                var list = new List<object>();
                foreach (var o in arr) list.Add(Wrap(o));
                return list;
            }
            return value;
        }

        public object this[string key] { get { object v; return _values.TryGetValue(key, out v) ? v : null; } }

        public override bool TryGetMember(GetMemberBinder binder, out object result)
        {
            result = this[binder.Name];
            return true;
        }

        public override IEnumerable<string> GetDynamicMemberNames() { return _values.Keys; }
    }
}
