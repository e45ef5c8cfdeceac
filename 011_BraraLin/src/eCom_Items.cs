/*
 * Catalog item row holding display text, image and link URLs, a price, restriction flags and
 * messages, StartDate and EndDate, inventory settings and download settings. Apart from ItemID,
 * its number, flag and date columns are nullable. The constructor creates each of its eight child
 * collections as an empty HashSet. Single references point to a category, a profile, a revenue
 * item and web content.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public partial class eCom_Items : EntityBase
    {
        /// <summary>
        /// Creating every collection here lets code add options, categories or inventory rows to a
        /// new item before it is tracked, without null checks.
        /// </summary>
        public eCom_Items()
        {
            this.eCom_ItemAffCodes = new HashSet<eCom_ItemAffCodes>();
            this.eCom_ItemCategory = new HashSet<eCom_ItemCategory>();
            this.eCom_ItemInventory = new HashSet<eCom_ItemInventory>();
            this.eCom_ItemOptions = new HashSet<eCom_ItemOptions>();
            this.eCom_ItemOptionTypes = new HashSet<eCom_ItemOptionTypes>();
            this.eCom_ItemShippingOption = new HashSet<eCom_ItemShippingOption>();
            this.eCom_ItemShippingTypes = new HashSet<eCom_ItemShippingTypes>();
            this.eCom_ItemTypeCustomFieldItemValue = new HashSet<eCom_ItemTypeCustomFieldItemValue>();
        }
    
        public int ItemID { get; set; }
        public Nullable<bool> Inactive { get; set; }
        public Nullable<int> ItemTypeID { get; set; }
        public Nullable<int> CategoryID { get; set; }
        public string Title { get; set; }
        public string Descr { get; set; }
        public Nullable<int> SortOrder { get; set; }
        public Nullable<double> Price { get; set; }
        public string InfoURL { get; set; }
        public string IconURL { get; set; }
        public string ImageURL { get; set; }
        public string ImageLink { get; set; }
        public string SmallImageURL { get; set; }
        public string SmallImageLink { get; set; }
        public Nullable<bool> SalesTax { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
        public Nullable<bool> RestrictForMembersOnly { get; set; }
        public Nullable<bool> RestrictForAffiliations { get; set; }
        public Nullable<bool> Expires { get; set; }
        /// <summary>
        /// Like the other nullable DateTime columns, these stay null when unset. A set value
        /// outside the SQL Server datetime range is clamped by DataContext before saving.
        /// </summary>
        public Nullable<System.DateTime> StartDate { get; set; }
        public Nullable<System.DateTime> EndDate { get; set; }
        public Nullable<bool> ShowAsTeaserIfRestricted { get; set; }
        public string TeaserMessage { get; set; }
        public string RestrictedMessage { get; set; }
        public Nullable<int> ItemNum { get; set; }
        public Nullable<int> ItemNum_SalesTax { get; set; }
        public Nullable<bool> ShippingAllowDownload { get; set; }
        public Nullable<int> ContentID { get; set; }
        /// <summary>
        /// This class puts no range check on this value, so zero or negative values are stored as
        /// given.
        /// </summary>
        public Nullable<int> DownloadAccessDays { get; set; }
        public string Keywords { get; set; }
        /// <summary>
        /// Only a flag; quantities are held in the eCom_ItemInventory rows of the collection below.
        /// </summary>
        public Nullable<bool> LimitedInventory { get; set; }
        public string UnitOfMeasure { get; set; }
        public Nullable<int> MinOrder { get; set; }
        /// <summary>
        /// Sits beside the Profile reference. If EntityKeyHelper reports it as a foreign key,
        /// Insert and Update turn a 0 here into null.
        /// </summary>
        public Nullable<int> ProfileID { get; set; }
    
        public virtual eCom_Categories eCom_Categories { get; set; }
        public virtual ICollection<eCom_ItemAffCodes> eCom_ItemAffCodes { get; set; }
        public virtual ICollection<eCom_ItemCategory> eCom_ItemCategory { get; set; }
        public virtual ICollection<eCom_ItemInventory> eCom_ItemInventory { get; set; }
        public virtual ICollection<eCom_ItemOptions> eCom_ItemOptions { get; set; }
        public virtual ICollection<eCom_ItemOptionTypes> eCom_ItemOptionTypes { get; set; }
        public virtual Profile Profile { get; set; }
        /// <summary>
        /// RevenueItem and WebContent are single references that the constructor does not set, so
        /// they are null on a new instance until assigned or loaded.
        /// </summary>
        public virtual RevenueItem RevenueItem { get; set; }
        public virtual WebContent WebContent { get; set; }
        public virtual ICollection<eCom_ItemShippingOption> eCom_ItemShippingOption { get; set; }
        public virtual ICollection<eCom_ItemShippingTypes> eCom_ItemShippingTypes { get; set; }
        public virtual ICollection<eCom_ItemTypeCustomFieldItemValue> eCom_ItemTypeCustomFieldItemValue { get; set; }
    }
}
