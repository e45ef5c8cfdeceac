/*
 * Defines a listing category with names, keywords, industry codes and an optional expiry. It
 * gathers the listings, subcategories and web inputs that belong to it, in collections the
 * constructor creates empty.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class ListingCategory : EntityBase
    {
        /// <summary>
        /// Starting each collection as an empty HashSet lets listings, subcategories and web inputs
        /// be added without a null check.
        /// </summary>
        public ListingCategory()
        {
            this.Listings = new HashSet<Listing>();
            this.ListingSubCategories = new HashSet<ListingSubCategory>();
            this.WebInputs = new HashSet<WebInput>();
        }
    
        /// <summary>
        /// CategoryID is the non-nullable key and reads 0 until set.
        /// </summary>
        public int CategoryID { get; set; }
        public string Category { get; set; }
        public string Descr { get; set; }
        public string Keywords { get; set; }
        public string SICCode { get; set; }
        public string NAICSCode { get; set; }
        public string OtherCode1 { get; set; }
        public string OtherCode2 { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
        public string RedirectToURL { get; set; }
        /// <summary>
        /// Expires and DateExpires are independent, and nothing here compares DateExpires with the
        /// current date.
        /// </summary>
        public Nullable<bool> Expires { get; set; }
        public Nullable<System.DateTime> DateExpires { get; set; }
        /// <summary>
        /// StandardCategoryID is a nullable int with no reference in this class.
        /// </summary>
        public Nullable<int> StandardCategoryID { get; set; }
    
        public virtual ICollection<Listing> Listings { get; set; }
        public virtual ICollection<ListingSubCategory> ListingSubCategories { get; set; }
        public virtual ICollection<WebInput> WebInputs { get; set; }
    }
}
