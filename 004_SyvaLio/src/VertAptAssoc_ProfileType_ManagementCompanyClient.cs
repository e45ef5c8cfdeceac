/*
 * Accesses management-company links of profile types, adding a lookup by profile id to the
 * inherited CRUD methods. ProfileTypeClient builds it with the "ProfileTypes" prefix.
 */
using System.Net.Http;
using System.Net.Http.Headers;
using TeltaTia;
using BelreNo;

namespace SyvaLio
{
    public class VertAptAssoc_ProfileType_ManagementCompanyClient : EntityClient<int, WC_VertAptAssoc_ProfileType_ManagementCompany>
    {
        public VertAptAssoc_ProfileType_ManagementCompanyClient(HttpClient httpClient, string routeEntityPrefix)
            : base(httpClient, routeEntityPrefix)
        {
        }

        public WC_VertAptAssoc_ProfileType_ManagementCompany GetByProfileId(int id)
        {
            // For example, profile id 12 requests
            // "ProfileTypes/VertAptAssoc_ProfileType_ManagementCompanies/GetByProfileId/12".
            HttpResponseMessage profileTypeHousingCategoryResponse = HttpClient.GetAsync(string.Format("{0}/{1}/{2}", BuildEntityUri(), "GetByProfileId", id)).Result;
            EnsureRequestSuccess(profileTypeHousingCategoryResponse);
            return profileTypeHousingCategoryResponse.Content.ReadAsAsync <WC_VertAptAssoc_ProfileType_ManagementCompany>().Result;
        }

        /// <summary>
        /// Overridden because the default name-plus-"s" rule would produce "...ManagementCompanys".
        /// Unlike the base version, it does not call LogRequestIfNecessary.
        /// </summary>
        protected override string BuildEntityUri()
        {
            var entityName = "VertAptAssoc_ProfileType_ManagementCompanies";
            bool hasRouteEntityPrefix = !string.IsNullOrEmpty(RouteEntityPrefix);

            if (hasRouteEntityPrefix)
            {
                return string.Format("{0}/{1}", RouteEntityPrefix, entityName);
            }
            else return string.Format("{0}", entityName);
        }
    }
}
