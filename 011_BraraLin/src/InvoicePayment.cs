/*
 * Records one payment applied to an invoice or to one of its line items. It carries the amount,
 * dates, method, posting state and card fields, and can link a payment header, an unapplied
 * payment, a profile and a payment source. The constructor creates empty adjustment and
 * transaction collections. Every key is nullable, so a payment can exist without any invoice link.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class InvoicePayment : EntityBase
    {
        /// <summary>
        /// Empty sets let adjustments and transactions be attached to a new payment at once.
        /// </summary>
        public InvoicePayment()
        {
            this.Adjustments = new HashSet<Adjustment>();
            this.Transactions = new HashSet<Transaction>();
        }
    
        /// <summary>
        /// PaymentID is the non-nullable key and reads 0 until set.
        /// </summary>
        public int PaymentID { get; set; }
        public Nullable<int> PaymentHeaderID { get; set; }
        /// <summary>
        /// InvoiceNumber and InvoiceLineItemID are separate optional links, and neither is checked
        /// against the other here.
        /// </summary>
        public Nullable<int> InvoiceNumber { get; set; }
        public Nullable<int> InvoiceLineItemID { get; set; }
        public Nullable<int> AppliedFromUnappliedPaymentID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        public Nullable<System.DateTime> PaymentDate { get; set; }
        public Nullable<System.DateTime> ApplyDate { get; set; }
        public Nullable<int> PaymentTypeID { get; set; }
        /// <summary>
        /// PaymentType here is a string, so the reference of the same type carries the name
        /// PaymentType1, because C# does not allow two members with one name. PaymentSource and
        /// PaymentSource1 follow the same pattern.
        /// </summary>
        public string PaymentType { get; set; }
        /// <summary>
        /// Amount is a nullable double, and nothing here compares it with the invoice or line item
        /// total.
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
        public string PaymentSource { get; set; }
        public string CC_CreditCardNum { get; set; }
        /// <summary>
        /// CC_ValidThrough is held as a single string, not as the separate month and year ints that
        /// EventSignUp uses.
        /// </summary>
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
        public string PostedBy { get; set; }
    
        public virtual ICollection<Adjustment> Adjustments { get; set; }
        public virtual Invoice Invoice { get; set; }
        public virtual InvoiceLineItem InvoiceLineItem { get; set; }
        public virtual PaymentHeader PaymentHeader { get; set; }
        public virtual PaymentSource PaymentSource1 { get; set; }
        public virtual PaymentType PaymentType1 { get; set; }
        public virtual Profile Profile { get; set; }
        public virtual UnappliedPayment UnappliedPayment { get; set; }
        public virtual ICollection<Transaction> Transactions { get; set; }
    }
}
