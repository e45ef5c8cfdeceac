/*
 * Holds an unapplied payment with its amount, dates, references, posting state and card billing
 * details. It links to the profile, payment type and payment source, and to the adjustments,
 * invoice payments and ledger transactions that refer to it. The constructor gives the three
 * collections empty sets, so they are never null on a fresh object.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class UnappliedPayment : EntityBase
    {
        public UnappliedPayment()
        {
            this.Adjustments = new HashSet<Adjustment>();
            this.InvoicePayments = new HashSet<InvoicePayment>();
            this.Transactions = new HashSet<Transaction>();
        }
    
        public int UnappliedPaymentID { get; set; }
        public Nullable<int> InvoiceNumber { get; set; }
        public Nullable<int> ProfileID { get; set; }
        /// <summary>
        /// AppliedToPaymentID is a nullable int, and null means no target payment is stored.
        /// </summary>
        public Nullable<int> AppliedToPaymentID { get; set; }
        public Nullable<System.DateTime> PaymentDate { get; set; }
        public Nullable<System.DateTime> ApplyDate { get; set; }
        public Nullable<int> PaymentTypeID { get; set; }
        /// <summary>
        /// The string PaymentType sits beside the PaymentType1 navigation and the nullable
        /// PaymentTypeID, and nothing here keeps the three in step.
        /// </summary>
        public string PaymentType { get; set; }
        public Nullable<double> Amount { get; set; }
        public string Refno { get; set; }
        public string CheckNum { get; set; }
        public string Notes { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
        /// <summary>
        /// Posted, DatePosted and PostedBy are separate fields, and setting one does not set the
        /// others.
        /// </summary>
        public Nullable<bool> Posted { get; set; }
        public Nullable<System.DateTime> DatePosted { get; set; }
        public string Batch_Creation { get; set; }
        public string Batch_Posting { get; set; }
        public string PaymentSource { get; set; }
        /// <summary>
        /// Card details are plain strings, and this class applies no formatting or checks to them.
        /// </summary>
        public string CC_CreditCardNum { get; set; }
        public string CC_ValidThrough { get; set; }
        public string CC_NameOnCard { get; set; }
        public string CC_BillingAddress1 { get; set; }
        public string CC_BillingAddress2 { get; set; }
        public string CC_BillingCity { get; set; }
        public string CC_BillingState { get; set; }
        public string CC_BillingZip { get; set; }
        public string CC_BillingZipExt { get; set; }
        public string CC_Pin { get; set; }
        public string CC_PhoneNum { get; set; }
        public string PostedBy { get; set; }
    
        public virtual ICollection<Adjustment> Adjustments { get; set; }
        public virtual ICollection<InvoicePayment> InvoicePayments { get; set; }
        public virtual PaymentSource PaymentSource1 { get; set; }
        public virtual PaymentType PaymentType1 { get; set; }
        public virtual Profile Profile { get; set; }
        public virtual ICollection<Transaction> Transactions { get; set; }
    }
}
