/*
 * Reaches profile certification type records. Id-based get, put and delete use
 * "Profiles/Certifications/Type/{id}", while paged listing and create use
 * "Profiles/Certifications/Types".
 */
using System;
using System.Net.Http;
using TeltaTia;
using SyvaLio;

namespace SyvaLio
{
    public class ProfileCertificationTypeClient : EntityModularClient<int, WC_ProfileCertificationType>
    {
        public ProfileCertificationTypeClient(HttpClient httpClient)
            : base(httpClient, null)
        {
        }

        protected override string BuildEntityUri()
        {
            return BuildEntityUri("Profiles/Certifications/Type");
        }

        protected override string BuildPluralEntityUri()
        {
            return BuildEntityUri("Profiles/Certifications/Types");
        }

    }
}
