/*
 * Triggers Informz interest syncs under the unprefixed "Informz" route, passing a notify address
 * escaped in the query string. Both methods post JSON and raise EnsureRequestSuccess's Exception
 * on any non-success status.
 */
using System;
using System.Net.Http;
using TeltaTia;
using SyvaLio;

namespace SyvaLio
{
    public class InformzClient : EntityClient<int, WC_Profile>
    {
        public InformzClient(HttpClient httpClient)
            : base(httpClient, null)
        {
        }

        public void StartManualSync(string notifyEmail, ManualSyncConfigDto config)
        {
            // Blank or whitespace-only addresses also throw ArgumentNullException, and no request
            // is sent.
            if (string.IsNullOrWhiteSpace(notifyEmail)) throw new ArgumentNullException("notifyEmail", "notifyEmail is required");
            if (config == null) throw new ArgumentNullException("config", "config is required");

            // For example, an address with "+" or "@" is percent-encoded, so it arrives as a
            // single notifyEmail value.
            var url = string.Format("{0}/Interests/Manual?notifyEmail={1}", BuildEntityUri("Informz"), Uri.EscapeDataString(notifyEmail));
            HttpResponseMessage response = HttpClient.PostAsJsonAsync(url, config).Result;
            EnsureRequestSuccess(response);
        }

        public void ScheduleDailySync(string notifyEmail)
        {
            if (string.IsNullOrWhiteSpace(notifyEmail)) throw new ArgumentNullException("notifyEmail", "notifyEmail is required");
            var url = string.Format("{0}/ScheduleDailySync?notifyEmail={1}", BuildEntityUri("Informz"), Uri.EscapeDataString(notifyEmail));
            // The body is only an empty string serialized as JSON.
            HttpResponseMessage response = HttpClient.PostAsJsonAsync(url, "").Result;
            EnsureRequestSuccess(response);
        }
    }
}
