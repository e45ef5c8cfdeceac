/*
 * Describes one listing subcategory with an optional parent category and the listings and web
 * inputs linked to it. The constructor gives both collections empty sets, so callers can add to
 * them at once, while the ListingCategory reference starts null until something assigns it.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public partial class ListingSubCategory : EntityBase
    {
        public ListingSubCategory()
        {
            this.Listings = new HashSet<Listing>();
            this.WebInputs = new HashSet<WebInput>();
        }
    
        public int SubCategoryID { get; set; }
        /// <summary>
        /// Nullable, so a subcategory can exist with no parent category id at all.
        /// </summary>
        public Nullable<int> CategoryID { get; set; }
        public string SubCategory { get; set; }
        public string Keywords { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
        public string RedirectToURL { get; set; }
        public Nullable<bool> Expires { get; set; }
        public Nullable<System.DateTime> DateExpires { get; set; }
    
        public virtual ICollection<Listing> Listings { get; set; }
        public virtual ListingCategory ListingCategory { get; set; }
        public virtual ICollection<WebInput> WebInputs { get; set; }
    }
}
