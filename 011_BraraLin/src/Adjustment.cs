/*
 * Records one adjustment amount against a profile, with posting and batch details and optional
 * links to an invoice, line item, payment, unapplied payment and adjustment type. Most of these
 * links are kept twice, as a nullable ID and as a reference property, for example ProfileID with
 * Profile and PaymentID with InvoicePayment. The constructor starts the promo-code and transaction
 * collections empty.
 */
using System;
using System.Collections.Generic;

namespace BraraLin
{
    public class Adjustment:EntityBase
    {
        public Adjustment()
        {
            this.EventSignUpEventPricePromoCodes = new HashSet<EventSignUpEventPricePromoCode>();
            this.Transactions = new HashSet<Transaction>();

        }

        public int AdjustmentID { get; set; }
        /// <summary>
        /// The amount is a nullable double, so totals over adjustments must handle null and carry
        /// binary floating-point rounding.
        /// </summary>
        public Nullable<double> AdjustmentAmount { get; set; }
        public Nullable<System.DateTime> AdjustmentDate { get; set; }
        public Nullable<System.DateTime> ApplyDate { get; set; }
        public string Descr { get; set; }
        public Nullable<int> ProfileID { get; set; }
        public string ReferenceNum { get; set; }
        public Nullable<int> InvoiceNum { get; set; }
        public Nullable<int> InvoiceLineItemID { get; set; }
        public Nullable<int> PaymentID { get; set; }
        public Nullable<int> UnappliedPaymentID { get; set; }
        public Nullable<int> AdjustmentTypeID { get; set; }
        /// <summary>
        /// This string sits beside the numeric AdjustmentTypeID and the AdjustmentType1 reference,
        /// and the class does nothing to keep the three in step.
        /// </summary>
        public string AdjustmentType { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
        public string GLAccount { get; set; }
        /// <summary>
        /// Posted, DatePosted, Batch_Posting and PostedBy are separate nullable fields that this
        /// class never sets together.
        /// </summary>
        public Nullable<bool> Posted { get; set; }
        public Nullable<System.DateTime> DatePosted { get; set; }
        public string Batch_Creation { get; set; }
        public string Batch_Posting { get; set; }
        public string PostedBy { get; set; }
    
        /// <summary>
        /// Two references of type Adjustment, neither with a matching ID property in this class.
        /// </summary>
        public virtual Adjustment Adjustments1 { get; set; }
        public virtual Adjustment Adjustment1 { get; set; }
        public virtual AdjustmentType AdjustmentType1 { get; set; }
        public virtual Invoice Invoice { get; set; }
        public virtual InvoiceLineItem InvoiceLineItem { get; set; }
        public virtual InvoicePayment InvoicePayment { get; set; }
        public virtual Profile Profile { get; set; }
        public virtual UnappliedPayment UnappliedPayment { get; set; }
        public virtual ICollection<EventSignUpEventPricePromoCode> EventSignUpEventPricePromoCodes { get; set; }
        public virtual ICollection<Transaction> Transactions { get; set; }
    }
}
