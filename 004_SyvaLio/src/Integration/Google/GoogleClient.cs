/*
 * Fetches the geocoding API key from the service's Google endpoint and returns it as a string.
 */
namespace SyvaLio.Integration.Google
{
    public class GoogleClient : WC_WebServiceClient
    {
        public string GetGeocodingApiKey()
        {
            string apiKeyGeocodingAudit = $"Google/Geocoding/ApiKey";
            string geocodingApiKey = Get<string>(apiKeyGeocodingAudit);

            return geocodingApiKey;
        }
    }
}
