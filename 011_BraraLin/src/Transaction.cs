/*
 * Records one ledger entry with apply, entry and posting dates, an account, debit and credit
 * amounts, and optional links to the invoice line item, payment, payment header, adjustment,
 * unapplied payment or accounting package it came from.
 */
namespace BraraLin
{
    using System;
    
    public class Transaction : EntityBase
    {
        public int TransactionID { get; set; }
        public Nullable<System.DateTime> ApplyDate { get; set; }
        public Nullable<System.DateTime> EntryDate { get; set; }
        public Nullable<System.DateTime> DatePosted { get; set; }
        public string Account { get; set; }
        public string Descr { get; set; }
        public string ChangedBy { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        /// <summary>
        /// Each source id is nullable, so any mix of them may be set, or none at all.
        /// </summary>
        public Nullable<int> LineItemID { get; set; }
        public Nullable<int> PaymentID { get; set; }
        public Nullable<int> PaymentHeaderID { get; set; }
        public Nullable<int> AdjustmentID { get; set; }
        public Nullable<int> UnappliedPaymentID { get; set; }
        public string OriginalTranCode { get; set; }
        public string Batch_Posting { get; set; }
        /// <summary>
        /// DebitAmount and CreditAmount are separate nullable doubles; both, one or neither may
        /// hold a value, and readers must treat null apart from zero.
        /// </summary>
        public Nullable<double> DebitAmount { get; set; }
        public Nullable<double> CreditAmount { get; set; }
        public Nullable<int> AccountingPackageID { get; set; }
        public Nullable<bool> DefRevRecog { get; set; }
        public string ClassType { get; set; }
    
        public virtual AccountingPackage AccountingPackage { get; set; }
        public virtual Adjustment Adjustment { get; set; }
        public virtual InvoiceLineItem InvoiceLineItem { get; set; }
        public virtual InvoicePayment InvoicePayment { get; set; }
        public virtual PaymentHeader PaymentHeader { get; set; }
        public virtual UnappliedPayment UnappliedPayment { get; set; }
    }
}
