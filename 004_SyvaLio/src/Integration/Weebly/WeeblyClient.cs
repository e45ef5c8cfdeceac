/*
 * Wraps four read-only GET calls to the service's Weebly routes. Each method returns whatever the
 * inherited Get helper deserializes, with no checks of its own. The calls fetch a login link (with
 * or without a named setting batch), whether Weebly settings exist, and the list of setting batch
 * names.
 */
using System.Collections.Generic;

namespace SyvaLio.Integration.Weebly
{
    public class WeeblyClient : WC_WebServiceClient
    {
        public string GetLoginLink()
        {
            var controller = "Weebly/LoginLink";
            var result = Get<string>(controller);
            return result;
        }
        public string GetLoginLink(string settingBatch)
        {
            var controller = "Weebly/LoginLink?settingBatch=" + settingBatch;
            var result = Get<string>(controller);
            return result;
        }

        public bool HasWeeblySettings()
        {
            var controller = "Weebly/HasWeebly";
            var result = Get<bool>(controller);
            return result;
        }

        public IEnumerable<string> GetWeeblySettingBatchNames()
        {
            var controller = "Weebly/BatchSettings";
            var result = Get<IEnumerable<string>>(controller);
            return result;
        }
    }
}
