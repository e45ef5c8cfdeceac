/*
 * Lists one lost reason with a description and dates, and keeps the SalesOpportunity rows tied to
 * it in a set that starts empty.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class SalesOpportunityLostReason : EntityBase
    {
        public SalesOpportunityLostReason()
        {
            this.SalesOpportunities = new HashSet<SalesOpportunity>();
        }
    
        public int ID { get; set; }
        /// <summary>
        /// LostReason text sits beside an int ID, while SalesOpportunity stores its lost reason as
        /// a string.
        /// </summary>
        public string LostReason { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
    
        public virtual ICollection<SalesOpportunity> SalesOpportunities { get; set; }
    }
}
