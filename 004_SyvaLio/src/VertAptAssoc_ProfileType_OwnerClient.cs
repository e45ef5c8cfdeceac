/*
 * Accesses owner links of profile types with the inherited CRUD methods plus a lookup by profile
 * id. With no route override, default naming gives "VertAptAssoc_ProfileType_Owners", which
 * ProfileTypeClient's prefix turns into "ProfileTypes/VertAptAssoc_ProfileType_Owners".
 */
using System.Net.Http;
using System.Net.Http.Headers;
using TeltaTia;
using WC_VertAptAssoc_ProfileType_Owner = WelviNo.WC_VertAptAssoc_ProfileType_Owner;
using BelreNo;

namespace SyvaLio
{
    public class VertAptAssoc_ProfileType_OwnerClient : EntityClient<int, WC_VertAptAssoc_ProfileType_Owner>
    {
        public VertAptAssoc_ProfileType_OwnerClient(HttpClient httpClient, string routeEntityPrefix)
            : base(httpClient, routeEntityPrefix)
        {
        }

        public WC_VertAptAssoc_ProfileType_Owner GetByProfileId(int id)
        {
            // Requests "{route}/GetByProfileId/{id}", e.g.
            // ".../VertAptAssoc_ProfileType_Owners/GetByProfileId/12".
            HttpResponseMessage profileTypeHousingCategoryResponse = HttpClient.GetAsync(string.Format("{0}/{1}/{2}", BuildEntityUri(), "GetByProfileId", id)).Result;
            EnsureRequestSuccess(profileTypeHousingCategoryResponse);
            return profileTypeHousingCategoryResponse.Content.ReadAsAsync<WC_VertAptAssoc_ProfileType_Owner>().Result;
        }
    }
}
