/*
 * Describes a membership level and its billing settings as plain auto-property classes with no
 * change notification and no validation. A level refers to its billing settings and affiliation
 * codes as sequences.
 */
using System;
using System.Collections.Generic;

namespace TeltaTia
{
    public class WC_MembershipLevel
    {
        public int MembershipLevelId { get; set; }
        public string Name { get; set; }
        /// <summary>
        /// Neither sequence is initialized, so both are null until assigned.
        /// </summary>
        public IEnumerable<WC_MembershipLevelBillingSetting> MembershipLevelBillingSettings { get; set; }
        public IEnumerable<string> AffiliationCodes { get; set; }
        public bool OverrideListingOptions { get; set; }
        /// <summary>
        /// The three overrides are nullable, so null stays distinct from any number.
        /// OverrideListingOptions is a separate flag that the class does not tie to them.
        /// </summary>
        public int? ListingResultsTypeOverride { get; set; }
        public int? ListingDetailTypeOverride { get; set; }
        public int? ListingPositionOverride { get; set; }
        public string ChangedBy { get; set; }
        public DateTime DateCreated { get; set; }
        public DateTime DateChanged { get; set; }
    }

    public class WC_MembershipLevelBillingSetting
    {
        public int MembershipLevelBillingSettingId { get; set; } = 0;

        public int? MembershipLevelId { get; set; }
        public int? RevenueItemNum { get; set; }
        public bool UseARC { get; set; }
        public int? ArcID { get; set; }
        public decimal UnitPrice { get; set; }
        public decimal BasePrice { get; set; }
        public decimal FlatFee { get; set; }
        public bool AnchorMonthUseCurrent { get; set; }
        /// <summary>
        /// AnchorMonth and AnchorDay have no range check, and each UseCurrent flag is an
        /// independent bool beside its number.
        /// </summary>
        public int AnchorMonth { get; set; }
        public bool AnchorDayUseCurrent { get; set; }
        public int AnchorDay { get; set; }
        public int BillingCycle { get; set; }
        public bool AllowPortalArbSubscription { get; set; }
    }
}
