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
            try
            {
                using (var response = request.GetResponse())
                using (var reader = new StreamReader(response.GetResponseStream()))
                    json = reader.ReadToEnd();
            }
            catch (WebException ex) when (ex.Response != null)
            {
                string body;
                using (var reader = new StreamReader(ex.Response.GetResponseStream()))
                    body = reader.ReadToEnd();
                throw FacebookApiException.FromErrorJson(body, ex);
            }
            // Numbers come back as the types JavaScriptSerializer gives (int, long or decimal).
            // The SDK's own JSON parser gives long for whole numbers and double for the rest, so
            // code that casts a member to one of those can behave differently here.
            return JsonObject.Wrap(new JavaScriptSerializer().DeserializeObject(json));
        }
    }

    /// <summary>An error answer of the Graph API: {"error": {"message", "type", "code"}}.</summary>
    public class FacebookApiException : Exception
    {
        public FacebookApiException(string message, string errorType, int errorCode, Exception inner) : base(message, inner)
        {
            ErrorType = errorType;
            ErrorCode = errorCode;
        }

        public string ErrorType { get; private set; }
        public int ErrorCode { get; private set; }

        /// <summary>The exception an error answer stands for: OAuthException errors (bad or expired token) as FacebookOAuthException.</summary>
        internal static Exception FromErrorJson(string body, WebException inner)
        {
            IDictionary<string, object> error = null;
            try
            {
                var root = new JavaScriptSerializer().DeserializeObject(body) as IDictionary<string, object>;
                object e;
                if (root != null && root.TryGetValue("error", out e)) error = e as IDictionary<string, object>;
            }
            catch (ArgumentException) { }
            if (error == null) return inner;
            object message, type, code;
            error.TryGetValue("message", out message);
            error.TryGetValue("type", out type);
            error.TryGetValue("code", out code);
            int errorCode = code == null ? 0 : Convert.ToInt32(code);
            string errorType = Convert.ToString(type) ?? "";
            if (errorType == "OAuthException")
                return new FacebookOAuthException(Convert.ToString(message), errorType, errorCode, inner);
            return new FacebookApiException(Convert.ToString(message), errorType, errorCode, inner);
        }
    }

    /// <summary>An OAuthException answer (code 190: the access token is invalid or has expired).</summary>
    public class FacebookOAuthException : FacebookApiException
    {
        public FacebookOAuthException(string message, string errorType, int errorCode, Exception inner) : base(message, errorType, errorCode, inner) { }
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
