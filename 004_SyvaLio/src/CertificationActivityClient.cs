/*
 * Reaches certification activity records with no route prefix. Get by id, put and delete go to
 * "Certifications/Activity/{id}", while paged listing and create go to
 * "Certifications/Activities".
 */
using System.Net.Http;
using TeltaTia;
using SyvaLio;

namespace SyvaLio
{
    public class CertificationActivityClient : EntityModularClient<int, WC_CertificationActivity>
    {
        public CertificationActivityClient(HttpClient httpClient)
            : base(httpClient, null)
        {
        }

        protected override string BuildEntityUri()
        {
            return BuildEntityUri("Certifications/Activity");
        }

        protected override string BuildPluralEntityUri()
        {
            return BuildEntityUri("Certifications/Activities");
        }
    }
}
