-- The program's database in plain T-SQL, as the SQL Server stand-in (stubs/SqlServer) loads it into a fresh
-- database at start. Tables and columns are those that the code's SQL, its data adapters and its managers name.

CREATE TABLE [dbo].[Billing] (
    [Inactive] bit NULL DEFAULT 0,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [DateInactive] datetime NULL,
    [ProfileID] int NULL,
    [AnchorMonth] int NULL,
    [RevenueItem] nvarchar(max) NULL,
    [Quantity] float NULL,
    [UnitPrice] float NULL,
    [BasePrice] float NULL,
    [FlatFee] float NULL,
    [BillingCycle] nvarchar(max) NULL,
    [AmountPerCycle] float NULL,
    [YearlyAmount] float NULL,
    [Notes] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [StartingYear] int NULL,
    [SoldBy] int NULL,
    [Descr] nvarchar(max) NULL,
    [Options] nvarchar(max) NULL,
    [Taxable] bit NULL DEFAULT 0,
    [InvoiceSeparately] bit NULL DEFAULT 0,
    [ItemNum] int NULL,
    [BillManually] bit NULL DEFAULT 0,
    [AnchorDay] int NULL,
    [ServicePeriod_StartPeriodDay] int NULL,
    [ServicePeriod_EndPeriodDay] int NULL,
    [ApplyDateDay] int NULL,
    [BillingExpires] bit NULL DEFAULT 0,
    [BillingExpireDate] datetime NULL,
    [Attention] nvarchar(max) NULL,
    [Contract] nvarchar(max) NULL,
    [FairShare] float NULL DEFAULT 0,
    [PledgeID] int NULL,
    [BTName] nvarchar(max) NULL,
    [BTAddress1] nvarchar(max) NULL,
    [BTAddress2] nvarchar(max) NULL,
    [BTCity] nvarchar(max) NULL,
    [BTState] nvarchar(max) NULL,
    [BTZip] nvarchar(max) NULL,
    [BTZipExt] nvarchar(max) NULL,
    [STName] nvarchar(max) NULL,
    [STAddress1] nvarchar(max) NULL,
    [STAddress2] nvarchar(max) NULL,
    [STCity] nvarchar(max) NULL,
    [STState] nvarchar(max) NULL,
    [STZip] nvarchar(max) NULL,
    [STZipExt] nvarchar(max) NULL,
    [CommunicateWithProfileID] int NULL,
    [IsARB] bit NULL DEFAULT 0,
    [ARBID] int NULL,
    [PreTaxAmount] float NULL,
    [TaxAmount] float NULL,
    [BillingID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [END] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[Committee] (
    [AffCode] nvarchar(max) NULL,
    [CommitteeType] nvarchar(max) NULL,
    [Name] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [Active] bit NULL DEFAULT 0,
    [OnGoing] bit NULL DEFAULT 0,
    [StartDate] datetime NULL,
    [EndDate] datetime NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [AssignedTo] nvarchar(50) NULL,
    [Notes] nvarchar(max) NULL,
    [IsPublic] bit NULL DEFAULT 0,
    [MeetAddress1] nvarchar(max) NULL,
    [MeetAddress2] nvarchar(max) NULL,
    [MeetCity] nvarchar(max) NULL,
    [MeetState] nvarchar(max) NULL,
    [MeetZip] nvarchar(max) NULL,
    [MeetZipExt] nvarchar(max) NULL,
    [CommitteeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IsAffinity] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[CommitteeMember] (
    [CommitteeID] int NULL,
    [ProfileID] int NULL,
    [OrgProfileID] int NULL,
    [Title] nvarchar(max) NULL,
    [MemberSince] datetime NULL,
    [Active] bit NULL DEFAULT 0,
    [DateInactive] datetime NULL,
    [Notes] ntext NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [TermExpires] datetime NULL,
    [Custom1] nvarchar(max) NULL,
    [Custom2] nvarchar(max) NULL,
    [Custom3] nvarchar(max) NULL,
    [Custom4] nvarchar(max) NULL,
    [Custom5] nvarchar(max) NULL,
    [CommitteeMemberID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EventAttendees] (
    [ProfileID] int NULL,
    [Prefix] nvarchar(max) NULL,
    [FName] nvarchar(max) NULL,
    [MI] nvarchar(max) NULL,
    [LName] nvarchar(max) NULL,
    [Suffix] nvarchar(max) NULL,
    [Address1] nvarchar(max) NULL,
    [Address2] nvarchar(max) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(max) NULL,
    [Zip] nvarchar(max) NULL,
    [ZipExt] nvarchar(max) NULL,
    [Attended] bit NULL DEFAULT 0,
    [OrgName] nvarchar(max) NULL,
    [EventSignUpID] int NULL,
    [EventID] int NULL,
    [Title] nvarchar(max) NULL,
    [Email] nvarchar(max) NULL,
    [Phone] nvarchar(max) NULL,
    [Custom1] nvarchar(max) NULL,
    [Custom2] nvarchar(max) NULL,
    [Custom3] nvarchar(max) NULL,
    [Custom4] nvarchar(max) NULL,
    [Custom5] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [SurveyResponseID] int NULL,
    [AttendeeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [NameForBadge] nvarchar(max) NULL,
    [AttendeeHeaderId] int NULL
)
GO
CREATE TABLE [dbo].[EventAttendeesHT] (
    [OrgName] nvarchar(max) NULL,
    [ProfileID] int NULL,
    [Prefix] nvarchar(max) NULL,
    [FName] nvarchar(max) NULL,
    [MI] nvarchar(max) NULL,
    [LName] nvarchar(max) NULL,
    [Suffix] nvarchar(max) NULL,
    [Address1] nvarchar(max) NULL,
    [Address2] nvarchar(max) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(max) NULL,
    [Zip] nvarchar(max) NULL,
    [ZipExt] nvarchar(max) NULL,
    [EventSignUpID] int NULL,
    [EventID] int NULL,
    [Title] nvarchar(max) NULL,
    [Email] nvarchar(max) NULL,
    [Phone] nvarchar(max) NULL,
    [Attended] bit NULL DEFAULT 0,
    [Custom1] nvarchar(max) NULL,
    [Custom2] nvarchar(max) NULL,
    [Custom3] nvarchar(max) NULL,
    [Custom4] nvarchar(max) NULL,
    [Custom5] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [SurveyResponseID] int NULL,
    [AttendeeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Listing] (
    [ProfileID] int NULL,
    [CategoryID] int NULL,
    [SubCategoryID] int NULL,
    [Descr] nvarchar(max) NULL,
    [ShortDescr] nvarchar(max) NULL,
    [Active] bit NULL DEFAULT 0,
    [PrimaryListing] bit NULL DEFAULT 0,
    [Website] nvarchar(max) NULL,
    [Email] nvarchar(max) NULL,
    [DateExpires] datetime NULL,
    [Expires] bit NULL DEFAULT 0,
    [Keywords] nvarchar(max) NULL,
    [WebListing] bit NULL DEFAULT 0,
    [PrintListing] bit NULL DEFAULT 0,
    [Directions] nvarchar(max) NULL,
    [Address1] nvarchar(max) NULL,
    [Address2] nvarchar(max) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(max) NULL,
    [Zip] nvarchar(max) NULL,
    [ZipExt] nvarchar(max) NULL,
    [SoldBy] int NULL,
    [ChangedBy] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [WebsiteRedirect] nvarchar(max) NULL,
    [BusinessLogo] nvarchar(max) NULL,
    [ListingPrefix] nvarchar(max) NULL,
    [DefaultAppearance] bit NULL DEFAULT 0,
    [ColorHighLightBox] nvarchar(max) NULL,
    [ColorFont] nvarchar(max) NULL,
    [ColorBorder] int NULL,
    [BorderSize] int NULL DEFAULT 0,
    [FontStyle] nvarchar(max) NULL,
    [FontSize] int NULL,
    [ShowMap] bit NULL DEFAULT 0,
    [ShowAddress] bit NULL DEFAULT 0,
    [ShowPhone] bit NULL DEFAULT 0,
    [ShowFax] bit NULL DEFAULT 0,
    [ShowBusDescr] bit NULL DEFAULT 0,
    [ShowWebsite] bit NULL DEFAULT 0,
    [ShowEmail] bit NULL DEFAULT 0,
    [Longitude] nvarchar(max) NULL,
    [Latitude] nvarchar(max) NULL,
    [MapURL] nvarchar(max) NULL,
    [ListingNotes] nvarchar(max) NULL,
    [HTMLOverride] nvarchar(max) NULL,
    [DisplayName] nvarchar(max) NULL,
    [Phone] nvarchar(max) NULL,
    [Phone2] nvarchar(max) NULL,
    [Fax] nvarchar(max) NULL,
    [Rep] nvarchar(max) NULL,
    [OverrideProfileSettings] bit NULL DEFAULT 0,
    [OverrideSystemPreferences] bit NULL DEFAULT 0,
    [EntityID] int NULL,
    [ListingTypeID] int NULL,
    [ProductsAndServices] nvarchar(max) NULL,
    [DetailsListingTypeID] int NULL,
    [RelatedProfileIdOverride] nvarchar(max) NULL,
    [ListingID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [PrimaryListingCategory] nvarchar(max) NULL,
    [PrimaryListingSubCategory] nvarchar(max) NULL,
    [PrimaryListingDescr] nvarchar(max) NULL,
    [PrimaryListingID] int NULL,
    [Header] nvarchar(max) NULL,
    [RotateOrder] int NULL DEFAULT 0,
    [MobileAppListingTypeID] int NULL,
    [FacebookURL] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[PaymentHeader] (
    [Posted] bit NULL DEFAULT 0,
    [DatePosted] datetime NULL,
    [PostedBy] nvarchar(max) NULL,
    [Batch_Posting] nvarchar(max) NULL,
    [PaymentTypeID] int NULL,
    [CheckNum] nvarchar(max) NULL,
    [Amount] float NULL,
    [ProfileID] int NULL,
    [PaymentDate] datetime NULL,
    [ApplyDate] datetime NULL,
    [Refno] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [Batch_Creation] nvarchar(max) NULL,
    [PaymentSource] nvarchar(max) NULL,
    [CC_CreditCardNum] nvarchar(max) NULL,
    [CC_ValidThrough] nvarchar(max) NULL,
    [CC_NameOnCard] nvarchar(max) NULL,
    [CC_BillingAddress1] nvarchar(max) NULL,
    [CC_BillingAddress2] nvarchar(max) NULL,
    [CC_BillingCity] nvarchar(max) NULL,
    [CC_BillingState] nvarchar(max) NULL,
    [CC_BillingZip] nvarchar(max) NULL,
    [CC_BillingZipExt] nvarchar(max) NULL,
    [CC_PIN] nvarchar(max) NULL,
    [CC_PhoneNum] nvarchar(max) NULL,
    [CC_TypeOfCard] nvarchar(max) NULL,
    [PaymentHeaderID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ProfilePermission] (
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ProfileId] int NULL,
    [TargetProfileId] int NULL,
    [ProfilePermissionTypeId] int NULL
)
CREATE TABLE [dbo].[ProfileHT] (
    [ResultCode] nvarchar(max) NULL,
    [PrimaryListingCategoryID] int NULL,
    [SecondaryListingCategoryID] int NULL,
    [PrimaryListingSubCategoryID] int NULL,
    [SecondaryListingSubCategoryID] int NULL,
    [PrimaryListingDescr] nvarchar(max) NULL,
    [SecondaryListingDescr] nvarchar(max) NULL,
    [PrimaryListingShortDescr] nvarchar(max) NULL,
    [SecondaryListingShortDescr] nvarchar(max) NULL,
    [ProfileHTID] int NULL,
    [profileid] int NULL,
    [relprofileid] int NULL,
    [ActionCode] nvarchar(max) NULL,
    [SourceCode] nvarchar(max) NULL,
    [DateSubmitted] datetime NULL,
    [OrgName] nvarchar(max) NULL,
    [Prefix] nvarchar(max) NULL,
    [FirstName] nvarchar(max) NULL,
    [MI] nvarchar(max) NULL,
    [LastName] nvarchar(max) NULL,
    [Suffix] nvarchar(max) NULL,
    [ReportName] nvarchar(max) NULL,
    [Address1] nvarchar(max) NULL,
    [Address2] nvarchar(max) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(max) NULL,
    [Zip] nvarchar(max) NULL,
    [ZipExt] nvarchar(max) NULL,
    [County] nvarchar(max) NULL,
    [Country] nvarchar(max) NULL,
    [WorkPhone] nvarchar(max) NULL,
    [Ext] nvarchar(max) NULL,
    [HomePhone] nvarchar(max) NULL,
    [PhoneDefault] nvarchar(max) NULL,
    [Fax] nvarchar(max) NULL,
    [Email] nvarchar(max) NULL,
    [Website] nvarchar(max) NULL,
    [EmployeesFT] int NULL,
    [EmployeesPT] int NULL,
    [PreferedContact] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [ChangedByEmail] nvarchar(max) NULL,
    [ChangedByPhone] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [RelationID] int NULL,
    [InvRelationType] nvarchar(max) NULL,
    [InvRelationTypeID] int NULL,
    [Title] nvarchar(max) NULL,
    [ReceivesCommunication] bit NULL DEFAULT 0,
    [MainContact] bit NULL DEFAULT 0,
    [RelationChange] nvarchar(max) NULL,
    [InheritAddressFrom] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[Tasks] (
    [ProfileID] int NULL,
    [DateStarted] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [DateDue] datetime NULL,
    [Closed] bit NULL DEFAULT 0,
    [DateClosed] datetime NULL,
    [ClosedBy] int NULL,
    [UserNum] int NULL,
    [Descr] nvarchar(max) NULL,
    [Priority] nvarchar(max) NULL,
    [MustConfirm] bit NULL DEFAULT 0,
    [Confirmed] bit NULL DEFAULT 0,
    [ConfirmedDate] datetime NULL,
    [ConfirmedBy] int NULL,
    [TaskType] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [ReminderFlag] bit NULL DEFAULT 0,
    [Reminder] datetime NULL,
    [Started] bit NULL DEFAULT 0,
    [StartedBy] int NULL,
    [GlobalTask] int NULL,
    [ContactID] int NULL,
    [Notes] nvarchar(max) NULL,
    [ProjectID] int NULL,
    [Hours] float NULL,
    [IsPublic] bit NULL DEFAULT 0,
    [AssignedBy] int NULL,
    [DateAssigned] datetime NULL,
    [HoursProjected] float NULL,
    [NotifyWhenComplete] nvarchar(max) NULL,
    [Budget] float NULL,
    [Actual] float NULL,
    [CreateContactOnClose] bit NULL DEFAULT 0,
    [PublicNotes] nvarchar(max) NULL,
    [URL] nvarchar(max) NULL,
    [ParentTaskID] int NULL,
    [OriginalDateDue] datetime NULL,
    [EstimatedStartDate] datetime NULL,
    [DaysDueFromParentTaskClosed] int NULL,
    [Milestone] bit NULL DEFAULT 0,
    [FirstResponse] datetime NULL,
    [InitialRequest] datetime NULL,
    [TaskIsError] bit NULL DEFAULT 0,
    [PhoneCall] bit NULL DEFAULT 0,
    [DidNotRespond] bit NULL DEFAULT 0,
    [FirstTimeResolution] bit NULL DEFAULT 0,
    [HowTo] bit NULL DEFAULT 0,
    [Technical] bit NULL DEFAULT 0,
    [ContactProfileID] int NULL,
    [PercentComplete] int NULL,
    [ClosedSurveyResponse] int NULL,
    [ClosedSurveyResponseDate] datetime NULL,
    [SalesID] int NULL,
    [Impact] nvarchar(max) NULL,
    [Severity] nvarchar(max) NULL,
    [LevelOfEffort] nvarchar(max) NULL,
    [FYIOnly] bit NULL DEFAULT 0,
    [Magnitude] nvarchar(max) NULL,
    [Release] nvarchar(max) NULL,
    [NoAction] bit NULL DEFAULT 0,
    [RelatedTaskID] int NULL,
    [Custom1] nvarchar(max) NULL,
    [Custom2] nvarchar(max) NULL,
    [Custom3] nvarchar(max) NULL,
    [Custom4] nvarchar(max) NULL,
    [Custom5] nvarchar(max) NULL,
    [TaskId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [UserName] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[Settings] (
    [TaskOverDueFontColor] nvarchar(50) NULL DEFAULT '',
    [TaskOverDueBackColor] nvarchar(50) NULL DEFAULT '',
    [TaskMustConfirmFontColor] nvarchar(50) NULL DEFAULT '',
    [TaskMustConfirmBackColor] nvarchar(50) NULL DEFAULT '',
    [Fax_Username] nvarchar(50) NULL DEFAULT '',
    [Fax_Password] nvarchar(50) NULL DEFAULT '',
    [Revenue_DefaultInvoiceReportPath_Menu] nvarchar(max) NULL DEFAULT '',
    [Revenue_DefaultInvoiceReportPath_Browser] nvarchar(max) NULL DEFAULT '',
    [Revenue_DefaultStatementPath_Tran] nvarchar(max) NULL DEFAULT '',
    [Revenue_DefaultStatementPath_Menu] nvarchar(max) NULL DEFAULT '',
    [Sales_ProspectProtection] bit NOT NULL DEFAULT 0,
    [TPN_VendorCode] nvarchar(50) NULL DEFAULT '',
    [Informz_Username] nvarchar(max) NULL DEFAULT '',
    [Informz_Password] nvarchar(max) NULL DEFAULT '',
    [Informz_BrandId] nvarchar(max) NULL DEFAULT '',
    [Informz_ContactType] nvarchar(max) NULL DEFAULT '',
    [Informz_SyncMainContacts] bit NOT NULL DEFAULT 0,
    [Informz_SyncRelatedComProfiles] bit NOT NULL DEFAULT 0,
    [TPN_Password] nvarchar(max) NULL DEFAULT '',
    [TPN_EncryptionKey] nvarchar(max) NULL DEFAULT '',
    [CC_AcceptMC] bit NOT NULL DEFAULT 0,
    [CC_AcceptVisa] bit NOT NULL DEFAULT 0,
    [CC_AcceptDisc] bit NOT NULL DEFAULT 0,
    [CC_AcceptAmex] bit NOT NULL DEFAULT 0,
    [Event_CommunityRequestEmail] nvarchar(max) NULL DEFAULT '',
    [COM_DefaultHTMLMessage] nvarchar(max) NULL DEFAULT '',
    [COM_SMTPServer] nvarchar(max) NULL DEFAULT '',
    [COM_SMTPUsername] nvarchar(max) NULL DEFAULT '',
    [COM_SMTPPassword] nvarchar(max) NULL DEFAULT '',
    [COM_SMTPDomain] nvarchar(max) NULL DEFAULT '',
    [COM_SMTPPort] int NULL DEFAULT 0,
    [COM_SMTPDeliveryMethod] int NULL DEFAULT 0,
    [COM_SMTPPickUpLocation] nvarchar(max) NULL DEFAULT '',
    [COM_SMTPUseWindowsUserCredentials] bit NOT NULL DEFAULT 0,
    [COM_SMTPEnableSSL] bit NOT NULL DEFAULT 0,
    [COM_SMTPTimeout] int NULL DEFAULT 0,
    [COM_SMTPSendLocally] bit NOT NULL DEFAULT 0,
    [AUDIT_Profile] bit NOT NULL DEFAULT 0,
    [AUDIT_Billing] bit NOT NULL DEFAULT 0,
    [AUDIT_Invoice] bit NOT NULL DEFAULT 0,
    [AUDIT_Payment] bit NOT NULL DEFAULT 0,
    [AUDIT_Adjustment] bit NOT NULL DEFAULT 0,
    [AUDIT_SalesOpportunity] bit NOT NULL DEFAULT 0,
    [AUDIT_Tasks] bit NOT NULL DEFAULT 0,
    [AUDIT_Affiliation] bit NOT NULL DEFAULT 0,
    [QB_ApplicationDirectory] nvarchar(max) NULL DEFAULT '',
    [QB_CompanyFile] nvarchar(max) NULL DEFAULT '',
    [PayPal_Username] nvarchar(max) NULL DEFAULT '',
    [PayPal_IPAddress] nvarchar(max) NULL DEFAULT '',
    [WebContent_ApprovalRole] int NULL DEFAULT 0,
    [WebContent_RequireApproval] bit NOT NULL DEFAULT 0,
    [Revenue_AnnonymousProfileID] int NULL DEFAULT 0,
    [Revenue_DefaultPaymentTypeID] int NULL DEFAULT 0,
    [Revenue_CCProcessMethod] int NULL DEFAULT 0,
    [ET_Username] nvarchar(max) NULL DEFAULT '',
    [ET_Password] nvarchar(max) NULL DEFAULT '',
    [ET_EntityID] int NULL DEFAULT 0,
    [ET_FTPUsername] nvarchar(max) NULL DEFAULT '',
    [ET_FTPPassword] nvarchar(max) NULL DEFAULT '',
    [AFFINITY_AffCodeTypeID] int NULL DEFAULT 0,
    [Affinity_ContentTypeID] int NULL DEFAULT 0,
    [CapWiz_Username] nvarchar(max) NULL DEFAULT '',
    [CapWiz_Password] nvarchar(max) NULL DEFAULT '',
    [CapWiz_ClientID] nvarchar(max) NULL DEFAULT '',
    [AuthNet_Username] nvarchar(max) NULL DEFAULT '',
    [AuthNet_Password] nvarchar(max) NULL DEFAULT '',
    [AuthNet_TranKey] nvarchar(max) NULL DEFAULT '',
    [MDGP_ConnectionString] nvarchar(max) NULL DEFAULT '',
    [ZIP_EnableLookup] bit NOT NULL DEFAULT 0,
    [Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions] bit NOT NULL DEFAULT 0,
    [Revenue_LockOutTransactionDates] bit NOT NULL DEFAULT 0,
    [Revenue_TransactionLockOutDate] datetime NULL DEFAULT '1900-01-01',
    [SEO_DisableLegacyURLRedirects] bit NOT NULL DEFAULT 0,
    [CC_HideCCNum] bit NOT NULL DEFAULT 0,
    [Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut] bit NOT NULL DEFAULT 0,
    [ConstantContact_Username] nvarchar(max) NULL DEFAULT '',
    [ConstantContact_Password] nvarchar(max) NULL DEFAULT '',
    [ARBEnabled] bit NOT NULL DEFAULT 0,
    [AUDIT_EventRegistration] bit NOT NULL DEFAULT 0,
    [CardOnFileEnabled] bit NOT NULL DEFAULT 0,
    [MailChimp_Username] nvarchar(max) NULL DEFAULT '',
    [MailChimp_APIKey] nvarchar(max) NULL DEFAULT '',
    [MailChimp_ContactType] nvarchar(max) NULL DEFAULT '',
    [MailChimp_SyncMainContacts] bit NOT NULL DEFAULT 0,
    [MailChimp_SyncRelatedComProfiles] bit NOT NULL DEFAULT 0,
    [MailChimp_AutoSyncEnabled] bit NOT NULL DEFAULT 0,
    [MailChimp_AutoSyncNotifyEmail] nvarchar(max) NULL DEFAULT '',
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[WebServiceExternalUsers] (
    [Username] nvarchar(max) NULL,
    [PassKey] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Inactive] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[AutoRevCalc] (
    [Descr] nvarchar(max) NULL,
    [ProfileWhere] ntext NULL,
    [Formula] ntext NULL,
    [ItemNum] int NULL,
    [Inactive] bit NULL DEFAULT 0,
    [Notes] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ArcID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdjustmentType] (
    [AdjustmentTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AdjustmentType] nvarchar(50) NULL,
    [Descr] nvarchar(254) NULL,
    [GLAccountNum] nvarchar(50) NULL,
    [NormalBalance] nvarchar(10) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [DebitAccount] nvarchar(max) NULL,
    [CreditAccount] nvarchar(max) NULL,
    [CashBasis] bit NULL DEFAULT 0,
    [AccountingPackageID] int NULL,
    [ReversingEntry] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[Alerts] (
    [AlertID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Descr] nvarchar(4000) NULL,
    [IsOpen] bit NULL DEFAULT 0,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL
)
GO
CREATE TABLE [dbo].[NewsArticles] (
    [ArticleID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ShortDescr] nvarchar(254) NULL,
    [LongDescr] varchar(max) NULL,
    [ArticleDate] datetime NULL,
    [ArticleType] nvarchar(50) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [StartDate] datetime NULL,
    [EndDate] datetime NULL,
    [Headline] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[Banners] (
    [BannerID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ProfileID] int NULL,
    [ImageURl] ntext NULL,
    [NavigateURL] ntext NULL,
    [AlternateText] ntext NULL,
    [Keyword] nvarchar(max) NULL,
    [DisplayStartDate] datetime NULL,
    [DisplayEndDate] datetime NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBY] nvarchar(max) NULL,
    [Target] nvarchar(max) NULL,
    [BannerName] nvarchar(max) NULL,
    [BannerTypeID] int NULL,
    [BannerFormat] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[ListingSubCategory] (
    [SubCategoryID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CategoryID] int NULL,
    [SubCategory] nvarchar(254) NULL,
    [Keywords] nvarchar(max) NULL,
    [Descr] nvarchar(254) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(50) NULL,
    [RedirectToURL] nvarchar(max) NULL,
    [Expires] bit NULL DEFAULT 0,
    [DateExpires] datetime NULL
)
GO
CREATE TABLE [dbo].[ListingCategory] (
    [CategoryID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Category] nvarchar(254) NULL,
    [Descr] nvarchar(254) NULL,
    [Keywords] nvarchar(max) NULL,
    [SICCode] nvarchar(50) NULL,
    [NAICSCode] nvarchar(50) NULL,
    [OtherCode1] nvarchar(50) NULL,
    [OtherCode2] nvarchar(50) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(50) NULL,
    [RedirectToURL] nvarchar(max) NULL,
    [Expires] bit NULL DEFAULT 0,
    [DateExpires] datetime NULL,
    [StandardCategoryID] int NULL
)
GO
CREATE TABLE [dbo].[Profile] (
    [ProfileId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [OrgInd] bit NULL DEFAULT 0,
    [OrgName] nvarchar(max) NULL,
    [FirstName] nvarchar(max) NULL,
    [LastName] nvarchar(max) NULL,
    [MI] nvarchar(max) NULL,
    [Prefix] nvarchar(max) NULL,
    [Suffix] nvarchar(max) NULL,
    [Title] nvarchar(max) NULL,
    [Address1] nvarchar(max) NULL,
    [Address2] nvarchar(max) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(max) NULL,
    [Zip] nvarchar(max) NULL,
    [ZipExt] nvarchar(max) NULL,
    [County] nvarchar(max) NULL,
    [Country] nvarchar(max) NULL,
    [WorkPhone] nvarchar(max) NULL,
    [PhoneDefault] nvarchar(max) NULL,
    [HomePhone] nvarchar(max) NULL,
    [CellPhone] nvarchar(max) NULL,
    [Ext] nvarchar(max) NULL,
    [Fax] nvarchar(max) NULL,
    [Email] nvarchar(max) NULL,
    [Website] nvarchar(max) NULL,
    [Member] bit NULL DEFAULT 0,
    [Prospect] bit NULL DEFAULT 0,
    [Employee] bit NULL DEFAULT 0,
    [Vendor] bit NULL DEFAULT 0,
    [ReportName] nvarchar(max) NULL,
    [ASF] nvarchar(150) NULL,
    [EmployeesFT] money NULL,
    [EmployeesPT] money NULL,
    [NAICSCode] nvarchar(max) NULL,
    [SicCode] nvarchar(max) NULL,
    [Referredby] nvarchar(max) NULL,
    [SalFormal] nvarchar(max) NULL,
    [SalInformal] nvarchar(max) NULL,
    [SalMailLabel] nvarchar(max) NULL,
    [Sal4] nvarchar(max) NULL,
    [Sal5] nvarchar(max) NULL,
    [Sal6] nvarchar(max) NULL,
    [Gender] nvarchar(max) NULL,
    [SSN] nvarchar(max) NULL,
    [TaxID] nvarchar(max) NULL,
    [BirthDate] datetime NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [UC1] nvarchar(max) NULL,
    [UC2] nvarchar(max) NULL,
    [UC3] nvarchar(max) NULL,
    [UC4] nvarchar(max) NULL,
    [UC5] nvarchar(max) NULL,
    [UC6] nvarchar(max) NULL,
    [UC7] nvarchar(max) NULL,
    [UC8] nvarchar(max) NULL,
    [UC9] nvarchar(max) NULL,
    [UC10] nvarchar(max) NULL,
    [Username] nvarchar(max) NULL,
    [Password] nvarchar(max) NULL,
    [PreferedContact] nvarchar(max) NULL,
    [Inactive] bit NULL DEFAULT 0,
    [DateInactive] datetime NULL,
    [CustStatus] nvarchar(max) NULL,
    [SoldBy] int NULL,
    [AssignedTo] int NULL,
    [BillManually] bit NULL DEFAULT 0,
    [PreferredPaymentMethod] nvarchar(max) NULL,
    [CreditRating] nvarchar(max) NULL,
    [DBA] nvarchar(max) NULL,
    [NoEmail] bit NULL DEFAULT 0,
    [ImageURL] nvarchar(max) NULL,
    [NoFax] bit NULL DEFAULT 0,
    [InheritAddressFrom] int NULL,
    [PreferredEmailType] nvarchar(max) NULL,
    [InheritPhoneFrom] int NULL,
    [NextContactDate] datetime NULL,
    [FD_RotateOrder] int NULL,
    [Customers] int NULL,
    [EncryptedProfileID] nvarchar(max) NULL,
    [ProfileTypeId] int NULL,
    [MembershipLevelId] int NULL,
    [ExternalId] nvarchar(150) NULL,
    [PreferredBillingMethod] nvarchar(50) NULL,
    [Search_Operator] nvarchar(max) NULL,
    [ProfileChangeRequests] nvarchar(max) NULL,
    [AllTransactions] nvarchar(max) NULL,
    [StatusSummary] nvarchar(max) NULL,
    [NumberOfUnits] int NULL,
    [AssignedToUserName] nvarchar(max) NULL,
    [SoldByUserName] nvarchar(max) NULL,
    [AnnualDues] float NULL,
    [MembershipLevelName] nvarchar(max) NULL,
    [LogoURL] nvarchar(max) NULL,
    [LogoIcon] datetime NULL,
    [MapURL] nvarchar(max) NULL,
    [AffiliationGroup] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[Contact] (
    [ProfileId] int NULL,
    [ContactDate] datetime NULL,
    [ContactType] nvarchar(max) NULL,
    [Descr] ntext NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ReminderDate] datetime NULL,
    [TalkedWith] nvarchar(max) NULL,
    [Contactee] nvarchar(max) NULL,
    [ContacteeUserNum] int NULL,
    [Subject] nvarchar(max) NULL,
    [Hours] float NULL,
    [ChangedBy] nvarchar(max) NULL,
    [MessageID] int NULL,
    [SalesID] int NULL,
    [TaskID] int NULL,
    [TalkedWithEmail] nvarchar(max) NULL,
    [ContacteeEmail] nvarchar(max) NULL,
    [IsPublic] bit NULL DEFAULT 0,
    [ProjectID] int NULL,
    [ContactId] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Coupon] (
    [ProfileID] int NULL,
    [Title] ntext NULL,
    [Descr] ntext NULL,
    [URL] ntext NULL,
    [Expires] datetime NULL,
    [Email] ntext NULL,
    [Phone] nvarchar(max) NULL,
    [DisplayName] nvarchar(max) NULL,
    [Address1] nvarchar(max) NULL,
    [Address2] nvarchar(max) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(max) NULL,
    [Zip] nvarchar(max) NULL,
    [Approved] bit NULL DEFAULT 0,
    [ApprovedBy] nvarchar(max) NULL,
    [Price] float NULL,
    [Notes] ntext NULL,
    [Reference] nvarchar(max) NULL,
    [LogoLocation] nvarchar(max) NULL,
    [LogoLink] nvarchar(max) NULL,
    [CreatedByFirstName] nvarchar(max) NULL,
    [CreatedByLastName] nvarchar(max) NULL,
    [CreatedByEmail] nvarchar(max) NULL,
    [CreatedByPhone] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBY] nvarchar(max) NULL,
    [CouponTypeID] int NULL,
    [CouponID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[PaymentTypes] (
    [PaymentType] nvarchar(100) NULL,
    [Descr] nvarchar(max) NULL,
    [GLAccountNum] nvarchar(max) NULL,
    [NormalBalance] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [DebitAccount] nvarchar(max) NULL,
    [CreditAccount] nvarchar(max) NULL,
    [CashBasis] bit NULL DEFAULT 0,
    [CreditCardType] bit NULL DEFAULT 0,
    [AccountingPackageID] int NULL,
    [CCGatewayID] int NULL,
    [CheckType] bit NULL DEFAULT 0,
    [CashType] bit NULL DEFAULT 0,
    [ACHType] bit NULL DEFAULT 0,
    [PaymentTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EventPrice] (
    [EventPriceID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [EventID] int NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ItemNum] int NULL,
    [UnitPrice] float NULL,
    [BasePrice] float NULL,
    [FlatFee] float NULL,
    [Descr] nvarchar(254) NULL,
    [AttendeesForItem] int NULL,
    [Taxable] bit NULL DEFAULT 0,
    [IsPublic] bit NULL DEFAULT 0,
    [IsSponsorShip] bit NULL DEFAULT 0,
    [MaxItemsAvail] int NULL,
    [InvoiceDateDue] datetime NULL,
    [MembersOnly] bit NULL DEFAULT 0,
    [RestrictForAffiliations] bit NULL DEFAULT 0,
    [Expires] bit NULL DEFAULT 0,
    [StartDate] datetime NULL,
    [EndDate] datetime NULL,
    [ShowAsTeaserIfRestricted] bit NULL DEFAULT 0,
    [TeaserMessage] nvarchar(max) NULL,
    [RestrictedMessage] nvarchar(max) NULL,
    [SurveyID] int NULL,
    [AttachSurveyTo] int NULL,
    [MemberPrice] float NULL,
    [NonMemberPrice] float NULL,
    [HasMemberPricing] bit NULL DEFAULT 0,
    [AllowRelateProfileMemberPrice] bit NULL DEFAULT 0,
    [DisplayOrder] int NULL,
    [PaymentTypeID] int NULL,
    [StartTime] nvarchar(max) NULL,
    [EndTime] nvarchar(max) NULL,
    [AcceptBillMeLaterPaymentMethod] bit NULL DEFAULT 0,
    [AcceptPayAtDoorPaymentMethod] bit NULL DEFAULT 0,
    [AcceptCreditCardPaymentMethod] bit NULL DEFAULT 0,
    [AcceptPurchaseOrderPaymentMethod] bit NULL DEFAULT 0,
    [EnablePaymentMethodOverride] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[EventList] (
    [EventId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [EventTime] nvarchar(50) NULL,
    [EventDate] datetime NULL,
    [EventType] nvarchar(100) NULL,
    [Descr] varchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [Location] nvarchar(2000) NULL,
    [RevenueType] nvarchar(50) NULL,
    [Phone] nvarchar(50) NULL,
    [Email] nvarchar(254) NULL,
    [RelatedWebsite] nvarchar(254) NULL,
    [EventName] nvarchar(254) NULL,
    [PriceMember] decimal(18,0) NULL,
    [PriceNonMember] decimal(18,0) NULL,
    [EventEndDate] datetime NULL,
    [MaxAttendees] int NULL,
    [Address1] nvarchar(max) NULL,
    [Address2] nvarchar(max) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(max) NULL,
    [Zip] nvarchar(max) NULL,
    [ZipExt] nvarchar(max) NULL,
    [OrgEvent] bit NULL DEFAULT 0,
    [IsPublic] bit NULL DEFAULT 0,
    [MembersOnly] bit NULL DEFAULT 0,
    [Internal] bit NULL DEFAULT 0,
    [EndTime] nvarchar(max) NULL,
    [ProfileID] int NULL,
    [Closed] bit NULL DEFAULT 0,
    [AssignedTo] int NULL,
    [DisableRegistration] bit NULL DEFAULT 0,
    [SendQuestionsToEmail] nvarchar(max) NULL,
    [SpecialRegistrationURL] nvarchar(max) NULL,
    [FreeEvent] bit NULL DEFAULT 0,
    [AcceptAmex] bit NULL DEFAULT 0,
    [AcceptMastercard] bit NULL DEFAULT 0,
    [AcceptVisa] bit NULL DEFAULT 0,
    [AcceptDiscover] bit NULL DEFAULT 0,
    [AcceptBillSignUp] bit NULL DEFAULT 0,
    [AcceptPayAtDoor] bit NULL DEFAULT 0,
    [MapLink] nvarchar(max) NULL,
    [WeatherLink] nvarchar(max) NULL,
    [ConfirmationMessage] nvarchar(max) NULL,
    [EntityID] int NULL,
    [Version] float NULL,
    [ProjectID] int NULL,
    [MinAttendees] int NULL,
    [MinAttendeesActionDate] datetime NULL,
    [ImageFileName] nvarchar(max) NULL,
    [ImageCaption] nvarchar(max) NULL,
    [ShortDescr] nvarchar(max) NULL,
    [ShowMap] bit NULL DEFAULT 0,
    [UseOrgAddress] bit NULL DEFAULT 0,
    [ImageURL] nvarchar(max) NULL,
    [RepeatingEventID] int NULL,
    [FeaturedEvent] bit NULL DEFAULT 0,
    [CCGatewayID] int NULL,
    [RegEmailVisible] int NULL,
    [RegEmailRequired] int NULL,
    [RegPrefixVisible] int NULL,
    [RegPrefixRequired] int NULL,
    [RegFNameVisible] int NULL,
    [RegFNameRequired] int NULL,
    [RegLNameVisible] int NULL,
    [RegLNameRequired] int NULL,
    [RegNameForBadgeVisible] int NULL,
    [RegNameForBadgeRequired] int NULL,
    [RegCompanyNameVisible] int NULL,
    [RegCompanyNameRequired] int NULL,
    [RegAddressVisible] int NULL,
    [RegAddressRequired] int NULL,
    [RegPhoneVisible] int NULL,
    [RegPhoneRequired] int NULL,
    [RegMobileVisible] int NULL,
    [RegMobileRequired] int NULL,
    [ShowAttendeeDetail] bit NULL DEFAULT 0,
    [AttendeeDetailThreshold] int NULL,
    [Venue] nvarchar(max) NULL,
    [AcceptCreditCard] bit NULL DEFAULT 0,
    [AcceptPO] bit NULL DEFAULT 0,
    [AttendeeGoal] int NULL,
    [SalesGoal] float NULL,
    [RegTitleVisible] int NULL,
    [RegTitleRequired] int NULL,
    [ShareEnabled] bit NULL DEFAULT 0,
    [ShareInstructions] nvarchar(max) NULL,
    [SpecialDetailsPageURL] nvarchar(max) NULL,
    [Instructor] nvarchar(max) NULL,
    [CourseNum] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[RevenueItems] (
    [ItemName] nvarchar(100) NULL,
    [Descr] nvarchar(max) NULL,
    [UnitPrice] float NULL,
    [BasePrice] float NULL,
    [FlatFee] float NULL,
    [Taxable] bit NULL DEFAULT 0,
    [DuesType] bit NULL DEFAULT 0,
    [GLAccountNum] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [NormalBalance] nvarchar(max) NULL,
    [DeferredRevenue] bit NULL DEFAULT 0,
    [DebitAccount] nvarchar(max) NULL,
    [CreditAccount] nvarchar(max) NULL,
    [CashBasis] bit NULL DEFAULT 0,
    [TaxType] bit NULL DEFAULT 0,
    [TaxPercent] float NULL,
    [TaxFlatAmount] float NULL,
    [Pledge] bit NULL DEFAULT 0,
    [Inactive] bit NULL DEFAULT 0,
    [ProposalDescr] nvarchar(max) NULL,
    [ProposalPriceFormula] nvarchar(max) NULL,
    [ProposalRenewalFormula] nvarchar(max) NULL,
    [AgreementDescr] nvarchar(max) NULL,
    [ProposalURL] nvarchar(max) NULL,
    [AgreementURL] nvarchar(max) NULL,
    [AccountingPackageID] int NULL,
    [PercentNotToDefer] float NULL,
    [RevenueGroupID] int NULL,
    [ClassTypeID] int NULL,
    [QboClassId] nvarchar(max) NULL,
    [DefaultServicePeriodDays] int NULL,
    [itemNum] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Users] (
    [UserName] nvarchar(100) NULL,
    [UserNum] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ProfileId] int NULL,
    [FullName] nvarchar(254) NULL,
    [Pass] nvarchar(100) NULL,
    [LevelCode] nvarchar(50) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [Email] nvarchar(254) NULL,
    [Role] nvarchar(max) NULL,
    [UserRoleID] int NULL,
    [Inactive] bit NULL DEFAULT 0,
    [Rate] money NULL,
    [DateStarted] datetime NULL,
    [DateInactive] datetime NULL,
    [DepartmentID] int NULL,
    [SubDepartmentID] int NULL,
    [PELNOVELContact] bit NULL DEFAULT 0,
    [ContactType] nvarchar(max) NULL,
    [iPadUser] bit NULL DEFAULT 0,
    [ShowPasswords] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[PledgeCampaign] (
    [PledgeCampaignID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CampaignName] nvarchar(100) NULL,
    [PledgeCampaignTypeID] int NULL,
    [Descr] nvarchar(4000) NULL,
    [StartDate] datetime NULL,
    [EndDate] datetime NULL,
    [Goal] float NULL,
    [CampaignYear] int NULL,
    [ChangedBy] nvarchar(50) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL
)
GO
CREATE TABLE [dbo].[PhoneType] (
    [PhoneTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [PhoneType] nvarchar(50) NULL,
    [PhoneTypeDescr] nvarchar(254) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL
)
GO
CREATE TABLE [dbo].[DataView] (
    [DataViewID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SQLText] nvarchar(max) NULL,
    [Descr] nvarchar(254) NULL,
    [Path] nvarchar(max) NULL,
    [UserName] nvarchar(254) NULL,
    [UserNum] int NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [DefaultView] bit NULL DEFAULT 0,
    [Version] int NULL,
    [AllUsers] bit NULL DEFAULT 0,
    [SearchParamDto] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[Affiliation] (
    [AffCode] nvarchar(254) NULL,
    [Descr] nvarchar(254) NULL,
    [PublicDisplay] bit NULL DEFAULT 0,
    [Icon] nvarchar(max) NULL,
    [AffCodeTypeID] int NULL,
    [IconText] nvarchar(max) NULL,
    [IconURL] nvarchar(max) NULL,
    [ListIsAvailableOnWebsite] bit NULL DEFAULT 0,
    [IsAffinity] bit NULL DEFAULT 0,
    [IsEntity] bit NULL DEFAULT 0,
    [AffID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AffPro] (
    [AffCode] nvarchar(254) NULL,
    [ProfileID] int NULL,
    [AffProID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ProfileAddress] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ProfileID] int NULL,
    [Address1] nvarchar(150) NULL,
    [Address2] nvarchar(150) NULL,
    [City] nvarchar(100) NULL,
    [State] nvarchar(50) NULL,
    [Zip] nvarchar(50) NULL,
    [ZipExt] nvarchar(10) NULL,
    [County] nvarchar(75) NULL,
    [Country] nvarchar(75) NULL,
    [AddressTypeID] int NULL,
    [AddressType] nvarchar(100) NULL,
    [ProfileDefault] bit NULL DEFAULT 0,
    [StartDate] datetime NULL,
    [EndDate] datetime NULL,
    [Descr] nvarchar(254) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL
)
GO
CREATE TABLE [dbo].[Entity] (
    [ProfileID] int NULL,
    [EntityTypeID] int NULL,
    [AffCode] nvarchar(max) NULL,
    [NationalID] nvarchar(max) NULL,
    [LogoURL] ntext NULL,
    [Descr] ntext NULL,
    [EntityID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ProfilePhone] (
    [ProfilePhoneID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ProfileID] int NULL,
    [Phone] nvarchar(50) NULL,
    [PhoneType] nvarchar(254) NULL,
    [Descr] nvarchar(254) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL
)
GO
CREATE TABLE [dbo].[MemberReferrals] (
    [ReferralID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ReferralType] nvarchar(100) NULL,
    [UserName] nvarchar(100) NULL,
    [ProfileID] int NULL,
    [ReferralDate] datetime NULL,
    [ReferralNotes] nvarchar(1000) NULL
)
GO
CREATE TABLE [dbo].[ProjectType] (
    [ProjectTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ProjectType] nvarchar(50) NULL,
    [Descr] nvarchar(254) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL
)
GO
CREATE TABLE [dbo].[RevenueItemsOptional] (
    [ItemNum] int NULL,
    [Descr] nvarchar(150) NULL,
    [FlatAmount] float NULL,
    [PercentOfLineItemAmount] float NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(50) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IsOptional] bit NULL DEFAULT 0,
    [IsHidden] bit NULL DEFAULT 0,
    [IsCustomAmount] bit NULL DEFAULT 0,
    [UseLineItemApplyDate] bit NULL DEFAULT 0,
    [Inactive] bit NULL DEFAULT 0,
    [RebalanceAdjustmentTypeId] int NULL,
    [ItemNum_Optional] int NULL,
    [OptIn] bit NULL DEFAULT 0,
    [Action] int NULL,
    [PaymentTypeID] int NULL,
    [ForceModification] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[Survey] (
    [SurveyID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Title] nvarchar(254) NULL,
    [Descr] varchar(max) NULL,
    [IsOpen] bit NULL DEFAULT 0,
    [StartDate] datetime NULL,
    [EndDate] datetime NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL
)
GO
CREATE TABLE [dbo].[SurveyQuestions] (
    [SurveyID] int NULL,
    [Question] ntext NULL,
    [AnswerUI] nvarchar(max) NULL,
    [AnswerOrder] int NULL,
    [QuestionID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[SurveyAnswers] (
    [AnswerID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SurveyID] int NULL,
    [QuestionID] int NULL,
    [ProfileID] int NULL,
    [Answer] varchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ResponseID] int NULL
)
GO
CREATE TABLE [dbo].[UserRoles] (
    [Role] nvarchar(100) NULL,
    [Descr] nvarchar(254) NULL,
    [RoleID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[COM_CommunicationQueue] (
    [MessageID] int NULL,
    [ProfileID] int NULL,
    [ContactID] int NULL,
    [FaxNum] varchar(50) NULL,
    [Email] bit NULL DEFAULT 0,
    [Fax] bit NULL DEFAULT 0,
    [SendTO] varchar(255) NULL,
    [SendTODisplayName] varchar(255) NULL,
    [SendCC] varchar(255) NULL,
    [SendBCC] varchar(255) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] varchar(50) NULL,
    [CommunicationID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[COM_SentLog] (
    [EmailResponse] nvarchar(max) NULL,
    [FaxTransactionID] int NULL,
    [CommunicationID] int NULL,
    [MessageID] int NULL,
    [ProfileID] int NULL,
    [ContactID] int NULL,
    [ExpandedMessage] nvarchar(max) NULL,
    [FaxReceived] bit NULL DEFAULT 0,
    [EmailReceived] bit NULL DEFAULT 0,
    [MessageRead] bit NULL DEFAULT 0,
    [FirstRead] datetime NULL,
    [LastRead] datetime NULL,
    [TotalRead] int NULL DEFAULT 0,
    [SentID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[PaymentsHT] (
    [InvoiceNumber] int NULL,
    [InvoiceLineItemID] int NULL,
    [ProfileID] int NULL,
    [PaymentDate] datetime NULL,
    [Amount] float NULL,
    [Notes] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [CC_CreditCardNum] nvarchar(max) NULL,
    [CC_ValidThrough] nvarchar(max) NULL,
    [CC_NameOncard] nvarchar(max) NULL,
    [CC_BillingAddress1] nvarchar(max) NULL,
    [CC_BillingAddress2] nvarchar(max) NULL,
    [CC_BillingCity] nvarchar(max) NULL,
    [CC_BillingState] nvarchar(max) NULL,
    [CC_BillingZip] nvarchar(max) NULL,
    [CC_BillingZipExt] nvarchar(max) NULL,
    [CC_PIN] nvarchar(max) NULL,
    [CC_PhoneNum] nvarchar(max) NULL,
    [CC_TypeOfCard] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdAgreementYear] (
    [AgreementID] int NULL,
    [Year] int NULL,
    [Quota] float NULL,
    [Target] float NULL,
    [Recoup] nvarchar(max) NULL,
    [Split_Client] float NULL,
    [Split_Seller] float NULL,
    [Breakeven] nvarchar(max) NULL,
    [StartDate] datetime NULL,
    [EndDate] datetime NULL,
    [AdAgreementYearID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdCampaign] (
    [AgreementID] int NULL,
    [ProfileID] int NULL,
    [SalesID] int NULL,
    [AdCampaignTypeID] int NULL,
    [Descr] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [Quota] float NULL,
    [Target] float NULL,
    [InitialInvestmentRecoup] float NULL,
    [Split_Client] float NULL,
    [Split_Seller] float NULL,
    [AssignedTo] int NULL,
    [StartDate] datetime NULL,
    [EndDate] datetime NULL,
    [Closed] bit NULL DEFAULT 0,
    [WorkingWithProfileID] int NULL,
    [Status] nvarchar(max) NULL,
    [AdAgreementYearID] int NULL,
    [PhaseID] int NULL,
    [AdCampaignID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdCampaignAgreement] (
    [ProfileID] int NULL,
    [SalesID] int NULL,
    [AgreementTypeID] int NULL,
    [Descr] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [Quota] float NULL,
    [Target] float NULL,
    [InitialInvestmentRecoup] float NULL,
    [Split_Client] float NULL,
    [Split_Seller] float NULL,
    [AssignedTo] int NULL,
    [StartDate] datetime NULL,
    [EndDate] datetime NULL,
    [Closed] bit NULL DEFAULT 0,
    [WorkingWithProfileID] int NULL,
    [ContractDate] datetime NULL,
    [ProjectID] int NULL,
    [InvoiceMethod] int NULL,
    [ClassID] int NULL,
    [StatusID] int NULL,
    [AdQuantityPerUnitType] int NULL,
    [AgreementID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AccountingPackages] (
    [EntityID] int NULL,
    [Name] nvarchar(max) NULL,
    [UseQB] bit NULL DEFAULT 0,
    [UseMDGP] bit NULL DEFAULT 0,
    [QB_ApplicationDirectory] nvarchar(max) NULL,
    [QB_CompanyFile] nvarchar(max) NULL,
    [MDGP_ConnectionString] nvarchar(max) NULL,
    [PackageType] int NULL,
    [Intacct_CustomerID] nvarchar(max) NULL,
    [Intacct_UserID] nvarchar(max) NULL,
    [Intacct_Password] nvarchar(max) NULL,
    [ItemNum] int NULL,
    [TaxItemNum] int NULL,
    [PaymentTypeID] int NULL,
    [AdjustmentTypeID] int NULL,
    [QboToken] nvarchar(max) NULL,
    [QboTokenSecret] nvarchar(max) NULL,
    [QboCompanyId] nvarchar(max) NULL,
    [AcquiredDate] datetime NULL,
    [AccountingPackageID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Accounts] (
    [AccountNum] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [AccountingPackageID] int NULL,
    [CheckBookID] int NULL,
    [ExternalAccountId] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Active] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[AdAgreementClass] (
    [Class] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [ClassID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdAgreementType] (
    [AgreementType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [AgreementTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdCampaignItem] (
    [AdCampaignID] int NULL,
    [ItemNum] int NULL,
    [Descr] nvarchar(max) NULL,
    [Quantity] float NULL,
    [Rate] money NULL,
    [TaxPercent] float NULL,
    [TaxFlatFee] money NULL,
    [DefaultServicePeriodMonths] int NULL DEFAULT 0,
    [AdCampaignItemID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdCampaignOrderImplementation] (
    [MemberContact] nvarchar(max) NULL,
    [WaitingOnCreative] nvarchar(max) NULL,
    [CreativeDevelopment] nvarchar(max) NULL,
    [WaitingOnApproval] nvarchar(max) NULL,
    [AdLive] nvarchar(max) NULL,
    [WaitingOnTechSupport] nvarchar(max) NULL,
    [DateCompleted] datetime NULL,
    [CompletedBy] nvarchar(max) NULL,
    [DateLastFollowedUp] datetime NULL,
    [FollowUpCount] int NULL,
    [Notes] nvarchar(max) NULL,
    [OrderDetailsID] int NULL,
    [Completed] bit NULL DEFAULT 0,
    [OrderImplementationID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdCampaignPhase] (
    [Phase] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [PhaseID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdCampaignType] (
    [AdCampaignType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [AdCampaignTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdUnitType] (
    [AdUnitType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [Inactive] bit NULL DEFAULT 0,
    [AdUnitTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdUnitTypeAvailability] (
    [AgreementID] int NULL,
    [AdUnitTypeID] int NULL
)
GO
CREATE TABLE [dbo].[AddressType] (
    [AddressType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [BillingDefault] bit NULL DEFAULT 0,
    [MailingDefault] bit NULL DEFAULT 0,
    [Public] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [AddressTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AffCodeType] (
    [AffCodeType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [AssignedTo] int NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [AffCodeTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Affiliation_Related] (
    [AffID] int NULL,
    [ParentAffID] int NULL,
    [Descr] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AffinityMemberType] (
    [AffinityMemberType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [AffinityMemberTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AffinityType] (
    [AffinityType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [AffinityTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AlertAffCodes] (
    [AlertID] int NULL,
    [AffCode] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[AnnonymousWebInterestType] (
    [InterestType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [InterestTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ArticleType] (
    [ArticleType] nvarchar(max) NULL,
    [ArticleTypeDescr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[AssociationInfo] (
    [OrgName] nvarchar(max) NULL DEFAULT '',
    [Address1] nvarchar(max) NULL DEFAULT '',
    [Address2] nvarchar(max) NULL DEFAULT '',
    [City] nvarchar(max) NULL DEFAULT '',
    [State] nvarchar(max) NULL DEFAULT '',
    [Zip] nvarchar(max) NULL DEFAULT '',
    [ZipExt] nvarchar(max) NULL DEFAULT '',
    [LogoPath] nvarchar(max) NULL DEFAULT '',
    [Mission] nvarchar(max) NULL DEFAULT '',
    [PayPalEmail] nvarchar(max) NULL DEFAULT '',
    [Phone] nvarchar(max) NULL DEFAULT '',
    [County] nvarchar(max) NULL DEFAULT '',
    [Email] nvarchar(max) NULL DEFAULT '',
    [Fax] nvarchar(max) NULL DEFAULT '',
    [TPNCode] nvarchar(max) NULL DEFAULT '',
    [Website] nvarchar(max) NULL DEFAULT '',
    [ReportLogoPath] nvarchar(max) NULL DEFAULT '',
    [Country] nvarchar(max) NULL DEFAULT '',
    [AreasServed] nvarchar(max) NULL DEFAULT '',
    [FacebookURL] nvarchar(max) NULL DEFAULT '',
    [TwitterURL] nvarchar(max) NULL DEFAULT '',
    [TimeZoneID] int NULL,
    [AssociationVerticalTypeId] int NULL,
    [AssociationID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Audit] (
    [TableName] nvarchar(max) NULL,
    [KeyValue] int NULL,
    [KeyName] nvarchar(max) NULL,
    [AuditAction] nvarchar(max) NULL,
    [AuditDate] datetime NULL,
    [UserNum] int NULL,
    [Notes] nvarchar(max) NULL,
    [ProfileHTID] int NULL,
    [AuditID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AuditDetails] (
    [AuditID] int NULL,
    [FieldName] nvarchar(max) NULL,
    [OldValue] nvarchar(max) NULL,
    [NewValue] nvarchar(max) NULL,
    [AuditDetailID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[BannerType] (
    [BannerType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [BannerTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Batch] (
    [BatchNum] int NULL,
    [BatchYear] int NULL,
    [BatchID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Budget] (
    [BudgetTypeID] int NULL,
    [Descr] nvarchar(max) NULL,
    [Usernum] int NULL,
    [ItemNum] int NULL,
    [ProfileID] int NULL,
    [Month] int NULL,
    [Year] int NULL,
    [Quota] float NULL,
    [Target] float NULL,
    [Actual] float NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [BudgetID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[BudgetType] (
    [BudgetType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [BudgetTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CC_ContactInfo] (
    [Name] nvarchar(max) NULL,
    [Address1] nvarchar(max) NULL,
    [Address2] nvarchar(max) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(max) NULL,
    [Zip] nvarchar(max) NULL,
    [ZipExt] nvarchar(max) NULL,
    [County] nvarchar(max) NULL,
    [Country] nvarchar(max) NULL,
    [Phone] nvarchar(max) NULL,
    [Ext] nvarchar(max) NULL,
    [Email] nvarchar(max) NULL,
    [IsCCAddress] bit NULL DEFAULT 0,
    [CC_TransactionID] int NULL,
    [IsRefund] bit NULL DEFAULT 0,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CC_CreditCardNum] nvarchar(max) NULL,
    [CC_Contact] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[CC_Payment] (
    [ProfileID] int NULL,
    [PaymentHeaderID] int NULL,
    [PaymentDate] datetime NULL,
    [Amount] float NULL,
    [CardType] nvarchar(max) NULL,
    [CardNum] nvarchar(max) NULL,
    [NameOnCard] nvarchar(max) NULL,
    [Address1] nvarchar(max) NULL,
    [Address2] nvarchar(max) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(max) NULL,
    [Zip] nvarchar(max) NULL,
    [ZipExt] nvarchar(max) NULL,
    [Country] nvarchar(max) NULL,
    [PIN] nvarchar(max) NULL,
    [PhoneNum] nvarchar(max) NULL,
    [ValidThrough] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [TransactionResult] nvarchar(max) NULL,
    [Processed] bit NULL DEFAULT 0,
    [CC_PaymentID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CC_RefundContactInfo] (
    [Name] nvarchar(max) NULL,
    [Address1] nvarchar(max) NULL,
    [Address2] nvarchar(max) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(max) NULL,
    [Zip] nvarchar(max) NULL,
    [ZipExt] nvarchar(max) NULL,
    [County] nvarchar(max) NULL,
    [Country] nvarchar(max) NULL,
    [Phone] nvarchar(max) NULL,
    [Ext] nvarchar(max) NULL,
    [Email] nvarchar(max) NULL,
    [IsCCAddress] bit NULL DEFAULT 0,
    [CC_TransactionID] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CC_Transaction] (
    [TranDate] datetime NULL,
    [CardType] nvarchar(max) NULL,
    [ProcessMethod] nvarchar(max) NULL,
    [Amount] float NULL,
    [Succeeded] bit NULL DEFAULT 0,
    [Result] nvarchar(max) NULL,
    [CardNumLast4Digits] nvarchar(max) NULL,
    [IPAddress] nvarchar(max) NULL,
    [ProcessedBy] nvarchar(max) NULL,
    [CCGatewayID] int NULL,
    [TransactionID] nvarchar(max) NULL,
    [AuthorizationCode] nvarchar(max) NULL,
    [RefundRequired] bit NULL DEFAULT 0,
    [RefundReason] nvarchar(max) NULL,
    [PaymentTransactionID] int NULL,
    [PurchaseDescr] nvarchar(max) NULL,
    [EventSignUpID] int NULL,
    [WebInputResponseID] int NULL,
    [ManuallyProcessed] bit NULL DEFAULT 0,
    [RefundAttempts] int NULL DEFAULT 0,
    [ProfileID] int NULL,
    [Void] bit NULL DEFAULT 0,
    [BelbenixTransactionResponse] nvarchar(max) NULL,
    [SubscriptionKey] nvarchar(max) NULL,
    [CustomerProfileID] int NULL,
    [CustomerPaymentProfileID] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[COM_MessageAttachement] (
    [MessageID] int NULL,
    [AttachementPath] nvarchar(max) NULL,
    [FileName] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [ContentID] int NULL,
    [AttachementID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[COM_MessageQueue] (
    [EventID] int NULL,
    [Subject] nvarchar(max) NULL,
    [Message] nvarchar(max) NULL,
    [SendFrom] nvarchar(max) NULL,
    [DateAndTimeToSend] datetime NULL,
    [MessageSent] bit NULL DEFAULT 0,
    [DateAndTimeActuallySent] datetime NULL,
    [SendConfirmationTo] nvarchar(max) NULL,
    [HTML] bit NULL DEFAULT 0,
    [Text] bit NULL DEFAULT 0,
    [Priority] int NULL,
    [QuantityOfMessagesSent] int NULL,
    [QuantityOfEmailsSent] int NULL,
    [QuantityOfFaxesSent] int NULL,
    [QuantityOfMessagesReceived] int NULL,
    [QuantityOfMessagesBad] int NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [ALT_ReportName] nvarchar(max) NULL,
    [ALT_FName] nvarchar(max) NULL,
    [ALT_LName] nvarchar(max) NULL,
    [ALT_Address1] nvarchar(max) NULL,
    [ALT_Address2] nvarchar(max) NULL,
    [ALT_City] nvarchar(max) NULL,
    [ALT_State] nvarchar(max) NULL,
    [ALT_Zip] nvarchar(max) NULL,
    [ALT_Email] nvarchar(max) NULL,
    [ALT_HomePhone] nvarchar(max) NULL,
    [ALT_WorkPhone] nvarchar(max) NULL,
    [ALT_Fax] nvarchar(max) NULL,
    [ALT_Website] nvarchar(max) NULL,
    [ALT_OpenInvoicesLink] nvarchar(max) NULL,
    [ALT_PortalLoginLink] nvarchar(max) NULL,
    [CommunicationRecordsCreated] bit NULL DEFAULT 0,
    [CreateContact] bit NULL DEFAULT 0,
    [ContactType] nvarchar(max) NULL,
    [Contactee] nvarchar(max) NULL,
    [SMTPServer] nvarchar(max) NULL,
    [SelectSQL] nvarchar(max) NULL,
    [IgnoreDoNotEmail] bit NULL DEFAULT 0,
    [ReplaceGeneralInfoAndMainContactInfo] bit NULL DEFAULT 0,
    [EliminateDupEmails] bit NULL DEFAULT 0,
    [SendLocally] bit NULL DEFAULT 0,
    [SendFromDisplayName] nvarchar(max) NULL,
    [ALT_ExternalID] nvarchar(max) NULL,
    [ALT_CustomField] nvarchar(max) NULL,
    [ALT_DuesAnchorMonth] int NULL,
    [ALT_DuesAmount] money NULL,
    [ALT_MembershipLevel] nvarchar(max) NULL,
    [ALT_NoOfUnits] int NULL,
    [ALT_ProfileType] nvarchar(max) NULL,
    [ALT_ManagementCompany] nvarchar(max) NULL,
    [ALT_Owner] nvarchar(max) NULL,
    [MessageID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CapWiz_ProfileReps] (
    [ProfileID] int NULL,
    [capwiz_id] int NULL,
    [title] nvarchar(max) NULL,
    [first_name] nvarchar(max) NULL,
    [last_name] nvarchar(max) NULL,
    [party] nvarchar(max) NULL,
    [office] nvarchar(max) NULL,
    [district] nvarchar(max) NULL,
    [url] nvarchar(max) NULL,
    [full_description] nvarchar(max) NULL,
    [seat_id] int NULL,
    [RepType] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[capWiz_Profiles] (
    [ProfileID] int NULL,
    [capwiz_id] int NULL,
    [subscription_status] nvarchar(max) NULL,
    [federal_district] nvarchar(max) NULL,
    [state_district_upper] nvarchar(max) NULL,
    [state_district_lower] nvarchar(max) NULL,
    [last_update] datetime NULL,
    [state_district_lower2] nvarchar(max) NULL,
    [state_district_lower3] nvarchar(max) NULL,
    [federal_district_upper] nvarchar(max) NULL,
    [federal_district_upper2] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CommitteeMeeting] (
    [CommitteeID] int NULL,
    [Title] nvarchar(max) NULL,
    [Purpose] nvarchar(max) NULL,
    [MeetingDate] datetime NULL,
    [MeetingTime] nvarchar(50) NULL,
    [MeetingAgenda] nvarchar(max) NULL,
    [MeetingMinutes] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [MeetingAddress1] nvarchar(max) NULL,
    [MeetingAddress2] nvarchar(max) NULL,
    [MeetingCity] nvarchar(max) NULL,
    [MeetingState] nvarchar(max) NULL,
    [MeetingZip] nvarchar(max) NULL,
    [MeetingZipExt] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [MeetingID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CommitteeMeetingAttendee] (
    [MeetingID] int NULL,
    [CommitteeID] int NULL,
    [ProfileID] int NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [AttendeeID] int NULL
)
GO
CREATE TABLE [dbo].[CommitteeType] (
    [CommitteeType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[ContactType] (
    [ContactType] nvarchar(50) NOT NULL PRIMARY KEY,
    [Descr] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL
)
GO
CREATE TABLE [dbo].[CostCenter] (
    [Title] nvarchar(max) NULL,
    [AssignedTo] int NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [CostCenterID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CouponType] (
    [CouponType] nvarchar(max) NULL,
    [Description] nvarchar(max) NULL,
    [MembersOnly] bit NULL DEFAULT 0,
    [Active] bit NULL DEFAULT 0,
    [Expires] bit NULL DEFAULT 0,
    [DirectoryIcon] datetime NULL,
    [TemplateName] nvarchar(max) NULL,
    [OrgLogo] nvarchar(max) NULL,
    [Comments] nvarchar(max) NULL,
    [AdminEmailAdd] nvarchar(max) NULL,
    [ShowInDirectory] bit NULL DEFAULT 0,
    [MaxCouponsPerProfile] nvarchar(max) NULL,
    [CouponTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CUSTOMFIELDS] (
    [Name] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DisplayType] nvarchar(max) NULL,
    [DataType] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [CustomFieldID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AvailableOnWebsite] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[CUSTOMFIELDVALUES] (
    [CustomFieldID] int NULL,
    [FieldValue] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[DashboardReports] (
    [UserNum] int NULL,
    [TabName] nvarchar(max) NULL,
    [TabPosition] int NULL,
    [ReportPath] nvarchar(max) NULL,
    [IsWebPage] bit NULL DEFAULT 0,
    [PassuserNum] bit NULL DEFAULT 0,
    [OpenInBrowser] bit NULL DEFAULT 0,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[dashboardSettings] (
    [UserNum] int NULL,
    [ShowMembershipDistributionByEmployeeCount] int NULL,
    [MembershipDistributionByEmployeeCountDashboardTitle] nvarchar(max) NULL,
    [MembershipDistributionByEmployeeCountGroup1Value] nvarchar(max) NULL,
    [MembershipDistributionByEmployeeCountGroup2Value] nvarchar(max) NULL,
    [MembershipDistributionByEmployeeCountGroup3Value] nvarchar(max) NULL,
    [MembershipDistributionByEmployeeCountGroup4Value] nvarchar(max) NULL,
    [MembershipDistributionByEmployeeCountGroup5Value] nvarchar(max) NULL,
    [MembershipDistributionByEmployeeCountGroup1Label] nvarchar(max) NULL,
    [MembershipDistributionByEmployeeCountGroup2Label] nvarchar(max) NULL,
    [MembershipDistributionByEmployeeCountGroup3Label] nvarchar(max) NULL,
    [MembershipDistributionByEmployeeCountGroup4Label] nvarchar(max) NULL,
    [MembershipDistributionByEmployeeCountGroup5Label] nvarchar(max) NULL,
    [MembershipDistributionByEmployeeCountGroupOthersLabel] nvarchar(max) NULL,
    [ShowReferralSummary] bit NULL DEFAULT 0,
    [ReferralSummaryDashboardTitle] nvarchar(max) NULL,
    [ReferralSummaryTopN] nvarchar(max) NULL,
    [ReferralSummaryOthersGroupName] nvarchar(max) NULL,
    [ReferralSummaryDataRefreshRate] money NULL,
    [ID] int NULL
)
GO
CREATE TABLE [dbo].[EmailAddressType] (
    [Name] nvarchar(max) NULL,
    [Description] nvarchar(max) NULL,
    [EmailAddressTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EntityDomains] (
    [EntityID] int NULL,
    [Domain] nvarchar(max) NULL,
    [PathFromRootToEntityPagesFolder] nvarchar(max) NULL,
    [DomainTypeID] int NULL,
    [RedirectToDomain] nvarchar(max) NULL,
    [AdvancedCMS] bit NULL DEFAULT 0,
    [SettingBatch] nvarchar(max) NULL,
    [EntityDomainID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EntityRelation] (
    [EntityID] int NULL,
    [ProfileID] int NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [EntityMemberID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EntityType] (
    [EntityType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [EntityTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EVENTLISTHT] (
    [EventType] nvarchar(max) NULL,
    [EventDate] datetime NULL,
    [EventEndDate] datetime NULL,
    [EventTime] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [Phone] nvarchar(max) NULL,
    [Email] nvarchar(max) NULL,
    [Location] nvarchar(max) NULL,
    [EventName] nvarchar(max) NULL,
    [Address1] nvarchar(max) NULL,
    [Address2] nvarchar(max) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(max) NULL,
    [Zip] nvarchar(max) NULL,
    [ZipExt] nvarchar(max) NULL,
    [EndTime] nvarchar(max) NULL,
    [SpecialRegistrationURL] nvarchar(max) NULL,
    [RelatedWebsite] nvarchar(max) NULL,
    [EventID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Approved] bit NULL DEFAULT 0,
    [Rejected] bit NULL DEFAULT 0,
    [MaxAttendees] int NULL,
    [SponsorMessage] nvarchar(max) NULL,
    [SponsorLogoURL] nvarchar(max) NULL,
    [SponsorWebsite] nvarchar(max) NULL,
    [SponsorName] nvarchar(max) NULL,
    [MapLink] nvarchar(max) NULL,
    [WeatherLink] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[EventPriceAffCodes] (
    [EventPriceID] int NULL,
    [AffCode] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EventPriceType] (
    [EventPriceType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[EventSignUps] (
    [EventID] int NULL,
    [ProfileID] int NULL,
    [FName] nvarchar(max) NULL,
    [LName] nvarchar(max) NULL,
    [Prefix] nvarchar(max) NULL,
    [Suffix] nvarchar(max) NULL,
    [Address1] nvarchar(max) NULL,
    [Address2] nvarchar(max) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(max) NULL,
    [Zip] nvarchar(max) NULL,
    [ZipExt] nvarchar(max) NULL,
    [Phone] nvarchar(max) NULL,
    [Ext] nvarchar(max) NULL,
    [Email] nvarchar(max) NULL,
    [ReminderType] nvarchar(max) NULL,
    [Comments] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [Attendees] int NULL,
    [OrgProfileID] int NULL,
    [Paid] bit NULL DEFAULT 0,
    [Attended] bit NULL DEFAULT 0,
    [EventPriceID] int NULL,
    [Amount] float NULL,
    [OrgInd] bit NULL DEFAULT 0,
    [OrgName] nvarchar(max) NULL,
    [Quantity] float NULL,
    [CC_NameOnCard] nvarchar(max) NULL,
    [CC_BillingAddress] nvarchar(max) NULL,
    [CC_City] nvarchar(max) NULL,
    [CC_State] nvarchar(max) NULL,
    [CC_Zip] nvarchar(max) NULL,
    [CC_CardNumber] nvarchar(max) NULL,
    [CC_SecurityCode] nvarchar(max) NULL,
    [CC_MOnthExpire] int NULL,
    [CC_YearExpire] int NULL,
    [CC_TypeOfCard] nvarchar(max) NULL,
    [PaymentOption] int NULL,
    [Comp] bit NULL DEFAULT 0,
    [DoNotInvoice] bit NULL DEFAULT 0,
    [PaymentTypeID] int NULL,
    [CheckNum] nvarchar(max) NULL,
    [Refno] nvarchar(max) NULL,
    [SignUpDate] datetime NULL,
    [Title] nvarchar(max) NULL,
    [SurveyResponseID] int NULL,
    [CommunicateWithProfileID] int NULL,
    [Reviewed] bit NULL DEFAULT 0,
    [RegistrationHeaderID] int NULL,
    [Country] nvarchar(max) NULL,
    [EventSignUpID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EventSponsors] (
    [ProfileID] int NULL,
    [EventID] int NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [SponsorMessage] nvarchar(max) NULL,
    [SponsorLogoURL] nvarchar(max) NULL,
    [SponsorWebsite] nvarchar(max) NULL,
    [SponsorName] nvarchar(max) NULL,
    [SponsorID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EventTypes] (
    [EventType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [IsPublic] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[HTMLTemplates] (
    [HTMLTemplateTypeID] int NULL,
    [HTML] nvarchar(max) NULL,
    [Title] nvarchar(max) NULL,
    [Usernum] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[InvoiceLineItem] (
    [LineItemID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [InvoiceNum] int NULL,
    [Item] nvarchar(max) NULL,
    [ItemNum] int NULL,
    [UnitPrice] float NULL,
    [Quantity] float NULL,
    [BasePrice] float NULL,
    [FlatFee] float NULL,
    [Descr] nvarchar(max) NULL,
    [Amount] float NULL,
    [Taxable] bit NULL DEFAULT 0,
    [Options] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [SoldBy] int NULL,
    [ApplyDate] datetime NULL,
    [ServicePeriod_StartPeriod] datetime NULL,
    [ServicePeriod_EndPeriod] datetime NULL,
    [CommissionPercent] float NULL,
    [CommissionAmount] float NULL,
    [EventSignUpID] int NULL,
    [BillingID] int NULL,
    [PledgeID] int NULL,
    [Posted] bit NULL DEFAULT 0,
    [ProjectID] int NULL,
    [eCommerceItemID] int NULL,
    [DatePosted] datetime NULL,
    [Batch_Creation] nvarchar(max) NULL,
    [Batch_Posting] nvarchar(max) NULL,
    [PostedBy] nvarchar(max) NULL,
    [SalesID] int NULL,
    [TaxAppliedToLineItemID] int NULL,
    [DoNotInvoice] bit NULL DEFAULT 0,
    [EventID] int NULL,
    [RevenueItems_ItemNum] int NULL,
    [RevenueItems_ItemName] nvarchar(max) NULL,
    [RevenueItems_Descr] nvarchar(max) NULL,
    [RevenueItems_UnitPrice] money NULL,
    [RevenueItems_Taxable] nvarchar(max) NULL,
    [RevenueItems_BasePrice] money NULL,
    [RevenueItems_FlatFee] money NULL,
    [RevenueItems_GLAccountNum] int NULL,
    [RevenueItems_NormalBalance] money NULL,
    [RevenueItems_DuesType] bit NULL DEFAULT 0,
    [RevenueItems_DateCreated] datetime NULL,
    [RevenueItems_DateChanged] datetime NULL,
    [RevenueItems_DeferredRevenue] bit NULL DEFAULT 0,
    [RevenueItems_DebitAccount] int NULL,
    [RevenueItems_CreditAccount] int NULL,
    [RevenueItems_CashBasis] nvarchar(max) NULL,
    [RevenueItems_TaxType] nvarchar(max) NULL,
    [RevenueItems_TaxPercent] nvarchar(max) NULL,
    [RevenueItems_TaxFlatAmount] money NULL,
    [RevenueItems_Inactive] nvarchar(max) NULL,
    [RevenueItems_Pledge] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[Jobs] (
    [UserNum] int NULL,
    [Title] nvarchar(max) NULL,
    [Description] nvarchar(max) NULL,
    [JobType] nvarchar(max) NULL,
    [DeliveryType] nvarchar(max) NULL,
    [DisplayType] nvarchar(max) NULL,
    [SQL] nvarchar(max) NULL,
    [ValidateSQL] bit NULL DEFAULT 0,
    [Email] nvarchar(max) NULL,
    [URL] nvarchar(max) NULL,
    [Frequency] nvarchar(max) NULL,
    [DayOfWeek] int NULL,
    [DayOfMonth] int NULL,
    [NoEndDate] bit NULL DEFAULT 0,
    [StartDate] datetime NULL,
    [EndDate] datetime NULL,
    [Inactive] bit NULL DEFAULT 0,
    [ShowSummary] bit NULL DEFAULT 0,
    [CronSchedule] nvarchar(max) NULL,
    [DataQueryID] int NULL,
    [ReportPath] nvarchar(max) NULL,
    [Subject] nvarchar(max) NULL,
    [TimeZoneID] int NULL,
    [CronSecond] nvarchar(max) NULL,
    [CronMinute] nvarchar(max) NULL,
    [CronHour] nvarchar(max) NULL,
    [CronDayOfMonth] nvarchar(max) NULL,
    [CronMonth] nvarchar(max) NULL,
    [CronDayOfWeek] nvarchar(max) NULL,
    [CronYear] nvarchar(max) NULL,
    [JobID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ListingType] (
    [ListingType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [CssClass_Listing] nvarchar(max) NULL,
    [CssClass_Detail] nvarchar(max) NULL,
    [ListingTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ConversationHeader] (
    [ConversationDate] datetime NULL,
    [Subject] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [LicenseKey] nvarchar(max) NULL,
    [Closed] bit NULL DEFAULT 0,
    [ConversationID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ConversationDetails] (
    [ConversationID] int NULL,
    [Name] nvarchar(max) NULL,
    [Message] nvarchar(max) NULL,
    [MessageDate] datetime NULL
)
GO
CREATE TABLE [dbo].[Member] (
    [ProfileID] int NULL,
    [MemberID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [MemberSince] datetime NULL,
    [DuesType] nvarchar(max) NULL,
    [MemberType] nvarchar(max) NULL,
    [MemberSource] nvarchar(max) NULL,
    [DuesCycleAmount] float NULL,
    [DuesCycle] nvarchar(max) NULL,
    [YearlyAmount] float NULL,
    [Notes] nvarchar(max) NULL,
    [DuesPayingUnits] float NULL,
    [DuesBasePrice] float NULL,
    [DuesFlatFee] float NULL,
    [DuesCalcMonth] int NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [Inactive] bit NULL DEFAULT 0,
    [EnhancedListing] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[MemberActivity] (
    [ActivityID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ProfileID] int NULL,
    [ActivityTypeID] int NULL,
    [ActivityType] nvarchar(max) NULL,
    [ActivityDate] datetime NULL,
    [Descr] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [EntityID] int NULL,
    [ExternalID] nvarchar(max) NULL,
    [PrimaryEntity] bit NULL DEFAULT 0,
    [Member] bit NULL DEFAULT 0,
    [Prospect] bit NULL DEFAULT 0,
    [Source] nvarchar(max) NULL,
    [Status] nvarchar(max) NULL,
    [MemberSince] datetime NULL,
    [ActivityStartDate] datetime NULL,
    [ActivityEndDate] datetime NULL,
    [BillingID] int NULL,
    [Inactive] bit NULL DEFAULT 0,
    [DateInactive] datetime NULL,
    [ActivityValue] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[MemberActivityType] (
    [ActivityType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [AddCode] bit NULL DEFAULT 0,
    [DropCode] bit NULL DEFAULT 0,
    [ChangeCode] bit NULL DEFAULT 0,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ActivityTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[MemberDirectoryDescr] (
    [DirectoryDescr] nvarchar(max) NULL,
    [ProfileID] int NULL
)
GO
CREATE TABLE [dbo].[MemberGenBusInfo] (
    [GenBusInfo] nvarchar(max) NULL,
    [ProfileID] int NULL
)
GO
CREATE TABLE [dbo].[MemberProductsAndServices] (
    [ProductsAndServices] nvarchar(max) NULL,
    [ProfileID] int NULL
)
GO
CREATE TABLE [dbo].[MemberBusLocation] (
    [BusLocation] datetime NULL,
    [ProfileID] int NULL
)
GO
CREATE TABLE [dbo].[MemberBusDirections] (
    [BusDirections] nvarchar(max) NULL,
    [ProfileID] int NULL
)
GO
CREATE TABLE [dbo].[MemberGuaranteePolicy] (
    [GuaranteePolicy] nvarchar(max) NULL,
    [ProfileID] int NULL
)
GO
CREATE TABLE [dbo].[MemberPaymentAccepted] (
    [PaymentAccepted] nvarchar(max) NULL,
    [ProfileID] int NULL
)
GO
CREATE TABLE [dbo].[MemberSource] (
    [MemberSource] nvarchar(max) NULL,
    [MemberSourceDescr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[MemberType] (
    [MemberType] nvarchar(max) NULL,
    [MemberTypeDescr] nvarchar(max) NULL,
    [MemberIconBlue] bit NULL DEFAULT 0,
    [MemberIconGreen] bit NULL DEFAULT 0,
    [MemberIconPurple] bit NULL DEFAULT 0,
    [MemberIconYellow] bit NULL DEFAULT 0,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[OrderDetailLineItemMapping] (
    [OrderDetailsID] int NULL,
    [LineItemID] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[PaymentSource] (
    [PaymentSource] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[Pledge] (
    [PledgeCampaignID] int NULL,
    [ProfileID] int NULL,
    [StartDate] datetime NULL,
    [EndDate] datetime NULL,
    [PledgeLevel] nvarchar(max) NULL,
    [AssignedTo] int NULL,
    [PledgeTotal] money NULL,
    [PledgeYears] float NULL DEFAULT 0,
    [Notes] nvarchar(max) NULL,
    [ItemNum] int NULL,
    [BillingCycle] nvarchar(max) NULL,
    [Custom1] nvarchar(max) NULL,
    [Custom2] nvarchar(max) NULL,
    [Custom3] nvarchar(max) NULL,
    [Custom4] nvarchar(max) NULL,
    [Custom5] nvarchar(max) NULL,
    [PledgeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[PledgeCampaignType] (
    [PledgeCampaignType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [PledgeCampaignTypeID] int NULL
)
GO
CREATE TABLE [dbo].[PledgeLevel] (
    [PledgeLevel] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[BizLinkPreferences] (
    [Font] nvarchar(max) NULL,
    [BackColor] nvarchar(max) NULL,
    [ForeColor] nvarchar(max) NULL,
    [H1ForeColor] nvarchar(max) NULL,
    [H1Font] nvarchar(max) NULL,
    [H1BackColor] nvarchar(max) NULL,
    [BorderColor] nvarchar(max) NULL,
    [TableBackColor] nvarchar(max) NULL,
    [UpdatedBy] datetime NULL,
    [WelcomeMessage] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL
)
GO
CREATE TABLE [dbo].[ProfileNotes] (
    [ProfileID] int NULL,
    [Notes] nvarchar(max) NULL,
    [noteid] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[PROFILECUSTOMFIELDS] (
    [CustomFieldID] int NULL,
    [ProfileID] int NULL,
    [FieldValue] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ProfileRelations] (
    [ProfileID] int NULL,
    [RelProfileID] int NULL,
    [RelationType] nvarchar(max) NULL,
    [InvRelationType] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [MainContact] bit NULL DEFAULT 0,
    [ReceivesCommunication] bit NULL DEFAULT 0,
    [Title] nvarchar(max) NULL,
    [RoleID] int NULL,
    [RelationTypeID] int NULL,
    [InvRelationTypeID] int NULL,
    [BillingContact] bit NULL DEFAULT 0,
    [RelationID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ProfileURL] (
    [URLTypeID] int NULL,
    [ProfileID] int NULL,
    [URL] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [ProfileURLID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ProfileWidgets] (
    [WidgetTypeID] int NULL,
    [ProfileID] int NULL,
    [Name] nvarchar(max) NULL,
    [HTML] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [WidgetID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Project] (
    [ProjectType] nvarchar(max) NULL,
    [ProfileID] int NULL,
    [AssignedTo] int NULL,
    [SoldBy] int NULL,
    [ProjectName] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DateDue] datetime NULL,
    [Started] bit NULL DEFAULT 0,
    [DateStarted] datetime NULL,
    [Completed] bit NULL DEFAULT 0,
    [DateCompleted] datetime NULL,
    [NotesA] nvarchar(max) NULL,
    [NotesB] nvarchar(max) NULL,
    [NotesC] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [Custom1] nvarchar(max) NULL,
    [Custom2] nvarchar(max) NULL,
    [Custom3] nvarchar(max) NULL,
    [Custom4] nvarchar(max) NULL,
    [Custom5] nvarchar(max) NULL,
    [Custom6] nvarchar(max) NULL,
    [Custom7] nvarchar(max) NULL,
    [Custom8] nvarchar(max) NULL,
    [Custom9] nvarchar(max) NULL,
    [Custom10] nvarchar(max) NULL,
    [EventID] int NULL,
    [EstimatedStartDate] datetime NULL,
    [OriginalDateDue] datetime NULL,
    [PublicStatus] nvarchar(max) NULL,
    [MainContactProfileID] int NULL,
    [InternalStatus] nvarchar(max) NULL,
    [ProjectStatusID] int NULL,
    [ProjectID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ProjectStatus] (
    [ProjectStatus] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [ProjectStatusID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ProjectTemplate] (
    [ProjectType] nvarchar(max) NULL,
    [ProjectTypeID] int NULL,
    [TaskType] nvarchar(max) NULL,
    [MustConfirm] bit NULL DEFAULT 0,
    [Priority] int NULL,
    [DateDueDays] int NULL DEFAULT 0,
    [ReminderDateDays] int NULL DEFAULT 0,
    [Descr] nvarchar(max) NULL,
    [GlobalTask] int NULL,
    [IsPublic] bit NULL DEFAULT 0,
    [AssignedTo] int NULL,
    [AssignedBy] int NULL,
    [Notes] nvarchar(max) NULL,
    [Hours] float NULL,
    [HoursProjected] float NULL,
    [Budget] float NULL,
    [Actual] float NULL,
    [MileStone] bit NULL DEFAULT 0,
    [ParentTaskTemplateID] int NULL,
    [DaysDueFromParentTaskClosed] int NULL,
    [NotifyEmail] nvarchar(max) NULL,
    [TemplateID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[RelationType] (
    [RelationType] nvarchar(max) NULL,
    [RelationDescr] nvarchar(max) NULL,
    [InvRelationType] nvarchar(max) NULL,
    [InvRelationDescr] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [PrimaryRelation] bit NULL DEFAULT 0,
    [InvRelationTypeID] int NULL,
    [ViewMembersOnly] bit NULL DEFAULT 0,
    [IsPublic] bit NULL DEFAULT 0,
    [RelationTypeId] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[RestrictedFeatureAccessLog] (
    [UserNum] int NULL,
    [AccessDate] datetime NULL,
    [FeatureName] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[RevenueItemTaxItems] (
    [ItemNum] int NULL,
    [TaxItemNum] int NULL
)
GO
CREATE TABLE [dbo].[RoleSecurity] (
    [UserRoleID] int NULL,
    [AccessType] int NULL DEFAULT 0,
    [SecurityElement] nvarchar(max) NULL,
    [RoleSecurityID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [RoleID] int NULL
)
GO
CREATE TABLE [dbo].[SalesOpportunity] (
    [ProfileID] int NULL,
    [Workingwithprofileid] int NULL,
    [referredbyProfileId] int NULL,
    [ItemNum] int NULL,
    [Probability] nvarchar(max) NULL,
    [EsitmatedClose] datetime NULL,
    [EstimatedAmount] float NULL,
    [Descr] nvarchar(max) NULL,
    [AssignedTo] int NULL,
    [Closed] bit NULL DEFAULT 0,
    [closedDate] datetime NULL,
    [Expired] bit NULL DEFAULT 0,
    [ExpireDate] datetime NULL,
    [ActualAmount] float NULL,
    [Source] nvarchar(max) NULL,
    [LostDate] datetime NULL,
    [LostReason] nvarchar(max) NULL,
    [Started] bit NULL DEFAULT 0,
    [DateStarted] datetime NULL,
    [DateCreated] datetime NULL,
    [Datechanged] datetime NULL,
    [Createdby] nvarchar(max) NULL,
    [InitialPayment] float NULL,
    [ProposalDescr] nvarchar(max) NULL,
    [RenewalAmount] float NULL,
    [AgreementDescr] nvarchar(max) NULL,
    [LastChangedBy] nvarchar(max) NULL,
    [ActualRenewalAmount] float NULL,
    [Lost] bit NULL DEFAULT 0,
    [LastChangeDate] datetime NULL,
    [PaymentTerms] nvarchar(max) NULL,
    [ProposalURL] nvarchar(max) NULL,
    [AgreementURL] nvarchar(max) NULL,
    [ProjectID] int NULL,
    [SalesID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ItemName] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[SalesOpportunityHistory] (
    [SalesID] int NULL,
    [ProfileID] int NULL,
    [WorkingWithProfileID] int NULL,
    [ReferredByProfileID] int NULL,
    [ItemNum] int NULL,
    [Probability] nvarchar(max) NULL,
    [EsitmatedClose] datetime NULL,
    [EstimatedAmount] float NULL,
    [Descr] nvarchar(max) NULL,
    [AssignedTo] int NULL,
    [Closed] bit NULL DEFAULT 0,
    [ClosedDate] datetime NULL,
    [Expired] bit NULL DEFAULT 0,
    [ExpireDate] datetime NULL,
    [ActualAmount] float NULL,
    [Source] nvarchar(max) NULL,
    [Lost] bit NULL DEFAULT 0,
    [LostDate] datetime NULL,
    [LostReason] nvarchar(max) NULL,
    [Started] bit NULL DEFAULT 0,
    [DateStarted] datetime NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [Createdby] nvarchar(max) NULL,
    [InitialPayment] float NULL,
    [ProposalDescr] nvarchar(max) NULL,
    [RenewalAmount] float NULL,
    [AgreementDescr] nvarchar(max) NULL,
    [LastChangeDate] datetime NULL,
    [LastChangedBy] nvarchar(max) NULL,
    [PaymentTerms] nvarchar(max) NULL,
    [ProjectID] int NULL,
    [ProposalURL] nvarchar(max) NULL,
    [AgreementURL] nvarchar(max) NULL,
    [DateInserted] datetime NULL,
    [ActualRenewalAmount] float NULL,
    [SalesHistoryID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[SalesOpportunityLostReason] (
    [LostReason] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[SalesOpportunityProbability] (
    [Probability] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[SalesOpportunitySource] (
    [Source] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[StandardCategoryDescr] (
    [StandardCategoryID] int NULL,
    [Descr] nvarchar(max) NULL,
    [Keywords] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[SubDepartment] (
    [DepartmentID] int NULL,
    [SubDepartment] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [SubDepartmentID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[SurveyQuestionPickList] (
    [SurveyID] int NULL,
    [QuestionID] int NULL,
    [Sequence] int NULL,
    [Response] nvarchar(max) NULL,
    [PickListID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[TasksUserTime] (
    [TaskID] int NULL,
    [Usernum] int NULL,
    [Date] datetime NULL,
    [Hours] float NULL,
    [Descr] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Transactions] (
    [ApplyDate] datetime NULL,
    [EntryDate] datetime NULL,
    [DatePosted] datetime NULL,
    [Account] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [LineItemID] int NULL,
    [PaymentID] int NULL,
    [PaymentHeaderID] int NULL,
    [AdjustmentID] int NULL,
    [UnappliedPaymentID] int NULL,
    [OriginalTranCode] nvarchar(max) NULL,
    [Batch_Posting] nvarchar(max) NULL,
    [DebitAmount] float NULL,
    [CreditAmount] float NULL,
    [AccountingPackageID] int NULL,
    [DefRevRecog] bit NULL DEFAULT 0,
    [ClassType] nvarchar(max) NULL,
    [TransactionID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[URLType] (
    [URLType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DefaultLogoType] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [URLTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[UnappliedPayments] (
    [InvoiceNumber] int NULL,
    [PaymentDate] datetime NULL,
    [ProfileID] int NULL,
    [PaymentTypeID] int NULL,
    [PaymentType] nvarchar(max) NULL,
    [Amount] float NULL,
    [Refno] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [CheckNum] nvarchar(max) NULL,
    [CC_CreditCardNum] nvarchar(max) NULL,
    [CC_ValidThrough] nvarchar(max) NULL,
    [CC_NameOnCard] nvarchar(max) NULL,
    [CC_BillingAddress1] nvarchar(max) NULL,
    [CC_BillingAddress2] nvarchar(max) NULL,
    [CC_BillingCity] nvarchar(max) NULL,
    [CC_BillingState] nvarchar(max) NULL,
    [CC_BillingZip] nvarchar(max) NULL,
    [CC_BillingZipExt] nvarchar(max) NULL,
    [CC_PIN] nvarchar(max) NULL,
    [CC_PhoneNum] nvarchar(max) NULL,
    [Batch_Creation] nvarchar(max) NULL,
    [Batch_Posting] nvarchar(max) NULL,
    [ApplyDate] datetime NULL,
    [AppliedToPaymentID] int NULL,
    [Posted] bit NULL DEFAULT 0,
    [DatePosted] datetime NULL,
    [PostedBy] nvarchar(max) NULL,
    [PaymentSource] nvarchar(max) NULL,
    [UnappliedPaymentID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[UserRoleQuickTasks] (
    [Role] nvarchar(max) NULL,
    [QuickTask] nvarchar(max) NULL,
    [UserRoleID] int NULL
)
GO
CREATE TABLE [dbo].[VirtualURLs] (
    [VirtualPath] nvarchar(max) NULL,
    [ActualPath] nvarchar(max) NULL,
    [EntityID] int NULL,
    [Issue301Redirect] bit NULL DEFAULT 0,
    [StandardVirtualURL] nvarchar(max) NULL,
    [URLID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[WC_Session] (
    [SessionID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [UserNum] int NULL,
    [StartDate] datetime NULL,
    [EndDate] datetime NULL,
    [ComputerName] nvarchar(100) NULL,
    [OSVersion] nvarchar(100) NULL,
    [WPFVersion] nvarchar(50) NULL,
    [StartFileVersion] nvarchar(50) NULL,
    [DotNetVersion] nvarchar(50) NULL
)
GO
CREATE TABLE [dbo].[WC_Session_Activity] (
    [SessionID] int NULL,
    [ActivityDate] datetime NULL,
    [ActivityType] nvarchar(max) NULL,
    [ActivityName] nvarchar(max) NULL,
    [ReportPath] nvarchar(max) NULL,
    [ModuleName] nvarchar(max) NULL,
    [FunctionName] nvarchar(max) NULL,
    [UniqueIDName] nvarchar(max) NULL,
    [UniqueIDValue] nvarchar(max) NULL,
    [SessionActivityID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ActivityEndDate] datetime NULL
)
GO
CREATE TABLE [dbo].[WebContent] (
    [ContentTitle] nvarchar(max) NULL,
    [ContentDescr] nvarchar(max) NULL,
    [ContentFormat] nvarchar(max) NULL,
    [FileType] nvarchar(max) NULL,
    [ContentTypeID] int NULL,
    [ContentFile] varbinary(max) NULL,
    [HTML] ntext NULL,
    [ReferralType] nvarchar(max) NULL,
    [ProfileID] int NULL,
    [Expires] bit NULL DEFAULT 0,
    [DateExpires] datetime NULL,
    [Approved] bit NULL DEFAULT 0,
    [ApprovedBy] int NULL,
    [ApprovedDate] datetime NULL,
    [RestrictForMembersOnly] bit NULL DEFAULT 0,
    [RestrictForAffiliations] bit NULL DEFAULT 0,
    [MenuText] nvarchar(max) NULL,
    [MetaKeywords] nvarchar(max) NULL,
    [MetaDescription] nvarchar(max) NULL,
    [PageTitle] nvarchar(max) NULL,
    [ContentDate] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [RestrictedMessage] nvarchar(max) NULL,
    [ShowRestrictedAsTeaser] bit NULL DEFAULT 0,
    [NotifyEmail] nvarchar(max) NULL,
    [StartDate] datetime NULL,
    [SQL] nvarchar(max) NULL,
    [SQLDirectExportType] nvarchar(max) NULL,
    [Internal] bit NULL DEFAULT 0,
    [RoleID] int NULL,
    [ReportDirectExport] bit NULL DEFAULT 0,
    [ReportDirectExportType] nvarchar(max) NULL,
    [ContentID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[WebContentAffCodes] (
    [ContentID] int NULL,
    [AffCode] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[WebContentAnnonymousWebInterestTypes] (
    [ContentID] int NULL,
    [InterestTypeID] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[WebContentDataExportParameters] (
    [ContentID] int NULL,
    [ParameterName] nvarchar(max) NULL,
    [ParameterDescr] nvarchar(max) NULL,
    [DataType] nvarchar(max) NULL,
    [PickListItems] nvarchar(max) NULL,
    [PickListSQL] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[WebContentReportParameters] (
    [ContentID] int NULL,
    [ParameterName] nvarchar(max) NULL,
    [ParameterValues] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[WebContentType] (
    [ContentType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [ContentTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[WebMenu] (
    [ParentMenuID] int NULL,
    [MenuText] nvarchar(max) NULL,
    [ImageURL] nvarchar(max) NULL,
    [NavigateURL] nvarchar(max) NULL,
    [PopOutImageURL] nvarchar(max) NULL,
    [SeperatorImageURL] nvarchar(max) NULL,
    [Hide] bit NULL DEFAULT 0,
    [AutoCreateSubMenusFromContentTypeID] int NULL,
    [SortIndex] int NULL DEFAULT 0,
    [NavigateURLTarget] nvarchar(max) NULL,
    [ActualURL] nvarchar(max) NULL,
    [Domain] nvarchar(max) NULL,
    [ExternalLink] bit NULL DEFAULT 0,
    [AdvancedCMS] bit NULL DEFAULT 0,
    [VirtualPath] nvarchar(max) NULL,
    [EntityID] int NULL,
    [PageID] int NULL,
    [MasterPageThemeName] nvarchar(max) NULL,
    [MasterPageLayoutName] nvarchar(max) NULL,
    [MasterPageCustomName] nvarchar(max) NULL,
    [ContentID] int NULL,
    [MenuID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[WidgetType] (
    [WidgetType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [WidgetTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCom_ItemOptions] (
    [ItemID] int NULL,
    [Title] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [AddToPrice] float NULL,
    [AddToShippingUnits] float NULL,
    [AddToShippingPrice] float NULL,
    [SortOrder] int NULL,
    [ItemOptionTypeID] int NULL,
    [OptionID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [OptionTypeID] int NULL
)
GO
CREATE TABLE [dbo].[eCom_Categories] (
    [ECOM_Category] nvarchar(max) NULL,
    [ECOM_Desc] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [ECOM_ParentCategoryID] int NULL,
    [ECOM_CategoryID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ECOM_ItemAffCodes] (
    [ECOM_itemid] int NULL,
    [AffCode] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCom_ItemOptionTypes] (
    [ItemID] int NULL,
    [OptionTypeID] int NULL,
    [SortOrder] int NULL,
    [Required] bit NULL DEFAULT 0,
    [Title] nvarchar(max) NULL,
    [ItemOptionTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ECom_ItemShippingTypes] (
    [ItemID] int NULL,
    [ShippingTypeID] int NULL,
    [ShippingUnits] float NULL,
    [FixedAmount] money NULL,
    [Formula] nvarchar(max) NULL,
    [VariableAmount] money NULL,
    [ShippingUnitLabel] nvarchar(max) NULL,
    [ItemShippingTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCom_ItemType] (
    [ECOM_ItemType] nvarchar(max) NULL,
    [ECOM_ItemTypeDesc] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [ECOM_ItemTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCOM_Items] (
    [Inactive] bit NULL DEFAULT 0,
    [ItemTypeID] int NULL,
    [CategoryID] int NULL,
    [Title] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [SortOrder] int NULL,
    [Price] float NULL,
    [InfoURL] nvarchar(max) NULL,
    [IconURL] nvarchar(max) NULL,
    [ImageURL] nvarchar(max) NULL,
    [ImageLink] nvarchar(max) NULL,
    [SmallImageURL] nvarchar(max) NULL,
    [SmallImageLink] nvarchar(max) NULL,
    [SalesTax] bit NULL DEFAULT 0,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [RestrictForMembersOnly] bit NULL DEFAULT 0,
    [RestrictForAffiliations] bit NULL DEFAULT 0,
    [Expires] bit NULL DEFAULT 0,
    [StartDate] datetime NULL,
    [EndDate] datetime NULL,
    [ShowAsTeaserIfRestricted] bit NULL DEFAULT 0,
    [TeaserMessage] nvarchar(max) NULL,
    [RestrictedMessage] nvarchar(max) NULL,
    [ItemNum] int NULL,
    [ShippingAllowDownload] bit NULL DEFAULT 0,
    [ContentID] int NULL,
    [DownloadAccessDays] int NULL,
    [Keywords] nvarchar(max) NULL,
    [ItemNum_SalesTax] int NULL,
    [LimitedInventory] bit NULL DEFAULT 0,
    [UnitOfMeasure] nvarchar(max) NULL,
    [MinOrder] int NULL,
    [ProfileID] int NULL,
    [ShippingUnits] float NULL,
    [ShippingAmount] float NULL,
    [ShippingTypeID] int NULL,
    [ItemID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCom_OptionType] (
    [OptionType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [OptionTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCOM_ShippingType] (
    [ShippingType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [ItemNum] int NULL,
    [ShippingTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCom_ItemInventory] (
    [ItemID] int NULL,
    [Quantity] float NULL,
    [InventoryID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ReferralSummary] (
    [ReferralType] nvarchar(max) NULL,
    [ProfileID] int NULL,
    [ReferralDate] datetime NULL,
    [FirstReferralDateTime] datetime NULL,
    [LastReferralDateTime] datetime NULL,
    [ReferralCount] int NULL,
    [ContentID] int NULL,
    [ListingID] int NULL,
    [CouponID] int NULL,
    [BCRequestID] int NULL,
    [InquiryID] int NULL,
    [EventID] int NULL,
    [OKToShare] bit NULL DEFAULT 0,
    [MembersOnly] bit NULL DEFAULT 0,
    [ReferralNotes] nvarchar(max) NULL,
    [UserName] nvarchar(max) NULL,
    [PageName] nvarchar(max) NULL,
    [ControlName] nvarchar(max) NULL,
    [WebInputResponseID] int NULL,
    [EntityID] int NULL,
    [BannerID] int NULL,
    [BotCount] int NULL,
    [URL] nvarchar(max) NULL,
    [RefURL] nvarchar(max) NULL,
    [ReferralID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ReferralType] (
    [ReferralType] nvarchar(max) NULL,
    [ReferralTypeDescr] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL
)
GO
CREATE TABLE [dbo].[CCGateways] (
    [EntityID] int NULL,
    [Name] nvarchar(max) NULL,
    [GatewayTypeID] int NULL,
    [AuthNet_APILogin] nvarchar(max) NULL,
    [AuthNet_Password] nvarchar(max) NULL,
    [AuthNet_APITranKey] nvarchar(max) NULL,
    [TPN_VendorCode] nvarchar(max) NULL,
    [TPN_Password] nvarchar(max) NULL,
    [TPN_EncryptKey] nvarchar(max) NULL,
    [PayPal_Username] nvarchar(max) NULL,
    [PayPal_IP] nvarchar(max) NULL,
    [AuthNet_ARB] bit NULL DEFAULT 0,
    [AuthNet_eCheck] bit NULL DEFAULT 0,
    [Beanstream_Username] nvarchar(max) NULL,
    [Beanstream_Password] nvarchar(max) NULL,
    [Beanstream_CAMerchantID] int NULL,
    [Beanstream_USMerchantID] int NULL,
    [Beanstream_ARBPasscode] nvarchar(max) NULL,
    [Beanstream_ReportingPasscode] nvarchar(max) NULL,
    [PayPoint_ApplicationID] nvarchar(max) NULL,
    [PayPoint_SecurityKey] nvarchar(max) NULL,
    [IsSandbox] bit NULL DEFAULT 0,
    [CardConnectMerchId] nvarchar(max) NULL,
    [CardConnectUsername] nvarchar(max) NULL,
    [CardConnectPassword] nvarchar(max) NULL,
    [CardConnectCoPilotUsername] nvarchar(max) NULL,
    [CardConnectCoPilotPassword] nvarchar(max) NULL,
    [CardConnectCoPilotClientId] nvarchar(max) NULL,
    [CardConnectCoPilotClientSecret] nvarchar(max) NULL,
    [CCGatewayID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ItemNum] int NULL
)
GO
CREATE TABLE [dbo].[CapWiz_ProfileActions] (
    [ProfileID] int NULL,
    [capwiz_id] int NULL,
    [action_date] datetime NULL,
    [recipient_full] nvarchar(max) NULL,
    [alert] nvarchar(max) NULL,
    [subject] nvarchar(max) NULL,
    [intended_delivery_method] nvarchar(max) NULL,
    [actual_delivery_method] nvarchar(max) NULL,
    [delivery_status] nvarchar(max) NULL,
    [alert_id] int NULL,
    [message_id] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CapWiz_ProfileMessages] (
    [ProfileID] int NULL,
    [date_sent] datetime NULL,
    [subject] nvarchar(max) NULL,
    [delivery_status] nvarchar(max) NULL,
    [message_id] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CapWiz_Actions] (
    [ProfileID] int NULL,
    [capwiz_id] int NULL,
    [action_date] datetime NULL,
    [event_id] int NULL,
    [recipient_full] nvarchar(max) NULL,
    [alert] nvarchar(max) NULL,
    [subject] nvarchar(max) NULL,
    [intended_delivery_method] nvarchar(max) NULL,
    [actual_delivery_method] nvarchar(max) NULL,
    [delivery_status] nvarchar(max) NULL,
    [alert_id] int NULL,
    [message_id] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CapWiz_Messages] (
    [ProfileID] int NULL,
    [capwiz_id] int NULL,
    [date_sent] datetime NULL,
    [event_id] int NULL,
    [subject] nvarchar(max) NULL,
    [delivery_status] nvarchar(max) NULL,
    [message_id] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Checkbooks] (
    [CheckbookName] nvarchar(max) NULL,
    [BankID] int NULL,
    [BankAccountNumber] nvarchar(max) NULL,
    [MDGPCheckbookID] nvarchar(max) NULL,
    [CheckbookID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[WebMenuStyle] (
    [FontName] nvarchar(max) NULL,
    [FontBold] bit NULL DEFAULT 0,
    [FontItalic] bit NULL DEFAULT 0,
    [FontUnderline] bit NULL DEFAULT 0,
    [FontSize] int NULL,
    [ForeColor] nvarchar(max) NULL,
    [BackColor] nvarchar(max) NULL,
    [BorderColor] nvarchar(max) NULL,
    [BorderStyle] nvarchar(max) NULL,
    [BorderWidth] int NULL,
    [Height] int NULL,
    [Width] int NULL,
    [DissapearAfter] int NULL,
    [BottomSeperatorImageURL] nvarchar(max) NULL,
    [TopSeperatorImageURL] nvarchar(max) NULL,
    [PopOutImageURL] nvarchar(max) NULL,
    [EnableDefaultPopOutImage] bit NULL DEFAULT 0,
    [HorizontalOffSet] int NULL,
    [VerticalOffSet] int NULL,
    [HoverStyleBackColor] nvarchar(max) NULL,
    [HoverStyleBorderColor] nvarchar(max) NULL,
    [HoverStyleBorderStyle] nvarchar(max) NULL,
    [HoverStyleBorderWidth] int NULL,
    [HoverStyleFontName] nvarchar(max) NULL,
    [HoverStyleFontBold] bit NULL DEFAULT 0,
    [HoverStyleFontItalic] bit NULL DEFAULT 0,
    [HoverStyleFontUnderline] bit NULL DEFAULT 0,
    [HoverStyleFontSize] int NULL,
    [HoverStyleForeColor] nvarchar(max) NULL,
    [HoverStyleHeight] int NULL,
    [HoverStyleWidth] int NULL,
    [MenuStyleBackColor] nvarchar(max) NULL,
    [MenuStyleBorderColor] nvarchar(max) NULL,
    [MenuStyleBorderStyle] nvarchar(max) NULL,
    [MenuStyleBorderWidth] int NULL,
    [MenuStyleFontName] nvarchar(max) NULL,
    [MenuStyleFontBold] bit NULL DEFAULT 0,
    [MenuStyleFontItalic] bit NULL DEFAULT 0,
    [MenuStyleFontUnderline] bit NULL DEFAULT 0,
    [MenuStyleFontSize] int NULL,
    [MenuStyleForeColor] nvarchar(max) NULL,
    [MenuStyleHeight] int NULL,
    [MenuStyleWidth] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[BenefitType] (
    [Name] nvarchar(max) NULL,
    [Value] nvarchar(max) NULL,
    [IsEventBenefit] bit NULL DEFAULT 0,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[UsersLoggedIn] (
    [UserName] nvarchar(max) NULL,
    [UserNum] int NULL,
    [LoggedInAt] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[ConversionHeader] (
    [StartDate] datetime NULL,
    [CustomerID] int NULL,
    [ConversionType] nvarchar(max) NULL,
    [Username] nvarchar(max) NULL,
    [TargetDatabase] nvarchar(max) NULL,
    [EndDate] datetime NULL,
    [TotalSize] int NULL,
    [ConversionHeaderID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ARB] (
    [SubscriptionKey] nvarchar(max) NULL,
    [Last4Digits] nvarchar(max) NULL,
    [CCType] nvarchar(max) NULL,
    [PaymentTypeID] int NULL,
    [ProfileID] int NULL,
    [Inactive] bit NULL DEFAULT 0,
    [CC_ContactInfoID] int NULL,
    [AmountPerCycle] float NULL,
    [ARBID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ExpireMonth] int NULL,
    [ExpireYear] int NULL
)
GO
CREATE TABLE [dbo].[AdCampaignOrderDetails] (
    [OrderDetailID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [OrderID] int NULL,
    [Descr] nvarchar(max) NULL,
    [ItemNum] int NULL,
    [Category] nvarchar(max) NULL,
    [Quantity] float NULL,
    [Rate] float NULL,
    [LineItemID] int NULL,
    [AdCampaignItemID] int NULL,
    [ServicePeriod_StartPeriod] datetime NULL,
    [ServicePeriod_EndPeriod] datetime NULL,
    [BillingCycle] nvarchar(max) NULL,
    [BannerID] int NULL,
    [ListingID] int NULL,
    [Completed] bit NULL DEFAULT 0,
    [CompletedBy] int NULL,
    [DateCompleted] datetime NULL,
    [BillingID] int NULL,
    [URL] nvarchar(max) NULL,
    [Comp] bit NULL DEFAULT 0,
    [CompReason] nvarchar(max) NULL,
    [Override_AmountInvoiced] float NULL,
    [Override_AmountPaid] float NULL,
    [Cancelled] bit NULL DEFAULT 0,
    [DateCancelled] datetime NULL,
    [AdUnitTypeID] int NULL,
    [OrderPackageID] int NULL,
    [WebMenuID] int NULL,
    [MemberCategoryID] int NULL,
    [StandardCategoryID] int NULL
)
GO
CREATE TABLE [dbo].[AdCampaignOrder] (
    [AdCampaignID] int NULL,
    [SoldBy] int NULL,
    [OrgName] nvarchar(max) NULL,
    [BusinessCategory] nvarchar(max) NULL,
    [ContactPerson] nvarchar(max) NULL,
    [Title] nvarchar(max) NULL,
    [Address1] nvarchar(max) NULL,
    [Address2] nvarchar(max) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(max) NULL,
    [Zip] nvarchar(max) NULL,
    [Phone] nvarchar(max) NULL,
    [Fax] nvarchar(max) NULL,
    [Mobile] nvarchar(max) NULL,
    [Email] nvarchar(max) NULL,
    [Website] nvarchar(max) NULL,
    [PaymentType] nvarchar(max) NULL,
    [CardType] nvarchar(max) NULL,
    [CardNumber] nvarchar(max) NULL,
    [NameOnCard] nvarchar(max) NULL,
    [PIN] nvarchar(max) NULL,
    [ValidThruMonth] int NULL,
    [ValidThruYear] int NULL,
    [CC_Address1] nvarchar(max) NULL,
    [CC_Address2] nvarchar(max) NULL,
    [CC_City] nvarchar(max) NULL,
    [CC_State] nvarchar(max) NULL,
    [CC_Zip] nvarchar(max) NULL,
    [CC_Phone] nvarchar(max) NULL,
    [CheckNumber] nvarchar(max) NULL,
    [InvoiceNum] int NULL,
    [ClientProfileID] int NULL,
    [ProfileID] int NULL,
    [Comments] nvarchar(max) NULL,
    [Tax] money NULL,
    [InitialPayment] float NULL,
    [OrderDate] datetime NULL,
    [AdContactPerson] nvarchar(max) NULL,
    [AdContactTitle] nvarchar(max) NULL,
    [AdContactPhone] nvarchar(max) NULL,
    [AdContactEmail] nvarchar(max) NULL,
    [Status] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [AssignedTo] int NULL,
    [OrderID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdCampaignOrderPackageTemplate] (
    [Name] nvarchar(max) NULL,
    [WebPage] nvarchar(max) NULL,
    [BusinessDirectory] nvarchar(max) NULL,
    [HomePage] nvarchar(max) NULL,
    [Industry] nvarchar(max) NULL,
    [Category] nvarchar(max) NULL,
    [AdCampaignOrderPackageTemplateID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdCampaignOrderRenewals] (
    [Notes] nvarchar(max) NULL,
    [StatusID] int NULL,
    [Action] nvarchar(max) NULL,
    [OrderID] int NULL,
    [RenewalOrderID] int NULL,
    [AdCampaignOrderRenewalsID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdCampaignOrderStatus] (
    [OrderStatusName] nvarchar(max) NULL,
    [OrderStatusDescr] nvarchar(max) NULL,
    [Orders] bit NULL DEFAULT 0,
    [Renewals] bit NULL DEFAULT 0,
    [Inactive] bit NULL DEFAULT 0,
    [SortOrder] int NULL,
    [OrderStatusID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdProfileAttributes] (
    [Status] nvarchar(max) NULL,
    [Hot] bit NULL DEFAULT 0,
    [Notes] nvarchar(max) NULL,
    [ProfileID] int NULL,
    [AdProfileAttributesID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdProfileMapping] (
    [CorpProfileID] int NULL,
    [ClientProfileID] int NULL,
    [ChamberProfileID] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdjustmentTypePromoCode] (
    [AdjustmentTypeID] int NULL,
    [PromoCodeID] int NULL
)
GO
CREATE TABLE [dbo].[CE_CreditType] (
    [CECreditType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [AccreditationCycleMonths] int NULL DEFAULT 0,
    [DateChanged] datetime NULL,
    [DateCreated] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [CECreditTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CapWiz_Officials] (
    [officialId] nvarchar(max) NULL,
    [title] nvarchar(max) NULL,
    [first_name] nvarchar(max) NULL,
    [last_name] nvarchar(max) NULL,
    [party] nvarchar(max) NULL,
    [office] nvarchar(max) NULL,
    [district] nvarchar(max) NULL,
    [url] nvarchar(max) NULL,
    [full_description] nvarchar(max) NULL,
    [seat_id] nvarchar(max) NULL,
    [RepType] nvarchar(max) NULL,
    [rank] nvarchar(max) NULL,
    [term] nvarchar(max) NULL,
    [ChamberLabel] nvarchar(max) NULL,
    [photoUrl] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CapWiz_ProfileOfficials] (
    [officialId] nvarchar(max) NULL,
    [ProfileID] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CapWiz_RepOffices] (
    [officialId] nvarchar(max) NULL,
    [city] nvarchar(max) NULL,
    [state] nvarchar(max) NULL,
    [zip] nvarchar(max) NULL,
    [phone] nvarchar(max) NULL,
    [room] nvarchar(max) NULL,
    [street1] nvarchar(max) NULL,
    [street2] nvarchar(max) NULL,
    [officeType] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CategoryLog] (
    [CategoryID] int NULL,
    [SubCategoryID] int NULL,
    [DisplayDate] datetime NULL,
    [TotalListed] nvarchar(max) NULL,
    [MembersOnly] bit NULL DEFAULT 0,
    [Source] nvarchar(max) NULL,
    [ID] int NULL
)
GO
CREATE TABLE [dbo].[ListingCategoryEntity] (
    [CategoryID] int NULL,
    [EntityID] int NULL
)
GO
CREATE TABLE [dbo].[CertificationActivity] (
    [ProfileCertificationTypeID] int NULL,
    [ProfileId] int NULL,
    [ActivityType] int NULL DEFAULT 0,
    [ActivityDate] datetime NULL,
    [CECreditTypeID] int NULL,
    [CEUs] decimal(18,2) NULL DEFAULT 0,
    [CertificationActivitySourceID] int NULL,
    [EventAttendeeID] int NULL,
    [IRSProgramNumber] nvarchar(max) NULL,
    [CertificationActivityID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ClassType] (
    [ClassType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [ClassTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ConfigSettings] (
    [SettingGroup] nvarchar(max) NULL,
    [SettingName] nvarchar(max) NULL,
    [SettingValue] nvarchar(max) NULL,
    [SettingBatch] nvarchar(max) NULL,
    [SettingSubBatch] nvarchar(max) NULL,
    [SettingValue_Large] nvarchar(max) NULL,
    [SettingSubGroup] nvarchar(max) NULL,
    [SettingID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ConversionDetails] (
    [ConversionHeaderID] int NULL,
    [Message] nvarchar(max) NULL,
    [DateTimeStamp] datetime NULL,
    [ConversionDetailID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdtempContacts] (
    [Notes] nvarchar(max) NULL,
    [ClientProfileID] int NULL,
    [ChamberProfileID] int NULL,
    [UserNum] int NULL,
    [ContactDate] datetime NULL,
    [Status] nvarchar(max) NULL,
    [Hot] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[DataQuery] (
    [UserNum] int NULL,
    [Name] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [SQL] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [XMLDefinition] nvarchar(max) NULL,
    [IsRawSQL] bit NULL DEFAULT 0,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ViewNames] (
    [ParentViewNameID] int NULL,
    [OriginalName] nvarchar(max) NULL,
    [ReplacementName] nvarchar(max) NULL,
    [Hide] bit NULL DEFAULT 0,
    [TableName] nvarchar(max) NULL,
    [ColumnName] nvarchar(max) NULL,
    [ViewNameID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [VerticalTypeId] int NULL
)
GO
CREATE TABLE [dbo].[Department] (
    [DepartmentCode] nvarchar(max) NULL,
    [DepartmentDescr] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [DepartmentID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[DirectorySearches] (
    [SearchGroupID] int NULL,
    [SearchedFor] nvarchar(max) NULL,
    [Result] nvarchar(max) NULL,
    [CategoryID] int NULL,
    [SubCategoryID] int NULL,
    [SearchDate] datetime NULL,
    [MembersOnly] bit NULL DEFAULT 0,
    [Source] nvarchar(max) NULL,
    [IPAddress] nvarchar(max) NULL,
    [ReferringURL] nvarchar(max) NULL,
    [EntityID] int NULL,
    [ListingID] int NULL,
    [SearchGroupGUID] int NULL,
    [ID] int NULL
)
GO
CREATE TABLE [dbo].[eCom_ItemTypeCustomField] (
    [Name] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DataType] nvarchar(max) NULL,
    [Searchable] bit NULL DEFAULT 0,
    [ShowOnListPages] bit NULL DEFAULT 0,
    [ShowOnDetailPage] bit NULL DEFAULT 0,
    [ItemTypeCustomFieldID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EventCustomRegFieldAvailValues] (
    [EventCustomRegFieldID] int NULL,
    [Value] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [Amount] float NULL,
    [UnitsAvailable] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EventCustomRegFieldAvailValuesCreditType] (
    [EventCustomRegFieldAvailValuesID] int NULL,
    [CECreditTypeID] int NULL,
    [Credits] float NULL,
    [IRSProgramNumber] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EventCustomRegField] (
    [EventID] int NULL,
    [DataType] nvarchar(max) NULL,
    [UIControlType] nvarchar(max) NULL,
    [FieldName] nvarchar(max) NULL,
    [Visible] int NULL,
    [Required] int NULL,
    [StaffOnly] bit NULL DEFAULT 0,
    [DisplayOrder] int NULL,
    [AvailValues] nvarchar(max) NULL,
    [EventPriceID] int NULL,
    [Descr] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EventFee] (
    [EventID] int NULL,
    [FeeType] nvarchar(max) NULL,
    [FeeSubType] nvarchar(max) NULL,
    [IsFlat] bit NULL DEFAULT 0,
    [Amount] float NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [CreatedBy] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL,
    [Description] nvarchar(max) NULL,
    [ItemNum] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EventPricePromoCode] (
    [EventPriceID] int NULL,
    [EventPromoCodeID] int NULL,
    [Enabled] bit NULL DEFAULT 0,
    [EventPricePromoCodeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[GatewayType] (
    [GatewayTypeName] nvarchar(max) NULL,
    [GatewayTypeNumber] int NULL,
    [Inactive] bit NULL DEFAULT 0,
    [GatewayTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[GridState] (
    [UserNum] int NULL,
    [FormName] nvarchar(max) NULL,
    [GridName] nvarchar(max) NULL,
    [FieldName] nvarchar(max) NULL,
    [VisibleIndex] int NULL,
    [Height] int NULL,
    [Width] int NULL,
    [SortColumn] bit NULL DEFAULT 0,
    [SortDirection] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[InformzListsAffCodes] (
    [AffCode] nvarchar(max) NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[InvoiceLineItemEventFee] (
    [InvoiceLineItemId] int NULL,
    [EventFeeId] int NULL,
    [InvoiceLineItemEventFeeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Invoice] (
    [InvoiceDate] datetime NULL,
    [AmountPaid] float NULL,
    [ProfileID] int NULL,
    [BillToName] nvarchar(max) NULL,
    [BillToAddress1] nvarchar(max) NULL,
    [BillToAddress2] nvarchar(max) NULL,
    [BillToCity] nvarchar(max) NULL,
    [BillToState] nvarchar(max) NULL,
    [BillToZip] nvarchar(max) NULL,
    [BillToZipExt] nvarchar(max) NULL,
    [ShipToName] nvarchar(max) NULL,
    [ShipToAddress1] nvarchar(max) NULL,
    [ShipToAddress2] nvarchar(max) NULL,
    [ShipToCity] nvarchar(max) NULL,
    [ShipToState] nvarchar(max) NULL,
    [ShipToZip] nvarchar(max) NULL,
    [ShipToZipExt] nvarchar(max) NULL,
    [Attention] nvarchar(max) NULL,
    [DateDue] datetime NULL,
    [Terms] nvarchar(max) NULL,
    [PO] nvarchar(max) NULL,
    [Rep] nvarchar(max) NULL,
    [ShipVia] nvarchar(max) NULL,
    [DiscountType] nvarchar(max) NULL,
    [DiscountAmount] float NULL,
    [TaxType] nvarchar(max) NULL,
    [TaxAmount] float NULL,
    [ShippingCost] float NULL,
    [TotalCost] float NULL,
    [ReferenceNum] nvarchar(max) NULL,
    [Memo] nvarchar(max) NULL,
    [CustComments] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [Posted] bit NULL DEFAULT 0,
    [DatePosted] datetime NULL,
    [Batch_Creation] nvarchar(max) NULL,
    [Batch_Posting] nvarchar(max) NULL,
    [InvoiceSent] bit NULL DEFAULT 0,
    [DateSent] datetime NULL,
    [SentBy] nvarchar(max) NULL,
    [CollectionRep] int NULL,
    [PostedBy] nvarchar(max) NULL,
    [CommunicateWithProfileID] int NULL,
    [ShowMessage] bit NULL DEFAULT 0,
    [ShowPayLink] bit NULL DEFAULT 0,
    [DisableAccess] bit NULL DEFAULT 0,
    [NotificationMessage] nvarchar(max) NULL,
    [TrackingNumber] nvarchar(max) NULL,
    [EstimatedCollectionDate] datetime NULL,
    [InvoiceNum] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Current] nvarchar(max) NULL,
    [30] nvarchar(max) NULL,
    [60] nvarchar(max) NULL,
    [90] nvarchar(max) NULL,
    [120] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[InvoicePayments] (
    [PaymentHeaderID] int NULL,
    [InvoiceNumber] int NULL,
    [InvoiceLineItemID] int NULL,
    [AppliedFromUnappliedPaymentID] int NULL,
    [ProfileID] int NULL,
    [PaymentDate] datetime NULL,
    [ApplyDate] datetime NULL,
    [PaymentTypeID] int NULL,
    [PaymentType] nvarchar(max) NULL,
    [Amount] float NULL,
    [Refno] nvarchar(max) NULL,
    [CheckNum] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [Posted] bit NULL DEFAULT 0,
    [DatePosted] datetime NULL,
    [Batch_Creation] nvarchar(max) NULL,
    [Batch_Posting] nvarchar(max) NULL,
    [PaymentSource] nvarchar(max) NULL,
    [CC_CreditCardNum] nvarchar(max) NULL,
    [CC_ValidThrough] nvarchar(max) NULL,
    [CC_NameOnCard] nvarchar(max) NULL,
    [CC_BillingAddress1] nvarchar(max) NULL,
    [CC_BillingAddress2] nvarchar(max) NULL,
    [CC_BillingCity] nvarchar(max) NULL,
    [CC_BillingState] nvarchar(max) NULL,
    [CC_BillingZip] nvarchar(max) NULL,
    [CC_BillingZipExt] nvarchar(max) NULL,
    [CC_PIN] nvarchar(max) NULL,
    [CC_PhoneNum] nvarchar(max) NULL,
    [PostedBy] nvarchar(max) NULL,
    [PaymentID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[JobApplication] (
    [JobListingID] int NULL,
    [ProfileID] int NULL,
    [ReferringProfileID] int NULL DEFAULT 0,
    [ResumeContentID] int NULL,
    [ResumeURL] nvarchar(max) NULL,
    [Experience] nvarchar(max) NULL,
    [Education] nvarchar(max) NULL,
    [AreaOfStudy] nvarchar(max) NULL,
    [EducationLevel] nvarchar(max) NULL,
    [OtherInfo] nvarchar(max) NULL,
    [Status] nvarchar(max) NULL,
    [Salary] nvarchar(max) NULL,
    [HireDate] datetime NULL,
    [ReleaseDate] datetime NULL,
    [Active] bit NULL DEFAULT 0,
    [ChangedBy] nvarchar(max) NULL,
    [ChangedDate] datetime NULL,
    [ApplicationID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[JobListing] (
    [ProfileID] int NULL,
    [EntityID] int NULL,
    [PositionTitle] nvarchar(max) NULL,
    [NumberOfOpenings] nvarchar(max) NULL,
    [PositionType] nvarchar(max) NULL,
    [Category] nvarchar(max) NULL,
    [CategoryID] int NULL,
    [Benefits] nvarchar(max) NULL,
    [PositionStartDate] datetime NULL,
    [Duties] nvarchar(max) NULL,
    [ExperienceRequired] nvarchar(max) NULL,
    [WageSalary] nvarchar(max) NULL,
    [WageSalaryFrequency] nvarchar(max) NULL,
    [Commitment] nvarchar(max) NULL,
    [Hours] nvarchar(max) NULL,
    [HowToApply] nvarchar(max) NULL,
    [CustomRegistrationURL] nvarchar(max) NULL,
    [Directions] nvarchar(max) NULL,
    [PostingStartDate] datetime NULL,
    [PostingEndDate] datetime NULL,
    [InvoiceNum] int NULL,
    [HideEmployer] bit NULL DEFAULT 0,
    [Active] bit NULL DEFAULT 0,
    [ChangedBy] nvarchar(max) NULL,
    [ChangedDate] datetime NULL,
    [RelatedProfileIdOverride] nvarchar(max) NULL,
    [JobListingID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Jobs_ReportParamValues] (
    [JobID] int NULL,
    [ParameterName] nvarchar(max) NULL,
    [ParameterType] nvarchar(max) NULL,
    [DiscreteOrRangeType] int NULL DEFAULT 0,
    [ParameterValueDiscrete] nvarchar(max) NULL,
    [ParameterValueRangeStart] nvarchar(max) NULL,
    [ParameterValueRangeEnd] nvarchar(max) NULL,
    [AnchorDate] datetime NULL,
    [UseRelativeDates] bit NULL DEFAULT 0,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[MailChimpListsAffCodes] (
    [AffCode] nvarchar(max) NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[PDITActionBoard] (
    [Status] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [TargetedClientCount] int NULL,
    [IncidentCount] int NULL,
    [Started] bit NULL DEFAULT 0,
    [DateStarted] datetime NULL,
    [Completed] bit NULL DEFAULT 0,
    [DateCompleted] datetime NULL,
    [Usernum] int NULL,
    [DateCreated] datetime NULL,
    [DateUpdated] datetime NULL,
    [ParentActionBoardID] int NULL,
    [Action] nvarchar(max) NULL,
    [PDITActionBoardID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[PE_ControlProperties] (
    [ControlID] int NULL,
    [PropertyName] nvarchar(max) NULL,
    [DisplayName] nvarchar(max) NULL,
    [Description] nvarchar(max) NULL,
    [PropertyType] nvarchar(max) NULL,
    [PropertyValue] nvarchar(max) NULL,
    [PropertyValue_LargeText] nvarchar(max) NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [LayoutContainerID] int NULL,
    [PageID] int NULL,
    [PropertyID] int NULL
)
GO
CREATE TABLE [dbo].[PE_Controls] (
    [PageID] int NULL,
    [LayoutContainerID] int NULL,
    [ControlName] nvarchar(max) NULL,
    [DisplayName] nvarchar(max) NULL,
    [Description] nvarchar(max) NULL,
    [ControlType] nvarchar(max) NULL,
    [ControlID] int NULL
)
GO
CREATE TABLE [dbo].[PE_GlobalControlproperties] (
    [ControlType] nvarchar(max) NULL,
    [ControlName] nvarchar(max) NULL,
    [PropertyType] nvarchar(max) NULL,
    [PropertyValue] nvarchar(max) NULL,
    [PropertyValue_LargeText] nvarchar(max) NULL,
    [PropertyName] nvarchar(max) NULL,
    [ID] int NULL
)
GO
CREATE TABLE [dbo].[PE_LayoutContainers] (
    [PageID] int NULL,
    [LayoutContainerName] nvarchar(max) NULL,
    [LayoutContainerDescription] nvarchar(max) NULL,
    [LayoutDirectory] nvarchar(max) NULL,
    [LayoutFileName] nvarchar(max) NULL,
    [LayoutDescription] nvarchar(max) NULL,
    [LayoutDisplayName] nvarchar(max) NULL,
    [Pending] nvarchar(max) NULL,
    [Approved] bit NULL DEFAULT 0,
    [PendingBy] nvarchar(max) NULL,
    [ApprovedBy] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL,
    [DateChanged] datetime NULL,
    [DateApproved] datetime NULL,
    [LayoutContainerID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[PE_Pages] (
    [VirtualPath] nvarchar(max) NULL,
    [PageID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ProfileEmailAddress] (
    [ProfileID] int NULL,
    [EmailAddress] nvarchar(max) NULL,
    [EmailAddressTypeID] int NULL,
    [IsPrimary] int NULL,
    [ProfileEmailAddressID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CGIGoCast] (
    [ProfileId] int NULL,
    [Disabled] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[ProfileType] (
    [Name] nvarchar(max) NULL,
    [Description] nvarchar(max) NULL,
    [IsLocked] bit NULL DEFAULT 0,
    [AssociationVerticalId] int NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AssociationVerticalTypeId] int NULL
)
GO
CREATE TABLE [dbo].[PromoCode] (
    [Name] nvarchar(max) NULL,
    [Code] nvarchar(max) NULL,
    [DiscountType] int NULL,
    [Discount] float NULL,
    [MaxUses] int NULL,
    [StartsNow] bit NULL DEFAULT 0,
    [Expires] bit NULL DEFAULT 0,
    [StartDate] datetime NULL,
    [StartTime] nvarchar(max) NULL,
    [EndDate] datetime NULL,
    [EndTime] nvarchar(max) NULL,
    [PromoCodeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ReportCategoryTags] (
    [ReportID] int NULL,
    [ReportTagID] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Reports] (
    [Title] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [FileName] nvarchar(max) NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [LocationURL] nvarchar(max) NULL,
    [HelpLink] nvarchar(max) NULL,
    [ThumbnailURL] nvarchar(max) NULL,
    [IconURL] nvarchar(max) NULL,
    [TopReport] bit NULL DEFAULT 0,
    [ShowMetaData] bit NULL DEFAULT 0,
    [SortPrefix] nvarchar(max) NULL,
    [CurrentMenuText] nvarchar(max) NULL,
    [CodeMenuName] nvarchar(max) NULL,
    [HideForSyvaTixCore] bit NULL DEFAULT 0,
    [HideForSyvaTixUnify] bit NULL DEFAULT 0,
    [HideForSyvaTixAccelerate] bit NULL DEFAULT 0,
    [ReportID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ReportTag] (
    [Tag] nvarchar(max) NULL,
    [ReportTagID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[RevenueGroup] (
    [RevenueGroup] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [RevenueGroupID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[SocialMedia] (
    [SocialMediaTypeID] int NULL,
    [ProfileID] int NULL,
    [ListingID] int NULL,
    [AffID] int NULL,
    [EventID] int NULL,
    [URL] nvarchar(max) NULL,
    [ApiKey] nvarchar(max) NULL,
    [AccountID] nvarchar(max) NULL,
    [UserImage1] nvarchar(max) NULL,
    [UserImage2] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateUpdated] datetime NULL,
    [AddedBy] nvarchar(max) NULL,
    [UpdatedBy] nvarchar(max) NULL,
    [Active] bit NULL DEFAULT 0,
    [SocialMediaID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[TaskType] (
    [Descr] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [FontColor] nvarchar(max) NULL,
    [BackColor] nvarchar(max) NULL,
    [CostCenterID] int NULL,
    [Inactive] bit NULL DEFAULT 0,
    [TaskType] nvarchar(50) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Adjustments] (
    [AdjustmentID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [adjustmentdate] datetime NULL,
    [applydate] datetime NULL,
    [descr] nvarchar(max) NULL,
    [adjustmenttypeid] int NULL,
    [ReferenceNum] nvarchar(max) NULL,
    [adjustmenttype] nvarchar(max) NULL,
    [datecreated] datetime NULL,
    [datechanged] datetime NULL,
    [changedby] nvarchar(max) NULL,
    [Posted] bit NULL DEFAULT 0,
    [DatePosted] datetime NULL,
    [PostedBy] nvarchar(max) NULL,
    [Batch_Posting] nvarchar(max) NULL,
    [AdjustmentAmount] float NULL,
    [PaymentID] int NULL,
    [InvoiceNum] int NULL,
    [UnappliedPaymentID] int NULL,
    [ProfileID] int NULL,
    [Batch_Creation] nvarchar(max) NULL,
    [InvoiceLineItemID] int NULL,
    [GLAccount] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[UserData] (
    [ComputerName] nvarchar(max) NULL,
    [ComputerUsername] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [WCVersionCurrent] nvarchar(max) NULL,
    [WCVersionNew] nvarchar(max) NULL,
    [DaysUntilAbsoluteUpdate] datetime NULL,
    [SelectedUpdateNow] bit NULL DEFAULT 0,
    [SelectedUpdateLater] bit NULL DEFAULT 0,
    [ReceivedMustUpdateNotice] bit NULL DEFAULT 0,
    [UserDataID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[VertAptAssoc_HousingCategoryType] (
    [Name] nvarchar(max) NULL,
    [Description] nvarchar(max) NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[VertAptAssoc_HousingType] (
    [Name] nvarchar(max) NULL,
    [Description] nvarchar(max) NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[VertAptAssoc_LocationClassType] (
    [Name] nvarchar(max) NULL,
    [Description] nvarchar(max) NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[VertAptAssoc_OwnerStatusType] (
    [Name] nvarchar(max) NULL,
    [Description] nvarchar(max) NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[VertAptAssoc_ProfileType_Individual] (
    [ProfileID] int NULL,
    [NickName] nvarchar(max) NULL,
    [DateEnteredIndustry] datetime NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[VertAptAssoc_ProfileType_ManagementCompany] (
    [ProfileId] int NULL,
    [TotalUnitsInPortfolio] int NULL,
    [TotalUnitsInPortfolioOverridden] bit NULL DEFAULT 0,
    [VELVETIXId] nvarchar(max) NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[VertAptAssoc_ProfileType_Owner] (
    [ProfileId] int NULL,
    [OwnerStatusTypeId] int NULL,
    [TotalUnitsInPortfolio] int NULL,
    [TotalUnitsInPortfolioOverridden] bit NULL DEFAULT 0,
    [VELVETIXId] nvarchar(max) NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[VertAptAssoc_ProfileType_Property] (
    [ProfileId] int NULL,
    [PropertyTypeId] int NULL,
    [PropertyClassTypeId] int NULL,
    [HousingTypeId] int NULL,
    [HousingCategoryTypeId] int NULL,
    [LocationClassTypeId] int NULL,
    [YearBuilt] int NULL,
    [Size] int NULL,
    [NumberOfUnits] int NULL,
    [NumberOfBuildings] int NULL,
    [DistrictNationalCongressional] nvarchar(max) NULL,
    [DistrictStateHouse] nvarchar(max) NULL,
    [DistrictStateSenate] nvarchar(max) NULL,
    [Lease] nvarchar(max) NULL,
    [LeaseStartDate] datetime NULL,
    [LeaseEndDate] datetime NULL,
    [LeaseContact] int NULL,
    [LeaseContactName] nvarchar(max) NULL,
    [LeaseContactPhone] nvarchar(max) NULL,
    [HousingCategoryAffordable] bit NULL DEFAULT 0,
    [HousingCategoryCorporate] bit NULL DEFAULT 0,
    [HousingCategoryStudent] bit NULL DEFAULT 0,
    [HousingCategoryConventional] bit NULL DEFAULT 0,
    [HousingCategoryMixedUse] bit NULL DEFAULT 0,
    [HousingCategoryMilitary] bit NULL DEFAULT 0,
    [HousingCategoryTaxCredit] bit NULL DEFAULT 0,
    [HousingCategorySenior] bit NULL DEFAULT 0,
    [HousingCategoryOther] bit NULL DEFAULT 0,
    [HousingCategoryOtherValue] nvarchar(max) NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[VertAptAssoc_PropertyClassType] (
    [Name] nvarchar(max) NULL,
    [Description] nvarchar(max) NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[VertAptAssoc_PropertyType] (
    [Name] nvarchar(max) NULL,
    [Description] nvarchar(max) NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[WebPreferences] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [GENHeader_ForeColor] nvarchar(max) NULL,
    [GENHeader_BackColor] nvarchar(max) NULL,
    [GENHeader_FontFamily] nvarchar(max) NULL,
    [GENHeader_FontSize] nvarchar(max) NULL,
    [GENHeader_FontStyle] nvarchar(max) NULL,
    [GENHeader_FontWeight] nvarchar(max) NULL,
    [GENHeader_FontVariant] nvarchar(max) NULL,
    [GENHeader_TextAlign] nvarchar(max) NULL,
    [GENHeader_TextTransformation] nvarchar(max) NULL,
    [GENHeader_TextDecoration] nvarchar(max) NULL,
    [GENHeader_BorderColor] nvarchar(max) NULL,
    [GENHeader_BorderWidth] nvarchar(max) NULL,
    [GENHeader_BorderStyle] nvarchar(max) NULL,
    [GENBody_ForeColor] nvarchar(max) NULL,
    [GENBody_BackColor] nvarchar(max) NULL,
    [GENBody_FontFamily] nvarchar(max) NULL,
    [GENBody_FontSize] nvarchar(max) NULL,
    [GENBody_FontStyle] nvarchar(max) NULL,
    [GENBody_FontWeight] nvarchar(max) NULL,
    [GENBody_FontVariant] nvarchar(max) NULL,
    [GENBody_TextAlign] nvarchar(max) NULL,
    [GENBody_TextTransformation] nvarchar(max) NULL,
    [GENBody_TextDecoration] nvarchar(max) NULL,
    [GENBody_BorderColor] nvarchar(max) NULL,
    [GENBody_BorderWidth] nvarchar(max) NULL,
    [GENBody_BorderStyle] nvarchar(max) NULL,
    [GENHyperlink_ForeColor] nvarchar(max) NULL,
    [GENHyperlink_BackColor] nvarchar(max) NULL,
    [GENHyperlink_FontFamily] nvarchar(max) NULL,
    [GENHyperlink_FontSize] nvarchar(max) NULL,
    [GENHyperlink_FontStyle] nvarchar(max) NULL,
    [GENHyperlink_FontWeight] nvarchar(max) NULL,
    [GENHyperlink_FontVariant] nvarchar(max) NULL,
    [GENHyperlink_TextAlign] nvarchar(max) NULL,
    [GENHyperlink_TextTransformation] nvarchar(max) NULL,
    [GENHyperlink_TextDecoration] nvarchar(max) NULL,
    [GENHyperlink_BorderColor] nvarchar(max) NULL,
    [GENHyperlink_BorderWidth] nvarchar(max) NULL,
    [GENHyperlink_BorderStyle] nvarchar(max) NULL,
    [OverrideCSS] bit NULL DEFAULT 0,
    [CSS] nvarchar(max) NULL,
    [EVTLISTHeader_ForeColor] nvarchar(max) NULL,
    [EVTLISTHeader_BackColor] nvarchar(max) NULL,
    [EVTLISTHeader_FontFamily] nvarchar(max) NULL,
    [EVTLISTHeader_FontSize] nvarchar(max) NULL,
    [EVTLISTHeader_FontStyle] nvarchar(max) NULL,
    [EVTLISTHeader_FontWeight] nvarchar(max) NULL,
    [EVTLISTHeader_FontVariant] nvarchar(max) NULL,
    [EVTLISTHeader_TextAlign] nvarchar(max) NULL,
    [EVTLISTHeader_TextTransformation] nvarchar(max) NULL,
    [EVTLISTHeader_TextDecoration] nvarchar(max) NULL,
    [EVTLISTHeader_BorderColor] nvarchar(max) NULL,
    [EVTLISTHeader_BorderWidth] nvarchar(max) NULL,
    [EVTLISTHeader_BorderStyle] nvarchar(max) NULL,
    [EVTLISTBody_ForeColor] nvarchar(max) NULL,
    [EVTLISTBody_BackColor] nvarchar(max) NULL,
    [EVTLISTBody_FontFamily] nvarchar(max) NULL,
    [EVTLISTBody_FontSize] nvarchar(max) NULL,
    [EVTLISTBody_FontStyle] nvarchar(max) NULL,
    [EVTLISTBody_FontWeight] nvarchar(max) NULL,
    [EVTLISTBody_FontVariant] nvarchar(max) NULL,
    [EVTLISTBody_TextAlign] nvarchar(max) NULL,
    [EVTLISTBody_TextTransformation] nvarchar(max) NULL,
    [EVTLISTBody_TextDecoration] nvarchar(max) NULL,
    [EVTLISTBody_BorderColor] nvarchar(max) NULL,
    [EVTLISTBody_BorderWidth] nvarchar(max) NULL,
    [EVTLISTBody_BorderStyle] nvarchar(max) NULL,
    [CALTitle_ForeColor] nvarchar(max) NULL,
    [CALTitle_BackColor] nvarchar(max) NULL,
    [CALTitle_FontFamily] nvarchar(max) NULL,
    [CALTitle_FontSize] nvarchar(max) NULL,
    [CALTitle_FontStyle] nvarchar(max) NULL,
    [CALTitle_FontWeight] nvarchar(max) NULL,
    [CALTitle_FontVariant] nvarchar(max) NULL,
    [CALTitle_TextAlign] nvarchar(max) NULL,
    [CALTitle_TextTransformation] nvarchar(max) NULL,
    [CALTitle_TextDecoration] nvarchar(max) NULL,
    [CALTitle_BorderColor] nvarchar(max) NULL,
    [CALTitle_BorderWidth] nvarchar(max) NULL,
    [CALTitle_BorderStyle] nvarchar(max) NULL,
    [CALDayHeader_ForeColor] nvarchar(max) NULL,
    [CALDayHeader_BackColor] nvarchar(max) NULL,
    [CALDayHeader_FontFamily] nvarchar(max) NULL,
    [CALDayHeader_FontSize] nvarchar(max) NULL,
    [CALDayHeader_FontStyle] nvarchar(max) NULL,
    [CALDayHeader_FontWeight] nvarchar(max) NULL,
    [CALDayHeader_FontVariant] nvarchar(max) NULL,
    [CALDayHeader_TextAlign] nvarchar(max) NULL,
    [CALDayHeader_TextTransformation] nvarchar(max) NULL,
    [CALDayHeader_TextDecoration] nvarchar(max) NULL,
    [CALDayHeader_BorderColor] nvarchar(max) NULL,
    [CALDayHeader_BorderWidth] nvarchar(max) NULL,
    [CALDayHeader_BorderStyle] nvarchar(max) NULL,
    [CALDay_ForeColor] nvarchar(max) NULL,
    [CALDay_BackColor] nvarchar(max) NULL,
    [CALDay_FontFamily] nvarchar(max) NULL,
    [CALDay_FontSize] nvarchar(max) NULL,
    [CALDay_FontStyle] nvarchar(max) NULL,
    [CALDay_FontWeight] nvarchar(max) NULL,
    [CALDay_FontVariant] nvarchar(max) NULL,
    [CALDay_TextAlign] nvarchar(max) NULL,
    [CALDay_TextTransformation] nvarchar(max) NULL,
    [CALDay_TextDecoration] nvarchar(max) NULL,
    [CALDay_BorderColor] nvarchar(max) NULL,
    [CALDay_BorderWidth] nvarchar(max) NULL,
    [CALDay_BorderStyle] nvarchar(max) NULL,
    [CALWeekendDay_ForeColor] nvarchar(max) NULL,
    [CALWeekendDay_BackColor] nvarchar(max) NULL,
    [CALWeekendDay_FontFamily] nvarchar(max) NULL,
    [CALWeekendDay_FontSize] nvarchar(max) NULL,
    [CALWeekendDay_FontStyle] nvarchar(max) NULL,
    [CALWeekendDay_FontWeight] nvarchar(max) NULL,
    [CALWeekendDay_FontVariant] nvarchar(max) NULL,
    [CALWeekendDay_TextAlign] nvarchar(max) NULL,
    [CALWeekendDay_TextTransformation] nvarchar(max) NULL,
    [CALWeekendDay_TextDecoration] nvarchar(max) NULL,
    [CALWeekendDay_BorderColor] nvarchar(max) NULL,
    [CALWeekendDay_BorderWidth] nvarchar(max) NULL,
    [CALWeekendDay_BorderStyle] nvarchar(max) NULL,
    [CALOtherMonthDay_ForeColor] nvarchar(max) NULL,
    [CALOtherMonthDay_BackColor] nvarchar(max) NULL,
    [CALOtherMonthDay_FontFamily] nvarchar(max) NULL,
    [CALOtherMonthDay_FontSize] nvarchar(max) NULL,
    [CALOtherMonthDay_FontStyle] nvarchar(max) NULL,
    [CALOtherMonthDay_FontWeight] nvarchar(max) NULL,
    [CALOtherMonthDay_FontVariant] nvarchar(max) NULL,
    [CALOtherMonthDay_TextAlign] nvarchar(max) NULL,
    [CALOtherMonthDay_TextTransformation] nvarchar(max) NULL,
    [CALOtherMonthDay_TextDecoration] nvarchar(max) NULL,
    [CALOtherMonthDay_BorderColor] nvarchar(max) NULL,
    [CALOtherMonthDay_BorderWidth] nvarchar(max) NULL,
    [CALOtherMonthDay_BorderStyle] nvarchar(max) NULL,
    [CALToday_ForeColor] nvarchar(max) NULL,
    [CALToday_BackColor] nvarchar(max) NULL,
    [CALToday_FontFamily] nvarchar(max) NULL,
    [CALToday_FontSize] nvarchar(max) NULL,
    [CALToday_FontStyle] nvarchar(max) NULL,
    [CALToday_FontWeight] nvarchar(max) NULL,
    [CALToday_FontVariant] nvarchar(max) NULL,
    [CALToday_TextAlign] nvarchar(max) NULL,
    [CALToday_TextTransformation] nvarchar(max) NULL,
    [CALToday_TextDecoration] nvarchar(max) NULL,
    [CALToday_BorderColor] nvarchar(max) NULL,
    [CALToday_BorderWidth] nvarchar(max) NULL,
    [CALToday_BorderStyle] nvarchar(max) NULL,
    [CALSelectedDay_ForeColor] nvarchar(max) NULL,
    [CALSelectedDay_BackColor] nvarchar(max) NULL,
    [CALSelectedDay_FontFamily] nvarchar(max) NULL,
    [CALSelectedDay_FontSize] nvarchar(max) NULL,
    [CALSelectedDay_FontStyle] nvarchar(max) NULL,
    [CALSelectedDay_FontWeight] nvarchar(max) NULL,
    [CALSelectedDay_FontVariant] nvarchar(max) NULL,
    [CALSelectedDay_TextAlign] nvarchar(max) NULL,
    [CALSelectedDay_TextTransformation] nvarchar(max) NULL,
    [CALSelectedDay_TextDecoration] nvarchar(max) NULL,
    [CALSelectedDay_BorderColor] nvarchar(max) NULL,
    [CALSelectedDay_BorderWidth] nvarchar(max) NULL,
    [CALSelectedDay_BorderStyle] nvarchar(max) NULL
)
CREATE TABLE [dbo].[WebSettings] (
    [SettingsType] nvarchar(max) NULL DEFAULT '',
    [DIR_HighlightBoxColor] nvarchar(max) NULL DEFAULT '',
    [DIR_Format] int NULL DEFAULT 0,
    [DIR_MessageFont] nvarchar(max) NULL DEFAULT '',
    [DIR_IRReportCode] nvarchar(max) NULL DEFAULT '',
    [DIR_GenericAdBanner] nvarchar(max) NULL DEFAULT '',
    [DIR_Border] int NULL DEFAULT 0,
    [DIR_EmailFooter] nvarchar(max) NULL DEFAULT '',
    [DIR_MessagFontSize] int NULL DEFAULT 0,
    [DIR_ShowURL] bit NULL DEFAULT 0,
    [DIR_ShowMessage] bit NULL DEFAULT 0,
    [DIR_ShowEmail] bit NULL DEFAULT 0,
    [DIR_ShowFax] bit NULL DEFAULT 0,
    [DIR_ShowAllRep] bit NULL DEFAULT 0,
    [DIR_ShowRepPersonalEmail] bit NULL DEFAULT 0,
    [DIR_ShowMapLink] bit NULL DEFAULT 0,
    [DIR_ShowMemberSince] bit NULL DEFAULT 0,
    [DIR_ShowNewMemIconDays] int NULL DEFAULT 0,
    [DIR_RotateMembers] bit NULL DEFAULT 0,
    [DIR_ShowPhone] bit NULL DEFAULT 0,
    [DIR_ShowPhone2] bit NULL DEFAULT 0,
    [DIR_ShowAllCategories] bit NULL DEFAULT 0,
    [DIR_ShowMainRepOnly] bit NULL DEFAULT 0,
    [DIR_HyperlinkMainRepEmail] bit NULL DEFAULT 0,
    [DIR_NewForDays] int NULL DEFAULT 0,
    [DIR_NewIconURL] nvarchar(max) NULL DEFAULT '',
    [DIR_NewIconImageName] nvarchar(max) NULL DEFAULT '',
    [DIR_EmailImage] nvarchar(max) NULL DEFAULT '',
    [DIR_MemberWebSiteTarget] bit NULL DEFAULT 0,
    [DIR_MapImage] nvarchar(max) NULL DEFAULT '',
    [DIR_MapFormat] int NULL DEFAULT 0,
    [DIR_MapFormatLegacyCode] nvarchar(max) NULL DEFAULT '',
    [DIR_MinReferralsForReport] int NULL DEFAULT 0,
    [DIR_DefaultReferralReportDays] int NULL DEFAULT 0,
    [DIR_EmailForm] bit NULL DEFAULT 0,
    [DIR_IncludeListingDescrInSearch] bit NULL DEFAULT 0,
    [DIR_AllowAnyActiveListingInDirectory] bit NULL DEFAULT 0,
    [DIR_IncludeBusinessListingInCategoryKeywordSearch] bit NULL DEFAULT 0,
    [MO_AdminEmail] nvarchar(max) NULL DEFAULT '',
    [MO_AdminPhone] nvarchar(max) NULL DEFAULT '',
    [MO_InfoURL] nvarchar(max) NULL DEFAULT '',
    [MO_PaymentNotifyEmail] nvarchar(max) NULL DEFAULT '',
    [MO_LogoURLGoodMembers] nvarchar(max) NULL DEFAULT '',
    [MO_LogoURLBadMembers] nvarchar(max) NULL DEFAULT '',
    [MO_KeepLoginCookieDays] int NULL DEFAULT 0,
    [MO_EnableWhosWho] bit NULL DEFAULT 0,
    [MO_EnableMOCalendar] bit NULL DEFAULT 0,
    [MO_EnableNews] bit NULL DEFAULT 0,
    [MO_AllowProfileUpdate] bit NULL DEFAULT 0,
    [MO_AllowCouponUpdate] bit NULL DEFAULT 0,
    [MO_AllowDuesPayOnline] bit NULL DEFAULT 0,
    [MO_PortalMessage] nvarchar(max) NULL DEFAULT '',
    [CPN_ModuleName] nvarchar(max) NULL DEFAULT '',
    [CPN_AdminEmail] nvarchar(max) NULL DEFAULT '',
    [CPN_AdminPhone] nvarchar(max) NULL DEFAULT '',
    [CPN_InfoURL] nvarchar(max) NULL DEFAULT '',
    [CPN_ApprovalRequired] bit NULL DEFAULT 0,
    [CPN_Icon] nvarchar(max) NULL DEFAULT '',
    [CPN_ShowCategory] bit NULL DEFAULT 0,
    [COMCAL_AdminEmail] nvarchar(max) NULL DEFAULT '',
    [COMCAL_AdminPhone] nvarchar(max) NULL DEFAULT '',
    [COMCAL_InfoURL] nvarchar(max) NULL DEFAULT '',
    [COMCAL_AllowEventCategorySelect] bit NULL DEFAULT 0,
    [COMCAL_AllowEventSponsorSelect] bit NULL DEFAULT 0,
    [COMCAL_AllowUsersToAcceptReg] bit NULL DEFAULT 0,
    [COMCAL_AllowUsersToSetRelLink] bit NULL DEFAULT 0,
    [COMCAL_SendUserEventApprovalEmail] bit NULL DEFAULT 0,
    [COMCAL_NotifyCalAdminOnSubmit] bit NULL DEFAULT 0,
    [COMCAL_SubmitLoginsForApproval] bit NULL DEFAULT 0,
    [ECOM_AdminEmail] nvarchar(max) NULL DEFAULT '',
    [ECOM_AdminPhone] nvarchar(max) NULL DEFAULT '',
    [ECOM_InfoURL] nvarchar(max) NULL DEFAULT '',
    [ECOM_Password] nvarchar(max) NULL DEFAULT '',
    [ECOM_CCEmail] nvarchar(max) NULL DEFAULT '',
    [ECOM_AllowMemberPricing] bit NULL DEFAULT 0,
    [ECOM_AllowChangeQuantity] bit NULL DEFAULT 0,
    [ECOM_AllowCanadaShipping] bit NULL DEFAULT 0,
    [ECOM_AllowUSMBShipping] bit NULL DEFAULT 0,
    [ECOM_AcceptVisa] bit NULL DEFAULT 0,
    [ECOM_AcceptMastercard] bit NULL DEFAULT 0,
    [ECOM_AcceptAmex] bit NULL DEFAULT 0,
    [ECOM_AcceptJapaneseCC] bit NULL DEFAULT 0,
    [ECOM_AcceptDiscover] bit NULL DEFAULT 0,
    [ECOM_StartOrderNumber] int NULL DEFAULT 0,
    [ECOM_SalesTax] money NULL DEFAULT 0,
    [ECOM_DisplayFormat] tinyint NULL DEFAULT 0,
    [ECOM_TPNClientCode] nvarchar(max) NULL DEFAULT '',
    [BC_AdminEmail] nvarchar(max) NULL DEFAULT '',
    [BC_AdminPhone] nvarchar(max) NULL DEFAULT '',
    [BC_InfoURL] nvarchar(max) NULL DEFAULT '',
    [BC_ModuleName] nvarchar(max) NULL DEFAULT '',
    [BC_RequireApprovalOnSubmit] bit NULL DEFAULT 0,
    [BC_RequireApprovalOnAllResponses] bit NULL DEFAULT 0,
    [BC_AllowDocUpload] bit NULL DEFAULT 0,
    [BC_CategoryFreeForm] bit NULL DEFAULT 0,
    [BC_URL] nvarchar(max) NULL DEFAULT '',
    [EMAIL_UnsubscribeEmail] nvarchar(max) NULL DEFAULT '',
    [FD_EmailMessage] nvarchar(max) NULL DEFAULT '',
    [FD_MemberEmailMessage] nvarchar(max) NULL DEFAULT '',
    [BANNER_EnableRandomRotate] bit NULL DEFAULT 0,
    [DIR_ShowActualURL] bit NULL DEFAULT 0,
    [ECOM_EnableGlobalSH] bit NULL DEFAULT 0,
    [ECOM_GlobalSHFormula] nvarchar(max) NULL DEFAULT '',
    [ECOM_GlobalSHItemNum] int NULL DEFAULT 0,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ECOM_EnableAdvancedDetailPage] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[eCom_CartItem] (
    [CartId] int NULL,
    [eComItemId] int NULL,
    [Quantity] float NULL,
    [Price] float NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCom_CartItemOption] (
    [CartItemId] int NULL,
    [OptionTypeId] int NULL,
    [OptionTypeTitle] nvarchar(max) NULL,
    [OptionId] int NULL,
    [OptionTitle] nvarchar(max) NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCom_Cart] (
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ProfileId] int NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCom_ItemCategory] (
    [ItemID] int NULL,
    [CategoryID] int NULL,
    [ItemCategoryID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCom_ItemShippingOption] (
    [ItemID] int NULL,
    [ShippingTypeID] int NULL,
    [ShippingUnits] float NULL,
    [ShippingAmount] float NULL,
    [ItemShippingID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCom_ItemTypeItemTypeCustomField] (
    [ItemTypeCustomFieldID] int NULL,
    [ECOM_ItemTypeID] int NULL,
    [DisplayOrder] int NULL,
    [ItemTypeItemTypeCustomFieldID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[SocialMediaSettings] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SettingName] nvarchar(max) NULL,
    [SettingValue] nvarchar(254) NULL,
    [SettingValue_Large] nvarchar(max) NULL,
    [SettingType] nvarchar(100) NULL
)
GO
CREATE TABLE [dbo].[Customer] (
    [UserLicenses] bit NULL DEFAULT 0,
    [CustomerID] int NULL,
    [WC_Corp_ProfileID] int NULL,
    [LicKey] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[Banks] (
    [BankID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [BankName] nvarchar(max) NULL,
    [RoutingNumber] nvarchar(max) NULL,
    [ProfileID] int NULL,
    [MDGPBankID] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[CC_Authorizations] (
    [TransactionKey] nvarchar(max) NULL,
    [CardNum] int NULL
)
GO
CREATE TABLE [dbo].[ProfileAffCodeHt] (
    [AffCode] nvarchar(max) NULL,
    [ProfileHTID] int NULL
)
GO
CREATE TABLE [dbo].[WebInput] (
    [WC_ProfileID1] int NULL,
    [WC_InvoiceNum] int NULL,
    [WC_PaymentHeaderID] int NULL,
    [ResponseID] int NULL,
    [CreditCardNumber] nvarchar(max) NULL,
    [PageName] nvarchar(max) NULL,
    [Question] nvarchar(max) NULL,
    [ResponseDate] datetime NULL,
    [Response] nvarchar(max) NULL,
    [Approved] bit NULL DEFAULT 0,
    [Inactive] bit NULL DEFAULT 0,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [WC_ProfileID2] nvarchar(max) NULL,
    [Encrypted] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[Segmentation_View] (
    [Profile_ProfileID] int NULL,
    [AnnualDuesBilling] float NULL,
    [FTE] float NULL
)
GO
-- The online community's users, profiles, groups and activity (frmManageCommunity, WC_Community, the profile's web
-- tab): a community user (Community_UserMaster.ProfileID) is linked to the program's profile by WC_ProfileID (0: none).
CREATE TABLE [dbo].[Community_UserMaster] (
    [ProfileID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [WC_ProfileID] int NULL DEFAULT 0,
    [EmailID] nvarchar(150) NULL,
    [Password] nvarchar(50) NULL
)
GO
CREATE TABLE [dbo].[Community_UserProfile] (
    [UserProfileID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [UserID] int NULL,
    [Username] nvarchar(150) NULL,
    [Companyname] nvarchar(150) NULL,
    [IsStatus] bit NULL DEFAULT 0,
    [StateID] int NULL,
    [CountryID] int NULL,
    [ZipCode] nvarchar(20) NULL
)
GO
CREATE TABLE [dbo].[Community_StateMaster] (
    [StateID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [StateCode] nvarchar(10) NULL
)
GO
CREATE TABLE [dbo].[Community_CountryMaster] (
    [CountryID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CountryCode] nvarchar(10) NULL
)
GO
CREATE TABLE [dbo].[Community_GroupMember] (
    [GroupMemberID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [GroupID] int NULL,
    [UserProfileID] int NULL
)
GO
CREATE TABLE [dbo].[Community_GroupAffCode] (
    [GroupID] int NULL,
    [AffCode] nvarchar(50) NULL
)
GO
CREATE TABLE [dbo].[Community_FeaturesMaster] (
    [FeatureID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [FeatureName] nvarchar(100) NULL
)
GO
CREATE TABLE [dbo].[Community_LatestActivity] (
    [ActivityID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ActivityByUserID] int NULL,
    [ActivityByUserName] nvarchar(150) NULL,
    [FeatureID] int NULL,
    [FeatureTitle] nvarchar(250) NULL,
    [DisplayActivityDate] nvarchar(50) NULL,
    [Activity] nvarchar(max) NULL,
    [Comment] nvarchar(max) NULL
)
GO
-- The categories of the chambers' ad profiles (the ad renewals list, WC_AdCampaignOrderManager)
CREATE TABLE [dbo].[ChamberCategoryMapping] (
    [ChamberCategoryMappingID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ChamberCategory] nvarchar(150) NULL
)
GO
CREATE TABLE [dbo].[AdProfileCategoryMapping] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AdProfileMappingID] int NULL,
    [ChamberCategoryMappingID] int NULL
)
GO
CREATE TABLE [dbo].[ProfileUserCodes] (
    [CodeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [UserCode] nvarchar(50) NULL,
    [Format] nvarchar(max) NULL,
    [UIType] nvarchar(max) NULL,
    [FieldName] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL
)
GO
CREATE TABLE [dbo].[WebInputContent] (
    [ContentID] int NULL,
    [ResponseID] int NULL
)
GO
CREATE TABLE [dbo].[trades] (
    [memberid] int NULL,
    [tradecode] nvarchar(max) NULL,
    [tradedspecdesc] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[member_notes] (
    [notes] nvarchar(max) NULL,
    [member_no] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[Members] (
    [mprimaryid] int NULL,
    [id] int NULL,
    [mbeam1] nvarchar(max) NULL,
    [Status] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[Invoices] (
    [invtype] nvarchar(max) NULL,
    [invpaidamt] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[stat] (
    [desc] nvarchar(max) NULL,
    [id2] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[uscc] (
    [id] int NULL,
    [id2] nvarchar(max) NULL,
    [desc] nvarchar(max) NULL,
    [isdeleted] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[naics] (
    [id] int NULL,
    [id2] nvarchar(max) NULL,
    [desc] nvarchar(max) NULL,
    [isdeleted] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[rep] (
    [fname] nvarchar(max) NULL,
    [lname] nvarchar(max) NULL,
    [id] int NULL,
    [isdeleted] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[acct] (
    [id] int NULL,
    [id2] nvarchar(max) NULL,
    [title] nvarchar(max) NULL,
    [type] nvarchar(max) NULL,
    [isdeleted] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[tbat] (
    [id] int NULL,
    [name] nvarchar(max) NULL,
    [trantype] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[attr] (
    [id2] nvarchar(max) NULL,
    [desc] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[cwsc] (
    [sc_code] nvarchar(max) NULL,
    [sc_text] nvarchar(max) NULL,
    [sc_type] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[cwmems] (
    [memid] int NULL,
    [nextbill] nvarchar(max) NULL,
    [billfreq] nvarchar(max) NULL,
    [status] nvarchar(max) NULL,
    [dues] nvarchar(max) NULL,
    [memos] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[cwtc] (
    [bc_code] nvarchar(max) NULL,
    [bc_text] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[cwar] (
    [ar_typetx] nvarchar(max) NULL,
    [ar_ivn] nvarchar(max) NULL,
    [ar_amount] money NULL
)
GO
CREATE TABLE [dbo].[mmopck1] (
    [op1_name] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[mmopck2] (
    [op2_name] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[mmopck3] (
    [op3_name] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[mmopck4] (
    [op4_name] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[mmopck5] (
    [op5_name] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[mmopck6] (
    [op6_name] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[mmorgcus] (
    [ocu_custom010] nvarchar(max) NULL,
    [ocu_orgfk] nvarchar(max) NULL,
    [ocu_custom002] nvarchar(max) NULL,
    [ocu_custom040] nvarchar(max) NULL,
    [ocu_custom041] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[mmconcus] (
    [ccu_custom009] nvarchar(max) NULL,
    [ccu_confk] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[padl] (
    [padl_id] int NULL,
    [fname] nvarchar(max) NULL,
    [lname] nvarchar(max) NULL,
    [noshow] nvarchar(max) NULL,
    [part_id] int NULL,
    [notes] nvarchar(max) NULL,
    [rep_id] int NULL
)
GO
CREATE TABLE [dbo].[glma] (
    [gl_acct] nvarchar(max) NULL,
    [gl_desc] nvarchar(max) NULL,
    [inactive] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[memb] (
    [id] int NULL,
    [name] nvarchar(max) NULL,
    [custom15] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[trdl] (
    [acctcode] nvarchar(max) NULL,
    [basis] nvarchar(max) NULL,
    [gl_acct] nvarchar(max) NULL,
    [gl_db_acct] nvarchar(max) NULL,
    [type] nvarchar(max) NULL,
    [legacy] nvarchar(max) NULL,
    [trdl_id] int NULL,
    [amount] float NULL,
    [refno] nvarchar(max) NULL,
    [datepay] datetime NULL,
    [trid_id] int NULL,
    [tran_id_cr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[dire] (
    [Category] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[trid] (
    [trid_id] int NULL,
    [descript] nvarchar(max) NULL,
    [acctcode] nvarchar(max) NULL,
    [function] datetime NULL,
    [item_no] nvarchar(max) NULL,
    [part_id] int NULL,
    [id] int NULL,
    [tran_id] int NULL,
    [rep_id] int NULL,
    [gl_acct] nvarchar(max) NULL,
    [gl_acrl] nvarchar(max) NULL,
    [amount] float NULL
)
GO
CREATE TABLE [dbo].[cont] (
    [id] int NULL,
    [datecont] datetime NULL,
    [type] nvarchar(max) NULL,
    [notes] nvarchar(max) NULL,
    [username] nvarchar(max) NULL,
    [descript] nvarchar(max) NULL,
    [rep_id] int NULL
)
GO
CREATE TABLE [dbo].[validval] (
    [value] nvarchar(max) NULL,
    [descript] nvarchar(max) NULL,
    [field] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[name] (
    [co_id] int NULL,
    [id] int NULL
)
GO
CREATE TABLE [dbo].[product] (
    [product_code] nvarchar(max) NULL,
    [prod_type] nvarchar(max) NULL,
    [category] nvarchar(max) NULL,
    [title] nvarchar(max) NULL,
    [income_account] int NULL,
    [org_code] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[vw_agency_cat] (
    [code] nvarchar(max) NULL,
    [description] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[vw_assoc_cat] (
    [code] nvarchar(max) NULL,
    [description] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[_2015_dues] (
    [name] nvarchar(max) NULL,
    [cert] nvarchar(max) NULL,
    [dues] nvarchar(max) NULL,
    [profileid] int NULL
)
GO
CREATE TABLE [dbo].[ind] (
    [id] int NULL,
    [indkey] nvarchar(max) NULL,
    [aff_list] nvarchar(max) NULL,
    [fname] nvarchar(max) NULL,
    [mi] nvarchar(max) NULL,
    [lname] nvarchar(max) NULL,
    [title] nvarchar(max) NULL,
    [pname] nvarchar(max) NULL,
    [fname2] nvarchar(max) NULL,
    [gender] nvarchar(max) NULL,
    [email] nvarchar(max) NULL,
    [addr1] nvarchar(max) NULL,
    [city] nvarchar(max) NULL,
    [st] nvarchar(max) NULL,
    [zip] nvarchar(max) NULL,
    [country] nvarchar(max) NULL,
    [phone1] nvarchar(max) NULL,
    [ext] nvarchar(max) NULL,
    [fax] nvarchar(max) NULL,
    [Mem_KeyNam] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[mbilladd] (
    [city] nvarchar(max) NULL,
    [zip] nvarchar(max) NULL,
    [contact] nvarchar(max) NULL,
    [mem_keynam] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[indhome] (
    [home_phone] nvarchar(max) NULL,
    [indkey] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[indaff] (
    [indkey] nvarchar(max) NULL,
    [aff_code] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[maff_cb] (
    [descript] nvarchar(max) NULL,
    [code] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[mcomgen] (
    [comment] nvarchar(max) NULL,
    [name] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[tbltxrecurring] (
    [billcycleid] int NULL,
    [parentid] int NULL
)
GO
CREATE TABLE [dbo].[tbltype] (
    [systemid] int NULL,
    [value] nvarchar(max) NULL,
    [targetclass] nvarchar(max) NULL,
    [genid] int NULL
)
GO
CREATE TABLE [dbo].[tblrelation] (
    [relationdefsystemid] int NULL,
    [genid] int NULL,
    [strongsystemid] int NULL,
    [strongclass] nvarchar(max) NULL,
    [weaksystemid] int NULL,
    [weakclass] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[tblattributevalidation] (
    [value] nvarchar(max) NULL,
    [attributedefinitionid] int NULL
)
GO
CREATE TABLE [dbo].[tblattributes] (
    [objectid] int NULL,
    [attributedefinitionid] int NULL,
    [attributevalue] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[tblrelationdefinitions] (
    [relationdefinitionid] int NULL,
    [relationname] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[tbltxratelevellookup] (
    [value] nvarchar(max) NULL,
    [amount] float NULL
)
GO
CREATE TABLE [dbo].[tblledgermodel] (
    [systemid] int NULL,
    [name] nvarchar(max) NULL,
    [genid] int NULL
)
GO
CREATE TABLE [dbo].[affilbil] (
    [enroll_date] datetime NULL,
    [billing_frequency] nvarchar(max) NULL,
    [dues_billed_current] nvarchar(max) NULL,
    [staff_id] int NULL,
    [dues_category] nvarchar(max) NULL,
    [dues_sub_category] nvarchar(max) NULL,
    [delete_flag] nvarchar(max) NULL,
    [status_id] int NULL
)
GO
CREATE TABLE [dbo].[organiz] (
    [org_id] int NULL,
    [org_parent_id] int NULL,
    [noname] nvarchar(max) NULL,
    [org_delete_flag] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[statins] (
    [status_id] int NULL,
    [org_id] int NULL,
    [ind_id] int NULL,
    [planz] nvarchar(max) NULL,
    [start_date] datetime NULL,
    [cancel_date] datetime NULL,
    [drop_code] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[status] (
    [status_name_key] nvarchar(max) NULL,
    [dba_xref_id] int NULL
)
GO
CREATE TABLE [dbo].[mmpublin] (
    [pul_orgfk] nvarchar(max) NULL,
    [pul_comments] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[orgs] (
    [org_id] int NULL,
    [memtomemdisc] nvarchar(max) NULL,
    [email] nvarchar(max) NULL,
    [web] nvarchar(max) NULL,
    [keycontact_id] int NULL
)
GO
CREATE TABLE [dbo].[cwgm] (
    [g_name] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[ServerConfig] (
    [ConfigValue] nvarchar(max) NULL,
    [ServerID] int NULL,
    [ConfigName] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[ProductLicenseCorpRevenueItem] (
    [ProductLicenseNumber] int NULL,
    [CorpRevenueItemNum] int NULL
)
GO
CREATE TABLE [dbo].[EventSignUpsHT] (
    [EventID] int NULL,
    [EventPriceID] int NULL,
    [EventSignUpID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ProfileID] int NULL,
    [FName] nvarchar(max) NULL,
    [LName] nvarchar(max) NULL,
    [Phone] nvarchar(max) NULL,
    [Ext] nvarchar(max) NULL,
    [Email] nvarchar(max) NULL,
    [Address1] nvarchar(max) NULL,
    [Address2] nvarchar(max) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(max) NULL,
    [Zip] nvarchar(max) NULL,
    [ZipExt] nvarchar(max) NULL,
    [Comments] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [Prefix] nvarchar(max) NULL,
    [Suffix] nvarchar(max) NULL,
    [Attendees] int NULL,
    [Paid] bit NULL DEFAULT 0,
    [Amount] float NULL,
    [Quantity] float NULL,
    [OrgInd] bit NULL DEFAULT 0,
    [OrgName] nvarchar(max) NULL,
    [PaymentType] nvarchar(max) NULL,
    [CC_NameOnCard] nvarchar(max) NULL,
    [CC_BillingAddress] nvarchar(max) NULL,
    [CC_City] nvarchar(max) NULL,
    [CC_State] nvarchar(max) NULL,
    [CC_Zip] nvarchar(max) NULL,
    [CC_CardNumber] nvarchar(max) NULL,
    [CC_SecurityCode] nvarchar(max) NULL,
    [CC_MonthExpire] int NULL,
    [CC_YearExpire] int NULL,
    [CC_TypeOfCard] nvarchar(max) NULL,
    [SurveyResponseID] int NULL,
    [PaymentTypeID] int NULL
)
GO
CREATE TABLE [dbo].[Tokens] (
    [Id] int NULL,
    [Expires] datetime NULL,
    [Token] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[MembershipLevel] (
    [MembershipLevelId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] nvarchar(max) NULL,
    [OverrideListingOptions] bit NULL DEFAULT 0,
    [ListingResultsTypeOverride] int NULL,
    [ListingDetailTypeOverride] int NULL,
    [ListingPositionOverride] int NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[SalesOpportunity_View] (
    [SalesOpportunity_SalesID] int NULL,
    [Profile_View_Profile_ReportName] nvarchar(max) NULL,
    [SalesOpportunity_ProfileID] int NULL,
    [SalesOpportunity_Probability] nvarchar(max) NULL,
    [SalesOpportunity_Closed] nvarchar(max) NULL,
    [SalesOpportunity_EstimatedAmount] money NULL,
    [SalesOpportunity_EsitmatedClose] nvarchar(max) NULL,
    [RevenueItems_ItemName] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[Contact_View] (
    [Contact_ContactId] int NULL,
    [Contact_ProfileId] int NULL,
    [Contact_ContactDate] datetime NULL,
    [Contact_ContactType] nvarchar(max) NULL,
    [Contact_Descr] nvarchar(max) NULL,
    [Contact_DateCreated] datetime NULL,
    [Contact_DateChanged] datetime NULL,
    [Contact_ReminderDate] datetime NULL,
    [Contact_TalkedWith] nvarchar(max) NULL,
    [Contact_Contactee] nvarchar(max) NULL,
    [Contact_ContacteeUserNum] int NULL,
    [Contact_Subject] nvarchar(max) NULL,
    [Contact_Hours] nvarchar(max) NULL,
    [Contact_ChangedBy] nvarchar(max) NULL,
    [Contact_MessageID] int NULL,
    [Contact_SalesID] int NULL,
    [Contact_TaskID] int NULL,
    [Contact_TalkedWithEmail] nvarchar(max) NULL,
    [Contact_ContacteeEmail] nvarchar(max) NULL,
    [Contact_IsPublic] nvarchar(max) NULL,
    [Contact_ProjectID] int NULL,
    [Profile_View_Profile_ReportName] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[TaskHours_View] (
    [TaskHours_ID] int NULL,
    [TaskHours_TaskID] int NULL,
    [TaskHours_Usernum] int NULL,
    [TaskHours_Username] nvarchar(max) NULL,
    [TaskHours_Date] datetime NULL,
    [TaskHours_Hours] nvarchar(max) NULL,
    [TaskHours_Descr] nvarchar(max) NULL,
    [TaskHours_DateCreated] datetime NULL,
    [TaskHours_DateChanged] datetime NULL,
    [TaskHours_ChangedBy] nvarchar(max) NULL,
    [Users_UserName] bit NULL DEFAULT 0,
    [Users_FullName] bit NULL DEFAULT 0,
    [Users_Email] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[SerializedSettings] (
    [Dto] nvarchar(max) NULL,
    [Name] nvarchar(max) NULL,
    [SettingBatch] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[EventPromoCode] (
    [EventPromoCodeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [EventID] int NULL,
    [PromoCodeID] int NULL
)
GO
CREATE TABLE [dbo].[EventCustomRegFieldResponses] (
    [ResponseID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [EventCustomRegFieldID] int NULL,
    [EventID] int NULL,
    [ProfileID] int NULL,
    [SignUpID] int NULL,
    [AttendeeID] int NULL,
    [Response] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [EventCustomRegFieldAvailValuesID] int NULL
)
GO
CREATE TABLE [dbo].[EventSignUpNotifications] (
    [EventSignUpNotificationID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [EventID] int NULL,
    [FirstName] nvarchar(max) NULL,
    [LastName] nvarchar(max) NULL,
    [Email] nvarchar(max) NULL,
    [UserNum] int NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL
)
GO
CREATE TABLE [dbo].[HelpVideo] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Title] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [URL] nvarchar(max) NULL,
    [ThumbnailURL] nvarchar(max) NULL,
    [Keyword] nvarchar(max) NULL,
    [KBURL] nvarchar(max) NULL,
    [Active] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[EventAttendeeHeader] (
    [AttendeeHeaderId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [EventID] int NULL,
    [ProfileID] int NULL,
    [OrgProfileID] int NULL,
    [CommunicateWithProfileID] int NULL,
    [OrgName] nvarchar(max) NULL,
    [Prefix] nvarchar(max) NULL,
    [FName] nvarchar(max) NULL,
    [MI] nvarchar(max) NULL,
    [LName] nvarchar(max) NULL,
    [Suffix] nvarchar(max) NULL,
    [Title] nvarchar(max) NULL,
    [Email] nvarchar(max) NULL,
    [Phone] nvarchar(max) NULL,
    [Address1] nvarchar(max) NULL,
    [Address2] nvarchar(max) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(max) NULL,
    [Zip] nvarchar(max) NULL,
    [ZipExt] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [NameForBadge] nvarchar(max) NULL,
    [RegistrationHeaderId] int NULL,
    [Custom1] nvarchar(max) NULL,
    [Custom2] nvarchar(max) NULL,
    [Custom3] nvarchar(max) NULL,
    [Custom4] nvarchar(max) NULL,
    [Custom5] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[ExternalSystemMap] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [WCID] int NULL,
    [ExternalID] nvarchar(max) NULL,
    [WCIDType] int NULL,
    [ExternalIDType] int NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[eCom_ItemTypeCustomFieldItemValue] (
    [ItemTypeCustomFieldValueID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ItemID] int NULL,
    [ItemTypeID] int NULL,
    [ItemTypeCustomFieldID] int NULL,
    [Value] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[EventPriceCreditType] (
    [EventPriceCreditTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CECreditTypeID] int NULL,
    [EventPriceID] int NULL,
    [Credits] float NULL,
    [IRSProgramNumber] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[EventSignUpEventPricePromoCode] (
    [EventSignUpEventPricePromoCodeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [EventSignupID] int NULL,
    [EventPricePromoCodeID] int NULL,
    [AdjustmentID] int NULL
)
GO
CREATE TABLE [dbo].[VertAptAssoc_OtherAssociation] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Association] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[VertAptAssoc_ProfileDesignation] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Designation] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[VertAptAssoc_ProfileType_Individual_Designation] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [DesignationID] int NULL,
    [IndividualID] int NULL
)
GO
CREATE TABLE [dbo].[VertAptAssoc_ProfileType_Individual_OtherAssociation] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IndividualID] int NULL,
    [OtherAssociationID] int NULL
)
GO
CREATE TABLE [dbo].[ProfileCertificationType] (
    [ProfileCertificationTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CertificationTypeID] int NULL,
    [ProfileId] int NULL,
    [CertificationNumber] nvarchar(max) NULL,
    [CertificationDate] datetime NULL,
    [ReinstatedDate] datetime NULL,
    [ExpirationDate] datetime NULL
)
GO
CREATE TABLE [dbo].[EventRegistrationHeader] (
    [RegistrationHeaderId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [EventID] int NULL,
    [ProfileID] int NULL,
    [OrgProfileID] int NULL,
    [OrgName] nvarchar(max) NULL,
    [CommunicateWithProfileID] int NULL,
    [FName] nvarchar(max) NULL,
    [LName] nvarchar(max) NULL,
    [Phone] nvarchar(max) NULL,
    [Ext] nvarchar(max) NULL,
    [Email] nvarchar(max) NULL,
    [Address1] nvarchar(max) NULL,
    [Address2] nvarchar(max) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(max) NULL,
    [Zip] nvarchar(max) NULL,
    [ZipExt] nvarchar(max) NULL,
    [Comments] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ReminderType] nvarchar(max) NULL,
    [Prefix] nvarchar(max) NULL,
    [Suffix] nvarchar(max) NULL,
    [Title] nvarchar(max) NULL,
    [RefNo] nvarchar(max) NULL,
    [SignUpDate] datetime NULL,
    [Reviewed] bit NULL DEFAULT 0,
    [PaymentOption] int NULL,
    [PaymentTypeId] int NULL,
    [CheckNum] nvarchar(max) NULL,
    [Comp] bit NULL DEFAULT 0,
    [DoNotInvoice] bit NULL DEFAULT 0,
    [CCTranID] nvarchar(max) NULL,
    [Country] nvarchar(max) NULL,
    [ForceMemberPricing] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[CertificationRequirement] (
    [CertificationRequirementID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CertificationTypeID] int NULL,
    [CECreditTypeID] int NULL,
    [NumberOfUnitsRequired] money NULL
)
GO
CREATE TABLE [dbo].[SystemURLCache] (
    [SystemURLCacheID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SystemURLType] int NULL,
    [ObjectID] int NULL,
    [ProfileID] int NULL,
    [URL] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [RedirectURL] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[ProfileBenefit] (
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ProfileID] int NULL
)
GO
CREATE TABLE [dbo].[ProfileBenefitActivity] (
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ProfileBenefitId] int NULL
)
GO
CREATE TABLE [dbo].[VoterVoiceProfile] (
    [ProfileID] int NULL,
    [OfficeUniqueId] nvarchar(max) NULL,
    [OfficialUniqueId] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[OrderDetailBannerAdMapping] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [OrderDetailID] int NULL,
    [BannerAdID] int NULL
)
GO
CREATE TABLE [dbo].[ProfileUpdateHT] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ProfileID] int NULL,
    [ApprovalState] int NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[ZipCodes] (
    [ZipCode] nvarchar(10) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(10) NULL,
    [County] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[TwitterSettings] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Twitter_Token] nvarchar(max) NULL,
    [Twitter_TokenSecret] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[WebContentViews] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ContentID] int NULL,
    [DateAndTime] datetime NULL,
    [ProfileID] int NULL
)
GO
CREATE TABLE [dbo].[CivicProfileReps] (
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [RepOffice] nvarchar(max) NULL,
    [RepParty] nvarchar(max) NULL,
    [RepDisplayName] nvarchar(max) NULL,
    [RepPhone] nvarchar(max) NULL,
    [RepAddress1] nvarchar(max) NULL,
    [RepAddress2] nvarchar(max) NULL,
    [RepCity] nvarchar(max) NULL,
    [RepState] nvarchar(max) NULL,
    [RepZip] nvarchar(max) NULL,
    [RepZipExt] nvarchar(max) NULL,
    [Ocid] nvarchar(max) NULL,
    [OcidDescr] nvarchar(max) NULL,
    [RepFirstName] nvarchar(max) NULL,
    [RepLastName] nvarchar(max) NULL,
    [RepUrl] nvarchar(max) NULL,
    [RepPhotoUrl] nvarchar(max) NULL,
    [RepFacebook] nvarchar(max) NULL,
    [RepTwitter] nvarchar(max) NULL,
    [RepType] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[CivicProfiles] (
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ProfileId] int NULL,
    [CivicProfileRepId] int NULL
)
GO
CREATE TABLE [dbo].[ProfileRelationRole] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Role] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[AffinityGroup] (
    [AffinityID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AffCode] nvarchar(max) NULL,
    [Title] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[AffinityInvitationBatchHeader] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AffinityID] int NULL
)
GO
CREATE TABLE [dbo].[AffinityInvitations] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AffinityID] int NULL
)
GO
CREATE TABLE [dbo].[AffinityMember] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AffinityID] int NULL
)
GO
CREATE TABLE [dbo].[AffinityWorkGroup] (
    [WorkGroupID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AffinityID] int NULL
)
GO
CREATE TABLE [dbo].[AffinityWorkGroupMembers] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [WorkGroupID] int NULL
)
GO
CREATE TABLE [dbo].[PageModule] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [WebMenuID] int NULL,
    [PageModuleID] int NULL,
    [PageRegionID] int NULL,
    [Active] bit NULL DEFAULT 0
)
GO
CREATE TABLE [dbo].[StandardCategory] (
    [StandardCategoryID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [StandardCategory] nvarchar(max) NULL
)
GO
CREATE VIEW [dbo].[Profile_View] AS
SELECT
    Profile.[ASF] AS [Profile_ASF],
    Profile.[EncryptedProfileID] AS [Profile_EncryptedProfileID],
    Profile.[Address1] AS [Profile_Address1],
    Profile.[Address2] AS [Profile_Address2],
    Profile.[City] AS [Profile_City],
    Profile.[State] AS [Profile_State],
    Profile.[Zip] AS [Profile_Zip],
    Profile.[ZipExt] AS [Profile_ZipExt],
    Profile.[County] AS [Profile_County],
    Profile.[Country] AS [Profile_Country],
    Profile.[DateChanged] AS [Profile_DateChanged],
    Profile.[Password] AS [Profile_Password],
    Profile.[OrgName] AS [Profile_OrgName],
    Profile.[Prefix] AS [Profile_Prefix],
    Profile.[FirstName] AS [Profile_FirstName],
    Profile.[MI] AS [Profile_MI],
    Profile.[LastName] AS [Profile_LastName],
    Profile.[Suffix] AS [Profile_Suffix],
    Profile.[ReportName] AS [Profile_ReportName],
    Profile.[WorkPhone] AS [Profile_WorkPhone],
    Profile.[Ext] AS [Profile_Ext],
    Profile.[HomePhone] AS [Profile_HomePhone],
    Profile.[PhoneDefault] AS [Profile_PhoneDefault],
    Profile.[Fax] AS [Profile_Fax],
    Profile.[Email] AS [Profile_Email],
    Profile.[Website] AS [Profile_Website],
    Profile.[EmployeesFT] AS [Profile_EmployeesFT],
    Profile.[EmployeesPT] AS [Profile_EmployeesPT],
    Profile.[PreferedContact] AS [Profile_PreferedContact],
    Profile.[InheritAddressFrom] AS [Profile_InheritAddressFrom],
    Profile.[CustStatus] AS [Profile_CustStatus],
    Profile.[Member] AS [Profile_Member],
    Profile.[Username] AS [Profile_Username],
    Profile.[InheritPhoneFrom] AS [Profile_InheritPhoneFrom],
    Profile.[OrgInd] AS [Profile_OrgInd],
    Profile.[CellPhone] AS [Profile_CellPhone],
    Profile.[Title] AS [Profile_Title],
    Profile.[Prospect] AS [Profile_Prospect],
    Profile.[Employee] AS [Profile_Employee],
    Profile.[Vendor] AS [Profile_Vendor],
    Profile.[DateCreated] AS [Profile_DateCreated],
    Profile.[NextContactDate] AS [Profile_NextContactDate],
    Profile.[SoldBy] AS [Profile_SoldBy],
    Profile.[AssignedTo] AS [Profile_AssignedTo],
    Profile.[Gender] AS [Profile_Gender],
    Profile.[BirthDate] AS [Profile_BirthDate],
    Profile.[ProfileTypeId] AS [Profile_ProfileTypeId],
    Profile.[NoEmail] AS [Profile_NoEmail],
    Profile.[NAICSCode] AS [Profile_NAICSCode],
    Profile.[SicCode] AS [Profile_SicCode],
    Profile.[Referredby] AS [Profile_Referredby],
    Profile.[SalFormal] AS [Profile_SalFormal],
    Profile.[SalInformal] AS [Profile_SalInformal],
    Profile.[SalMailLabel] AS [Profile_SalMailLabel],
    Profile.[Sal4] AS [Profile_Sal4],
    Profile.[Sal5] AS [Profile_Sal5],
    Profile.[Sal6] AS [Profile_Sal6],
    Profile.[SSN] AS [Profile_SSN],
    Profile.[TaxID] AS [Profile_TaxID],
    Profile.[UC1] AS [Profile_UC1],
    Profile.[UC2] AS [Profile_UC2],
    Profile.[UC3] AS [Profile_UC3],
    Profile.[UC4] AS [Profile_UC4],
    Profile.[UC5] AS [Profile_UC5],
    Profile.[UC6] AS [Profile_UC6],
    Profile.[UC7] AS [Profile_UC7],
    Profile.[UC8] AS [Profile_UC8],
    Profile.[UC9] AS [Profile_UC9],
    Profile.[UC10] AS [Profile_UC10],
    Profile.[Inactive] AS [Profile_Inactive],
    Profile.[DateInactive] AS [Profile_DateInactive],
    Profile.[BillManually] AS [Profile_BillManually],
    Profile.[PreferredPaymentMethod] AS [Profile_PreferredPaymentMethod],
    Profile.[CreditRating] AS [Profile_CreditRating],
    Profile.[DBA] AS [Profile_DBA],
    Profile.[ImageURL] AS [Profile_ImageURL],
    Profile.[NoFax] AS [Profile_NoFax],
    Profile.[PreferredEmailType] AS [Profile_PreferredEmailType],
    Profile.[FD_RotateOrder] AS [Profile_FD_RotateOrder],
    Profile.[Customers] AS [Profile_Customers],
    Profile.[MembershipLevelId] AS [Profile_MembershipLevelId],
    Profile.[ProfileId] AS [Profile_ProfileId],
    Profile.[Search_Operator] AS [Profile_Search_Operator],
    Profile.[ProfileChangeRequests] AS [Profile_ProfileChangeRequests],
    Profile.[AllTransactions] AS [Profile_AllTransactions],
    Profile.[StatusSummary] AS [Profile_StatusSummary],
    Profile.[NumberOfUnits] AS [Profile_NumberOfUnits],
    Profile.[AssignedToUserName] AS [Profile_AssignedToUserName],
    Profile.[SoldByUserName] AS [Profile_SoldByUserName],
    Profile.[AnnualDues] AS [Profile_AnnualDues],
    Profile.[MembershipLevelName] AS [Profile_MembershipLevelName],
    Profile.[LogoURL] AS [Profile_LogoURL],
    Profile.[LogoIcon] AS [Profile_LogoIcon],
    Profile.[MapURL] AS [Profile_MapURL],
    Profile.[AffiliationGroup] AS [Profile_AffiliationGroup],
    MCRelation.[Title] AS [MC_RelationTitle],
    MC.[ProfileID] AS [MC_ProfileID],
    MC.[ReportName] AS [MC_ReportName],
    MC.[ASF] AS [MC_ASF],
    MC.[FirstName] AS [MC_FirstName],
    MC.[LastName] AS [MC_LastName],
    MC.[MI] AS [MC_MI],
    MC.[Prefix] AS [MC_Prefix],
    MC.[Suffix] AS [MC_Suffix],
    MC.[Address1] AS [MC_Address1],
    MC.[Address2] AS [MC_Address2],
    MC.[City] AS [MC_City],
    MC.[State] AS [MC_State],
    MC.[Zip] AS [MC_Zip],
    MC.[ZipExt] AS [MC_ZipExt],
    MC.[County] AS [MC_County],
    MC.[Country] AS [MC_Country],
    MC.[Title] AS [MC_PersonalTitle],
    MC.[WorkPhone] AS [MC_WorkPhone],
    MC.[HomePhone] AS [MC_HomePhone],
    MC.[CellPhone] AS [MC_CellPhone],
    MC.[Ext] AS [MC_Ext],
    MC.[Fax] AS [MC_Fax],
    MC.[Email] AS [MC_Email],
    MC.[Website] AS [MC_Website],
    MC.[Member] AS [MC_Member],
    MC.[Prospect] AS [MC_Prospect],
    MC.[PhoneDefault] AS [MC_PhoneDefault],
    MC.[OrgInd] AS [MC_OrgInd],
    MC.[DateChanged] AS [MC_DateChanged],
    ProfileMember.[MemberSince] AS [Member_MemberSince]
FROM [dbo].[Profile]
    LEFT JOIN [dbo].[ProfileRelations] MCRelation ON MCRelation.RelationID = (SELECT MIN(r.RelationID) FROM ProfileRelations r WHERE r.ProfileID = Profile.ProfileID AND r.MainContact = 1)
    LEFT JOIN [dbo].[Profile] MC ON MC.ProfileID = MCRelation.RelProfileID
    LEFT JOIN [dbo].[Member] ProfileMember ON ProfileMember.MemberID = (SELECT MIN(m.MemberID) FROM Member m WHERE m.ProfileID = Profile.ProfileID)
GO
CREATE VIEW [dbo].[Listing_View] AS
SELECT
    Listing.[ProfileID] AS [Listing_ProfileID],
    Listing.[CategoryID] AS [Listing_CategoryID],
    Listing.[SubCategoryID] AS [Listing_SubCategoryID],
    Listing.[Descr] AS [Listing_Descr],
    Listing.[ShortDescr] AS [Listing_ShortDescr],
    Listing.[Active] AS [Listing_Active],
    Listing.[PrimaryListing] AS [Listing_PrimaryListing],
    Listing.[Website] AS [Listing_Website],
    Listing.[Email] AS [Listing_Email],
    Listing.[DateExpires] AS [Listing_DateExpires],
    Listing.[Expires] AS [Listing_Expires],
    Listing.[Keywords] AS [Listing_Keywords],
    Listing.[WebListing] AS [Listing_WebListing],
    Listing.[PrintListing] AS [Listing_PrintListing],
    Listing.[Directions] AS [Listing_Directions],
    Listing.[Address1] AS [Listing_Address1],
    Listing.[Address2] AS [Listing_Address2],
    Listing.[City] AS [Listing_City],
    Listing.[State] AS [Listing_State],
    Listing.[Zip] AS [Listing_Zip],
    Listing.[ZipExt] AS [Listing_ZipExt],
    Listing.[SoldBy] AS [Listing_SoldBy],
    Listing.[ChangedBy] AS [Listing_ChangedBy],
    Listing.[DateCreated] AS [Listing_DateCreated],
    Listing.[DateChanged] AS [Listing_DateChanged],
    Listing.[WebsiteRedirect] AS [Listing_WebsiteRedirect],
    Listing.[BusinessLogo] AS [Listing_BusinessLogo],
    Listing.[ListingPrefix] AS [Listing_ListingPrefix],
    Listing.[DefaultAppearance] AS [Listing_DefaultAppearance],
    Listing.[ColorHighLightBox] AS [Listing_ColorHighLightBox],
    Listing.[ColorFont] AS [Listing_ColorFont],
    Listing.[ColorBorder] AS [Listing_ColorBorder],
    Listing.[BorderSize] AS [Listing_BorderSize],
    Listing.[FontStyle] AS [Listing_FontStyle],
    Listing.[FontSize] AS [Listing_FontSize],
    Listing.[ShowMap] AS [Listing_ShowMap],
    Listing.[ShowAddress] AS [Listing_ShowAddress],
    Listing.[ShowPhone] AS [Listing_ShowPhone],
    Listing.[ShowFax] AS [Listing_ShowFax],
    Listing.[ShowBusDescr] AS [Listing_ShowBusDescr],
    Listing.[ShowWebsite] AS [Listing_ShowWebsite],
    Listing.[ShowEmail] AS [Listing_ShowEmail],
    Listing.[Longitude] AS [Listing_Longitude],
    Listing.[Latitude] AS [Listing_Latitude],
    Listing.[MapURL] AS [Listing_MapURL],
    Listing.[ListingNotes] AS [Listing_ListingNotes],
    Listing.[HTMLOverride] AS [Listing_HTMLOverride],
    Listing.[DisplayName] AS [Listing_DisplayName],
    Listing.[Phone] AS [Listing_Phone],
    Listing.[Phone2] AS [Listing_Phone2],
    Listing.[Fax] AS [Listing_Fax],
    Listing.[Rep] AS [Listing_Rep],
    Listing.[OverrideProfileSettings] AS [Listing_OverrideProfileSettings],
    Listing.[OverrideSystemPreferences] AS [Listing_OverrideSystemPreferences],
    Listing.[EntityID] AS [Listing_EntityID],
    Listing.[ListingTypeID] AS [Listing_ListingTypeID],
    Listing.[ProductsAndServices] AS [Listing_ProductsAndServices],
    Listing.[DetailsListingTypeID] AS [Listing_DetailsListingTypeID],
    Listing.[RelatedProfileIdOverride] AS [Listing_RelatedProfileIdOverride],
    Listing.[ListingID] AS [Listing_ListingID],
    Listing.[PrimaryListingCategory] AS [Listing_PrimaryListingCategory],
    Listing.[PrimaryListingSubCategory] AS [Listing_PrimaryListingSubCategory],
    Listing.[PrimaryListingDescr] AS [Listing_PrimaryListingDescr],
    Listing.[PrimaryListingID] AS [Listing_PrimaryListingID],
    Listing.[Header] AS [Listing_Header],
    Listing.[RotateOrder] AS [Listing_RotateOrder],
    Listing.[MobileAppListingTypeID] AS [Listing_MobileAppListingTypeID],
    Listing.[FacebookURL] AS [Listing_FacebookURL],
    Profile.[ASF] AS [Profile_ASF],
    Profile.[EncryptedProfileID] AS [Profile_EncryptedProfileID],
    Profile.[Address1] AS [Profile_Address1],
    Profile.[Address2] AS [Profile_Address2],
    Profile.[City] AS [Profile_City],
    Profile.[State] AS [Profile_State],
    Profile.[Zip] AS [Profile_Zip],
    Profile.[ZipExt] AS [Profile_ZipExt],
    Profile.[County] AS [Profile_County],
    Profile.[Country] AS [Profile_Country],
    Profile.[DateChanged] AS [Profile_DateChanged],
    Profile.[Password] AS [Profile_Password],
    Profile.[OrgName] AS [Profile_OrgName],
    Profile.[Prefix] AS [Profile_Prefix],
    Profile.[FirstName] AS [Profile_FirstName],
    Profile.[MI] AS [Profile_MI],
    Profile.[LastName] AS [Profile_LastName],
    Profile.[Suffix] AS [Profile_Suffix],
    Profile.[ReportName] AS [Profile_ReportName],
    Profile.[WorkPhone] AS [Profile_WorkPhone],
    Profile.[Ext] AS [Profile_Ext],
    Profile.[HomePhone] AS [Profile_HomePhone],
    Profile.[PhoneDefault] AS [Profile_PhoneDefault],
    Profile.[Fax] AS [Profile_Fax],
    Profile.[Email] AS [Profile_Email],
    Profile.[Website] AS [Profile_Website],
    Profile.[EmployeesFT] AS [Profile_EmployeesFT],
    Profile.[EmployeesPT] AS [Profile_EmployeesPT],
    Profile.[PreferedContact] AS [Profile_PreferedContact],
    Profile.[InheritAddressFrom] AS [Profile_InheritAddressFrom],
    Profile.[CustStatus] AS [Profile_CustStatus],
    Profile.[Member] AS [Profile_Member],
    Profile.[Username] AS [Profile_Username],
    Profile.[InheritPhoneFrom] AS [Profile_InheritPhoneFrom],
    Profile.[OrgInd] AS [Profile_OrgInd],
    Profile.[CellPhone] AS [Profile_CellPhone],
    Profile.[Title] AS [Profile_Title],
    Profile.[Prospect] AS [Profile_Prospect],
    Profile.[Employee] AS [Profile_Employee],
    Profile.[Vendor] AS [Profile_Vendor],
    Profile.[DateCreated] AS [Profile_DateCreated],
    Profile.[NextContactDate] AS [Profile_NextContactDate],
    Profile.[SoldBy] AS [Profile_SoldBy],
    Profile.[AssignedTo] AS [Profile_AssignedTo],
    Profile.[Gender] AS [Profile_Gender],
    Profile.[BirthDate] AS [Profile_BirthDate],
    Profile.[ProfileTypeId] AS [Profile_ProfileTypeId],
    Profile.[NoEmail] AS [Profile_NoEmail],
    Profile.[NAICSCode] AS [Profile_NAICSCode],
    Profile.[SicCode] AS [Profile_SicCode],
    Profile.[Referredby] AS [Profile_Referredby],
    Profile.[SalFormal] AS [Profile_SalFormal],
    Profile.[SalInformal] AS [Profile_SalInformal],
    Profile.[SalMailLabel] AS [Profile_SalMailLabel],
    Profile.[Sal4] AS [Profile_Sal4],
    Profile.[Sal5] AS [Profile_Sal5],
    Profile.[Sal6] AS [Profile_Sal6],
    Profile.[SSN] AS [Profile_SSN],
    Profile.[TaxID] AS [Profile_TaxID],
    Profile.[UC1] AS [Profile_UC1],
    Profile.[UC2] AS [Profile_UC2],
    Profile.[UC3] AS [Profile_UC3],
    Profile.[UC4] AS [Profile_UC4],
    Profile.[UC5] AS [Profile_UC5],
    Profile.[UC6] AS [Profile_UC6],
    Profile.[UC7] AS [Profile_UC7],
    Profile.[UC8] AS [Profile_UC8],
    Profile.[UC9] AS [Profile_UC9],
    Profile.[UC10] AS [Profile_UC10],
    Profile.[Inactive] AS [Profile_Inactive],
    Profile.[DateInactive] AS [Profile_DateInactive],
    Profile.[BillManually] AS [Profile_BillManually],
    Profile.[PreferredPaymentMethod] AS [Profile_PreferredPaymentMethod],
    Profile.[CreditRating] AS [Profile_CreditRating],
    Profile.[DBA] AS [Profile_DBA],
    Profile.[ImageURL] AS [Profile_ImageURL],
    Profile.[NoFax] AS [Profile_NoFax],
    Profile.[PreferredEmailType] AS [Profile_PreferredEmailType],
    Profile.[FD_RotateOrder] AS [Profile_FD_RotateOrder],
    Profile.[Customers] AS [Profile_Customers],
    Profile.[MembershipLevelId] AS [Profile_MembershipLevelId],
    Profile.[ProfileId] AS [Profile_ProfileId],
    Profile.[Search_Operator] AS [Profile_Search_Operator],
    Profile.[ProfileChangeRequests] AS [Profile_ProfileChangeRequests],
    Profile.[AllTransactions] AS [Profile_AllTransactions],
    Profile.[StatusSummary] AS [Profile_StatusSummary],
    Profile.[NumberOfUnits] AS [Profile_NumberOfUnits],
    Profile.[AssignedToUserName] AS [Profile_AssignedToUserName],
    Profile.[SoldByUserName] AS [Profile_SoldByUserName],
    Profile.[AnnualDues] AS [Profile_AnnualDues],
    Profile.[MembershipLevelName] AS [Profile_MembershipLevelName],
    Profile.[LogoURL] AS [Profile_LogoURL],
    Profile.[LogoIcon] AS [Profile_LogoIcon],
    Profile.[MapURL] AS [Profile_MapURL],
    Profile.[AffiliationGroup] AS [Profile_AffiliationGroup],
    ListingCategory.[CategoryID] AS [ListingCategory_CategoryID],
    ListingCategory.[Category] AS [ListingCategory_Category],
    ListingCategory.[Descr] AS [ListingCategory_Descr],
    ListingCategory.[Keywords] AS [ListingCategory_Keywords],
    ListingCategory.[SICCode] AS [ListingCategory_SICCode],
    ListingCategory.[NAICSCode] AS [ListingCategory_NAICSCode],
    ListingCategory.[OtherCode1] AS [ListingCategory_OtherCode1],
    ListingCategory.[OtherCode2] AS [ListingCategory_OtherCode2],
    ListingCategory.[DateCreated] AS [ListingCategory_DateCreated],
    ListingCategory.[DateChanged] AS [ListingCategory_DateChanged],
    ListingCategory.[ChangedBy] AS [ListingCategory_ChangedBy],
    ListingCategory.[RedirectToURL] AS [ListingCategory_RedirectToURL],
    ListingCategory.[Expires] AS [ListingCategory_Expires],
    ListingCategory.[DateExpires] AS [ListingCategory_DateExpires],
    ListingCategory.[StandardCategoryID] AS [ListingCategory_StandardCategoryID],
    ListingSubCategory.[SubCategoryID] AS [ListingSubCategory_SubCategoryID],
    ListingSubCategory.[CategoryID] AS [ListingSubCategory_CategoryID],
    ListingSubCategory.[SubCategory] AS [ListingSubCategory_SubCategory],
    ListingSubCategory.[Keywords] AS [ListingSubCategory_Keywords],
    ListingSubCategory.[Descr] AS [ListingSubCategory_Descr],
    ListingSubCategory.[DateCreated] AS [ListingSubCategory_DateCreated],
    ListingSubCategory.[DateChanged] AS [ListingSubCategory_DateChanged],
    ListingSubCategory.[ChangedBy] AS [ListingSubCategory_ChangedBy],
    ListingSubCategory.[RedirectToURL] AS [ListingSubCategory_RedirectToURL],
    ListingSubCategory.[Expires] AS [ListingSubCategory_Expires],
    ListingSubCategory.[DateExpires] AS [ListingSubCategory_DateExpires],
    CASE WHEN ISNULL(Listing.[DisplayName], '') <> '' THEN Listing.[DisplayName] ELSE Profile.[ReportName] END AS [ProperDisplayName],
    CASE WHEN ISNULL(Listing.[Address1], '') <> '' THEN Listing.[Address1] ELSE Profile.[Address1] END AS [ProperAddress1],
    CASE WHEN ISNULL(Listing.[Address2], '') <> '' THEN Listing.[Address2] ELSE Profile.[Address2] END AS [ProperAddress2],
    CASE WHEN ISNULL(Listing.[City], '') <> '' THEN Listing.[City] ELSE Profile.[City] END AS [ProperCity],
    CASE WHEN ISNULL(Listing.[State], '') <> '' THEN Listing.[State] ELSE Profile.[State] END AS [ProperState],
    CASE WHEN ISNULL(Listing.[Zip], '') <> '' THEN Listing.[Zip] ELSE Profile.[Zip] END AS [ProperZip],
    CASE WHEN ISNULL(Listing.[ZipExt], '') <> '' THEN Listing.[ZipExt] ELSE Profile.[ZipExt] END AS [ProperZipExt],
    CASE WHEN ISNULL(Listing.[Phone], '') <> '' THEN Listing.[Phone] ELSE Profile.[WorkPhone] END AS [ProperWorkPhone],
    CASE WHEN ISNULL(Listing.[Fax], '') <> '' THEN Listing.[Fax] ELSE Profile.[Fax] END AS [ProperFax],
    CASE WHEN ISNULL(Listing.[Website], '') <> '' THEN Listing.[Website] ELSE Profile.[Website] END AS [ProperWebsite],
    CASE WHEN ISNULL(Listing.[Email], '') <> '' THEN Listing.[Email] ELSE Profile.[Email] END AS [ProperEmail],
    Listing.[Descr] AS [ProperDescr],
    Listing.[ShortDescr] AS [ProperShortDescr],
    ListingType.[ListingType] AS [ListingType_ListingType],
    StandardCategory.[StandardCategory] AS [StandardCategory_StandardCategory],
    Member.[MemberSince] AS [Member_MemberSince],
    MC.[ReportName] AS [MC_ReportName],
    ListingTypeDetails.[ListingType] AS [ListingTypeDetails_ListingType],
    (SELECT MAX(ma.ActivityDate) FROM MemberActivity ma WHERE ma.ProfileID = Listing.ProfileID) AS [MemberActivity_LastActivityDate]
FROM [dbo].[Listing]
    LEFT JOIN [dbo].[Profile] ON Profile.ProfileID = Listing.ProfileID
    LEFT JOIN [dbo].[ListingCategory] ON ListingCategory.CategoryID = Listing.CategoryID
    LEFT JOIN [dbo].[ListingSubCategory] ON ListingSubCategory.SubCategoryID = Listing.SubCategoryID
    LEFT JOIN [dbo].[ListingType] ON ListingType.ListingTypeID = Listing.ListingTypeID
    LEFT JOIN [dbo].[ListingType] ListingTypeDetails ON ListingTypeDetails.ListingTypeID = Listing.DetailsListingTypeID
    LEFT JOIN [dbo].[StandardCategory] ON StandardCategory.StandardCategoryID = ListingCategory.StandardCategoryID
    LEFT JOIN [dbo].[Member] ON Member.MemberID = (SELECT MIN(m.MemberID) FROM Member m WHERE m.ProfileID = Listing.ProfileID)
    LEFT JOIN [dbo].[ProfileRelations] MCRelation ON MCRelation.RelationID = (SELECT MIN(r.RelationID) FROM ProfileRelations r WHERE r.ProfileID = Listing.ProfileID AND r.MainContact = 1)
    LEFT JOIN [dbo].[Profile] MC ON MC.ProfileID = MCRelation.RelProfileID
GO
CREATE VIEW [dbo].[ListingURL_View] AS
-- A listing's web paths as the URL rewriting matches them (WC_URLRewriteManager2.GetPath...MatchListingID): each
-- name stripped of the restricted URL characters and of spaces (GetURLSafeSQLFieldValue), the path with and without
-- the listing ID that the site's URLs end in ("/Category/Name-42" arrives as "/Category/Name42").
SELECT u.*,
    '/' + u.SafeName AS [ProperNamePath],
    '/' + u.SafeName + CAST(u.Listing_ListingID AS nvarchar(20)) AS [ProperNameWithListingIDPath],
    '/' + u.SafeCategory + '/' + u.SafeName AS [ProperCategoryNamePath],
    '/' + u.SafeCategory + '/' + u.SafeName + CAST(u.Listing_ListingID AS nvarchar(20)) AS [ProperCategoryNameWithListingIDPath],
    '/' + u.SafeCategory + '/' + NULLIF(u.SafeDBA, '') AS [ProperDBANamePath],
    '/' + u.SafeCategory + '/' + NULLIF(u.SafeDBA, '') + CAST(u.Listing_ListingID AS nvarchar(20)) AS [ProperDBANameWithListingIDPath],
    '/' + u.SafeCategory + '/' + u.SafeSubCategory + '/' + u.SafeName AS [ProperCategorySubCategoryNamePath],
    '/' + u.SafeCategory + '/' + u.SafeSubCategory + '/' + u.SafeName + CAST(u.Listing_ListingID AS nvarchar(20)) AS [ProperCategorySubCategoryNameWithListingIDPath]
FROM (SELECT Listing_ListingID, ISNULL(Listing_ProfileID, 0) AS [Listing_ProfileID], Listing_Active, Listing_WebListing,
        ISNULL(ListingCategory_Category, '') AS [ListingCategory_Category],
        ISNULL(ListingSubCategory_SubCategory, '') AS [ListingSubCategory_SubCategory],
        ISNULL(ProperDisplayName, '') AS [ProperDisplayName], ISNULL(Profile_DBA, '') AS [Profile_DBA],
        REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(ISNULL(ProperDisplayName, ''), '%', ''), '&', ''), '/', ''), '.', ''), '|', ''), '?', ''), '-', ''), '"', ''), ':', ''), '@', ''), '=', ''), '^', ''), '#', ''), '+', ''), ';', ''), '*', ''), ' ', '') AS [SafeName],
        REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(ISNULL(ListingCategory_Category, ''), '%', ''), '&', ''), '/', ''), '.', ''), '|', ''), '?', ''), '-', ''), '"', ''), ':', ''), '@', ''), '=', ''), '^', ''), '#', ''), '+', ''), ';', ''), '*', ''), ' ', '') AS [SafeCategory],
        REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(ISNULL(ListingSubCategory_SubCategory, ''), '%', ''), '&', ''), '/', ''), '.', ''), '|', ''), '?', ''), '-', ''), '"', ''), ':', ''), '@', ''), '=', ''), '^', ''), '#', ''), '+', ''), ';', ''), '*', ''), ' ', '') AS [SafeSubCategory],
        REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(ISNULL(Profile_DBA, ''), '%', ''), '&', ''), '/', ''), '.', ''), '|', ''), '?', ''), '-', ''), '"', ''), ':', ''), '@', ''), '=', ''), '^', ''), '#', ''), '+', ''), ';', ''), '*', ''), ' ', '') AS [SafeDBA]
    FROM [dbo].[Listing_View]) u
GO
CREATE VIEW [dbo].[Task_View] AS
SELECT
    Tasks.[ProfileID] AS [Tasks_ProfileID],
    Tasks.[DateStarted] AS [Tasks_DateStarted],
    Tasks.[DateChanged] AS [Tasks_DateChanged],
    Tasks.[ChangedBy] AS [Tasks_ChangedBy],
    Tasks.[DateDue] AS [Tasks_DateDue],
    Tasks.[Closed] AS [Tasks_Closed],
    Tasks.[DateClosed] AS [Tasks_DateClosed],
    Tasks.[ClosedBy] AS [Tasks_ClosedBy],
    Tasks.[UserNum] AS [Tasks_UserNum],
    Tasks.[Descr] AS [Tasks_Descr],
    Tasks.[Priority] AS [Tasks_Priority],
    Tasks.[MustConfirm] AS [Tasks_MustConfirm],
    Tasks.[Confirmed] AS [Tasks_Confirmed],
    Tasks.[ConfirmedDate] AS [Tasks_ConfirmedDate],
    Tasks.[ConfirmedBy] AS [Tasks_ConfirmedBy],
    Tasks.[TaskType] AS [Tasks_TaskType],
    Tasks.[DateCreated] AS [Tasks_DateCreated],
    Tasks.[ReminderFlag] AS [Tasks_ReminderFlag],
    Tasks.[Reminder] AS [Tasks_Reminder],
    Tasks.[Started] AS [Tasks_Started],
    Tasks.[StartedBy] AS [Tasks_StartedBy],
    Tasks.[GlobalTask] AS [Tasks_GlobalTask],
    Tasks.[ContactID] AS [Tasks_ContactID],
    Tasks.[Notes] AS [Tasks_Notes],
    Tasks.[ProjectID] AS [Tasks_ProjectID],
    Tasks.[Hours] AS [Tasks_Hours],
    Tasks.[IsPublic] AS [Tasks_IsPublic],
    Tasks.[AssignedBy] AS [Tasks_AssignedBy],
    Tasks.[DateAssigned] AS [Tasks_DateAssigned],
    Tasks.[HoursProjected] AS [Tasks_HoursProjected],
    Tasks.[NotifyWhenComplete] AS [Tasks_NotifyWhenComplete],
    Tasks.[Budget] AS [Tasks_Budget],
    Tasks.[Actual] AS [Tasks_Actual],
    Tasks.[CreateContactOnClose] AS [Tasks_CreateContactOnClose],
    Tasks.[PublicNotes] AS [Tasks_PublicNotes],
    Tasks.[URL] AS [Tasks_URL],
    Tasks.[ParentTaskID] AS [Tasks_ParentTaskID],
    Tasks.[OriginalDateDue] AS [Tasks_OriginalDateDue],
    Tasks.[EstimatedStartDate] AS [Tasks_EstimatedStartDate],
    Tasks.[DaysDueFromParentTaskClosed] AS [Tasks_DaysDueFromParentTaskClosed],
    Tasks.[Milestone] AS [Tasks_Milestone],
    Tasks.[FirstResponse] AS [Tasks_FirstResponse],
    Tasks.[InitialRequest] AS [Tasks_InitialRequest],
    Tasks.[TaskIsError] AS [Tasks_TaskIsError],
    Tasks.[PhoneCall] AS [Tasks_PhoneCall],
    Tasks.[DidNotRespond] AS [Tasks_DidNotRespond],
    Tasks.[FirstTimeResolution] AS [Tasks_FirstTimeResolution],
    Tasks.[HowTo] AS [Tasks_HowTo],
    Tasks.[Technical] AS [Tasks_Technical],
    Tasks.[ContactProfileID] AS [Tasks_ContactProfileID],
    Tasks.[PercentComplete] AS [Tasks_PercentComplete],
    Tasks.[ClosedSurveyResponse] AS [Tasks_ClosedSurveyResponse],
    Tasks.[ClosedSurveyResponseDate] AS [Tasks_ClosedSurveyResponseDate],
    Tasks.[SalesID] AS [Tasks_SalesID],
    Tasks.[Impact] AS [Tasks_Impact],
    Tasks.[Severity] AS [Tasks_Severity],
    Tasks.[LevelOfEffort] AS [Tasks_LevelOfEffort],
    Tasks.[FYIOnly] AS [Tasks_FYIOnly],
    Tasks.[Magnitude] AS [Tasks_Magnitude],
    Tasks.[Release] AS [Tasks_Release],
    Tasks.[NoAction] AS [Tasks_NoAction],
    Tasks.[RelatedTaskID] AS [Tasks_RelatedTaskID],
    Tasks.[Custom1] AS [Tasks_Custom1],
    Tasks.[Custom2] AS [Tasks_Custom2],
    Tasks.[Custom3] AS [Tasks_Custom3],
    Tasks.[Custom4] AS [Tasks_Custom4],
    Tasks.[Custom5] AS [Tasks_Custom5],
    Tasks.[TaskId] AS [Tasks_TaskId],
    Tasks.[UserName] AS [Tasks_UserName],
    Project.[ProjectName] AS [Project_ProjectName]
FROM [dbo].[Tasks]
    LEFT JOIN [dbo].[Project] ON Project.ProjectID = Tasks.ProjectID
GO
CREATE VIEW [dbo].[ProfileAffiliation_View] AS
SELECT
    Profile.[ProfileID] AS [Profile_ProfileID],
    Profile.[ReportName] AS [Profile_ReportName],
    AffPro.[AffProID] AS [AffPro_AffProID],
    AffPro.[AffCode] AS [AffPro_AffCode],
    Affiliation.[AffCode] AS [Affiliation_AffCode],
    Affiliation.[Descr] AS [Affiliation_Descr]
FROM [dbo].[AffPro]
    JOIN [dbo].[Profile] ON Profile.ProfileID = AffPro.ProfileID
    LEFT JOIN [dbo].[Affiliation] ON Affiliation.AffCode = AffPro.AffCode
GO
CREATE VIEW [dbo].[Category_View] AS
SELECT
    ListingCategory.[CategoryID] AS [ListingCategory_CategoryID],
    ListingCategory.[Category] AS [ListingCategory_Category],
    ListingCategory.[Descr] AS [ListingCategory_Descr],
    ListingCategory.[Keywords] AS [ListingCategory_Keywords],
    ListingCategory.[SICCode] AS [ListingCategory_SICCode],
    ListingCategory.[NAICSCode] AS [ListingCategory_NAICSCode],
    ListingCategory.[OtherCode1] AS [ListingCategory_OtherCode1],
    ListingCategory.[OtherCode2] AS [ListingCategory_OtherCode2],
    ListingCategory.[DateCreated] AS [ListingCategory_DateCreated],
    ListingCategory.[DateChanged] AS [ListingCategory_DateChanged],
    ListingCategory.[ChangedBy] AS [ListingCategory_ChangedBy],
    ListingCategory.[RedirectToURL] AS [ListingCategory_RedirectToURL],
    ListingCategory.[Expires] AS [ListingCategory_Expires],
    ListingCategory.[DateExpires] AS [ListingCategory_DateExpires],
    ListingCategory.[StandardCategoryID] AS [ListingCategory_StandardCategoryID],
    ListingSubCategory.[SubCategoryID] AS [ListingSubCategory_SubCategoryID],
    ListingSubCategory.[CategoryID] AS [ListingSubCategory_CategoryID],
    ListingSubCategory.[SubCategory] AS [ListingSubCategory_SubCategory],
    ListingSubCategory.[Keywords] AS [ListingSubCategory_Keywords],
    ListingSubCategory.[Descr] AS [ListingSubCategory_Descr],
    ListingSubCategory.[DateCreated] AS [ListingSubCategory_DateCreated],
    ListingSubCategory.[DateChanged] AS [ListingSubCategory_DateChanged],
    ListingSubCategory.[ChangedBy] AS [ListingSubCategory_ChangedBy],
    ListingSubCategory.[RedirectToURL] AS [ListingSubCategory_RedirectToURL],
    ListingSubCategory.[Expires] AS [ListingSubCategory_Expires],
    ListingSubCategory.[DateExpires] AS [ListingSubCategory_DateExpires],
    StandardCategory.[StandardCategory] AS [StandardCategory_StandardCategory]
FROM [dbo].[ListingCategory]
    LEFT JOIN [dbo].[ListingSubCategory] ON ListingSubCategory.CategoryID = ListingCategory.CategoryID
    LEFT JOIN [dbo].[StandardCategory] ON StandardCategory.StandardCategoryID = ListingCategory.StandardCategoryID
GO
CREATE VIEW [dbo].[Invoice_View] AS
SELECT
    InvoiceLineItem.[Posted] AS [InvoiceLineItem_Posted],
    InvoiceLineItem.[DatePosted] AS [InvoiceLineItem_DatePosted],
    InvoiceLineItem.[PostedBy] AS [InvoiceLineItem_PostedBy],
    InvoiceLineItem.[Batch_Posting] AS [InvoiceLineItem_Batch_Posting],
    InvoiceLineItem.[InvoiceNum] AS [InvoiceLineItem_InvoiceNum],
    InvoiceLineItem.[Item] AS [InvoiceLineItem_Item],
    InvoiceLineItem.[ItemNum] AS [InvoiceLineItem_ItemNum],
    InvoiceLineItem.[UnitPrice] AS [InvoiceLineItem_UnitPrice],
    InvoiceLineItem.[Quantity] AS [InvoiceLineItem_Quantity],
    InvoiceLineItem.[BasePrice] AS [InvoiceLineItem_BasePrice],
    InvoiceLineItem.[FlatFee] AS [InvoiceLineItem_FlatFee],
    InvoiceLineItem.[Descr] AS [InvoiceLineItem_Descr],
    InvoiceLineItem.[Amount] AS [InvoiceLineItem_Amount],
    InvoiceLineItem.[Taxable] AS [InvoiceLineItem_Taxable],
    InvoiceLineItem.[Options] AS [InvoiceLineItem_Options],
    InvoiceLineItem.[DateCreated] AS [InvoiceLineItem_DateCreated],
    InvoiceLineItem.[DateChanged] AS [InvoiceLineItem_DateChanged],
    InvoiceLineItem.[ChangedBy] AS [InvoiceLineItem_ChangedBy],
    InvoiceLineItem.[SoldBy] AS [InvoiceLineItem_SoldBy],
    InvoiceLineItem.[ApplyDate] AS [InvoiceLineItem_ApplyDate],
    InvoiceLineItem.[ServicePeriod_StartPeriod] AS [InvoiceLineItem_ServicePeriod_StartPeriod],
    InvoiceLineItem.[ServicePeriod_EndPeriod] AS [InvoiceLineItem_ServicePeriod_EndPeriod],
    InvoiceLineItem.[CommissionPercent] AS [InvoiceLineItem_CommissionPercent],
    InvoiceLineItem.[CommissionAmount] AS [InvoiceLineItem_CommissionAmount],
    InvoiceLineItem.[EventSignUpID] AS [InvoiceLineItem_EventSignUpID],
    InvoiceLineItem.[BillingID] AS [InvoiceLineItem_BillingID],
    InvoiceLineItem.[PledgeID] AS [InvoiceLineItem_PledgeID],
    InvoiceLineItem.[ProjectID] AS [InvoiceLineItem_ProjectID],
    InvoiceLineItem.[eCommerceItemID] AS [InvoiceLineItem_eCommerceItemID],
    InvoiceLineItem.[Batch_Creation] AS [InvoiceLineItem_Batch_Creation],
    InvoiceLineItem.[SalesID] AS [InvoiceLineItem_SalesID],
    InvoiceLineItem.[TaxAppliedToLineItemID] AS [InvoiceLineItem_TaxAppliedToLineItemID],
    InvoiceLineItem.[LineItemID] AS [InvoiceLineItem_LineItemID],
    InvoiceLineItem.[DoNotInvoice] AS [InvoiceLineItem_DoNotInvoice],
    InvoiceLineItem.[EventID] AS [InvoiceLineItem_EventID],
    InvoiceLineItem.[RevenueItems_ItemNum] AS [InvoiceLineItem_RevenueItems_ItemNum],
    InvoiceLineItem.[RevenueItems_ItemName] AS [InvoiceLineItem_RevenueItems_ItemName],
    InvoiceLineItem.[RevenueItems_Descr] AS [InvoiceLineItem_RevenueItems_Descr],
    InvoiceLineItem.[RevenueItems_UnitPrice] AS [InvoiceLineItem_RevenueItems_UnitPrice],
    InvoiceLineItem.[RevenueItems_Taxable] AS [InvoiceLineItem_RevenueItems_Taxable],
    InvoiceLineItem.[RevenueItems_BasePrice] AS [InvoiceLineItem_RevenueItems_BasePrice],
    InvoiceLineItem.[RevenueItems_FlatFee] AS [InvoiceLineItem_RevenueItems_FlatFee],
    InvoiceLineItem.[RevenueItems_GLAccountNum] AS [InvoiceLineItem_RevenueItems_GLAccountNum],
    InvoiceLineItem.[RevenueItems_NormalBalance] AS [InvoiceLineItem_RevenueItems_NormalBalance],
    InvoiceLineItem.[RevenueItems_DuesType] AS [InvoiceLineItem_RevenueItems_DuesType],
    InvoiceLineItem.[RevenueItems_DateCreated] AS [InvoiceLineItem_RevenueItems_DateCreated],
    InvoiceLineItem.[RevenueItems_DateChanged] AS [InvoiceLineItem_RevenueItems_DateChanged],
    InvoiceLineItem.[RevenueItems_DeferredRevenue] AS [InvoiceLineItem_RevenueItems_DeferredRevenue],
    InvoiceLineItem.[RevenueItems_DebitAccount] AS [InvoiceLineItem_RevenueItems_DebitAccount],
    InvoiceLineItem.[RevenueItems_CreditAccount] AS [InvoiceLineItem_RevenueItems_CreditAccount],
    InvoiceLineItem.[RevenueItems_CashBasis] AS [InvoiceLineItem_RevenueItems_CashBasis],
    InvoiceLineItem.[RevenueItems_TaxType] AS [InvoiceLineItem_RevenueItems_TaxType],
    InvoiceLineItem.[RevenueItems_TaxPercent] AS [InvoiceLineItem_RevenueItems_TaxPercent],
    InvoiceLineItem.[RevenueItems_TaxFlatAmount] AS [InvoiceLineItem_RevenueItems_TaxFlatAmount],
    InvoiceLineItem.[RevenueItems_Inactive] AS [InvoiceLineItem_RevenueItems_Inactive],
    InvoiceLineItem.[RevenueItems_Pledge] AS [InvoiceLineItem_RevenueItems_Pledge],
    Invoice.[InvoiceDate] AS [Invoice_InvoiceDate],
    Invoice.[AmountPaid] AS [Invoice_AmountPaid],
    Invoice.[ProfileID] AS [Invoice_ProfileID],
    Invoice.[BillToName] AS [Invoice_BillToName],
    Invoice.[BillToAddress1] AS [Invoice_BillToAddress1],
    Invoice.[BillToAddress2] AS [Invoice_BillToAddress2],
    Invoice.[BillToCity] AS [Invoice_BillToCity],
    Invoice.[BillToState] AS [Invoice_BillToState],
    Invoice.[BillToZip] AS [Invoice_BillToZip],
    Invoice.[BillToZipExt] AS [Invoice_BillToZipExt],
    Invoice.[ShipToName] AS [Invoice_ShipToName],
    Invoice.[ShipToAddress1] AS [Invoice_ShipToAddress1],
    Invoice.[ShipToAddress2] AS [Invoice_ShipToAddress2],
    Invoice.[ShipToCity] AS [Invoice_ShipToCity],
    Invoice.[ShipToState] AS [Invoice_ShipToState],
    Invoice.[ShipToZip] AS [Invoice_ShipToZip],
    Invoice.[ShipToZipExt] AS [Invoice_ShipToZipExt],
    Invoice.[Attention] AS [Invoice_Attention],
    Invoice.[DateDue] AS [Invoice_DateDue],
    Invoice.[Terms] AS [Invoice_Terms],
    Invoice.[PO] AS [Invoice_PO],
    Invoice.[Rep] AS [Invoice_Rep],
    Invoice.[ShipVia] AS [Invoice_ShipVia],
    Invoice.[DiscountType] AS [Invoice_DiscountType],
    Invoice.[DiscountAmount] AS [Invoice_DiscountAmount],
    Invoice.[TaxType] AS [Invoice_TaxType],
    Invoice.[TaxAmount] AS [Invoice_TaxAmount],
    Invoice.[ShippingCost] AS [Invoice_ShippingCost],
    Invoice.[TotalCost] AS [Invoice_TotalCost],
    Invoice.[ReferenceNum] AS [Invoice_ReferenceNum],
    Invoice.[Memo] AS [Invoice_Memo],
    Invoice.[CustComments] AS [Invoice_CustComments],
    Invoice.[DateCreated] AS [Invoice_DateCreated],
    Invoice.[DateChanged] AS [Invoice_DateChanged],
    Invoice.[ChangedBy] AS [Invoice_ChangedBy],
    Invoice.[Posted] AS [Invoice_Posted],
    Invoice.[DatePosted] AS [Invoice_DatePosted],
    Invoice.[Batch_Creation] AS [Invoice_Batch_Creation],
    Invoice.[Batch_Posting] AS [Invoice_Batch_Posting],
    Invoice.[InvoiceSent] AS [Invoice_InvoiceSent],
    Invoice.[DateSent] AS [Invoice_DateSent],
    Invoice.[SentBy] AS [Invoice_SentBy],
    Invoice.[CollectionRep] AS [Invoice_CollectionRep],
    Invoice.[PostedBy] AS [Invoice_PostedBy],
    Invoice.[CommunicateWithProfileID] AS [Invoice_CommunicateWithProfileID],
    Invoice.[ShowMessage] AS [Invoice_ShowMessage],
    Invoice.[ShowPayLink] AS [Invoice_ShowPayLink],
    Invoice.[DisableAccess] AS [Invoice_DisableAccess],
    Invoice.[NotificationMessage] AS [Invoice_NotificationMessage],
    Invoice.[TrackingNumber] AS [Invoice_TrackingNumber],
    Invoice.[EstimatedCollectionDate] AS [Invoice_EstimatedCollectionDate],
    Invoice.[InvoiceNum] AS [Invoice_InvoiceNum],
    Invoice.[Current] AS [Invoice_Current],
    Invoice.[30] AS [Invoice_30],
    Invoice.[60] AS [Invoice_60],
    Invoice.[90] AS [Invoice_90],
    Invoice.[120] AS [Invoice_120],
    RevenueItems.[ItemName] AS [RevenueItems_ItemName],
    RevenueItems.[Descr] AS [RevenueItems_Descr],
    RevenueItems.[UnitPrice] AS [RevenueItems_UnitPrice],
    RevenueItems.[BasePrice] AS [RevenueItems_BasePrice],
    RevenueItems.[FlatFee] AS [RevenueItems_FlatFee],
    RevenueItems.[Taxable] AS [RevenueItems_Taxable],
    RevenueItems.[DuesType] AS [RevenueItems_DuesType],
    RevenueItems.[GLAccountNum] AS [RevenueItems_GLAccountNum],
    RevenueItems.[DateCreated] AS [RevenueItems_DateCreated],
    RevenueItems.[DateChanged] AS [RevenueItems_DateChanged],
    RevenueItems.[NormalBalance] AS [RevenueItems_NormalBalance],
    RevenueItems.[DeferredRevenue] AS [RevenueItems_DeferredRevenue],
    RevenueItems.[DebitAccount] AS [RevenueItems_DebitAccount],
    RevenueItems.[CreditAccount] AS [RevenueItems_CreditAccount],
    RevenueItems.[CashBasis] AS [RevenueItems_CashBasis],
    RevenueItems.[TaxType] AS [RevenueItems_TaxType],
    RevenueItems.[TaxPercent] AS [RevenueItems_TaxPercent],
    RevenueItems.[TaxFlatAmount] AS [RevenueItems_TaxFlatAmount],
    RevenueItems.[Pledge] AS [RevenueItems_Pledge],
    RevenueItems.[Inactive] AS [RevenueItems_Inactive],
    RevenueItems.[ProposalDescr] AS [RevenueItems_ProposalDescr],
    RevenueItems.[ProposalPriceFormula] AS [RevenueItems_ProposalPriceFormula],
    RevenueItems.[ProposalRenewalFormula] AS [RevenueItems_ProposalRenewalFormula],
    RevenueItems.[AgreementDescr] AS [RevenueItems_AgreementDescr],
    RevenueItems.[ProposalURL] AS [RevenueItems_ProposalURL],
    RevenueItems.[AgreementURL] AS [RevenueItems_AgreementURL],
    RevenueItems.[AccountingPackageID] AS [RevenueItems_AccountingPackageID],
    RevenueItems.[PercentNotToDefer] AS [RevenueItems_PercentNotToDefer],
    RevenueItems.[RevenueGroupID] AS [RevenueItems_RevenueGroupID],
    RevenueItems.[ClassTypeID] AS [RevenueItems_ClassTypeID],
    RevenueItems.[QboClassId] AS [RevenueItems_QboClassId],
    RevenueItems.[DefaultServicePeriodDays] AS [RevenueItems_DefaultServicePeriodDays],
    RevenueItems.[itemNum] AS [RevenueItems_itemNum],
    Profile.[ASF] AS [Profile_ASF],
    Profile.[EncryptedProfileID] AS [Profile_EncryptedProfileID],
    Profile.[Address1] AS [Profile_Address1],
    Profile.[Address2] AS [Profile_Address2],
    Profile.[City] AS [Profile_City],
    Profile.[State] AS [Profile_State],
    Profile.[Zip] AS [Profile_Zip],
    Profile.[ZipExt] AS [Profile_ZipExt],
    Profile.[County] AS [Profile_County],
    Profile.[Country] AS [Profile_Country],
    Profile.[DateChanged] AS [Profile_DateChanged],
    Profile.[Password] AS [Profile_Password],
    Profile.[OrgName] AS [Profile_OrgName],
    Profile.[Prefix] AS [Profile_Prefix],
    Profile.[FirstName] AS [Profile_FirstName],
    Profile.[MI] AS [Profile_MI],
    Profile.[LastName] AS [Profile_LastName],
    Profile.[Suffix] AS [Profile_Suffix],
    Profile.[ReportName] AS [Profile_ReportName],
    Profile.[WorkPhone] AS [Profile_WorkPhone],
    Profile.[Ext] AS [Profile_Ext],
    Profile.[HomePhone] AS [Profile_HomePhone],
    Profile.[PhoneDefault] AS [Profile_PhoneDefault],
    Profile.[Fax] AS [Profile_Fax],
    Profile.[Email] AS [Profile_Email],
    Profile.[Website] AS [Profile_Website],
    Profile.[EmployeesFT] AS [Profile_EmployeesFT],
    Profile.[EmployeesPT] AS [Profile_EmployeesPT],
    Profile.[PreferedContact] AS [Profile_PreferedContact],
    Profile.[InheritAddressFrom] AS [Profile_InheritAddressFrom],
    Profile.[CustStatus] AS [Profile_CustStatus],
    Profile.[Member] AS [Profile_Member],
    Profile.[Username] AS [Profile_Username],
    Profile.[InheritPhoneFrom] AS [Profile_InheritPhoneFrom],
    Profile.[OrgInd] AS [Profile_OrgInd],
    Profile.[CellPhone] AS [Profile_CellPhone],
    Profile.[Title] AS [Profile_Title],
    Profile.[Prospect] AS [Profile_Prospect],
    Profile.[Employee] AS [Profile_Employee],
    Profile.[Vendor] AS [Profile_Vendor],
    Profile.[DateCreated] AS [Profile_DateCreated],
    Profile.[NextContactDate] AS [Profile_NextContactDate],
    Profile.[SoldBy] AS [Profile_SoldBy],
    Profile.[AssignedTo] AS [Profile_AssignedTo],
    Profile.[Gender] AS [Profile_Gender],
    Profile.[BirthDate] AS [Profile_BirthDate],
    Profile.[ProfileTypeId] AS [Profile_ProfileTypeId],
    Profile.[NoEmail] AS [Profile_NoEmail],
    Profile.[NAICSCode] AS [Profile_NAICSCode],
    Profile.[SicCode] AS [Profile_SicCode],
    Profile.[Referredby] AS [Profile_Referredby],
    Profile.[SalFormal] AS [Profile_SalFormal],
    Profile.[SalInformal] AS [Profile_SalInformal],
    Profile.[SalMailLabel] AS [Profile_SalMailLabel],
    Profile.[Sal4] AS [Profile_Sal4],
    Profile.[Sal5] AS [Profile_Sal5],
    Profile.[Sal6] AS [Profile_Sal6],
    Profile.[SSN] AS [Profile_SSN],
    Profile.[TaxID] AS [Profile_TaxID],
    Profile.[UC1] AS [Profile_UC1],
    Profile.[UC2] AS [Profile_UC2],
    Profile.[UC3] AS [Profile_UC3],
    Profile.[UC4] AS [Profile_UC4],
    Profile.[UC5] AS [Profile_UC5],
    Profile.[UC6] AS [Profile_UC6],
    Profile.[UC7] AS [Profile_UC7],
    Profile.[UC8] AS [Profile_UC8],
    Profile.[UC9] AS [Profile_UC9],
    Profile.[UC10] AS [Profile_UC10],
    Profile.[Inactive] AS [Profile_Inactive],
    Profile.[DateInactive] AS [Profile_DateInactive],
    Profile.[BillManually] AS [Profile_BillManually],
    Profile.[PreferredPaymentMethod] AS [Profile_PreferredPaymentMethod],
    Profile.[CreditRating] AS [Profile_CreditRating],
    Profile.[DBA] AS [Profile_DBA],
    Profile.[ImageURL] AS [Profile_ImageURL],
    Profile.[NoFax] AS [Profile_NoFax],
    Profile.[PreferredEmailType] AS [Profile_PreferredEmailType],
    Profile.[FD_RotateOrder] AS [Profile_FD_RotateOrder],
    Profile.[Customers] AS [Profile_Customers],
    Profile.[MembershipLevelId] AS [Profile_MembershipLevelId],
    Profile.[ProfileId] AS [Profile_ProfileId],
    Profile.[Search_Operator] AS [Profile_Search_Operator],
    Profile.[ProfileChangeRequests] AS [Profile_ProfileChangeRequests],
    Profile.[AllTransactions] AS [Profile_AllTransactions],
    Profile.[StatusSummary] AS [Profile_StatusSummary],
    Profile.[NumberOfUnits] AS [Profile_NumberOfUnits],
    Profile.[AssignedToUserName] AS [Profile_AssignedToUserName],
    Profile.[SoldByUserName] AS [Profile_SoldByUserName],
    Profile.[AnnualDues] AS [Profile_AnnualDues],
    Profile.[MembershipLevelName] AS [Profile_MembershipLevelName],
    Profile.[LogoURL] AS [Profile_LogoURL],
    Profile.[LogoIcon] AS [Profile_LogoIcon],
    Profile.[MapURL] AS [Profile_MapURL],
    Profile.[AffiliationGroup] AS [Profile_AffiliationGroup],
    (SELECT ISNULL(SUM(a.AdjustmentAmount), 0) FROM Adjustments a WHERE a.InvoiceLineItemID = InvoiceLineItem.LineItemID) AS [LineItemAdjustmentAmount],
    (SELECT ISNULL(SUM(a.AdjustmentAmount), 0) FROM Adjustments a INNER JOIN InvoicePayments ip ON ip.PaymentID = a.PaymentID WHERE ip.InvoiceLineItemID = InvoiceLineItem.LineItemID) AS [PaymentAdjustmentAmount],
    ISNULL(InvoiceLineItem.[Amount], 0) + (SELECT ISNULL(SUM(a.AdjustmentAmount), 0) FROM Adjustments a WHERE a.InvoiceLineItemID = InvoiceLineItem.LineItemID) AS [AdjustedLineItemAmount],
    (SELECT ISNULL(SUM(ip.Amount), 0) FROM InvoicePayments ip WHERE ip.InvoiceLineItemID = InvoiceLineItem.LineItemID) + (SELECT ISNULL(SUM(a.AdjustmentAmount), 0) FROM Adjustments a INNER JOIN InvoicePayments ip ON ip.PaymentID = a.PaymentID WHERE ip.InvoiceLineItemID = InvoiceLineItem.LineItemID) AS [AdjustedPaymentAmount],
    ISNULL(InvoiceLineItem.[Amount], 0) + (SELECT ISNULL(SUM(a.AdjustmentAmount), 0) FROM Adjustments a WHERE a.InvoiceLineItemID = InvoiceLineItem.LineItemID) - (SELECT ISNULL(SUM(ip.Amount), 0) FROM InvoicePayments ip WHERE ip.InvoiceLineItemID = InvoiceLineItem.LineItemID) - (SELECT ISNULL(SUM(a.AdjustmentAmount), 0) FROM Adjustments a INNER JOIN InvoicePayments ip ON ip.PaymentID = a.PaymentID WHERE ip.InvoiceLineItemID = InvoiceLineItem.LineItemID) AS [AdjustedAmountDue]
FROM [dbo].[InvoiceLineItem]
    LEFT JOIN [dbo].[Invoice] ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
    LEFT JOIN [dbo].[RevenueItems] ON RevenueItems.ItemNum = InvoiceLineItem.ItemNum
    LEFT JOIN [dbo].[Profile] ON Profile.ProfileID = Invoice.ProfileID
GO
CREATE VIEW [dbo].[RevenueRecognition_View] AS
-- The rows of the revenue recognition report (frmRevenueRecognition; columns of dsRevenueRecognition): each invoice
-- line item, and each adjustment of one, with its service period and the amounts the form spreads over the months:
-- the share the revenue item does not defer (PercentNotToDefer, in percent) and the first month's part of the rest
-- are recognized in the first month, the rest in equal parts over the period's months (the last takes what is left).
SELECT r.*,
    r.DeferralAmount / (CASE WHEN r.ServicePeriod_EndPeriod > r.ServicePeriod_StartPeriod THEN DATEDIFF(MONTH, r.ServicePeriod_StartPeriod, r.ServicePeriod_EndPeriod) + 1 ELSE 1 END) AS [MonthlyDeferredRecognizedAmount],
    r.NonDeferralAmount + r.DeferralAmount / (CASE WHEN r.ServicePeriod_EndPeriod > r.ServicePeriod_StartPeriod THEN DATEDIFF(MONTH, r.ServicePeriod_StartPeriod, r.ServicePeriod_EndPeriod) + 1 ELSE 1 END) AS [FirstMonthRecognizedAmount],
    CAST(0 AS float) AS [RecognizedAmount],
    CAST(0 AS float) AS [UnrecognizedAmount]
FROM (SELECT a.*,
        CASE WHEN a.RevenueItems_DeferredRevenue = 1 THEN a.Amount * (100 - a.PercentNotToDefer) / 100 ELSE 0 END AS [DeferralAmount],
        CASE WHEN a.RevenueItems_DeferredRevenue = 1 THEN a.Amount * a.PercentNotToDefer / 100 ELSE a.Amount END AS [NonDeferralAmount],
        CASE WHEN a.RevenueItems_DeferredRevenue = 1 THEN 100 - a.PercentNotToDefer ELSE 0 END AS [PercentToDefer]
    FROM (SELECT 'Invoice' AS [TranType], 0 AS [AdjustmentID], ISNULL(li.Amount, 0) AS [Amount], li.ApplyDate AS [ApplyDate],
            ISNULL(li.Posted, 0) AS [Posted], li.DatePosted AS [DatePosted],
            li.LineItemID AS [InvoiceLineItem_LineItemID], li.InvoiceNum AS [InvoiceLineItem_InvoiceNum], li.ItemNum AS [InvoiceLineItem_ItemNum],
            li.ServicePeriod_StartPeriod AS [ServicePeriod_StartPeriod], ISNULL(li.ServicePeriod_EndPeriod, li.ServicePeriod_StartPeriod) AS [ServicePeriod_EndPeriod],
            li.SalesID AS [SalesID], ISNULL(i.ProfileID, 0) AS [Invoice_ProfileID],
            ISNULL(p.ReportName, '') AS [Profile_View_Profile_ReportName], ISNULL(p.ASF, '') AS [Profile_View_Profile_ASF],
            ISNULL(ri.ItemName, '') AS [RevenueItems_ItemName], ISNULL(ri.DeferredRevenue, 0) AS [RevenueItems_DeferredRevenue],
            ISNULL(ri.DuesType, 0) AS [RevenueItems_DuesType], ISNULL(ri.PercentNotToDefer, 0) AS [PercentNotToDefer],
            rg.RevenueGroupID AS [RevenueGroup_RevenueGroupID], rg.RevenueGroup AS [RevenueGroup_RevenueGroup]
        FROM [dbo].[InvoiceLineItem] li
            LEFT JOIN [dbo].[Invoice] i ON i.InvoiceNum = li.InvoiceNum
            LEFT JOIN [dbo].[Profile] p ON p.ProfileID = i.ProfileID
            LEFT JOIN [dbo].[RevenueItems] ri ON ri.ItemNum = li.ItemNum
            LEFT JOIN [dbo].[RevenueGroup] rg ON rg.RevenueGroupID = ri.RevenueGroupID
        UNION ALL
        SELECT 'Adjustment', adj.AdjustmentID, ISNULL(adj.AdjustmentAmount, 0), adj.applydate,
            ISNULL(adj.Posted, 0), adj.DatePosted,
            li.LineItemID, li.InvoiceNum, li.ItemNum,
            li.ServicePeriod_StartPeriod, ISNULL(li.ServicePeriod_EndPeriod, li.ServicePeriod_StartPeriod),
            li.SalesID, ISNULL(i.ProfileID, 0),
            ISNULL(p.ReportName, ''), ISNULL(p.ASF, ''),
            ISNULL(ri.ItemName, ''), ISNULL(ri.DeferredRevenue, 0),
            ISNULL(ri.DuesType, 0), ISNULL(ri.PercentNotToDefer, 0),
            rg.RevenueGroupID, rg.RevenueGroup
        FROM [dbo].[Adjustments] adj
            INNER JOIN [dbo].[InvoiceLineItem] li ON li.LineItemID = adj.InvoiceLineItemID
            LEFT JOIN [dbo].[Invoice] i ON i.InvoiceNum = li.InvoiceNum
            LEFT JOIN [dbo].[Profile] p ON p.ProfileID = i.ProfileID
            LEFT JOIN [dbo].[RevenueItems] ri ON ri.ItemNum = li.ItemNum
            LEFT JOIN [dbo].[RevenueGroup] rg ON rg.RevenueGroupID = ri.RevenueGroupID) a) r
GO
CREATE VIEW [dbo].[Payment_View] AS
SELECT
    InvoicePayments.[PaymentHeaderID] AS [InvoicePayments_PaymentHeaderID],
    InvoicePayments.[InvoiceNumber] AS [InvoicePayments_InvoiceNumber],
    InvoicePayments.[InvoiceLineItemID] AS [InvoicePayments_InvoiceLineItemID],
    InvoicePayments.[AppliedFromUnappliedPaymentID] AS [InvoicePayments_AppliedFromUnappliedPaymentID],
    InvoicePayments.[ProfileID] AS [InvoicePayments_ProfileID],
    InvoicePayments.[PaymentDate] AS [InvoicePayments_PaymentDate],
    InvoicePayments.[ApplyDate] AS [InvoicePayments_ApplyDate],
    InvoicePayments.[PaymentTypeID] AS [InvoicePayments_PaymentTypeID],
    InvoicePayments.[PaymentType] AS [InvoicePayments_PaymentType],
    InvoicePayments.[Amount] AS [InvoicePayments_Amount],
    InvoicePayments.[Refno] AS [InvoicePayments_Refno],
    InvoicePayments.[CheckNum] AS [InvoicePayments_CheckNum],
    InvoicePayments.[Notes] AS [InvoicePayments_Notes],
    InvoicePayments.[DateCreated] AS [InvoicePayments_DateCreated],
    InvoicePayments.[DateChanged] AS [InvoicePayments_DateChanged],
    InvoicePayments.[ChangedBy] AS [InvoicePayments_ChangedBy],
    InvoicePayments.[Posted] AS [InvoicePayments_Posted],
    InvoicePayments.[DatePosted] AS [InvoicePayments_DatePosted],
    InvoicePayments.[Batch_Creation] AS [InvoicePayments_Batch_Creation],
    InvoicePayments.[Batch_Posting] AS [InvoicePayments_Batch_Posting],
    InvoicePayments.[PaymentSource] AS [InvoicePayments_PaymentSource],
    InvoicePayments.[CC_CreditCardNum] AS [InvoicePayments_CC_CreditCardNum],
    InvoicePayments.[CC_ValidThrough] AS [InvoicePayments_CC_ValidThrough],
    InvoicePayments.[CC_NameOnCard] AS [InvoicePayments_CC_NameOnCard],
    InvoicePayments.[CC_BillingAddress1] AS [InvoicePayments_CC_BillingAddress1],
    InvoicePayments.[CC_BillingAddress2] AS [InvoicePayments_CC_BillingAddress2],
    InvoicePayments.[CC_BillingCity] AS [InvoicePayments_CC_BillingCity],
    InvoicePayments.[CC_BillingState] AS [InvoicePayments_CC_BillingState],
    InvoicePayments.[CC_BillingZip] AS [InvoicePayments_CC_BillingZip],
    InvoicePayments.[CC_BillingZipExt] AS [InvoicePayments_CC_BillingZipExt],
    InvoicePayments.[CC_PIN] AS [InvoicePayments_CC_PIN],
    InvoicePayments.[CC_PhoneNum] AS [InvoicePayments_CC_PhoneNum],
    InvoicePayments.[PostedBy] AS [InvoicePayments_PostedBy],
    InvoicePayments.[PaymentID] AS [InvoicePayments_PaymentID],
    Invoice.[InvoiceDate] AS [Invoice_InvoiceDate],
    Invoice.[AmountPaid] AS [Invoice_AmountPaid],
    Invoice.[ProfileID] AS [Invoice_ProfileID],
    Invoice.[BillToName] AS [Invoice_BillToName],
    Invoice.[BillToAddress1] AS [Invoice_BillToAddress1],
    Invoice.[BillToAddress2] AS [Invoice_BillToAddress2],
    Invoice.[BillToCity] AS [Invoice_BillToCity],
    Invoice.[BillToState] AS [Invoice_BillToState],
    Invoice.[BillToZip] AS [Invoice_BillToZip],
    Invoice.[BillToZipExt] AS [Invoice_BillToZipExt],
    Invoice.[ShipToName] AS [Invoice_ShipToName],
    Invoice.[ShipToAddress1] AS [Invoice_ShipToAddress1],
    Invoice.[ShipToAddress2] AS [Invoice_ShipToAddress2],
    Invoice.[ShipToCity] AS [Invoice_ShipToCity],
    Invoice.[ShipToState] AS [Invoice_ShipToState],
    Invoice.[ShipToZip] AS [Invoice_ShipToZip],
    Invoice.[ShipToZipExt] AS [Invoice_ShipToZipExt],
    Invoice.[Attention] AS [Invoice_Attention],
    Invoice.[DateDue] AS [Invoice_DateDue],
    Invoice.[Terms] AS [Invoice_Terms],
    Invoice.[PO] AS [Invoice_PO],
    Invoice.[Rep] AS [Invoice_Rep],
    Invoice.[ShipVia] AS [Invoice_ShipVia],
    Invoice.[DiscountType] AS [Invoice_DiscountType],
    Invoice.[DiscountAmount] AS [Invoice_DiscountAmount],
    Invoice.[TaxType] AS [Invoice_TaxType],
    Invoice.[TaxAmount] AS [Invoice_TaxAmount],
    Invoice.[ShippingCost] AS [Invoice_ShippingCost],
    Invoice.[TotalCost] AS [Invoice_TotalCost],
    Invoice.[ReferenceNum] AS [Invoice_ReferenceNum],
    Invoice.[Memo] AS [Invoice_Memo],
    Invoice.[CustComments] AS [Invoice_CustComments],
    Invoice.[DateCreated] AS [Invoice_DateCreated],
    Invoice.[DateChanged] AS [Invoice_DateChanged],
    Invoice.[ChangedBy] AS [Invoice_ChangedBy],
    Invoice.[Posted] AS [Invoice_Posted],
    Invoice.[DatePosted] AS [Invoice_DatePosted],
    Invoice.[Batch_Creation] AS [Invoice_Batch_Creation],
    Invoice.[Batch_Posting] AS [Invoice_Batch_Posting],
    Invoice.[InvoiceSent] AS [Invoice_InvoiceSent],
    Invoice.[DateSent] AS [Invoice_DateSent],
    Invoice.[SentBy] AS [Invoice_SentBy],
    Invoice.[CollectionRep] AS [Invoice_CollectionRep],
    Invoice.[PostedBy] AS [Invoice_PostedBy],
    Invoice.[CommunicateWithProfileID] AS [Invoice_CommunicateWithProfileID],
    Invoice.[ShowMessage] AS [Invoice_ShowMessage],
    Invoice.[ShowPayLink] AS [Invoice_ShowPayLink],
    Invoice.[DisableAccess] AS [Invoice_DisableAccess],
    Invoice.[NotificationMessage] AS [Invoice_NotificationMessage],
    Invoice.[TrackingNumber] AS [Invoice_TrackingNumber],
    Invoice.[EstimatedCollectionDate] AS [Invoice_EstimatedCollectionDate],
    Invoice.[InvoiceNum] AS [Invoice_InvoiceNum],
    Invoice.[Current] AS [Invoice_Current],
    Invoice.[30] AS [Invoice_30],
    Invoice.[60] AS [Invoice_60],
    Invoice.[90] AS [Invoice_90],
    Invoice.[120] AS [Invoice_120],
    Profile.[ASF] AS [Profile_ASF],
    Profile.[EncryptedProfileID] AS [Profile_EncryptedProfileID],
    Profile.[Address1] AS [Profile_Address1],
    Profile.[Address2] AS [Profile_Address2],
    Profile.[City] AS [Profile_City],
    Profile.[State] AS [Profile_State],
    Profile.[Zip] AS [Profile_Zip],
    Profile.[ZipExt] AS [Profile_ZipExt],
    Profile.[County] AS [Profile_County],
    Profile.[Country] AS [Profile_Country],
    Profile.[DateChanged] AS [Profile_DateChanged],
    Profile.[Password] AS [Profile_Password],
    Profile.[OrgName] AS [Profile_OrgName],
    Profile.[Prefix] AS [Profile_Prefix],
    Profile.[FirstName] AS [Profile_FirstName],
    Profile.[MI] AS [Profile_MI],
    Profile.[LastName] AS [Profile_LastName],
    Profile.[Suffix] AS [Profile_Suffix],
    Profile.[ReportName] AS [Profile_ReportName],
    Profile.[WorkPhone] AS [Profile_WorkPhone],
    Profile.[Ext] AS [Profile_Ext],
    Profile.[HomePhone] AS [Profile_HomePhone],
    Profile.[PhoneDefault] AS [Profile_PhoneDefault],
    Profile.[Fax] AS [Profile_Fax],
    Profile.[Email] AS [Profile_Email],
    Profile.[Website] AS [Profile_Website],
    Profile.[EmployeesFT] AS [Profile_EmployeesFT],
    Profile.[EmployeesPT] AS [Profile_EmployeesPT],
    Profile.[PreferedContact] AS [Profile_PreferedContact],
    Profile.[InheritAddressFrom] AS [Profile_InheritAddressFrom],
    Profile.[CustStatus] AS [Profile_CustStatus],
    Profile.[Member] AS [Profile_Member],
    Profile.[Username] AS [Profile_Username],
    Profile.[InheritPhoneFrom] AS [Profile_InheritPhoneFrom],
    Profile.[OrgInd] AS [Profile_OrgInd],
    Profile.[CellPhone] AS [Profile_CellPhone],
    Profile.[Title] AS [Profile_Title],
    Profile.[Prospect] AS [Profile_Prospect],
    Profile.[Employee] AS [Profile_Employee],
    Profile.[Vendor] AS [Profile_Vendor],
    Profile.[DateCreated] AS [Profile_DateCreated],
    Profile.[NextContactDate] AS [Profile_NextContactDate],
    Profile.[SoldBy] AS [Profile_SoldBy],
    Profile.[AssignedTo] AS [Profile_AssignedTo],
    Profile.[Gender] AS [Profile_Gender],
    Profile.[BirthDate] AS [Profile_BirthDate],
    Profile.[ProfileTypeId] AS [Profile_ProfileTypeId],
    Profile.[NoEmail] AS [Profile_NoEmail],
    Profile.[NAICSCode] AS [Profile_NAICSCode],
    Profile.[SicCode] AS [Profile_SicCode],
    Profile.[Referredby] AS [Profile_Referredby],
    Profile.[SalFormal] AS [Profile_SalFormal],
    Profile.[SalInformal] AS [Profile_SalInformal],
    Profile.[SalMailLabel] AS [Profile_SalMailLabel],
    Profile.[Sal4] AS [Profile_Sal4],
    Profile.[Sal5] AS [Profile_Sal5],
    Profile.[Sal6] AS [Profile_Sal6],
    Profile.[SSN] AS [Profile_SSN],
    Profile.[TaxID] AS [Profile_TaxID],
    Profile.[UC1] AS [Profile_UC1],
    Profile.[UC2] AS [Profile_UC2],
    Profile.[UC3] AS [Profile_UC3],
    Profile.[UC4] AS [Profile_UC4],
    Profile.[UC5] AS [Profile_UC5],
    Profile.[UC6] AS [Profile_UC6],
    Profile.[UC7] AS [Profile_UC7],
    Profile.[UC8] AS [Profile_UC8],
    Profile.[UC9] AS [Profile_UC9],
    Profile.[UC10] AS [Profile_UC10],
    Profile.[Inactive] AS [Profile_Inactive],
    Profile.[DateInactive] AS [Profile_DateInactive],
    Profile.[BillManually] AS [Profile_BillManually],
    Profile.[PreferredPaymentMethod] AS [Profile_PreferredPaymentMethod],
    Profile.[CreditRating] AS [Profile_CreditRating],
    Profile.[DBA] AS [Profile_DBA],
    Profile.[ImageURL] AS [Profile_ImageURL],
    Profile.[NoFax] AS [Profile_NoFax],
    Profile.[PreferredEmailType] AS [Profile_PreferredEmailType],
    Profile.[FD_RotateOrder] AS [Profile_FD_RotateOrder],
    Profile.[Customers] AS [Profile_Customers],
    Profile.[MembershipLevelId] AS [Profile_MembershipLevelId],
    Profile.[ProfileId] AS [Profile_ProfileId],
    Profile.[Search_Operator] AS [Profile_Search_Operator],
    Profile.[ProfileChangeRequests] AS [Profile_ProfileChangeRequests],
    Profile.[AllTransactions] AS [Profile_AllTransactions],
    Profile.[StatusSummary] AS [Profile_StatusSummary],
    Profile.[NumberOfUnits] AS [Profile_NumberOfUnits],
    Profile.[AssignedToUserName] AS [Profile_AssignedToUserName],
    Profile.[SoldByUserName] AS [Profile_SoldByUserName],
    Profile.[AnnualDues] AS [Profile_AnnualDues],
    Profile.[MembershipLevelName] AS [Profile_MembershipLevelName],
    Profile.[LogoURL] AS [Profile_LogoURL],
    Profile.[LogoIcon] AS [Profile_LogoIcon],
    Profile.[MapURL] AS [Profile_MapURL],
    Profile.[AffiliationGroup] AS [Profile_AffiliationGroup],
    Profile.[ReportName] AS [Profile_View_Profile_ReportName],
    PaymentHeader.[CC_TypeOfCard] AS [PaymentHeader_CC_TypeOfCard],
    PaymentHeader.[PaymentTypeID] AS [PaymentHeader_PaymentTypeID],
    PaymentTypes.[PaymentType] AS [PaymentTypes_PaymentType],
    PaymentTypes.[CreditCardType] AS [PaymentTypes_CreditCardType],
    InvoiceLineItem.[ApplyDate] AS [InvoiceLineItem_ApplyDate],
    InvoiceLineItem.[InvoiceNum] AS [InvoiceLineItem_InvoiceNum],
    RevenueItems.[ItemName] AS [RevenueItems_ItemName],
    PaymentTypes.[Descr] AS [PaymentTypes_Descr],
    ISNULL(InvoicePayments.[Amount], 0) + (SELECT ISNULL(SUM(a.AdjustmentAmount), 0) FROM Adjustments a WHERE a.PaymentID = InvoicePayments.PaymentID) AS [AdjustedInvoicePaymentAmount],
    Billing.[BillingID] AS [Billing_BillingID]
FROM [dbo].[InvoicePayments]
    LEFT JOIN [dbo].[Invoice] ON Invoice.InvoiceNum = InvoicePayments.InvoiceNumber
    LEFT JOIN [dbo].[Profile] ON Profile.ProfileID = InvoicePayments.ProfileID
    LEFT JOIN [dbo].[PaymentHeader] ON PaymentHeader.PaymentHeaderID = InvoicePayments.PaymentHeaderID
    LEFT JOIN [dbo].[PaymentTypes] ON PaymentTypes.PaymentTypeID = InvoicePayments.PaymentTypeID
    LEFT JOIN [dbo].[InvoiceLineItem] ON InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineItemID
    LEFT JOIN [dbo].[RevenueItems] ON RevenueItems.itemNum = InvoiceLineItem.ItemNum
    LEFT JOIN [dbo].[Billing] ON Billing.BillingID = InvoiceLineItem.BillingID
GO
-- Stored procedures, written from their callers (021 WC_EventManager, WC_TransactionDetailManager; 016 frmPostTransactions,
-- frmProfilesMainTransactions).

CREATE PROCEDURE [dbo].[WC_EventListConvertV0ToV3]
    @EventId int
AS
BEGIN
    UPDATE EventList SET Version = 3 WHERE EventId = @EventId
END
GO

-- The transactions of a period for posting: invoice line items (revenue item accounts) and invoice payments
-- (payment type accounts), posted or not, of one accounting package (0: all) and one transaction type ('All': all).
CREATE PROCEDURE [dbo].[WC_GetTransactionsPosted_WithCashBasisAccountDataAndAcctPackageID_LineItemPostingDetail__TranTypeParam2]
    @StartDate datetime,
    @EndDate datetime,
    @Posted bit,
    @ExcludeCashBasisInvoiceLineItems bit = 0,
    @AccountingPackageID int = 0,
    @TranType nvarchar(50) = 'All'
AS
BEGIN
    SELECT 'Invoice Line Item' AS TranType, li.LineItemID AS TranID, i.ProfileID, p.ReportName, li.InvoiceNum, li.ApplyDate, i.DateDue,
        li.Amount AS TranAmount, 'Invoice Line Item' AS TranCode, '' AS CheckNum, '' AS Refno, r.GLAccountNum AS AccountNum,
        r.DebitAccount, r.CreditAccount, '' AS DebitAccountDescr, '' AS CreditAccountDescr, li.Descr, li.Posted, li.PostedBy, li.DatePosted,
        li.ChangedBy, li.Batch_Creation, li.Batch_Posting, li.ServicePeriod_StartPeriod, li.ServicePeriod_EndPeriod, i.TotalCost AS InvoiceAmt,
        i.AmountPaid AS InvoicePaidAmount, li.SoldBy AS SalesPerson, li.CommissionPercent, li.CommissionAmount, 0 AS PaymentHeaderID, '' AS Notes,
        li.DateCreated, li.DateChanged, li.Amount AS AdjustedLineItemAmount, 0 AS AdjustedLineItemPaymentAmount, li.Amount AS AdjustedLineItemAmountDue,
        r.AccountingPackageID, r.ClassTypeID, r.QboClassId, 0 AS Adjustment_InvoiceLineItemId, 0 AS Adjustment_PaymentId
    FROM InvoiceLineItem li
        JOIN Invoice i ON i.InvoiceNum = li.InvoiceNum
        LEFT JOIN RevenueItems r ON r.ItemNum = li.ItemNum
        LEFT JOIN Profile p ON p.ProfileID = i.ProfileID
    WHERE li.ApplyDate >= @StartDate AND li.ApplyDate < @EndDate AND ISNULL(li.Posted, 0) = @Posted
        AND @TranType IN ('All', 'Invoice Line Item')
        AND (@AccountingPackageID = 0 OR r.AccountingPackageID = @AccountingPackageID)
        AND (@ExcludeCashBasisInvoiceLineItems = 0 OR ISNULL(r.CashBasis, 0) = 0)
    UNION ALL
    SELECT 'Invoice Payment', ip.PaymentID, ip.ProfileID, p.ReportName, ip.InvoiceNumber, ip.ApplyDate, i.DateDue,
        ip.Amount, 'Invoice Payment', ip.CheckNum, ip.Refno, pt.GLAccountNum,
        pt.DebitAccount, pt.CreditAccount, '', '', ip.Notes, ip.Posted, ip.PostedBy, ip.DatePosted,
        ip.ChangedBy, ip.Batch_Creation, ip.Batch_Posting, NULL, NULL, i.TotalCost,
        i.AmountPaid, 0, 0, 0, ip.PaymentHeaderID, ip.Notes,
        ip.DateCreated, ip.DateChanged, 0, ip.Amount, 0,
        pt.AccountingPackageID, 0, '', 0, 0
    FROM InvoicePayments ip
        LEFT JOIN Invoice i ON i.InvoiceNum = ip.InvoiceNumber
        LEFT JOIN PaymentTypes pt ON pt.PaymentTypeID = ip.PaymentTypeID
        LEFT JOIN Profile p ON p.ProfileID = ip.ProfileID
    WHERE ip.ApplyDate >= @StartDate AND ip.ApplyDate < @EndDate AND ISNULL(ip.Posted, 0) = @Posted
        AND @TranType IN ('All', 'Invoice Payment')
        AND (@AccountingPackageID = 0 OR pt.AccountingPackageID = @AccountingPackageID)
END
GO

-- The older form that 016's posting screen calls: all packages and types.
CREATE PROCEDURE [dbo].[WC_GetTransactionsPosted]
    @StartDate datetime,
    @EndDate datetime,
    @Posted bit
AS
EXEC WC_GetTransactionsPosted_WithCashBasisAccountDataAndAcctPackageID_LineItemPostingDetail__TranTypeParam2 @StartDate = @StartDate, @EndDate = @EndDate, @Posted = @Posted
GO

-- One profile's transactions of a period (016's profile transactions screen), posted or not; the end day is taken whole
-- (the screen passes its picker's date).
CREATE PROCEDURE [dbo].[WC_GetProfileTransactions]
    @ProfileID int,
    @StartDate datetime,
    @EndDate datetime
AS
BEGIN
    SELECT 'Invoice Line Item' AS TranType, li.LineItemID AS TranID, li.InvoiceNum, li.ApplyDate, i.DateDue, li.Amount AS TranAmount,
        'Invoice Line Item' AS TranCode, '' AS CheckNum, '' AS Refno, r.GLAccountNum AS AccountNum, r.DebitAccount, r.CreditAccount, li.Descr,
        li.Posted, li.DatePosted, li.ChangedBy, li.Batch_Creation, li.Batch_Posting, li.ServicePeriod_StartPeriod, li.ServicePeriod_EndPeriod,
        i.TotalCost AS InvoiceAmt, i.AmountPaid AS InvoicePaidAmount, li.SoldBy AS SalesPerson, li.CommissionPercent, li.CommissionAmount,
        0 AS PaymentHeaderID, '' AS Notes, li.Amount AS AdjustedLineItemAmount, 0 AS AdjustedLineItemPaymentAmount, li.Amount AS AdjustedLineItemAmountDue
    FROM InvoiceLineItem li
        JOIN Invoice i ON i.InvoiceNum = li.InvoiceNum
        LEFT JOIN RevenueItems r ON r.ItemNum = li.ItemNum
    WHERE i.ProfileID = @ProfileID AND li.ApplyDate >= @StartDate AND li.ApplyDate < DATEADD(day, 1, @EndDate)
    UNION ALL
    SELECT 'Invoice Payment', ip.PaymentID, ip.InvoiceNumber, ip.ApplyDate, i.DateDue, ip.Amount,
        'Invoice Payment', ip.CheckNum, ip.Refno, pt.GLAccountNum, pt.DebitAccount, pt.CreditAccount, ip.Notes,
        ip.Posted, ip.DatePosted, ip.ChangedBy, ip.Batch_Creation, ip.Batch_Posting, NULL, NULL,
        i.TotalCost, i.AmountPaid, 0, 0, 0,
        ip.PaymentHeaderID, ip.Notes, 0, ip.Amount, 0
    FROM InvoicePayments ip
        LEFT JOIN Invoice i ON i.InvoiceNum = ip.InvoiceNumber
        LEFT JOIN PaymentTypes pt ON pt.PaymentTypeID = ip.PaymentTypeID
    WHERE ip.ProfileID = @ProfileID AND ip.ApplyDate >= @StartDate AND ip.ApplyDate < DATEADD(day, 1, @EndDate)
END
GO

-- The tax lines of a new invoice line item (016 frmInvoicesMain, after the line items are saved): one line for each active
-- tax revenue item linked to the line's item (RevenueItemTaxItems), that the line does not have yet, for TaxPercent
-- percent of the line's amount or the tax item's TaxFlatAmount, pointing back at the line (TaxAppliedToLineItemID).
CREATE PROCEDURE [dbo].[WC_Invoice_InsertRelatedTaxLineItems]
    @LineItemID int
AS
BEGIN
    INSERT INTO InvoiceLineItem (InvoiceNum, Item, ItemNum, Descr, Quantity, UnitPrice, Amount, Taxable, ApplyDate, ServicePeriod_StartPeriod,
        ServicePeriod_EndPeriod, SoldBy, DateCreated, DateChanged, ChangedBy, Posted, TaxAppliedToLineItemID)
    SELECT li.InvoiceNum, t.ItemName, t.ItemNum, CASE WHEN ISNULL(t.Descr, '') <> '' THEN t.Descr ELSE t.ItemName END, 1,
        CASE WHEN ISNULL(t.TaxPercent, 0) <> 0 THEN ROUND(li.Amount * t.TaxPercent / 100, 2) ELSE ROUND(ISNULL(t.TaxFlatAmount, 0), 2) END,
        CASE WHEN ISNULL(t.TaxPercent, 0) <> 0 THEN ROUND(li.Amount * t.TaxPercent / 100, 2) ELSE ROUND(ISNULL(t.TaxFlatAmount, 0), 2) END,
        0, li.ApplyDate, li.ServicePeriod_StartPeriod, li.ServicePeriod_EndPeriod, li.SoldBy, li.DateCreated, li.DateChanged, li.ChangedBy, 0, li.LineItemID
    FROM InvoiceLineItem li
        JOIN RevenueItemTaxItems rt ON rt.ItemNum = li.ItemNum
        JOIN RevenueItems t ON t.ItemNum = rt.TaxItemNum
    WHERE li.LineItemID = @LineItemID AND ISNULL(li.Taxable, 0) = 1 AND ISNULL(t.Inactive, 0) = 0 AND ISNULL(t.TaxType, 0) = 1
        AND NOT EXISTS (SELECT 1 FROM InvoiceLineItem x WHERE x.TaxAppliedToLineItemID = li.LineItemID AND x.ItemNum = t.ItemNum)
END
GO

-- The rows of the web responses that a filter picks (016 frmWebInputBrowser, frmCreditCardRefunds): the caller passes the
-- WHERE clause as text; one row per question of a response, in response order.
CREATE PROCEDURE [dbo].[WC_WebInput2]
    @Where nvarchar(max)
AS
BEGIN
    EXEC ('SELECT * FROM WebInput WHERE ' + @Where + ' ORDER BY ResponseID, ID')
END
GO

-- The one row of the program's settings tables (and of the web site's styles, WebPreferences), which it reads at start and edits on its settings screens.
INSERT INTO Settings DEFAULT VALUES
INSERT INTO WebSettings DEFAULT VALUES
INSERT INTO WebPreferences DEFAULT VALUES
INSERT INTO AssociationInfo DEFAULT VALUES
-- Config settings that the program reads as Boolean (or as an enum) and that no group builder gives a default,
-- so an empty value would stop their readers. The group is stored under the name that WC_ConfigSettingManager reads
-- it by (Enum.GetName of the group's number: SmartClientSettings for 27, CVENT for 29, ProfileUpdateFormSettings for 31).
INSERT INTO ConfigSettings (SettingGroup, SettingName, SettingValue, SettingBatch, SettingSubBatch, SettingValue_Large, SettingSubGroup) VALUES
    ('SmartClientSettings', 'UseExternalId', 'False', '', '', '', ''),
    ('SmartClientSettings', 'ProfileDisplayExternalIdField', 'False', '', '', '', ''),
    ('CVENT', 'CVENT_IsActive', 'False', '', '', '', ''),
    ('Login', 'EnableMemberAreaSignOnToAdminArea', 'False', '', '', '', ''),
    ('WebClient', 'WebClientEnabled', 'False', '', '', '', ''),
    ('ProfileUpdateFormSettings', 'UseLegacyChangeRequests', 'False', '', '', '', ''),
    ('ProfileUpdateFormSettings', 'UseNewProfileUpdateForm', 'False', '', '', '', ''),
    ('ProfilePortal', 'CanProfileLoginIfNotRelatedToMember', 'False', '', '', '', ''),
    ('ProfilePortal', 'AccountLoginRestrictionType', '0', '', '', '', '')
GO

-- A community user made from a profile (frmManageCommunity's add, WC_Community.AddProfileToCommunity): the login is
-- the profile's e-mail and password, the community profile its name, organization, state, country and postal code.
CREATE PROCEDURE [dbo].[WC_Community_SP_UserMaster_CreateFromProfileID]
    @ProfileID int
AS
BEGIN
    DECLARE @UserID int
    INSERT INTO Community_UserMaster (WC_ProfileID, EmailID, Password)
        SELECT ProfileID, ISNULL(Email, ''), ISNULL(Password, '') FROM Profile WHERE ProfileID = @ProfileID
    SET @UserID = SCOPE_IDENTITY()
    INSERT INTO Community_UserProfile (UserID, Username, Companyname, IsStatus, StateID, CountryID, ZipCode)
        SELECT @UserID, ISNULL(p.ReportName, ''), ISNULL(p.OrgName, ''), 1,
            (SELECT MIN(StateID) FROM Community_StateMaster WHERE StateCode = p.State),
            (SELECT MIN(CountryID) FROM Community_CountryMaster WHERE CountryCode = p.Country),
            ISNULL(p.Zip, '')
        FROM Profile p WHERE p.ProfileID = @ProfileID AND @UserID IS NOT NULL
END
GO
