/*
 * Wraps two Civic service calls: a GET keyed by an address that returns untyped data, and a POST
 * that sends an email together with profile ids.
 */
using System;
using System.Collections.Generic;
using TeltaTia;

namespace SyvaLio.Civic
{
    public class CivicClient : WC_WebServiceClient
    {
        public object GetCivicData(string address)
        {
            // Escaping keeps spaces, commas or '&' in the address from breaking the query, e.g. "1
            // Main St" becomes "1%20Main%20St".
            string civicApiString = $"Civic?address={Uri.EscapeDataString(address)}";
            var civicData = Get<object>(civicApiString);

            return civicData;
        }

        public void UpdateCivicData(string email, List<int> profileIds)
        {
            var request = new { Email = email, ProfileIds = profileIds };

            string updateCivicDataString = $"Civic";
            Post<Object>(updateCivicDataString, request);
        }
    }
}
