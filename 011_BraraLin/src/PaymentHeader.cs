/*
 * Holds one payment: who paid, when, how much, by which type and source, its posting state and
 * card billing details. The constructor starts the invoice-payment and transaction sets empty,
 * while the profile, payment type and payment source references start null until assigned. Posted,
 * DatePosted, PostedBy and Batch_Posting are plain settable fields, so changing one of them does
 * not change the others in this class.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public partial class PaymentHeader : EntityBase
    {
        public PaymentHeader()
        {
            this.InvoicePayments = new HashSet<InvoicePayment>();
            this.Transactions = new HashSet<Transaction>();
        }
    
        public int PaymentHeaderID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        public Nullable<System.DateTime> PaymentDate { get; set; }
        public Nullable<System.DateTime> ApplyDate { get; set; }
        public Nullable<int> PaymentTypeID { get; set; }
        /// <summary>
        /// Nullable, so an amount of null stays distinct from an amount of 0.
        /// </summary>
        public Nullable<double> Amount { get; set; }
        public string Refno { get; set; }
        public string CheckNum { get; set; }
        public string Notes { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
        public Nullable<bool> Posted { get; set; }
        public Nullable<System.DateTime> DatePosted { get; set; }
        public string Batch_Creation { get; set; }
        public string Batch_Posting { get; set; }
        /// <summary>
        /// String value kept beside the PaymentSource1 reference, which carries the suffix because
        /// this name is already taken.
        /// </summary>
        public string PaymentSource { get; set; }
        /// <summary>
        /// The card fields are plain strings with no format check in this class.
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
        public string CC_PIN { get; set; }
        public string CC_PhoneNum { get; set; }
        public string CC_TypeOfCard { get; set; }
        public string PostedBy { get; set; }
    
        public virtual ICollection<InvoicePayment> InvoicePayments { get; set; }
        public virtual PaymentSource PaymentSource1 { get; set; }
        public virtual PaymentType PaymentType { get; set; }
        public virtual Profile Profile { get; set; }
        public virtual ICollection<Transaction> Transactions { get; set; }
    }
}
