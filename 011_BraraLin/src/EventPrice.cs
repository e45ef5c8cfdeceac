/*
 * Holds the data for one priced item of an event as plain properties, with no logic of its own:
 * scalar columns, keys to related records, and navigation properties that point at those records.
 * The constructor fills all six collection properties with empty sets, so a new instance can take
 * related items at once. Every other property starts at its type's default: references start null,
 * nullable values start null, and EventPriceID starts at 0.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class EventPrice : EntityBase
    {
        /// <summary>
        /// Each collection starts as an empty HashSet, so callers can Add to it without a null
        /// check. A set stores a repeated reference only once.
        /// </summary>
        public EventPrice()
        {
            this.EventCustomRegFields = new HashSet<EventCustomRegField>();
            this.EventPriceAffCodes = new HashSet<EventPriceAffCode>();
            this.EventPriceCreditTypes = new HashSet<EventPriceCreditType>();
            this.EventPricePromoCodes = new HashSet<EventPricePromoCode>();
            this.EventSignUps = new HashSet<EventSignUp>();
            this.EventSponsors = new HashSet<EventSponsor>();
        }
    
        /// <summary>
        /// This is the only non-nullable numeric column here, so it reads 0 on a new instance. The
        /// other columns use Nullable so that null stays distinct from zero.
        /// </summary>
        public int EventPriceID { get; set; }
        /// <summary>
        /// The numeric key and the EventList reference are separate properties, and setting one
        /// does not change the other in this class.
        /// </summary>
        public Nullable<int> EventID { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public Nullable<int> ItemNum { get; set; }
        /// <summary>
        /// The prices are nullable doubles, and C# lifted arithmetic turns any null operand into a
        /// null result. For example, UnitPrice 25.0 plus FlatFee null gives null, not 25.0.
        /// </summary>
        public Nullable<double> UnitPrice { get; set; }
        public Nullable<double> BasePrice { get; set; }
        public Nullable<double> FlatFee { get; set; }
        public string Descr { get; set; }
        public Nullable<int> AttendeesForItem { get; set; }
        public Nullable<bool> Taxable { get; set; }
        public Nullable<bool> IsPublic { get; set; }
        public Nullable<bool> IsSponsorShip { get; set; }
        public Nullable<int> MaxItemsAvail { get; set; }
        public Nullable<System.DateTime> InvoiceDateDue { get; set; }
        public Nullable<int> SurveyID { get; set; }
        public Nullable<int> AttachSurveyTo { get; set; }
        public Nullable<bool> MembersOnly { get; set; }
        public Nullable<bool> RestrictForAffiliations { get; set; }
        public Nullable<bool> Expires { get; set; }
        public Nullable<System.DateTime> StartDate { get; set; }
        public Nullable<System.DateTime> EndDate { get; set; }
        public Nullable<bool> ShowAsTeaserifRestricted { get; set; }
        public string TeaserMessage { get; set; }
        public string RestrictedMessage { get; set; }
        /// <summary>
        /// Both member and non-member prices are stored, but nothing in this class chooses between
        /// them or reads HasMemberPricing.
        /// </summary>
        public Nullable<double> MemberPrice { get; set; }
        public Nullable<double> NonMemberPrice { get; set; }
        public Nullable<bool> AllowRelateProfileMemberPrice { get; set; }
        public Nullable<bool> HasSale { get; set; }
        public Nullable<System.DateTime> SaleStartDate { get; set; }
        public Nullable<System.DateTime> SaleEndDate { get; set; }
        public Nullable<int> DisplayOrder { get; set; }
        public Nullable<bool> HasMemberPricing { get; set; }
        public Nullable<int> PaymentTypeID { get; set; }
        /// <summary>
        /// The times are free strings, unlike StartDate and EndDate, and nothing here parses them
        /// or checks them against each other.
        /// </summary>
        public string StartTime { get; set; }
        public string EndTime { get; set; }
        public Nullable<int> EventItemTypeId { get; set; }
        public Nullable<bool> CreateSponsorIfSponsorType { get; set; }
    
        public virtual ICollection<EventCustomRegField> EventCustomRegFields { get; set; }
        public virtual EventItemType EventItemType { get; set; }
        public virtual EventList EventList { get; set; }
        /// <summary>
        /// These are two references to other EventPrice instances, and no scalar property in this
        /// class is tied to either of them.
        /// </summary>
        public virtual EventPrice EventPrice1 { get; set; }
        public virtual EventPrice EventPrice2 { get; set; }
        public virtual PaymentType PaymentType { get; set; }
        public virtual RevenueItem RevenueItem { get; set; }
        public virtual ICollection<EventPriceAffCode> EventPriceAffCodes { get; set; }
        public virtual ICollection<EventPriceCreditType> EventPriceCreditTypes { get; set; }
        public virtual ICollection<EventPricePromoCode> EventPricePromoCodes { get; set; }
        public virtual ICollection<EventSignUp> EventSignUps { get; set; }
        public virtual ICollection<EventSponsor> EventSponsors { get; set; }
    }
}
