/*
 * Reads profile benefits from the "ProfileBenefits" route, which serves as both the singular and
 * the plural path.
 */
using System;
using System.Collections.Generic;
using System.Net.Http;
using TeltaTia;
using SyvaLio;

namespace SyvaLio
{
    public class ProfileBenefitClient : EntityModularClient<int, WC_CertificationActivity>
    {
        public ProfileBenefitClient(HttpClient httpClient)
            : base(httpClient, null)
        {
        }

        protected override string BuildEntityUri()
        {
            return BuildEntityUri("ProfileBenefits");
        }

        protected override string BuildPluralEntityUri()
        {
            return BuildEntityUri("ProfileBenefits");
        }

        /// <summary>
        /// Fetches one profile's benefits in a single request. Id 7 with active true gives
        /// "ProfileBenefits?ProfileIds=7&amp;Active=True&amp;PageNumber=0&amp;PageSize=0", since
        /// string.Format writes booleans as True or False. A failed status throws
        /// InvalidOperationException with the body; on success only the inner Result collection is
        /// returned.
        /// </summary>
        public IEnumerable<WC_ProfileBenefit> Get(int id, bool active)
        {
            string url = string.Format("ProfileBenefits?ProfileIds={0}&Active={1}&PageNumber=0&PageSize=0", id, active);
            HttpResponseMessage notificationGroupResponse = HttpClient.GetAsync(url).Result;

            if (!notificationGroupResponse.IsSuccessStatusCode)
            {
                throw new InvalidOperationException(notificationGroupResponse.Content.ReadAsStringAsync().Result);
            }

            var searchResults = notificationGroupResponse.Content.ReadAsAsync<WC_SearchResult<IEnumerable<WC_ProfileBenefit>>>().Result;

            return searchResults.Result;
        }

    }
   

}
