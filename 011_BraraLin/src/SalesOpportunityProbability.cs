/*
 * Lists one probability value with a description and dates, and keeps the SalesOpportunity rows
 * tied to it in a set that starts empty.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class SalesOpportunityProbability : EntityBase
    {
        public SalesOpportunityProbability()
        {
            this.SalesOpportunities = new HashSet<SalesOpportunity>();
        }
    
        public int ID { get; set; }
        /// <summary>
        /// Probability is text beside an int ID, and SalesOpportunity also stores its Probability
        /// as a string.
        /// </summary>
        public string Probability { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
    
        public virtual ICollection<SalesOpportunity> SalesOpportunities { get; set; }
    }
}
