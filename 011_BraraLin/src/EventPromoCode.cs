/*
 * Ties a PromoCode to an event. Its EventPricePromoCodes collection lists the prices the code is
 * enabled for.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class EventPromoCode : EntityBase
    {
        /// <summary>
        /// The collection starts empty so that price links can be added at once.
        /// </summary>
        public EventPromoCode()
        {
            this.EventPricePromoCodes = new HashSet<EventPricePromoCode>();
        }
    
        public int EventPromoCodeID { get; set; }
        /// <summary>
        /// Unlike most keys in these classes, EventID is a non-nullable int, so it reads 0 until it
        /// is set.
        /// </summary>
        public int EventID { get; set; }
        public Nullable<int> PromoCodeID { get; set; }
    
        public virtual EventList EventList { get; set; }
        public virtual ICollection<EventPricePromoCode> EventPricePromoCodes { get; set; }
        public virtual PromoCode PromoCode { get; set; }
    }
}
