using System.Collections.Generic;
using System.Net.Http;
using System.Net.Http.Headers;
using TeltaTia;
using BelreNo;

namespace SyvaLio
{
    /// <summary>
    /// CRUD client for optional revenue items, which are online donations attached to invoices.
    /// </summary>
    public class WC_OptionalRevenueItemsClient : WC_WebServiceClient
    {

		public WC_OptionalRevenueItem Get(int id)
        {
			return Get<WC_OptionalRevenueItem>("RevenueItems/OptionalRevenueItems/" + id);
		}

        public int Insert(WC_OptionalRevenueItem Entity)
        {
			return Post<WC_OptionalRevenueItem, int>("RevenueItems/OptionalRevenueItems", Entity);
		}

        public void Update(WC_OptionalRevenueItem Entity)
        {
			// The route id comes from Entity.ID, so the entity must already carry its key.
			Put("RevenueItems/OptionalRevenueItems/" + Entity.ID, Entity);
		}

        public void Delete(int id)
        {
			Delete("RevenueItems/OptionalRevenueItems/" + id);
		}

	    /// <summary>
	    /// Returns whether or not there are RevenueItemOptional Revenue Items (Online Donations) that have been changed.  Allows you to see if the amounts can be edited
	    /// </summary>
	    /// <param name="invoiceNum"></param>
	    /// <param name="allowHidden"></param>
	    /// <returns></returns>
        public bool CanInvoicePaymentsHaveOptionalRevenueItemModifications(int invoiceNum, bool allowHidden = false)
	    {
		    // The dictionary is serialized as a JSON object with keys "InvoiceNum" and
		    // "AllowHidden". Those key names must match what the server binds.
		    var param = new Dictionary<string, object>();
			param.Add("InvoiceNum", invoiceNum);
		    param.Add("AllowHidden", allowHidden);
		    return Post<object, bool>("RevenueItems/OptionalRevenueItems/CanInvoicePaymentsHaveOptionalRevenueItemModifications", param);

	    }

    }
}
