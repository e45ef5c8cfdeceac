/*
 * Enables one event promo code for one event price. The sign-up link records that applied it are
 * gathered in a collection that starts empty.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class EventPricePromoCode : EntityBase
    {
        /// <summary>
        /// Starting with an empty set lets callers add sign-up links without a null check.
        /// </summary>
        public EventPricePromoCode()
        {
            this.EventSignUpEventPricePromoCodes = new HashSet<EventSignUpEventPricePromoCode>();
        }
    
        public int EventPricePromoCodeID { get; set; }
        public Nullable<int> EventPriceID { get; set; }
        public Nullable<int> EventPromoCodeID { get; set; }
        /// <summary>
        /// Being nullable, Enabled has three states, and a test written as Enabled == true treats
        /// null the same as false.
        /// </summary>
        public Nullable<bool> Enabled { get; set; }
    
        public virtual EventPrice EventPrice { get; set; }
        public virtual EventPromoCode EventPromoCode { get; set; }
        public virtual ICollection<EventSignUpEventPricePromoCode> EventSignUpEventPricePromoCodes { get; set; }
    }
}
