/*
 * Reaches certification type records with no route prefix. Get by id, put and delete go to
 * "Certifications/Type/{id}", while paged listing and create go to "Certifications/Types".
 */
using System;
using System.Net.Http;
using TeltaTia;
using SyvaLio;

namespace SyvaLio
{
    public class CertificationTypeClient : EntityModularClient<int, WC_CertificationType>
    {
        public CertificationTypeClient(HttpClient httpClient)
            : base(httpClient, null)
        {
        }

        protected override string BuildEntityUri()
        {
            return BuildEntityUri("Certifications/Type");
        }

        protected override string BuildPluralEntityUri()
        {
            return BuildEntityUri("Certifications/Types");
        }

    }
}
