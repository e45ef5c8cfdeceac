/*
 * Abstracts the HTTP calls the client makes. ContentType, Accept and AddHeader set request
 * headers. Each verb has a string overload, and the generic overloads take a request body of type
 * T and return a typed result.
 */
using Newtonsoft.Json;
using Belbenix.Integration.Bigcommerce.JsonConverters;

namespace Belbenix.Integration.Bigcommerce.HttpClient
{
    public interface IBigcommerceHttpClient
    {
        string ContentType { get; set; }
        string Accept { get; set; }

        void AddHeader(string name, string value);
        string Get(string url);
        T Get<T>(string url);
        string Post(string url);
        string Post<T>(string url, T postObject);
        /// <summary>
        /// Post&lt;T, T2&gt; and Put&lt;T, T2&gt; send a T body and return a T2, so the request and
        /// response types can differ.
        /// </summary>
        T2 Post<T, T2>(string url, T postObject);
        string Put(string url);
        string Put<T>(string url, T putObject);
        T2 Put<T, T2>(string url, T putObject);
        string Delete(string url);
    }
}
