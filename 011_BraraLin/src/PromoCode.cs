/*
 * Defines a promotional code with a discount, a use limit and an optional start and end window,
 * and keeps its EventPromoCode rows in a set that starts empty.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class PromoCode : EntityBase
    {
        public PromoCode()
        {
            this.EventPromoCodes = new HashSet<EventPromoCode>();
        }
    
        public int PromoCodeID { get; set; }
        public string Name { get; set; }
        public string Code { get; set; }
        /// <summary>
        /// DiscountType is a byte? whose values this class does not define, while Discount is a
        /// decimal.
        /// </summary>
        public Nullable<byte> DiscountType { get; set; }
        public Nullable<decimal> Discount { get; set; }
        public Nullable<int> MaxUses { get; set; }
        public Nullable<bool> StartsNow { get; set; }
        public Nullable<bool> Expires { get; set; }
        /// <summary>
        /// Dates and times are split: StartDate and EndDate are DateTime?, while StartTime and
        /// EndTime are strings, so combining them means parsing the strings.
        /// </summary>
        public Nullable<System.DateTime> StartDate { get; set; }
        public string StartTime { get; set; }
        public Nullable<System.DateTime> EndDate { get; set; }
        public string EndTime { get; set; }
    
        public virtual ICollection<EventPromoCode> EventPromoCodes { get; set; }
    }
}
