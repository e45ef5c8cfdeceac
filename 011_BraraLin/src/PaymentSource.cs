/*
 * Names one payment source, keyed by its string, and gathers the invoice payments, payment headers
 * and unapplied payments that use it; all three sets start empty.
 */
namespace BraraLin
{
    using System.Collections.Generic;
    
    public partial class PaymentSource : EntityBase
    {
        public PaymentSource()
        {
            this.InvoicePayments = new HashSet<InvoicePayment>();
            this.PaymentHeaders = new HashSet<PaymentHeader>();
            this.UnappliedPayments = new HashSet<UnappliedPayment>();
        }
    
        /// <summary>
        /// Suffixed because a member may not share its enclosing type's name.
        /// </summary>
        public string PaymentSource1 { get; set; }
        public string Descr { get; set; }
    
        public virtual ICollection<InvoicePayment> InvoicePayments { get; set; }
        public virtual ICollection<PaymentHeader> PaymentHeaders { get; set; }
        public virtual ICollection<UnappliedPayment> UnappliedPayments { get; set; }
    }
}
