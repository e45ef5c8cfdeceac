using System;

namespace TeltaTia.Revenue
{
    /// <summary>
    /// An optional revenue item that an invoice line item brought along
    /// (WC_InvoiceLineItem.InvoiceLineItemOptionalRevenueItems).
    /// </summary>
    [Serializable]
    public class WC_InvoiceLineItemOptionalRevenueItem : WC_DataStructureBase
    {
    }
}
