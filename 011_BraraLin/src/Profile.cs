/*
 * Holds one profile, with name fields for both an organization and a person plus contact,
 * classification, billing and login values, and serves as the hub that most other records point
 * back to. The constructor gives each of its 45 collection properties an empty HashSet, so code
 * can add related records to a new profile without null checks; the single ProfileType reference
 * is left null. Many values exist twice, once as a flat field here and once in a related
 * collection, such as Address1 beside ProfileAddresses or Email beside ProfileEmailAddresses, and
 * nothing in this class keeps the two in step.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public partial class Profile : EntityBase
    {
        /// <summary>
        /// Each set uses the default equality of its element type, so whether two related records
        /// count as duplicates depends on how that type defines Equals and GetHashCode. Every
        /// setter is public, so a caller can later replace any of these sets, even with null; the
        /// empty-set state is only certain right after construction.
        /// </summary>
        public Profile()
        {
            this.Adjustments = new HashSet<Adjustment>();
            this.AffProes = new HashSet<AffPro>();
            this.Billings = new HashSet<Billing>();
            this.CommitteeMeetingAttendees = new HashSet<CommitteeMeetingAttendee>();
            this.CommitteeMembers = new HashSet<CommitteeMember>();
            this.Contacts = new HashSet<Contact>();
            this.eCom_Items = new HashSet<eCom_Items>();
            this.Entities = new HashSet<Entity>();
            this.EntityRelations = new HashSet<EntityRelation>();
            this.EventAttendees = new HashSet<EventAttendee>();
            this.EventCustomRegFieldResponses = new HashSet<EventCustomRegFieldRespons>();
            this.EventLists = new HashSet<EventList>();
            this.EventSignUps = new HashSet<EventSignUp>();
            this.EventSponsors = new HashSet<EventSponsor>();
            this.Invoices = new HashSet<Invoice>();
            this.InvoicePayments = new HashSet<InvoicePayment>();
            this.Listings = new HashSet<Listing>();
            this.Members = new HashSet<Member>();
            this.MemberActivities = new HashSet<MemberActivity>();
            this.PaymentHeaders = new HashSet<PaymentHeader>();
            this.ProfileAddresses = new HashSet<ProfileAddress>();
            this.ProfileCertificationTypes = new HashSet<ProfileCertificationType>();
            this.ProfileCustomFields = new HashSet<ProfileCustomField>();
            this.ProfileEmailAddresses = new HashSet<ProfileEmailAddress>();
            this.ProfileImages = new HashSet<ProfileImage>();
            this.ProfileNotes = new HashSet<ProfileNote>();
            this.ProfilePermissions = new HashSet<ProfilePermission>();
            // A second, separate set of ProfilePermission that starts empty on its own and shares
            // no items with ProfilePermissions.
            this.ProfilePermissions1 = new HashSet<ProfilePermission>();
            this.ProfilePhones = new HashSet<ProfilePhone>();
            this.ProfileRelations = new HashSet<ProfileRelation>();
            // Likewise a second ProfileRelation set, independent of ProfileRelations.
            this.ProfileRelations1 = new HashSet<ProfileRelation>();
            this.ProfileURLs = new HashSet<ProfileURL>();
            this.ProfileWidgets = new HashSet<ProfileWidget>();
            this.RevenueItemsOptionalProfileSettings = new HashSet<RevenueItemsOptionalProfileSetting>();
            this.SalesOpportunities = new HashSet<SalesOpportunity>();
            this.SalesOpportunityHistories = new HashSet<SalesOpportunityHistory>();
            this.SocialMedias = new HashSet<SocialMedia>();
            this.Tasks = new HashSet<Task>();
            this.UnappliedPayments = new HashSet<UnappliedPayment>();
            this.Users = new HashSet<User>();
            // The four VertAptAssoc_ sets start empty like the rest and are unrelated to the
            // ProfileType reference.
            this.VertAptAssoc_ProfileType_Individual = new HashSet<VertAptAssoc_ProfileType_Individual>();
            this.VertAptAssoc_ProfileType_ManagementCompany = new HashSet<VertAptAssoc_ProfileType_ManagementCompany>();
            this.VertAptAssoc_ProfileType_Owner = new HashSet<VertAptAssoc_ProfileType_Owner>();
            this.VertAptAssoc_ProfileType_Property = new HashSet<VertAptAssoc_ProfileType_Property>();
            this.WebContents = new HashSet<WebContent>();
        }
    
        /// <summary>
        /// Spelled ProfileId here, while several related classes use ProfileID; C# is
        /// case-sensitive, so in code the two spellings are different identifiers.
        /// </summary>
        public int ProfileId { get; set; }
        /// <summary>
        /// Nullable, so it has three states: true, false or null; code that needs a plain bool must
        /// decide what null means.
        /// </summary>
        public Nullable<bool> OrgInd { get; set; }
        public string OrgName { get; set; }
        public string FirstName { get; set; }
        public string LastName { get; set; }
        public string Mi { get; set; }
        public string Prefix { get; set; }
        public string Suffix { get; set; }
        public string Title { get; set; }
        /// <summary>
        /// Flat address copy; ProfileAddresses holds the separate address rows, each with its own
        /// ProfileDefault flag.
        /// </summary>
        public string Address1 { get; set; }
        public string Address2 { get; set; }
        public string City { get; set; }
        public string State { get; set; }
        public string Zip { get; set; }
        public string ZipExt { get; set; }
        public string County { get; set; }
        public string Country { get; set; }
        public string WorkPhone { get; set; }
        /// <summary>
        /// Stored as a string and not linked to the phone fields below or to ProfilePhones.
        /// </summary>
        public string PhoneDefault { get; set; }
        public string HomePhone { get; set; }
        public string CellPhone { get; set; }
        public string Ext { get; set; }
        public string Fax { get; set; }
        /// <summary>
        /// A single flat email; ProfileEmailAddresses holds the separate addresses with their
        /// IsPrimary flags.
        /// </summary>
        public string Email { get; set; }
        public string Website { get; set; }
        /// <summary>
        /// Member, Prospect, Employee and Vendor are independent nullable flags; nothing here makes
        /// them exclusive, and the Member flag is separate from the Members collection.
        /// </summary>
        public Nullable<bool> Member { get; set; }
        public Nullable<bool> Prospect { get; set; }
        public Nullable<bool> Employee { get; set; }
        public Nullable<bool> Vendor { get; set; }
        public string ReportName { get; set; }
        public string ASF { get; set; }
        /// <summary>
        /// Decimal rather than an integer type, so fractional counts can be stored.
        /// </summary>
        public Nullable<decimal> EmployeesFT { get; set; }
        public Nullable<decimal> EmployeesPT { get; set; }
        /// <summary>
        /// A code string only; this class has no navigation reference for it.
        /// </summary>
        public string NAICSCode { get; set; }
        public string SicCode { get; set; }
        public string Referredby { get; set; }
        public string SalFormal { get; set; }
        public string SalInformal { get; set; }
        public string SalMailLabel { get; set; }
        public string Sal4 { get; set; }
        public string Sal5 { get; set; }
        public string Sal6 { get; set; }
        public string Gender { get; set; }
        public string SSN { get; set; }
        public string TaxID { get; set; }
        public Nullable<System.DateTime> BirthDate { get; set; }
        /// <summary>
        /// DateCreated and DateChanged are plain settable values; nothing here stamps them on
        /// creation or change.
        /// </summary>
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string UC1 { get; set; }
        public string UC2 { get; set; }
        public string UC3 { get; set; }
        public string UC4 { get; set; }
        public string UC5 { get; set; }
        public string UC6 { get; set; }
        public string UC7 { get; set; }
        public string UC8 { get; set; }
        public string UC9 { get; set; }
        public string UC10 { get; set; }
        public string UserName { get; set; }
        public string Password { get; set; }
        public string PreferedContact { get; set; }
        /// <summary>
        /// Inactive and DateInactive are set independently; nothing here records the date when the
        /// flag changes.
        /// </summary>
        public Nullable<bool> Inactive { get; set; }
        public Nullable<System.DateTime> DateInactive { get; set; }
        public string CustStatus { get; set; }
        /// <summary>
        /// SoldBy and AssignedTo are plain nullable ids with no navigation reference here, so
        /// resolving them is left to the caller.
        /// </summary>
        public Nullable<int> SoldBy { get; set; }
        public Nullable<int> AssignedTo { get; set; }
        /// <summary>
        /// BillManually and PreferredPaymentMethod are only stored; nothing in this class applies
        /// them to billing.
        /// </summary>
        public Nullable<bool> BillManually { get; set; }
        public string PreferredPaymentMethod { get; set; }
        public string CreditRating { get; set; }
        public string DBA { get; set; }
        public Nullable<bool> NoEmail { get; set; }
        public string ImageURL { get; set; }
        public Nullable<bool> NoFax { get; set; }
        /// <summary>
        /// InheritAddressFrom and InheritPhoneFrom are plain nullable ints that this class never
        /// reads, so the flat address and phone fields are not filled from another profile here.
        /// </summary>
        public Nullable<int> InheritAddressFrom { get; set; }
        public string PreferredEmailType { get; set; }
        public Nullable<int> InheritPhoneFrom { get; set; }
        public Nullable<System.DateTime> NextContactDate { get; set; }
        public Nullable<int> FD_RotateOrder { get; set; }
        public Nullable<int> Customers { get; set; }
        /// <summary>
        /// Stored as its own string; nothing in this class derives it from ProfileId or refreshes
        /// it when ProfileId changes.
        /// </summary>
        public string EncryptedProfileID { get; set; }
        /// <summary>
        /// The id behind the ProfileType reference below; setting one does not update the other
        /// within this class.
        /// </summary>
        public Nullable<int> ProfileTypeId { get; set; }
    
        /// <summary>
        /// Every navigation member is virtual, so a derived type may override its getter and
        /// setter.
        /// </summary>
        public virtual ICollection<Adjustment> Adjustments { get; set; }
        public virtual ICollection<AffPro> AffProes { get; set; }
        public virtual ICollection<Billing> Billings { get; set; }
        public virtual ICollection<CommitteeMeetingAttendee> CommitteeMeetingAttendees { get; set; }
        public virtual ICollection<CommitteeMember> CommitteeMembers { get; set; }
        public virtual ICollection<Contact> Contacts { get; set; }
        public virtual ICollection<eCom_Items> eCom_Items { get; set; }
        public virtual ICollection<Entity> Entities { get; set; }
        public virtual ICollection<EntityRelation> EntityRelations { get; set; }
        public virtual ICollection<EventAttendee> EventAttendees { get; set; }
        public virtual ICollection<EventCustomRegFieldRespons> EventCustomRegFieldResponses { get; set; }
        public virtual ICollection<EventList> EventLists { get; set; }
        public virtual ICollection<EventSignUp> EventSignUps { get; set; }
        public virtual ICollection<EventSponsor> EventSponsors { get; set; }
        public virtual ICollection<Invoice> Invoices { get; set; }
        public virtual ICollection<InvoicePayment> InvoicePayments { get; set; }
        public virtual ICollection<Listing> Listings { get; set; }
        public virtual ICollection<Member> Members { get; set; }
        public virtual ICollection<MemberActivity> MemberActivities { get; set; }
        public virtual ICollection<PaymentHeader> PaymentHeaders { get; set; }
        /// <summary>
        /// The only single-valued navigation member; its name is ProfileType while its type is
        /// ProfileType1, and it starts null.
        /// </summary>
        public virtual ProfileType1 ProfileType { get; set; }
        public virtual ICollection<ProfileAddress> ProfileAddresses { get; set; }
        public virtual ICollection<ProfileCertificationType> ProfileCertificationTypes { get; set; }
        public virtual ICollection<ProfileCustomField> ProfileCustomFields { get; set; }
        public virtual ICollection<ProfileEmailAddress> ProfileEmailAddresses { get; set; }
        public virtual ICollection<ProfileImage> ProfileImages { get; set; }
        public virtual ICollection<ProfileNote> ProfileNotes { get; set; }
        public virtual ICollection<ProfilePermission> ProfilePermissions { get; set; }
        public virtual ICollection<ProfilePermission> ProfilePermissions1 { get; set; }
        public virtual ICollection<ProfilePhone> ProfilePhones { get; set; }
        public virtual ICollection<ProfileRelation> ProfileRelations { get; set; }
        public virtual ICollection<ProfileRelation> ProfileRelations1 { get; set; }
        public virtual ICollection<ProfileURL> ProfileURLs { get; set; }
        public virtual ICollection<ProfileWidget> ProfileWidgets { get; set; }
        public virtual ICollection<RevenueItemsOptionalProfileSetting> RevenueItemsOptionalProfileSettings { get; set; }
        public virtual ICollection<SalesOpportunity> SalesOpportunities { get; set; }
        public virtual ICollection<SalesOpportunityHistory> SalesOpportunityHistories { get; set; }
        public virtual ICollection<SocialMedia> SocialMedias { get; set; }
        public virtual ICollection<Task> Tasks { get; set; }
        public virtual ICollection<UnappliedPayment> UnappliedPayments { get; set; }
        public virtual ICollection<User> Users { get; set; }
        public virtual ICollection<VertAptAssoc_ProfileType_Individual> VertAptAssoc_ProfileType_Individual { get; set; }
        public virtual ICollection<VertAptAssoc_ProfileType_ManagementCompany> VertAptAssoc_ProfileType_ManagementCompany { get; set; }
        public virtual ICollection<VertAptAssoc_ProfileType_Owner> VertAptAssoc_ProfileType_Owner { get; set; }
        public virtual ICollection<VertAptAssoc_ProfileType_Property> VertAptAssoc_ProfileType_Property { get; set; }
        public virtual ICollection<WebContent> WebContents { get; set; }
    }
}
