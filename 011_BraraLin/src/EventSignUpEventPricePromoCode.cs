/*
 * Records that one sign-up used one price promo code, and can link the Adjustment that came from
 * it. All three keys are nullable, and each has a matching reference.
 */
namespace BraraLin
{
    using System;
    
    public class EventSignUpEventPricePromoCode : EntityBase
    {
        public int EventSignUpEventPricePromoCodeID { get; set; }
        public Nullable<int> EventSignUpID { get; set; }
        public Nullable<int> EventPricePromoCodeID { get; set; }
        public Nullable<int> AdjustmentID { get; set; }
    
        public virtual Adjustment Adjustment { get; set; }
        public virtual EventPricePromoCode EventPricePromoCode { get; set; }
        public virtual EventSignUp EventSignUp { get; set; }
    }
}
