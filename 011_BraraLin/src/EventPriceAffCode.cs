/*
 * Attaches one AffCode string to an event price, through both the nullable EventPriceID and the
 * EventPrice reference.
 */
namespace BraraLin
{
    using System;
    
    public class EventPriceAffCode : EntityBase
    {
        public int ID { get; set; }
        public Nullable<int> EventPriceID { get; set; }
        public string AffCode { get; set; }
    
        public virtual EventPrice EventPrice { get; set; }
    }
}
