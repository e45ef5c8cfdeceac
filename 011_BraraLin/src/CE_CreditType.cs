/*
 * Defines a CE credit type with an optional accreditation cycle length in months. It lists the
 * event price and custom registration value records that refer to it, and both lists start empty.
 */
using System;
using System.Collections.Generic;

namespace BraraLin
{
    public class CE_CreditType:EntityBase
    {
        public CE_CreditType()
        {
            this.EventCustomRegFieldAvailValuesCreditTypes = new HashSet<EventCustomRegFieldAvailValuesCreditType>();
            this.EventPriceCreditTypes = new HashSet<EventPriceCreditType>();

        }

        public int CECreditTypeID { get; set; }
        public string CECreditType { get; set; }
        public string Descr { get; set; }
        /// <summary>
        /// Nullable, so null means no cycle length is set, which is apart from a value of zero.
        /// </summary>
        public Nullable<int> AccreditationCycleMonths { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public string ChangedBy { get; set; }
    
        public virtual ICollection<EventCustomRegFieldAvailValuesCreditType> EventCustomRegFieldAvailValuesCreditTypes { get; set; }
        public virtual ICollection<EventPriceCreditType> EventPriceCreditTypes { get; set; }
    }
}
