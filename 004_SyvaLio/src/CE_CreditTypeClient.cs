/*
 * Gives typed access to credit-type records: get by id, put and delete use "CE_CreditType/{id}",
 * while paged listing and create use "CE_CreditTypes".
 */
using TeltaTia;
using SyvaLio;
using System.Net.Http;

namespace SyvaLio
{
    public class CE_CreditTypeClient : EntityModularClient<int, WC_CE_CreditType>
    {
        public CE_CreditTypeClient(HttpClient httpClient)
            : base(httpClient, null)
        {
        }

        protected override string BuildEntityUri()
        {
            return BuildEntityUri("CE_CreditType");
        }

        protected override string BuildPluralEntityUri()
        {
            return BuildEntityUri("CE_CreditTypes");
        }

    }
}
