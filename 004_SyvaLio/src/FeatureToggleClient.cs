/*
 * Asks the service whether a named beta feature is on, escaping the name so it stays one query
 * value.
 */
using System;

namespace SyvaLio
{
    public class FeatureToggleClient : WC_WebServiceClient
    {
        public bool HasFeature(string featureName)
        {
            string url = "Config/HasBetaFeature?Name=" + Uri.EscapeDataString(featureName);
            return Get<bool>(url);
        }
    }
}
