/*
 * Describes one payment type: its ledger accounts, accounting package, gateway id and flags for
 * what kind of payment it is, plus each price, sign-up, payment, optional revenue item, unapplied
 * payment and web input that uses it. The constructor starts all seven collections as empty sets,
 * and the AccountingPackage reference starts null.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public partial class PaymentType : EntityBase
    {
        public PaymentType()
        {
            this.EventPrices = new HashSet<EventPrice>();
            this.EventSignUps = new HashSet<EventSignUp>();
            this.InvoicePayments = new HashSet<InvoicePayment>();
            this.PaymentHeaders = new HashSet<PaymentHeader>();
            this.RevenueItemsOptionals = new HashSet<RevenueItemsOptional>();
            this.UnappliedPayments = new HashSet<UnappliedPayment>();
            this.WebInputs = new HashSet<WebInput>();
        }
    
        public int PaymentTypeID { get; set; }
        /// <summary>
        /// Suffixed because a member may not share its enclosing type's name.
        /// </summary>
        public string PaymentType1 { get; set; }
        public string Descr { get; set; }
        public string GLAccountNum { get; set; }
        public string NormalBalance { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public string DebitAccount { get; set; }
        public string CreditAccount { get; set; }
        /// <summary>
        /// Each flag is a nullable bool, so it can be true, false or unset; this class does not
        /// stop several of them, such as CashType and CheckType, being true at once.
        /// </summary>
        public Nullable<bool> CashBasis { get; set; }
        public Nullable<bool> CreditCardType { get; set; }
        public Nullable<int> AccountingPackageID { get; set; }
        /// <summary>
        /// A plain id with no navigation reference on this class.
        /// </summary>
        public Nullable<int> CCGatewayID { get; set; }
        public Nullable<bool> CashType { get; set; }
        public Nullable<bool> CheckType { get; set; }
        public Nullable<bool> ACHType { get; set; }
    
        public virtual AccountingPackage AccountingPackage { get; set; }
        public virtual ICollection<EventPrice> EventPrices { get; set; }
        public virtual ICollection<EventSignUp> EventSignUps { get; set; }
        public virtual ICollection<InvoicePayment> InvoicePayments { get; set; }
        public virtual ICollection<PaymentHeader> PaymentHeaders { get; set; }
        public virtual ICollection<RevenueItemsOptional> RevenueItemsOptionals { get; set; }
        public virtual ICollection<UnappliedPayment> UnappliedPayments { get; set; }
        public virtual ICollection<WebInput> WebInputs { get; set; }
    }
}
