/*
 * Serializable, flat listing record built from auto-properties: identity and contact text,
 * category names, IDs and descriptions, display and link strings, and lists of coupons,
 * affiliations, social media, related organizations, related individuals and custom fields. Unlike
 * the category classes, no setter raises a change notification and no property has an initializer.
 * Strings and lists therefore read null and ints read 0 until a caller fills them.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;

namespace TeltaTia
{
    [Serializable()]
    public class WC_Listing_Optimized : WC_DataStructureBase
    {
        #region Properties

        /// <summary>
        /// ListingID and ProfileID default to 0; nothing here validates them.
        /// </summary>
        public int ListingID { get; set; }

        public int ProfileID { get; set; }

        public string DBAName { get; set; }

        public string DisplayName { get; set; }

        public string DisplayURLName { get; set; }

        public string AddressLine1 { get; set; }

        public string AddressLine2 { get; set; }

        public string City { get; set; }

        public string State { get; set; }

        public string Zip { get; set; }

        public string ZipExt { get; set; }

        public string WorkPhone { get; set; }

        public string HomePhone { get; set; }

        public string Fax { get; set; }

        public string Email { get; set; }

        public string Website { get; set; }

        public string Descr { get; set; }

        public string ShortDescr { get; set; }

        public string ProductsAndServices { get; set; }

        /// <summary>
        /// MC_ProfileID and MC_Name are kept as given; the class neither derives nor checks them.
        /// </summary>
        public int MC_ProfileID { get; set; }

        public string MC_Name { get; set; }

        public string StandardCategory { get; set; }

        /// <summary>
        /// Each category level stores its ID and its name and description text separately, and
        /// nothing keeps the ID and the text in agreement.
        /// </summary>
        public int StandardCategoryID { get; set; }

        public string StandardCategoryDescr { get; set; }

        public string Category { get; set; }

        public int CategoryID { get; set; }

        public string CategoryDescr { get; set; }

        public string SubCategory { get; set; }

        public int SubCategoryID { get; set; }

        public string SubCategoryDescr { get; set; }

        /// <summary>
        /// Left unset, this is default(DateTime), the minimum DateTime value, not the construction
        /// date.
        /// </summary>
        public DateTime MemberSince { get; set; }

        public bool Organization { get; set; }

        public string ResultsListingType { get; set; }

        public string DetailsListingType { get; set; }

        public string MobileListingType { get; set; }

        /// <summary>
        /// Coordinates are kept as strings, so any numeric parsing or range check must happen in
        /// the code that reads them.
        /// </summary>
        public string Latitude { get; set; }

        public string Longitude { get; set; }

        public string Logo { get; set; }

        public string Prefix { get; set; }

        // Related to search criteria entered
        public string Distance { get; set; }

        /// <summary>
        /// RootPath and the link fields are plain strings filled by callers; the class does not
        /// build a link from RootPath itself.
        /// </summary>
        public string RootPath { get; set; }

        public string ListingDetailLink { get; set; }

        public string ListingMapLink { get; set; }

        public string ListingDirectionsLink { get; set; }

        public string StandardCategoryLink { get; set; }

        public string CategoryLink { get; set; }

        public string SubCategoryLink { get; set; }

        public string NewMemberIcon { get; set; }

        public string MemberSinceText { get; set; }

        /// <summary>
        /// Every list property starts null, so a caller must assign a list before adding items, or
        /// an Add call throws NullReferenceException.
        /// </summary>
        public List<WC_Coupon_Optimized> Coupons { get; set; }

        public List<WC_Affiliation_Optimized> Affiliations { get; set; }

        public List<WC_SocialMedia_Optimized> SocialMedia { get; set; }

        public List<WC_RelatedOrganization_Optimized> RelatedOrganization { get; set; }

        public List<WC_RelatedIndividual_Optimized> RelatedIndividuals { get; set; }

        public List<WC_CustomFields_Optimized> CustomFields { get; set; }

        #endregion

    }
}
