/*
 * Reaches certification activity source records through the shared entity plumbing. Id-based get,
 * put and delete use "Certifications/Activities/Source/{id}", while paged listing and create use
 * "Certifications/Activities/Sources".
 */
using System.Net.Http;
using TeltaTia;
using SyvaLio;

namespace SyvaLio
{
    public class CertificationActivitySourceClient : EntityModularClient<int, WC_CertificationActivitySource>
    {
        public CertificationActivitySourceClient(HttpClient httpClient)
            : base(httpClient, null)
        {
        }


        protected override string BuildEntityUri()
        {
            return BuildEntityUri("Certifications/Activities/Source");
        }

        protected override string BuildPluralEntityUri()
        {
            return BuildEntityUri("Certifications/Activities/Sources");
        }
    }
}
