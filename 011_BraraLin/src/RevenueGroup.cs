/*
 * Groups revenue items under a name and description, with change-tracking fields, and keeps the
 * RevenueItem rows assigned to it.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class RevenueGroup : EntityBase
    {
        public RevenueGroup()
        {
            this.RevenueItems = new HashSet<RevenueItem>();
        }
    
        public int RevenueGroupID { get; set; }
        /// <summary>
        /// RevenueGroup1 holds the group's name, because C# forbids a member named after its class.
        /// </summary>
        public string RevenueGroup1 { get; set; }
        public string Descr { get; set; }
        public string ChangedBy { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
    
        public virtual ICollection<RevenueItem> RevenueItems { get; set; }
    }
}
