using System.Collections.Generic;
using TeltaTia;

namespace SyvaLio.Revenue
{
    /// <summary>
    /// The optional revenue items that an invoice's payment can act on, with the item number that
    /// triggers them.
    /// </summary>
    public class WC_OptionalRevenueItemsAvailable : List<WC_OptionalRevenueItem>
    {
        public string Trigger { get; set; }
    }

    /// <summary>
    /// Invoices and the optional revenue items that modify them, on the "Revenue" routes.
    /// </summary>
    public class WC_RevenueClient : WC_WebServiceClient
    {
        public WC_RevenueClient() { }
        public WC_RevenueClient(System.Net.Http.HttpClient httpClient) : base(httpClient) { }

        public WC_Invoice GetInvoice(int invoiceNum)
        {
            return Get<WC_Invoice>("Revenue/Invoices/" + invoiceNum);
        }

        public WC_Invoice GetInvoiceAndInvoicePayments(int invoiceNum)
        {
            return Get<WC_Invoice>("Revenue/Invoices/" + invoiceNum + "/Payments");
        }

        public List<WC_OptionalRevenueItem> GetInvoiceModificationOptionalRevenueItems()
        {
            return Get<List<WC_OptionalRevenueItem>>("Revenue/OptionalRevenueItems/InvoiceModification");
        }

        public WC_OptionalRevenueItemsAvailable GetOptionalRevenueItemsAvailableForInvoice(int invoiceNum)
        {
            return Get<WC_OptionalRevenueItemsAvailable>("Revenue/Invoices/" + invoiceNum + "/OptionalRevenueItems");
        }

        public WC_Invoice GetOptionalRevenueItemModifiedInvoice(WC_Invoice invoice, List<WC_OptionalRevenueItemSetting> settings)
        {
            return Post<object, WC_Invoice>("Revenue/Invoices/" + invoice.InvoiceNum + "/OptionalRevenueItems/Modify", new { Invoice = invoice, Settings = settings });
        }

        public void UpdateInvoice(WC_Invoice invoice, bool updateLineItems)
        {
            Put("Revenue/Invoices/" + invoice.InvoiceNum + "?updateLineItems=" + updateLineItems, invoice);
        }

        /// <summary>
        /// Schedules the optional revenue item modifications of the invoices; the service reports
        /// completion by e-mail.
        /// </summary>
        public void ProcessOptionalRevenueItems(List<int> invoiceNumbers)
        {
            Post("Revenue/Invoices/OptionalRevenueItems/Process", invoiceNumbers);
        }

        public void UpdateInvoiceAndPayments(WC_Invoice invoice)
        {
            Put("Revenue/Invoices/" + invoice.InvoiceNum + "/Payments", invoice);
        }
    }
}
