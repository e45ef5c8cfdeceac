// Stand-in for the LinqToTwitter library (not available here): only the members the program calls.
// The OAuth hand-shake keeps its shape (redirect to the authorize page, read the token back from the
// callback URL); the Twitter service itself can't be had, so calls that need it throw.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;

namespace LinqToTwitter
{
    public interface IOAuthCredentials
    {
        string ConsumerKey { get; set; }
        string ConsumerSecret { get; set; }
        string OAuthToken { get; set; }
        string AccessToken { get; set; }
        string ScreenName { get; set; }
    }

    public class InMemoryCredentials : IOAuthCredentials
    {
        public string ConsumerKey { get; set; }
        public string ConsumerSecret { get; set; }
        public string OAuthToken { get; set; }
        public string AccessToken { get; set; }
        public string ScreenName { get; set; }
    }

    public class SingleUserInMemoryCredentials : InMemoryCredentials
    {
    }

    public class WebAuthorizer
    {
        public const string AuthorizeUrl = "https://api.twitter.com/oauth/authorize";

        public IOAuthCredentials Credentials { get; set; }
        public Action<string> PerformRedirect { get; set; }

        public bool IsAuthorized
        {
            get { return Credentials != null && !string.IsNullOrEmpty(Credentials.OAuthToken) && !string.IsNullOrEmpty(Credentials.AccessToken); }
        }

        /// <summary>Sends the user to the authorize page, with the current page as the callback.</summary>
        public void BeginAuthorization(Uri callback)
        {
            if (Credentials == null) throw new InvalidOperationException("Credentials are required.");
            string url = AuthorizeUrl + "?oauth_consumer_key=" + Uri.EscapeDataString(Credentials.ConsumerKey ?? "")
                + "&oauth_callback=" + Uri.EscapeDataString(callback == null ? "" : callback.ToString());
            if (PerformRedirect != null) PerformRedirect(url);
        }

        /// <summary>Reads oauth_token and oauth_verifier from the callback URL into the credentials.</summary>
        public void CompleteAuthorization(Uri callback)
        {
            if (Credentials == null) throw new InvalidOperationException("Credentials are required.");
            var query = HttpUtility.ParseQueryString(callback == null ? "" : callback.Query);
            Credentials.OAuthToken = query["oauth_token"];
            Credentials.AccessToken = query["oauth_verifier"];
            Credentials.ScreenName = query["screen_name"];
        }
    }

    public class Status
    {
        public string Text { get; set; }
    }

    public enum SearchType
    {
        Search = 0
    }

    public class Search
    {
        public SearchType Type { get; set; }
        public string Query { get; set; }
        public List<Status> Statuses { get; set; } = new List<Status>();
    }

    public class TwitterContext
    {
        private readonly WebAuthorizer _authorizer;

        public TwitterContext(WebAuthorizer authorizer)
        {
            _authorizer = authorizer;
        }

        public IQueryable<Search> Search
        {
            get { throw Unavailable(); }
        }

        public Status UpdateStatus(string status)
        {
            throw Unavailable();
        }

        private Exception Unavailable()
        {
            if (_authorizer == null || !_authorizer.IsAuthorized)
                return new InvalidOperationException("Not authorized with Twitter.");
            return new NotSupportedException("The Twitter service is not available (stand-in library).");
        }
    }
}
