using System;
using System.IO;
using System.Linq;
using System.Net.Http;
using System.Net.Http.Headers;
using BelreNo;

namespace SyvaLio
{
    /// <summary>
    /// Base of the Web API clients: builds an HttpClient on the Web API's base URL with the
    /// tenant and the bearer token that the sign-in server issues, and wraps Get, Post, Put and
    /// Delete on routes relative to that base. Errors come back in the WC_API_Error header.
    /// </summary>
    public class WC_WebServiceClient
    {
        private readonly HttpClient mobj_httpClient;

        public WC_WebServiceClient() : this(CreateHttpClient())
        {
        }

        public WC_WebServiceClient(HttpClient httpClient)
        {
            mobj_httpClient = httpClient;
        }

        public HttpClient HttpClient { get { return mobj_httpClient; } }

        /// <summary>
        /// The base URL is the environment's WebApiUrl; the token comes from the sign-in server at
        /// BelbenixAuthUrl, as the other Web API callers obtain it.
        /// </summary>
        public static HttpClient CreateHttpClient()
        {
            WelviNo.WC_EnvironmentConfig environment = new WC_EnvironmentManager().GetEnvironmentConfig();
            string baseUrl = environment.WebApiUrl;
            if (!baseUrl.EndsWith("/")) baseUrl += "/";

            HttpClient httpClient = new HttpClient { BaseAddress = new Uri(baseUrl) };
            httpClient.DefaultRequestHeaders.Accept.Clear();
            httpClient.DefaultRequestHeaders.Accept.Add(new MediaTypeWithQualityHeaderValue("application/json"));
            httpClient.DefaultRequestHeaders.Add("x-tenant", WC_ApplicationManager.ApplicationInstance.InitialCatalog);

            string token = new WC_IdentityServerManager().GetPublicSpaAccessToken().access_token;
            httpClient.DefaultRequestHeaders.Authorization = new AuthenticationHeaderValue("Bearer", token);
            return httpClient;
        }

        protected virtual void EnsureRequestSuccess(HttpResponseMessage response)
        {
            if (response.IsSuccessStatusCode) return;

            string apiError;
            if (response.Headers.Contains("WC_API_Error"))
            {
                apiError = response.Headers.GetValues("WC_API_Error").FirstOrDefault();
            }
            else if (response.Content.Headers.ContentType != null && response.Content.Headers.ContentType.MediaType.ToLower().Contains("text/html") &&
                !string.IsNullOrWhiteSpace(response.ReasonPhrase))
            {
                apiError = response.ReasonPhrase;
            }
            else
            {
                apiError = response.Content.ReadAsStringAsync().Result;
            }

            apiError += string.Format(" [License Key: {0}] [Request URL: {1}]", WC_ApplicationManager.ApplicationInstance.LicKey, response.RequestMessage.RequestUri.AbsoluteUri);
            throw new Exception(apiError);
        }

        public string GetFullRequestURL(string apiRelativePath)
        {
            string baseURL = mobj_httpClient.BaseAddress.ToString();

            if (!apiRelativePath.StartsWith("/")) apiRelativePath = "/" + apiRelativePath;
            if (baseURL.EndsWith("/")) baseURL = baseURL.Substring(0, baseURL.Length - 1);

            return baseURL + apiRelativePath;
        }

        public TResult Get<TResult>(string RelativeURL)
        {
            HttpResponseMessage response = HttpClient.GetAsync(GetFullRequestURL(RelativeURL)).Result;
            EnsureRequestSuccess(response);
            return response.Content.ReadAsAsync<TResult>().Result;
        }

        public string Get(string RelativeURL)
        {
            HttpResponseMessage response = HttpClient.GetAsync(GetFullRequestURL(RelativeURL)).Result;
            EnsureRequestSuccess(response);
            return response.Content.ReadAsStringAsync().Result;
        }

        public void Post(string RelativeURL)
        {
            HttpResponseMessage response = HttpClient.PostAsync(GetFullRequestURL(RelativeURL), null).Result;
            EnsureRequestSuccess(response);
        }

        public void Post<T>(string RelativeURL, T Data)
        {
            HttpResponseMessage response = HttpClient.PostAsJsonAsync(GetFullRequestURL(RelativeURL), Data).Result;
            EnsureRequestSuccess(response);
        }

        public TResult Post<T, TResult>(string RelativeURL, T Data)
        {
            HttpResponseMessage response = HttpClient.PostAsJsonAsync(GetFullRequestURL(RelativeURL), Data).Result;
            EnsureRequestSuccess(response);
            return response.Content.ReadAsAsync<TResult>().Result;
        }

        public void Put<T>(string RelativeURL, T Data)
        {
            HttpResponseMessage response = HttpClient.PutAsJsonAsync(GetFullRequestURL(RelativeURL), Data).Result;
            EnsureRequestSuccess(response);
        }

        public void Delete(string RelativeURL)
        {
            HttpResponseMessage response = HttpClient.DeleteAsync(GetFullRequestURL(RelativeURL)).Result;
            EnsureRequestSuccess(response);
        }

        public TResult Delete<TResult>(string RelativeURL)
        {
            HttpResponseMessage response = HttpClient.DeleteAsync(GetFullRequestURL(RelativeURL)).Result;
            EnsureRequestSuccess(response);
            return response.Content.ReadAsAsync<TResult>().Result;
        }

        /// <summary>
        /// Downloads the route's body into localFilePath, replacing the file.
        /// </summary>
        public void GetFile(string RelativeURL, string localFilePath)
        {
            HttpResponseMessage response = HttpClient.GetAsync(GetFullRequestURL(RelativeURL)).Result;
            EnsureRequestSuccess(response);
            using (FileStream file = File.Create(localFilePath))
            {
                response.Content.CopyToAsync(file).Wait();
            }
        }

        public void PostFile(string RelativeURL, string localFilePath, string contentType)
        {
            PostFile<string>(RelativeURL, localFilePath, contentType);
        }

        public TResult PostFile<TResult>(string RelativeURL, string localFilePath, string contentType)
        {
            using (FileStream stream = File.OpenRead(localFilePath))
            {
                MultipartFormDataContent data = new MultipartFormDataContent();
                StreamContent streamContent = new StreamContent(stream);
                streamContent.Headers.ContentType = MediaTypeHeaderValue.Parse(contentType);
                data.Add(streamContent, Path.GetFileNameWithoutExtension(localFilePath), Path.GetFileName(localFilePath));

                HttpResponseMessage response = HttpClient.PostAsync(GetFullRequestURL(RelativeURL), data).Result;
                EnsureRequestSuccess(response);
                return response.Content.ReadAsAsync<TResult>().Result;
            }
        }
    }
}
