// Stand-in for the BitlyDotNET library (not available here): only the members the program calls.
// Shorten asks the bit.ly v3 REST API for a short link with the login and API key given.
using System;
using System.IO;
using System.Net;

namespace BitlyDotNET.Implementations
{
    public class BitlyService
    {
        private readonly string _login;
        private readonly string _apiKey;

        public BitlyService(string login, string apiKey)
        {
            _login = login;
            _apiKey = apiKey;
        }

        public string Shorten(string longUrl)
        {
            string url = "https://api-ssl.bitly.com/v3/shorten?format=txt"
                + "&login=" + Uri.EscapeDataString(_login ?? "")
                + "&apiKey=" + Uri.EscapeDataString(_apiKey ?? "")
                + "&longUrl=" + Uri.EscapeDataString(longUrl ?? "");
            var request = (HttpWebRequest)WebRequest.Create(url);
            using (var response = request.GetResponse())
            using (var reader = new StreamReader(response.GetResponseStream()))
            {
                return reader.ReadToEnd().Trim();
            }
        }
    }
}
