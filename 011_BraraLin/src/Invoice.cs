/*
 * Holds an invoice header: bill-to and ship-to addresses, terms, discount, tax, shipping and total
 * amounts, and posting and sending state. It also holds collections of adjustments, line items and
 * payments. The constructor creates these three collections empty. None of the amounts is computed
 * here; every figure is stored as given, so totals and balances depend on whoever sets them.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class Invoice : EntityBase
    {
        /// <summary>
        /// Empty sets let callers add line items, payments and adjustments to a new invoice without
        /// a null check.
        /// </summary>
        public Invoice()
        {
            this.Adjustments = new HashSet<Adjustment>();
            this.InvoiceLineItems = new HashSet<InvoiceLineItem>();
            this.InvoicePayments = new HashSet<InvoicePayment>();
        }
    
        /// <summary>
        /// InvoiceNum is the non-nullable key and reads 0 on a new instance.
        /// </summary>
        public int InvoiceNum { get; set; }
        public Nullable<System.DateTime> InvoiceDate { get; set; }
        /// <summary>
        /// AmountPaid and TotalCost are stored separately, and no balance is derived from them.
        /// Because they are nullable doubles, TotalCost 100.0 minus AmountPaid null gives null.
        /// </summary>
        public Nullable<double> AmountPaid { get; set; }
        public Nullable<int> ProfileID { get; set; }
        /// <summary>
        /// The bill-to and ship-to addresses are independent sets of strings, and neither is copied
        /// from the other or from Profile here.
        /// </summary>
        public string BillToName { get; set; }
        public string BillToAddress1 { get; set; }
        public string BillToAddress2 { get; set; }
        public string BillToCity { get; set; }
        public string BillToState { get; set; }
        public string BillToZip { get; set; }
        public string BillToZipExt { get; set; }
        public string ShipToName { get; set; }
        public string ShipToAddress1 { get; set; }
        public string ShipToAddress2 { get; set; }
        public string ShipToCity { get; set; }
        public string ShipToState { get; set; }
        public string ShipToZip { get; set; }
        public string ShipToZipExt { get; set; }
        public string Attention { get; set; }
        public Nullable<System.DateTime> DateDue { get; set; }
        public string Terms { get; set; }
        public string PO { get; set; }
        public string Rep { get; set; }
        public string ShipVia { get; set; }
        /// <summary>
        /// DiscountType and TaxType are free strings beside their nullable amounts, and nothing
        /// here applies the discount or tax to TotalCost.
        /// </summary>
        public string DiscountType { get; set; }
        public Nullable<double> DiscountAmount { get; set; }
        public string TaxType { get; set; }
        public Nullable<double> TaxAmount { get; set; }
        public Nullable<double> ShippingCost { get; set; }
        public Nullable<double> TotalCost { get; set; }
        public string ReferenceNum { get; set; }
        public string Memo { get; set; }
        public string CustComments { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
        /// <summary>
        /// Posted, DatePosted, PostedBy and the Batch_ strings are set independently, so this class
        /// does not enforce a date when Posted is true.
        /// </summary>
        public Nullable<bool> Posted { get; set; }
        public Nullable<System.DateTime> DatePosted { get; set; }
        public string Batch_Creation { get; set; }
        public string Batch_Posting { get; set; }
        public Nullable<bool> InvoiceSent { get; set; }
        public Nullable<System.DateTime> DateSent { get; set; }
        public string SentBy { get; set; }
        /// <summary>
        /// CollectionRep is a nullable int, while Rep is a string.
        /// </summary>
        public Nullable<int> CollectionRep { get; set; }
        public string PostedBy { get; set; }
        public Nullable<int> CommunicateWithProfileID { get; set; }
        /// <summary>
        /// These display flags are nullable bools, so unset differs from false.
        /// </summary>
        public Nullable<bool> ShowMessage { get; set; }
        public Nullable<bool> ShowPayLink { get; set; }
        public Nullable<bool> DisableAccess { get; set; }
        public string NotificationMessage { get; set; }
        public string TrackingNumber { get; set; }
        public Nullable<System.DateTime> EstimatedCollectionDate { get; set; }
    
        public virtual ICollection<Adjustment> Adjustments { get; set; }
        public virtual Profile Profile { get; set; }
        public virtual ICollection<InvoiceLineItem> InvoiceLineItems { get; set; }
        public virtual ICollection<InvoicePayment> InvoicePayments { get; set; }
    }
}
