namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    /// <summary>
    /// Holds one line of an invoice, with price, quantity and amount fields, posting state and
    /// commission. It has optional keys to a sign-up, billing, sales opportunity and others. The
    /// constructor creates empty adjustment, payment and transaction collections. The line item
    /// stores its figures without computing them, so Amount, UnitPrice and Quantity can disagree.
    /// </summary>
    public class InvoiceLineItem : EntityBase
    {
        /// <summary>
        /// Empty sets let payments, adjustments and transactions be attached to a new line item
        /// without a null check.
        /// </summary>
        public InvoiceLineItem()
        {
            this.Adjustments = new HashSet<Adjustment>();
            this.InvoicePayments = new HashSet<InvoicePayment>();
            this.Transactions = new HashSet<Transaction>();
        }
    
        /// <summary>
        /// LineItemID is the non-nullable key and reads 0 until set.
        /// </summary>
        public int LineItemID { get; set; }
        /// <summary>
        /// InvoiceNum pairs with the Invoice reference, and the two are not kept in step by this
        /// class.
        /// </summary>
        public Nullable<int> InvoiceNum { get; set; }
        public string Item { get; set; }
        public Nullable<int> ItemNum { get; set; }
        /// <summary>
        /// For example, a line with UnitPrice 25.0 and Quantity 2 does not get Amount 50.0 here.
        /// Amount holds only what a caller stored, and a null operand in nullable arithmetic gives
        /// null.
        /// </summary>
        public Nullable<double> UnitPrice { get; set; }
        public Nullable<double> Quantity { get; set; }
        public Nullable<double> BasePrice { get; set; }
        public Nullable<double> FlatFee { get; set; }
        public string Descr { get; set; }
        public Nullable<double> Amount { get; set; }
        public Nullable<bool> Taxable { get; set; }
        public string Options { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
        public Nullable<int> SoldBy { get; set; }
        public Nullable<System.DateTime> ApplyDate { get; set; }
        public Nullable<System.DateTime> ServicePeriod_StartPeriod { get; set; }
        public Nullable<System.DateTime> ServicePeriod_EndPeriod { get; set; }
        /// <summary>
        /// CommissionPercent and CommissionAmount are both stored, and neither is derived from the
        /// other here.
        /// </summary>
        public Nullable<double> CommissionPercent { get; set; }
        public Nullable<double> CommissionAmount { get; set; }
        public Nullable<int> EventSignUpID { get; set; }
        public Nullable<int> BillingID { get; set; }
        /// <summary>
        /// PledgeID, ProjectID and eCommerceItemID have no matching reference in this class.
        /// BillingID, EventSignUpID and InvoiceNum do have one.
        /// </summary>
        public Nullable<int> PledgeID { get; set; }
        public Nullable<int> ProjectID { get; set; }
        public Nullable<int> eCommerceItemID { get; set; }
        public Nullable<bool> Posted { get; set; }
        public Nullable<System.DateTime> DatePosted { get; set; }
        public string Batch_Creation { get; set; }
        public string Batch_Posting { get; set; }
        public string PostedBy { get; set; }
        public Nullable<int> SalesID { get; set; }
        /// <summary>
        /// Nothing in this class turns this id into an object.
        /// </summary>
        public Nullable<int> TaxAppliedToLineItemID { get; set; }
    
        public virtual ICollection<Adjustment> Adjustments { get; set; }
        public virtual Billing Billing { get; set; }
        public virtual EventSignUp EventSignUp { get; set; }
        public virtual Invoice Invoice { get; set; }
        public virtual RevenueItem RevenueItem { get; set; }
        public virtual SalesOpportunity SalesOpportunity { get; set; }
        public virtual ICollection<InvoicePayment> InvoicePayments { get; set; }
        public virtual ICollection<Transaction> Transactions { get; set; }
    }
}
