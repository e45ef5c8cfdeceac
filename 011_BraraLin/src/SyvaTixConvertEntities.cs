/*
 * Sets up an Entity Framework 6 context that gets its model from the mapping metadata named in the
 * configuration connection string, never from code conventions, because the Code First hook
 * throws. It exposes one DbSet for each mapped entity. Callers create an instance, query or add
 * through the sets, and persist tracked changes with SaveChanges. No sets are assigned in this
 * class; the DbContext base constructor discovers the public settable DbSet properties and fills
 * them.
 */
namespace BraraLin
{
    using System.Data.Entity;
    using System.Data.Entity.Infrastructure;
    
    /// <summary>
    /// DbContext is IDisposable and keeps every entity it loads in its change tracker, so each
    /// instance should cover one short unit of work and then be disposed. A single instance must
    /// not be shared across threads, because EF6 contexts are not thread-safe.
    /// </summary>
    public class SyvaTixConvertEntities : DbContext
    {
        /// <summary>
        /// The connection string is looked up by name in the application configuration file. If no
        /// entry called SyvaTixConvertEntities exists there, creating or first using the
        /// context fails instead of falling back to a default database.
        /// </summary>
        public SyvaTixConvertEntities()
            : base("name=SyvaTixConvertEntities")
        {
        }
    
        /// <summary>
        /// EF calls this only when it has to build the model from the classes themselves. With a
        /// connection string that points at mapping metadata, this method is never reached.
        /// Reaching it means the named entry is a plain database connection string.
        /// </summary>
        protected override void OnModelCreating(DbModelBuilder modelBuilder)
        {
            // The throw turns a wrong configuration into an immediate error. Without it, Code
            // First conventions would derive tables and columns from these classes, and that
            // inferred schema need not match the real database. For example, property names such
            // as WidgetType.WidgetType1 need not match their column names.
            throw new UnintentionalCodeFirstException();
        }
    
        /// <summary>
        /// Each set is the query root for one entity and the way to Add or Remove it. A query runs
        /// only when it is enumerated, and a change is written only when SaveChanges runs on this
        /// same instance. The sets are virtual so a test double of the context can override them
        /// with in-memory sets.
        /// </summary>
        public virtual DbSet<AccountingPackage> AccountingPackages { get; set; }
        public virtual DbSet<Account> Accounts { get; set; }
        public virtual DbSet<AddressType> AddressTypes { get; set; }
        public virtual DbSet<Adjustment> Adjustments { get; set; }
        public virtual DbSet<AdjustmentType> AdjustmentTypes { get; set; }
        public virtual DbSet<AffCodeType> AffCodeTypes { get; set; }
        public virtual DbSet<Affiliation> Affiliations { get; set; }
        /// <summary>
        /// This set's name is singular and identical to its type name, Affiliation_Related, unlike
        /// most sets here, so code must spell it exactly as written.
        /// </summary>
        public virtual DbSet<Affiliation_Related> Affiliation_Related { get; set; }
        /// <summary>
        /// The set names AffProes and AssociationInfoes must be used exactly as spelled, even where
        /// they differ from ordinary English plurals.
        /// </summary>
        public virtual DbSet<AffPro> AffProes { get; set; }
        public virtual DbSet<ArticleType> ArticleTypes { get; set; }
        public virtual DbSet<AssociationInfo> AssociationInfoes { get; set; }
        public virtual DbSet<AssociationVertical> AssociationVerticals { get; set; }
        public virtual DbSet<AssociationVerticalType> AssociationVerticalTypes { get; set; }
        public virtual DbSet<Billing> Billings { get; set; }
        public virtual DbSet<BudgetType> BudgetTypes { get; set; }
        /// <summary>
        /// CE_CreditType is also named exactly after its type, so context.CE_CreditType refers to
        /// the whole set and not to a single row.
        /// </summary>
        public virtual DbSet<CE_CreditType> CE_CreditType { get; set; }
        public virtual DbSet<ClassType> ClassTypes { get; set; }
        public virtual DbSet<Committee> Committees { get; set; }
        public virtual DbSet<CommitteeMeeting> CommitteeMeetings { get; set; }
        public virtual DbSet<CommitteeMeetingAttendee> CommitteeMeetingAttendees { get; set; }
        public virtual DbSet<CommitteeMember> CommitteeMembers { get; set; }
        public virtual DbSet<CommitteeType> CommitteeTypes { get; set; }
        public virtual DbSet<ConfigSetting> ConfigSettings { get; set; }
        public virtual DbSet<Contact> Contacts { get; set; }
        public virtual DbSet<ContactType> ContactTypes { get; set; }
        public virtual DbSet<CustomField> CustomFields { get; set; }
        public virtual DbSet<CustomFieldValue> CustomFieldValues { get; set; }
        public virtual DbSet<Department> Departments { get; set; }
        /// <summary>
        /// Every eCom_ set shares its name with its entity type, whether that name is singular or
        /// plural. A query therefore reads as context.eCom_Items, while new rows are built as new
        /// eCom_Items().
        /// </summary>
        public virtual DbSet<eCom_Categories> eCom_Categories { get; set; }
        public virtual DbSet<eCom_ItemAffCodes> eCom_ItemAffCodes { get; set; }
        public virtual DbSet<eCom_ItemCategory> eCom_ItemCategory { get; set; }
        public virtual DbSet<eCom_ItemInventory> eCom_ItemInventory { get; set; }
        public virtual DbSet<eCom_ItemOptions> eCom_ItemOptions { get; set; }
        public virtual DbSet<eCom_ItemOptionTypes> eCom_ItemOptionTypes { get; set; }
        public virtual DbSet<eCom_Items> eCom_Items { get; set; }
        public virtual DbSet<eCom_ItemShippingOption> eCom_ItemShippingOption { get; set; }
        public virtual DbSet<eCom_ItemShippingTypes> eCom_ItemShippingTypes { get; set; }
        public virtual DbSet<eCom_ItemType> eCom_ItemType { get; set; }
        public virtual DbSet<eCom_ItemTypeCustomField> eCom_ItemTypeCustomField { get; set; }
        public virtual DbSet<eCom_ItemTypeCustomFieldItemValue> eCom_ItemTypeCustomFieldItemValue { get; set; }
        public virtual DbSet<eCom_ItemTypeItemTypeCustomField> eCom_ItemTypeItemTypeCustomField { get; set; }
        public virtual DbSet<eCom_OptionType> eCom_OptionType { get; set; }
        public virtual DbSet<eCom_ShippingType> eCom_ShippingType { get; set; }
        public virtual DbSet<EmailAddressType> EmailAddressTypes { get; set; }
        /// <summary>
        /// The Entities set holds instances of the class named Entity. Relations between rows go
        /// through EntityRelations, and their kinds through EntityTypes and RelationTypes.
        /// </summary>
        public virtual DbSet<Entity> Entities { get; set; }
        public virtual DbSet<EntityDomain> EntityDomains { get; set; }
        public virtual DbSet<EntityRelation> EntityRelations { get; set; }
        public virtual DbSet<EntityType> EntityTypes { get; set; }
        public virtual DbSet<EventAttendee> EventAttendees { get; set; }
        public virtual DbSet<EventCustomRegField> EventCustomRegFields { get; set; }
        public virtual DbSet<EventCustomRegFieldAvailValue> EventCustomRegFieldAvailValues { get; set; }
        public virtual DbSet<EventCustomRegFieldAvailValuesCreditType> EventCustomRegFieldAvailValuesCreditTypes { get; set; }
        /// <summary>
        /// The element type is spelled EventCustomRegFieldRespons while the set is
        /// EventCustomRegFieldResponses. New rows must be created with the type's own spelling.
        /// </summary>
        public virtual DbSet<EventCustomRegFieldRespons> EventCustomRegFieldResponses { get; set; }
        public virtual DbSet<EventItemType> EventItemTypes { get; set; }
        public virtual DbSet<EventList> EventLists { get; set; }
        public virtual DbSet<EventPrice> EventPrices { get; set; }
        public virtual DbSet<EventPriceAffCode> EventPriceAffCodes { get; set; }
        public virtual DbSet<EventPriceCreditType> EventPriceCreditTypes { get; set; }
        public virtual DbSet<EventPricePromoCode> EventPricePromoCodes { get; set; }
        public virtual DbSet<EventPriceType> EventPriceTypes { get; set; }
        public virtual DbSet<EventPromoCode> EventPromoCodes { get; set; }
        /// <summary>
        /// This set and EventPricePromoCodes are separate entities. Adding to one does not create a
        /// row in the other unless a navigation property links them when SaveChanges runs.
        /// </summary>
        public virtual DbSet<EventSignUpEventPricePromoCode> EventSignUpEventPricePromoCodes { get; set; }
        public virtual DbSet<EventSignUpNotification> EventSignUpNotifications { get; set; }
        public virtual DbSet<EventSignUp> EventSignUps { get; set; }
        public virtual DbSet<EventSponsor> EventSponsors { get; set; }
        public virtual DbSet<EventType> EventTypes { get; set; }
        /// <summary>
        /// Invoices, their line items and their payments are separate sets. Changes made to all
        /// three in one unit of work are committed together in a single database transaction by one
        /// SaveChanges call. If any statement fails, the whole call rolls back.
        /// </summary>
        public virtual DbSet<Invoice> Invoices { get; set; }
        public virtual DbSet<InvoiceLineItem> InvoiceLineItems { get; set; }
        public virtual DbSet<InvoicePayment> InvoicePayments { get; set; }
        public virtual DbSet<Listing> Listings { get; set; }
        public virtual DbSet<ListingCategory> ListingCategories { get; set; }
        public virtual DbSet<ListingSubCategory> ListingSubCategories { get; set; }
        public virtual DbSet<ListingType> ListingTypes { get; set; }
        public virtual DbSet<Member> Members { get; set; }
        public virtual DbSet<MemberActivity> MemberActivities { get; set; }
        public virtual DbSet<MemberActivityType> MemberActivityTypes { get; set; }
        public virtual DbSet<MemberSource> MemberSources { get; set; }
        public virtual DbSet<MemberType> MemberTypes { get; set; }
        public virtual DbSet<NAICSCode> NAICSCodes { get; set; }
        public virtual DbSet<NewsArticle> NewsArticles { get; set; }
        /// <summary>
        /// PaymentHeaders, PaymentSources and PaymentTypes are written by the same SaveChanges call
        /// as any invoice changes on this context.
        /// </summary>
        public virtual DbSet<PaymentHeader> PaymentHeaders { get; set; }
        public virtual DbSet<PaymentSource> PaymentSources { get; set; }
        public virtual DbSet<PaymentType> PaymentTypes { get; set; }
        public virtual DbSet<PhoneType> PhoneTypes { get; set; }
        public virtual DbSet<Profile> Profiles { get; set; }
        public virtual DbSet<ProfileAddress> ProfileAddresses { get; set; }
        public virtual DbSet<ProfileCertificationType> ProfileCertificationTypes { get; set; }
        public virtual DbSet<ProfileCustomField> ProfileCustomFields { get; set; }
        public virtual DbSet<ProfileEmailAddress> ProfileEmailAddresses { get; set; }
        public virtual DbSet<ProfileImage> ProfileImages { get; set; }
        public virtual DbSet<ProfileNote> ProfileNotes { get; set; }
        public virtual DbSet<ProfilePermission> ProfilePermissions { get; set; }
        public virtual DbSet<ProfilePermissionType> ProfilePermissionTypes { get; set; }
        public virtual DbSet<ProfilePhone> ProfilePhones { get; set; }
        public virtual DbSet<ProfileRelationRole> ProfileRelationRoles { get; set; }
        public virtual DbSet<ProfileRelation> ProfileRelations { get; set; }
        public virtual DbSet<ProfileType> ProfileTypes { get; set; }
        /// <summary>
        /// ProfileType1 is a different entity class from ProfileType, and each has its own set,
        /// ProfileTypes1 and ProfileTypes. Querying the wrong one compiles but reads a different
        /// table's rows.
        /// </summary>
        public virtual DbSet<ProfileType1> ProfileTypes1 { get; set; }
        public virtual DbSet<ProfileURL> ProfileURLs { get; set; }
        public virtual DbSet<ProfileUserCode> ProfileUserCodes { get; set; }
        public virtual DbSet<ProfileWidget> ProfileWidgets { get; set; }
        public virtual DbSet<PromoCode> PromoCodes { get; set; }
        public virtual DbSet<ReferralType> ReferralTypes { get; set; }
        public virtual DbSet<RelationType> RelationTypes { get; set; }
        public virtual DbSet<RevenueGroup> RevenueGroups { get; set; }
        public virtual DbSet<RevenueItem> RevenueItems { get; set; }
        public virtual DbSet<RevenueItemsOptional> RevenueItemsOptionals { get; set; }
        public virtual DbSet<RevenueItemsOptionalProfileSetting> RevenueItemsOptionalProfileSettings { get; set; }
        public virtual DbSet<RevenueItemTaxItem> RevenueItemTaxItems { get; set; }
        public virtual DbSet<RoleSecurity> RoleSecurities { get; set; }
        public virtual DbSet<SalesOpportunity> SalesOpportunities { get; set; }
        public virtual DbSet<SalesOpportunityHistory> SalesOpportunityHistories { get; set; }
        public virtual DbSet<SalesOpportunityLostReason> SalesOpportunityLostReasons { get; set; }
        public virtual DbSet<SalesOpportunityProbability> SalesOpportunityProbabilities { get; set; }
        public virtual DbSet<SalesOpportunitySource> SalesOpportunitySources { get; set; }
        public virtual DbSet<Setting> Settings { get; set; }
        public virtual DbSet<SIC> SICs { get; set; }
        public virtual DbSet<SocialMedia> SocialMedias { get; set; }
        public virtual DbSet<SocialMediaSetting> SocialMediaSettings { get; set; }
        public virtual DbSet<SocialMediaType> SocialMediaTypes { get; set; }
        public virtual DbSet<StandardCategoryDescr> StandardCategoryDescrs { get; set; }
        public virtual DbSet<SubDepartment> SubDepartments { get; set; }
        /// <summary>
        /// Task here resolves to the entity type in this namespace. A file outside it that imports
        /// both BraraLin and System.Threading.Tasks sees an ambiguous Task and must qualify it.
        /// </summary>
        public virtual DbSet<Task> Tasks { get; set; }
        public virtual DbSet<TasksUserTime> TasksUserTimes { get; set; }
        public virtual DbSet<TaskType> TaskTypes { get; set; }
        public virtual DbSet<TimeZoneMaster> TimeZoneMasters { get; set; }
        public virtual DbSet<Title> Titles { get; set; }
        /// <summary>
        /// Transaction likewise clashes with System.Transactions.Transaction in any file that
        /// imports both namespaces. There the entity must be written as BraraLin.Transaction.
        /// </summary>
        public virtual DbSet<Transaction> Transactions { get; set; }
        public virtual DbSet<TwitterSetting> TwitterSettings { get; set; }
        public virtual DbSet<UnappliedPayment> UnappliedPayments { get; set; }
        public virtual DbSet<URLType> URLTypes { get; set; }
        /// <summary>
        /// The set name UserDatas is used as written; its element type is UserData.
        /// </summary>
        public virtual DbSet<UserData> UserDatas { get; set; }
        public virtual DbSet<UserRoleQuickTask> UserRoleQuickTasks { get; set; }
        public virtual DbSet<UserRole> UserRoles { get; set; }
        public virtual DbSet<User> Users { get; set; }
        /// <summary>
        /// Every VertAptAssoc_ set is named exactly after its type, so queries and new instances
        /// use the same identifier. Related profile detail rows, such as the _Designation and
        /// _OtherAssociation sets, are only saved when each row is added to its own set or reached
        /// through a tracked navigation property.
        /// </summary>
        public virtual DbSet<VertAptAssoc_HousingCategoryType> VertAptAssoc_HousingCategoryType { get; set; }
        public virtual DbSet<VertAptAssoc_HousingType> VertAptAssoc_HousingType { get; set; }
        public virtual DbSet<VertAptAssoc_LocationClassType> VertAptAssoc_LocationClassType { get; set; }
        public virtual DbSet<VertAptAssoc_OtherAssociation> VertAptAssoc_OtherAssociation { get; set; }
        public virtual DbSet<VertAptAssoc_OwnerStatusType> VertAptAssoc_OwnerStatusType { get; set; }
        public virtual DbSet<VertAptAssoc_ProfileDesignation> VertAptAssoc_ProfileDesignation { get; set; }
        public virtual DbSet<VertAptAssoc_ProfileType_Individual> VertAptAssoc_ProfileType_Individual { get; set; }
        public virtual DbSet<VertAptAssoc_ProfileType_Individual_Designation> VertAptAssoc_ProfileType_Individual_Designation { get; set; }
        public virtual DbSet<VertAptAssoc_ProfileType_Individual_OtherAssociation> VertAptAssoc_ProfileType_Individual_OtherAssociation { get; set; }
        public virtual DbSet<VertAptAssoc_ProfileType_ManagementCompany> VertAptAssoc_ProfileType_ManagementCompany { get; set; }
        public virtual DbSet<VertAptAssoc_ProfileType_Owner> VertAptAssoc_ProfileType_Owner { get; set; }
        public virtual DbSet<VertAptAssoc_ProfileType_Property> VertAptAssoc_ProfileType_Property { get; set; }
        public virtual DbSet<VertAptAssoc_PropertyClassType> VertAptAssoc_PropertyClassType { get; set; }
        public virtual DbSet<VertAptAssoc_PropertyType> VertAptAssoc_PropertyType { get; set; }
        public virtual DbSet<VertAptAssoc_TaxData> VertAptAssoc_TaxData { get; set; }
        public virtual DbSet<VirtualURL> VirtualURLs { get; set; }
        public virtual DbSet<WebContent> WebContents { get; set; }
        public virtual DbSet<WebContentAffCode> WebContentAffCodes { get; set; }
        public virtual DbSet<WebContentType> WebContentTypes { get; set; }
        public virtual DbSet<WebInput> WebInputs { get; set; }
        /// <summary>
        /// Loading a WidgetType here does not fetch its ProfileWidgets up front. Because that
        /// collection is virtual, EF can fill it through lazy loading on first access, provided
        /// proxy creation and lazy loading stay enabled and the context is still alive.
        /// </summary>
        public virtual DbSet<WidgetType> WidgetTypes { get; set; }
    }
}
