/*
 * Wraps a supplied HttpClient as a blocking REST client for one entity type. The typed CRUD
 * methods build their route from the optional prefix and BuildEntityUri, which subclasses may
 * override. The RelativeURL methods take a caller path and, except PostFile, make it absolute
 * against BaseAddress. Every request waits on .Result and then passes through
 * EnsureRequestSuccess, which turns a non-success status into an Exception before the body is
 * deserialized. The HttpClient must have BaseAddress set before construction.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net.Http;
using System.Net.Http.Headers;
using WelviNo;
using BelreNo;
using System.IO;

namespace SyvaLio
{
    public class EntityClient<TID, TEntity> : IEntityClient<TID, TEntity>
    {
        private readonly HttpClient mobj_httpClient;
        private string mstr_routeEntityPrefix;
        /// <summary>
        /// One helper per client instance. It receives the base address at construction and the
        /// route each time BuildEntityUri() runs.
        /// </summary>
        private WebApiHelper _webApiHelper = new WebApiHelper();

        public EntityClient(HttpClient httpClient, string routeEntityPrefix)
        {
            mobj_httpClient = httpClient;
            mstr_routeEntityPrefix = routeEntityPrefix;

            // Dereferences BaseAddress, so an HttpClient without a base address fails here with a
            // NullReferenceException.
            _webApiHelper.LogRequestIfNecessary(mobj_httpClient.BaseAddress.ToString());    
        }

        protected HttpClient HttpClient { get { return mobj_httpClient; } }
        protected string RouteEntityPrefix { get { return mstr_routeEntityPrefix; } set { mstr_routeEntityPrefix = value; } }

        /// <summary>
        /// EntityModularClient hides this with a paged, plural-route version. A call made through
        /// an EntityClient-typed reference still reaches this one.
        /// </summary>
        public IEnumerable<TEntity> Get()
        {
            HttpResponseMessage profileResponse = mobj_httpClient.GetAsync(BuildEntityUri()).Result;

            EnsureRequestSuccess(profileResponse);

            var profileResults = profileResponse.Content.ReadAsAsync<IEnumerable<TEntity>>().Result;

            return profileResults;
        }

        public TEntity Get(TID id)
        {
            // The id becomes a path segment through ToString, e.g. route "ProfileTypes" and id 3
            // give "ProfileTypes/3".
            string urlParams = string.Format("{0}/{1}", BuildEntityUri(), id.ToString());

            HttpResponseMessage profileResponse = mobj_httpClient.GetAsync(urlParams).Result;

            EnsureRequestSuccess(profileResponse);

            TEntity profileResults = profileResponse.Content.ReadAsAsync<TEntity>().Result;

            return profileResults;
        }

        /// <summary>
        /// Returns the int that the server writes in the response body, read only after
        /// EnsureRequestSuccess passes.
        /// </summary>
        public int Post(TEntity entity)
        {
            string url = BuildEntityUri();
            HttpResponseMessage response = mobj_httpClient.PostAsJsonAsync(url, entity).Result;
            EnsureRequestSuccess(response);

            return response.Content.ReadAsAsync<int>().Result;
        }

        public void Put(TID id, TEntity entity)
        {
            string url = string.Format("{0}/{1}", BuildEntityUri(), id.ToString());

            HttpResponseMessage response = mobj_httpClient.PutAsJsonAsync(url, entity).Result;
            EnsureRequestSuccess(response);
        }

        public void Delete(TID id)
        {
            string url = string.Format("{0}/{1}", BuildEntityUri(), id.ToString());

            HttpResponseMessage response = mobj_httpClient.DeleteAsync(url).Result;
            EnsureRequestSuccess(response);
        }

        /// <summary>
        /// Derives the default route from the type name. WC_ProfileType becomes "ProfileTypes", and
        /// with prefix "ProfileTypes" WC_VertAptAssoc_HousingType becomes
        /// "ProfileTypes/VertAptAssoc_HousingTypes". Type names shorter than three characters make
        /// Remove throw, and irregular plurals need an override.
        /// </summary>
        protected virtual string BuildEntityUri()
        {
            string entityName = typeof(TEntity).Name.Remove(0, 3);     //remove "WC_" from the entity name
            entityName = entityName + "s";
            string entityUri = BuildEntityUri(entityName);

            _webApiHelper.LogRequestIfNecessary(entityUri);

            return entityUri;
            
        }

        protected virtual string BuildEntityUri(string entityName)
        {
            // With a null or empty prefix the entity name is used alone, so it resolves directly
            // against BaseAddress.
            bool hasRouteEntityPrefix = !string.IsNullOrEmpty(mstr_routeEntityPrefix);

            if (hasRouteEntityPrefix)
            {
                return string.Format("{0}/{1}", mstr_routeEntityPrefix, entityName);
            }
            else 
            {
                var entityUri = string.Format("{0}", entityName);
                _webApiHelper.LogRequestIfNecessary(entityUri);

                return entityUri;
            }
        }
        /// <summary>
        /// Picks the error text in this order: the first WC_API_Error header value, then the reason
        /// phrase when the body is HTML, then the raw body. The license key and absolute request
        /// URL are appended, and a plain Exception is thrown for every non-success status.
        /// </summary>
        protected virtual void EnsureRequestSuccess(HttpResponseMessage response)
        {
            var apiError = "";

            var responseString = response.Content.ReadAsStringAsync().Result;
            if (!response.IsSuccessStatusCode)
            {
                if (response.Headers.Contains("WC_API_Error"))
                {
                    apiError = response.Headers.GetValues("WC_API_Error").FirstOrDefault().ToString();
                }
                else if (response.Content.Headers != null && response.Content.Headers.ContentType != null && 
                    !string.IsNullOrWhiteSpace(response.Content.Headers.ContentType.MediaType) && 
                        response.Content.Headers.ContentType.MediaType.ToLower().Contains("text/html") &&
                            !string.IsNullOrWhiteSpace(response.ReasonPhrase))
                {
                    apiError = response.ReasonPhrase;
                }
                else
                {
                    apiError = responseString; 
                }
                
                apiError += string.Format(" [License Key: {0}] [Request URL: {1}]", WC_ApplicationManager.ApplicationInstance.LicKey, response.RequestMessage.RequestUri.AbsoluteUri);
                throw new Exception(apiError);
            }
        }
        /// <summary>
        /// RelativeURL is joined to BaseAddress by GetFullRequestURL, so a leading slash is
        /// optional and any base path is kept.
        /// </summary>
        public TResult Get<TResult>(string RelativeURL)
        {
            HttpResponseMessage response = HttpClient.GetAsync(GetFullRequestURL(RelativeURL)).Result;

            EnsureRequestSuccess(response);

            return response.Content.ReadAsAsync<TResult>().Result;
        }

        public TResult Post<T, TResult>(string RelativeURL, T Data)
        {
            HttpResponseMessage response = HttpClient.PostAsJsonAsync(GetFullRequestURL(RelativeURL), Data).Result;

            EnsureRequestSuccess(response);

            return response.Content.ReadAsAsync<TResult>().Result;
        }

        /// <summary>
        /// Sends one file as multipart form data. The part name is the file name without extension
        /// and the filename is the full name, so a path ending report.pdf gives "report" and
        /// "report.pdf". contentType must parse as a media type, or Parse throws FormatException.
        /// </summary>
        public TResult PostFile<TResult>(string RelativeURL, string localFilePath, string contentType)
        {
            string fileName = Path.GetFileName(localFilePath);
            string fileNameWithoutExtension = Path.GetFileNameWithoutExtension(localFilePath);
            string extension = Path.GetExtension(localFilePath);

            using (var stream = File.OpenRead(localFilePath))
            {
                var Data = new MultipartFormDataContent();

                var streamContent = new StreamContent(stream);

                streamContent.Headers.ContentType = MediaTypeHeaderValue.Parse(contentType);

                Data.Add(streamContent, fileNameWithoutExtension, fileName);

                // RelativeURL goes to HttpClient as given, not through GetFullRequestURL, so
                // standard relative-URI rules against BaseAddress apply here.
                HttpResponseMessage response = HttpClient.PostAsync(RelativeURL, Data).Result;

                EnsureRequestSuccess(response);

                return response.Content.ReadAsAsync<TResult>().Result;
            }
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

        /// <summary>
        /// Concatenates the parts with exactly one slash at the join. A base ending "/api/" with
        /// "Users" or "/Users" gives ".../api/Users"; standard relative resolution would send
        /// "/Users" to the host root instead.
        /// </summary>
        public string GetFullRequestURL(string apiRelativePath)
        {
            string fullWebApiPath = "";

            string baseURL = mobj_httpClient.BaseAddress.ToString();

            if (!apiRelativePath.StartsWith("/"))
            {
                apiRelativePath = "/" + apiRelativePath;
            }

            if (baseURL.EndsWith("/"))
            {
                baseURL = baseURL.Substring(0, baseURL.Length - 1);
            }

            fullWebApiPath = baseURL + apiRelativePath;

            return fullWebApiPath;
        }
    }
}
