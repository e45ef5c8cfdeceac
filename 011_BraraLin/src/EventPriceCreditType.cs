/*
 * Grants a number of credits of one CE_CreditType to an event price. Credits is a nullable double,
 * IRSProgramNumber is kept as text, and each key has a matching reference.
 */
namespace BraraLin
{
    using System;
    
    public class EventPriceCreditType : EntityBase
    {
        public int EventPriceCreditTypeID { get; set; }
        public Nullable<int> CECreditTypeID { get; set; }
        public Nullable<int> EventPriceID { get; set; }
        public Nullable<double> Credits { get; set; }
        public string IRSProgramNumber { get; set; }
    
        public virtual CE_CreditType CE_CreditType { get; set; }
        public virtual EventPrice EventPrice { get; set; }
    }
}
