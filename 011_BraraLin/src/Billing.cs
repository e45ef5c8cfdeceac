/*
 * Describes one recurring billing setup for a profile and revenue item. It holds anchor date
 * parts, quantity and price fields, a billing cycle, service-period and apply-date days, expiry
 * and inactive flags, and separate BT and ST name-and-address blocks. The line items and member
 * activities that refer to it sit in two collections, which start empty.
 */
using System;
using System.Collections.Generic;

namespace BraraLin
{
    public class Billing:EntityBase
    {
        public Billing()
        {
            this.InvoiceLineItems = new HashSet<InvoiceLineItem>();
            this.MemberActivities = new HashSet<MemberActivity>();

        }

        public int BillingID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        /// <summary>
        /// AnchorMonth, AnchorDay and StartingYear are three nullable ints rather than one date, so
        /// nothing here checks that they form a real date; month 2 with day 30 is accepted.
        /// </summary>
        public Nullable<int> AnchorMonth { get; set; }
        public Nullable<int> AnchorDay { get; set; }
        public Nullable<int> StartingYear { get; set; }
        /// <summary>
        /// The name RevenueItem is taken by this string, so the reference to the RevenueItem type
        /// is named RevenueItem1.
        /// </summary>
        public string RevenueItem { get; set; }
        public Nullable<int> ItemNum { get; set; }
        /// <summary>
        /// Quantity and the price fields are nullable doubles, so any money computed from them
        /// carries floating-point rounding and must handle null.
        /// </summary>
        public Nullable<double> Quantity { get; set; }
        public Nullable<double> UnitPrice { get; set; }
        public Nullable<double> BasePrice { get; set; }
        public Nullable<double> FlatFee { get; set; }
        /// <summary>
        /// BillingCycle is free text, and nothing in this class ties AmountPerCycle or YearlyAmount
        /// to it.
        /// </summary>
        public string BillingCycle { get; set; }
        public Nullable<double> AmountPerCycle { get; set; }
        public Nullable<double> YearlyAmount { get; set; }
        public string Notes { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
        public Nullable<int> SoldBy { get; set; }
        public Nullable<bool> Taxable { get; set; }
        public string Descr { get; set; }
        public string Options { get; set; }
        public string Attention { get; set; }
        public Nullable<bool> InvoiceSeparately { get; set; }
        public Nullable<bool> BillManually { get; set; }
        /// <summary>
        /// These day fields are nullable ints with no range limits in this class.
        /// </summary>
        public Nullable<int> ServicePeriod_StartPeriodDay { get; set; }
        public Nullable<int> ServicePeriod_EndPeriodDay { get; set; }
        public Nullable<int> ApplyDateDay { get; set; }
        public Nullable<bool> Inactive { get; set; }
        public Nullable<System.DateTime> DateInactive { get; set; }
        /// <summary>
        /// BillingExpires and BillingExpireDate are set independently, so one may be present
        /// without the other.
        /// </summary>
        public Nullable<bool> BillingExpires { get; set; }
        public Nullable<System.DateTime> BillingExpireDate { get; set; }
        public string Contract { get; set; }
        public Nullable<double> FairShare { get; set; }
        public Nullable<int> PledgeID { get; set; }
        /// <summary>
        /// The BT and ST fields form two separate blocks, each with the same seven parts: name, two
        /// address lines, city, state, zip and zip extension.
        /// </summary>
        public string BTName { get; set; }
        public string BTAddress1 { get; set; }
        public string BTAddress2 { get; set; }
        public string BTCity { get; set; }
        public string BTState { get; set; }
        public string BTZip { get; set; }
        public string BTZipExt { get; set; }
        public string STName { get; set; }
        public string STAddress1 { get; set; }
        public string STAddress2 { get; set; }
        public string STCity { get; set; }
        public string STState { get; set; }
        public string STZip { get; set; }
        public string STZipExt { get; set; }
        public Nullable<int> CommunicateWithProfileID { get; set; }
        /// <summary>
        /// IsARB and ARBID are separate fields, and nothing here requires an ARBID when IsARB is
        /// true.
        /// </summary>
        public Nullable<bool> IsARB { get; set; }
        public Nullable<int> ARBID { get; set; }
        public Nullable<double> PreTaxAmount { get; set; }
        public Nullable<double> TaxAmount { get; set; }
    
        public virtual Profile Profile { get; set; }
        public virtual RevenueItem RevenueItem1 { get; set; }
        public virtual ICollection<InvoiceLineItem> InvoiceLineItems { get; set; }
        public virtual ICollection<MemberActivity> MemberActivities { get; set; }
    }
}
