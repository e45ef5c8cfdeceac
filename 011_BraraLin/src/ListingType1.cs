/*
 * Describes one listing type and two separate sets of Listing objects tied to it. The constructor
 * starts both sets empty, so neither is null on a new instance, and adding to one never touches
 * the other.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public partial class ListingType : EntityBase
    {
        public ListingType()
        {
            this.Listings = new HashSet<Listing>();
            this.Listings1 = new HashSet<Listing>();
        }
    
        public int ListingTypeID { get; set; }
        /// <summary>
        /// Suffixed because a member may not share the name of its enclosing type.
        /// </summary>
        public string ListingType1 { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
        public string CssClass_Listing { get; set; }
        public string CssClass_Detail { get; set; }
    
        public virtual ICollection<Listing> Listings { get; set; }
        public virtual ICollection<Listing> Listings1 { get; set; }
    }
}
