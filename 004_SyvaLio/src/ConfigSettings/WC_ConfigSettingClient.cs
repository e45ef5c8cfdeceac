/*
 * Reads configuration settings from the ConfigSettings endpoints. Each call blocks on its HTTP
 * task, passes the response to EnsureRequestSuccess, then blocks again while the body is
 * deserialized. One call fetches the profile selector results grid settings. The other builds a
 * query string from the filled fields of a search object and returns a paged search result.
 */
using System;
using System.Collections.Generic;
using System.Net.Http;
using TeltaTia;

namespace SyvaLio.ConfigSettings
{
    public class WC_ConfigSettingClient : WC_WebServiceClient
    {
        public WC_ProfileSelectorGridSettings GetProfileSelectorResultsGridSettings()
        {
            var responseTask = HttpClient.GetAsync(GetFullRequestURL($"/ConfigSettings/ProfileSelectorResultsGrid"));
            // Reading .Result blocks this thread until the request completes, and failures surface
            // as an AggregateException.
            var response = responseTask.Result;
            EnsureRequestSuccess(response);
            var result = response.Content.ReadAsAsync<WC_ProfileSelectorGridSettings>();
            return result.Result;
        }


        public WC_SearchResult<IEnumerable<ConfigSettingDto>> Search(ConfigSettingSearchDto search)
        {
            string parameters = GetFullRequestURL($"/ConfigSettings");
            // With a null search no query string is appended, so the bare endpoint is requested.
            if (search != null)
            {
                List<string> queryString = new List<string>();
                // Text filters are added only when non-null and are escaped; an empty string still
                // adds a bare "SettingBatch=".
                if (search.SettingBatch != null) queryString.Add(string.Format("SettingBatch={0}", Uri.EscapeDataString(search.SettingBatch)));
                if (search.SettingSubBatch != null) queryString.Add(string.Format("SettingSubBatch={0}", Uri.EscapeDataString(search.SettingSubBatch)));
                if (search.SettingGroup != null) queryString.Add(string.Format("SettingGroup={0}", Uri.EscapeDataString(search.SettingGroup)));
                if (search.SettingSubGroup != null) queryString.Add(string.Format("SettingSubGroup={0}", Uri.EscapeDataString(search.SettingSubGroup)));
                if (search.SettingName != null) queryString.Add(string.Format("SettingName={0}", Uri.EscapeDataString(search.SettingName)));
                if (search.SettingValue != null) queryString.Add(string.Format("SettingValue={0}", Uri.EscapeDataString(search.SettingValue)));
                // These three are added whenever a search is given. Example: SettingName "a b",
                // SettingID 5, page 1, size 20 gives
                // ?SettingName=a%20b&SettingID=5&PageNumber=1&PageSize=20.
                queryString.Add(string.Format("SettingID={0}", search.SettingID));
                queryString.Add(string.Format("PageNumber={0}", search.PageNumber));
                queryString.Add(string.Format("PageSize={0}", search.PageSize));

                parameters += string.Format("?{0}", string.Join("&", queryString.ToArray()));
            }
            var responseTask = HttpClient.GetAsync(parameters);
            var response = responseTask.Result;
            EnsureRequestSuccess(response);
            var result = response.Content.ReadAsAsync<WC_SearchResult<IEnumerable<ConfigSettingDto>>>();
            return result.Result;
        }
    }
}
