/*
 * Sends JSON requests over HttpWebRequest and returns the response body as text or as an object
 * deserialized with Json.NET. Headers from AddHeader, plus ContentType and Accept, are stamped on
 * every request when it is created, so they must be set before calling any verb method. Request
 * bodies are serialized to UTF-8 JSON and written before the response is read. A 429 is rethrown
 * as a rate-limit WebException, while a 404 is swallowed: the call returns an empty string, which
 * the JSON methods deserialize to null, so a missing order in GetOrder becomes an empty OrderDto.
 */
using System;
using System.Collections.Generic;
using System.Net;
using System.Text;
using System.IO;
using Newtonsoft.Json;

namespace Belbenix.Integration.Bigcommerce.HttpClient
{
    public class BigcommerceHttpClient : IBigcommerceHttpClient
    {
        
        /// <summary>
        /// Each entry is a two-item list of name then value; duplicates are kept and all of them
        /// are added in insertion order.
        /// </summary>
        List<List<string>> _headers;

        public string ContentType { get; set; }
        public string Accept { get; set; }

        public BigcommerceHttpClient()
        {
            _headers = new List<List<string>>();
        }

        public void AddHeader(string name, string value)
        {
            // Whitespace-only names or values are rejected too, not just null.
            if (string.IsNullOrWhiteSpace(name))
            {
                throw new ArgumentNullException(nameof(name));
            }
            if (string.IsNullOrWhiteSpace(value))
            {
                throw new ArgumentNullException(nameof(value));
            }

            _headers.Add(new List<string> { name, value });
        }

        /// <summary>
        /// The non-generic verbs return the raw body text; the overloads with a result type
        /// deserialize it instead.
        /// </summary>
        public string Get(string url)
        {
            var request = CreateClientRequest(url, "GET");
            var returnV = ReadClientResponse(request);
            return returnV;
        }

        public T Get<T>(string url)
        {
            var request = CreateClientRequest(url, "GET");
            var returnV = ReadClientResponseJson<T>(request);
            return (returnV);
        }

        public string Post(string url)
        {
            var request = CreateClientRequest(url, "POST");
            var returnV = ReadClientResponse(request);
            return (returnV);
        }

        /// <summary>
        /// Sends a JSON body but returns the raw response text rather than an object.
        /// </summary>
        public string Post<T>(string url, T postObject)
        {
            var request = CreateClientRequest(url, "POST", postObject);
            var returnV = ReadClientResponse(request);
            return returnV;
        }

        public T2 Post<T, T2>(string url, T postObject)
        {
            var request = CreateClientRequest(url, "POST", postObject);
            var returnV = ReadClientResponseJson<T2>(request);
            return returnV;
        }

        public string Put(string url)
        {
            var request = CreateClientRequest(url, "PUT");
            var returnV = ReadClientResponse(request);
            return (returnV);
        }

        public string Put<T>(string url, T putObject)
        {
            var request = CreateClientRequest(url, "PUT", putObject);
            var returnV = ReadClientResponse(request);
            return returnV;
        }

        public T2 Put<T, T2>(string url, T putObject)
        {
            var request = CreateClientRequest(url, "PUT", putObject);
            var returnV = ReadClientResponseJson<T2>(request);
            return returnV;
        }

        public string Delete(string url)
        {
            var request = CreateClientRequest(url, "DELETE");
            var returnV = ReadClientResponse(request);
            return (returnV);
        }

        private HttpWebRequest CreateClientRequest(string url, string method)
        {
            var request = (HttpWebRequest)WebRequest.Create(url);
            request.Method = method;

            foreach (var header in _headers)
            {
                request.Headers.Add(header[0], header[1]);
            }

            // A blank ContentType or Accept leaves the HttpWebRequest default untouched.
            if (!string.IsNullOrWhiteSpace(ContentType)) { request.ContentType = ContentType; }
            if (!string.IsNullOrWhiteSpace(Accept)) { request.Accept = Accept; }

            return request;
        }

        private HttpWebRequest CreateClientRequest<T>(string url, string method, T postObject)
        {
            // Headers are applied first because HttpWebRequest does not allow changing them once
            // the request stream has been opened.
            var request = CreateClientRequest(url, method);

            string json = JsonConvert.SerializeObject(postObject);

            // UTF8Encoding(false) writes no byte-order mark, and ContentLength uses the byte
            // count, not the string length; for example, "é" is one character but two bytes.
            byte[] requestBytes = new UTF8Encoding(false).GetBytes(json);
            request.ContentLength = requestBytes.Length;
            // The stream is closed right after writing so that GetResponse can send the completed
            // body.
            var requestStream = request.GetRequestStream();
            requestStream.Write(requestBytes, 0, requestBytes.Length);
            requestStream.Close();

            return request;
        }

        private string ReadClientResponse(HttpWebRequest Request)
        {
            // Stays empty when a 404 is swallowed, because GetResponse throws before the body is
            // read.
            var returnV = "";
            try
            {
                // GetResponse throws a WebException for error statuses, so the check below only
                // catches success codes other than the four it allows, such as 203.
                using (HttpWebResponse Response = (HttpWebResponse)Request.GetResponse())
                {
                    StreamReader Reader = new StreamReader(Response.GetResponseStream());
                    returnV = Reader.ReadToEnd();
                    Reader.Close();
                    // The WebException thrown here has no Response, so the handler below treats it
                    // as neither a 429 nor a 404 and rethrows it.
                    if (Response.StatusCode != HttpStatusCode.OK
                        && Response.StatusCode != HttpStatusCode.Created
                        && Response.StatusCode != HttpStatusCode.Accepted
                        && Response.StatusCode != HttpStatusCode.NoContent)
                    {
                        throw new WebException("Bigcommerce error: " + returnV);
                    }
                }
            }
            catch (AggregateException ex)
            {
                // Only an AggregateException wrapping exactly one WebException gets the 429 and
                // 404 handling; anything else is rethrown as is.
                if (ex.InnerExceptions.Count == 1 && ex.InnerExceptions[0] is WebException)
                {
                    if (isRateLimitExceeded((WebException)ex.InnerExceptions[0]))
                    {
                        throw makeRateLimitExceededWebException((WebException)ex.InnerExceptions[0]);
                    }
                    else if (!is404((WebException)ex.InnerExceptions[0]))
                    {
                        throw;
                    }
                }
                else
                {
                    throw;
                }
            }
            catch (WebException exWeb)
            {
                // A 404 passes both checks without being rethrown, so the method returns the empty
                // string.
                if (isRateLimitExceeded(exWeb))
                {
                    throw makeRateLimitExceededWebException(exWeb);
                }
                else if (!is404(exWeb))
                {
                    throw;
                }
            }

            return returnV;
        }

        private T ReadClientResponseJson<T>(HttpWebRequest Request)
        {
            var DataResponse = ReadClientResponse(Request);
            
            var returnV = JsonConvert.DeserializeObject<T>(DataResponse);
            
            return (returnV);
        }
        
        bool is404(WebException webException)
        {
            bool returnV = false;

            // Timeouts and connection failures carry no HttpWebResponse, so they never count as a
            // 404.
            if (webException.Response != null && webException.Response is HttpWebResponse)
            {
                returnV =
                    ((HttpWebResponse)webException.Response).StatusCode == HttpStatusCode.NotFound;
            }

            return returnV;
        }

        bool isRateLimitExceeded(WebException webException)
        {
            if (webException == null || !(webException.Response is HttpWebResponse))
            {
                return false;
            }

            // 429 is the HTTP Too Many Requests status.
            return ((HttpWebResponse)webException.Response).StatusCode == (HttpStatusCode)429;
        }

        WebException makeRateLimitExceededWebException(WebException webException)
        {
            // This is only called after isRateLimitExceeded has confirmed an HttpWebResponse, so
            // the cast cannot fail. The new exception keeps the original as its inner exception,
            // along with the same Status and Response.
            var response = ((HttpWebResponse)webException.Response);
            return new WebException("Bigcommerce API rate limit exceeded", webException, webException.Status, response);
        }
    }
}
