/*
 * Lists one opportunity source with a description and dates, and keeps the SalesOpportunity rows
 * tied to it in a set that starts empty.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class SalesOpportunitySource : EntityBase
    {
        public SalesOpportunitySource()
        {
            this.SalesOpportunities = new HashSet<SalesOpportunity>();
        }
    
        public int ID { get; set; }
        /// <summary>
        /// Source is text beside an int ID, and SalesOpportunity also stores its Source as a
        /// string.
        /// </summary>
        public string Source { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
    
        public virtual ICollection<SalesOpportunity> SalesOpportunities { get; set; }
    }
}
