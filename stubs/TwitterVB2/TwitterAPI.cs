// Stand-in for TwitterVB2 (outside library and service, not available). It keeps the OAuth keys and
// tokens it is given; every call that would need the Twitter service fails with TwitterAPIException,
// and no link shortener is reached (ShortenUrl returns the address unchanged).
using System;

namespace TwitterVB2
{
    public class TwitterAPIException : Exception { public TwitterAPIException(string message) : base(message) { } }

    public static class Globals
    {
        public enum UrlShortener { None = 0, objTGF, IsGd, TinyUrl, Bitly }
    }

    public class TwitterUser
    {
        public string ScreenName { get; set; } = "";
        public string ProfileImageUrl { get; set; } = "";
    }

    public class TwitterAPI
    {
        private string _consumerKey, _consumerSecret;
        public string OAuth_Token { get; private set; } = "";
        public string OAuth_TokenSecret { get; private set; } = "";
        public bool IsAuthenticated => !string.IsNullOrEmpty(OAuth_Token) && !string.IsNullOrEmpty(OAuth_TokenSecret);

        public void AuthenticateWith(string consumerKey, string consumerKeySecret, string token, string tokenSecret)
        {
            _consumerKey = consumerKey; _consumerSecret = consumerKeySecret; OAuth_Token = token ?? ""; OAuth_TokenSecret = tokenSecret ?? "";
        }
        public string GetAuthorizationLink(string consumerKey, string consumerKeySecret, string callbackUrl) =>
            throw new TwitterAPIException("The Twitter service cannot be reached: no authorization link can be requested.");
        public void GetAccessTokens(string consumerKey, string consumerKeySecret, string token, string verifier) =>
            throw new TwitterAPIException("The Twitter service cannot be reached: the access tokens cannot be exchanged.");
        public TwitterUser AccountInformation() =>
            throw new TwitterAPIException(IsAuthenticated ? "The Twitter service cannot be reached." : "Not authenticated: call AuthenticateWith first.");
        public string ShortenUrl(string url, Globals.UrlShortener shortener, string apiKey) => url;
    }
}
