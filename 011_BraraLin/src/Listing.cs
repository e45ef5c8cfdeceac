/*
 * Holds a directory listing for a profile: display name, contact data, address, category, and many
 * appearance and visibility settings. It can link an Entity, a category, a subcategory and listing
 * types. The constructor creates an empty SocialMedias set. All values are stored as given, and
 * nothing here applies the Show flags or the appearance settings.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class Listing : EntityBase
    {
        /// <summary>
        /// An empty set lets social media entries be added to a new listing without a null check.
        /// </summary>
        public Listing()
        {
            this.SocialMedias = new HashSet<SocialMedia>();
        }
    
        public int ListingID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        /// <summary>
        /// CategoryID and SubCategoryID pair with the ListingCategory and ListingSubCategory
        /// references, which are set independently.
        /// </summary>
        public Nullable<int> CategoryID { get; set; }
        public Nullable<int> SubCategoryID { get; set; }
        public string DisplayName { get; set; }
        public string Website { get; set; }
        public string Email { get; set; }
        public string Descr { get; set; }
        /// <summary>
        /// Expires and DateExpires are stored separately, so this class enforces no date when
        /// Expires is true.
        /// </summary>
        public Nullable<bool> Expires { get; set; }
        public string Keywords { get; set; }
        public Nullable<bool> WebListing { get; set; }
        public Nullable<bool> PrintListing { get; set; }
        public Nullable<bool> PrimaryListing { get; set; }
        public Nullable<bool> Active { get; set; }
        public string Directions { get; set; }
        public string Address1 { get; set; }
        public string Address2 { get; set; }
        public string City { get; set; }
        public string State { get; set; }
        public string Zip { get; set; }
        public string ZipExt { get; set; }
        public Nullable<int> SoldBy { get; set; }
        public string ChangedBy { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string BusinessLogo { get; set; }
        public string ListingPrefix { get; set; }
        /// <summary>
        /// DefaultAppearance sits beside the colour, border and font fields, and nothing here
        /// decides which of them take effect.
        /// </summary>
        public Nullable<bool> DefaultAppearance { get; set; }
        public string ColorHighLightBox { get; set; }
        public string ColorFont { get; set; }
        public string ColorBorder { get; set; }
        public Nullable<int> BorderSize { get; set; }
        public string FontStyle { get; set; }
        public Nullable<int> FontSize { get; set; }
        /// <summary>
        /// Each Show flag is a nullable bool, so unset differs from false, and a test written as
        /// ShowMap == true treats unset as hidden.
        /// </summary>
        public Nullable<bool> ShowMap { get; set; }
        public Nullable<bool> ShowAddress { get; set; }
        public Nullable<bool> ShowPhone { get; set; }
        public Nullable<bool> ShowFax { get; set; }
        public Nullable<bool> ShowBusDescr { get; set; }
        public Nullable<bool> ShowWebsite { get; set; }
        public Nullable<bool> ShowEmail { get; set; }
        /// <summary>
        /// Longitude and Latitude are strings, and no numeric parsing or range check happens here.
        /// </summary>
        public string Longitude { get; set; }
        public string Latitude { get; set; }
        public string MapURL { get; set; }
        public string ListingNotes { get; set; }
        public string HTMLOverride { get; set; }
        public string WebsiteRedirect { get; set; }
        public Nullable<System.DateTime> DateExpires { get; set; }
        public string Phone { get; set; }
        public string Phone2 { get; set; }
        public string Fax { get; set; }
        public string Rep { get; set; }
        public Nullable<bool> OverrideProfileSettings { get; set; }
        public Nullable<bool> OverrideSystemPreferences { get; set; }
        /// <summary>
        /// RotateOrder is a nullable int with no range check here.
        /// </summary>
        public Nullable<int> RotateOrder { get; set; }
        public Nullable<int> EntityID { get; set; }
        /// <summary>
        /// Three listing type ids are stored, but there are only two ListingType references,
        /// ListingType and ListingType1, and this class does not say which id each one follows.
        /// </summary>
        public Nullable<int> ListingTypeID { get; set; }
        public string ShortDescr { get; set; }
        public string ProductsAndServices { get; set; }
        public Nullable<int> DetailsListingTypeID { get; set; }
        public Nullable<int> MobileAppListingTypeID { get; set; }
    
        public virtual Entity Entity { get; set; }
        public virtual ListingCategory ListingCategory { get; set; }
        public virtual ListingType ListingType { get; set; }
        public virtual ListingSubCategory ListingSubCategory { get; set; }
        public virtual ListingType ListingType1 { get; set; }
        public virtual Profile Profile { get; set; }
        public virtual ICollection<SocialMedia> SocialMedias { get; set; }
    }
}
