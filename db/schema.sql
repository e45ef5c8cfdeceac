-- The program's database in plain T-SQL, as the SQL Server stand-in (stubs/SqlServer) loads it into a fresh
-- database at start. Tables and columns are those that the code's SQL, its data adapters and its managers name.

CREATE TABLE [dbo].[adjustments] (
    [adjustmentamount] float NULL,
    [adjustmentdate] nvarchar(max) NULL,
    [applydate] nvarchar(max) NULL,
    [descr] nvarchar(max) NULL,
    [profileid] nvarchar(max) NULL,
    [invoicenum] nvarchar(max) NULL,
    [invoicelineitemid] nvarchar(max) NULL,
    [adjustmenttypeid] nvarchar(max) NULL,
    [adjustmenttype] nvarchar(max) NULL,
    [datecreated] nvarchar(max) NULL,
    [datechanged] nvarchar(max) NULL,
    [changedby] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[CommitteeMember] (
    [CommitteeMemberID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Users] (
    [UserName] nvarchar(100) NULL,
    [ProfileId] nvarchar(max) NULL,
    [FullName] nvarchar(max) NULL,
    [Pass] nvarchar(max) NULL,
    [LevelCode] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [Email] nvarchar(max) NULL,
    [Role] nvarchar(max) NULL,
    [UserRoleID] int NULL,
    [Inactive] bit NULL,
    [Rate] money NULL,
    [PELNOVELContact] nvarchar(max) NULL,
    [DateStarted] nvarchar(max) NULL,
    [DateInactive] nvarchar(max) NULL,
    [ContactType] nvarchar(max) NULL,
    [DepartmentID] int NULL,
    [SubDepartmentID] int NULL,
    [iPadUser] nvarchar(max) NULL,
    [ShowPasswords] bit NULL,
    [UserNum] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[UserRoles] (
    [Role] nvarchar(100) NULL,
    [Descr] nvarchar(254) NULL
)
GO
CREATE TABLE [dbo].[PaymentHeader] (
    [ProfileID] nvarchar(max) NULL,
    [PaymentDate] nvarchar(max) NULL,
    [ApplyDate] nvarchar(max) NULL,
    [PaymentTypeID] nvarchar(max) NULL,
    [Amount] float NULL,
    [Refno] nvarchar(max) NULL,
    [CheckNum] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL,
    [Posted] bit NULL,
    [DatePosted] nvarchar(max) NULL,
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
    [CC_TypeOfCard] nvarchar(max) NULL,
    [PostedBy] nvarchar(max) NULL,
    [PaymentHeaderID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Committee] (
    [AffCode] nvarchar(max) NULL,
    [CommitteeType] nvarchar(max) NULL,
    [Name] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [Active] bit NULL,
    [OnGoing] bit NULL,
    [StartDate] nvarchar(max) NULL,
    [EndDate] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL,
    [AssignedTo] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [IsPublic] bit NULL,
    [MeetAddress1] nvarchar(max) NULL,
    [MeetAddress2] nvarchar(max) NULL,
    [MeetCity] nvarchar(max) NULL,
    [MeetState] nvarchar(max) NULL,
    [MeetZip] nvarchar(max) NULL,
    [MeetZipExt] nvarchar(max) NULL,
    [CommitteeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Tasks] (
    [Descr] nvarchar(max) NULL,
    [UserNum] int NULL,
    [Priority] nvarchar(max) NULL,
    [MustConfirm] nvarchar(max) NULL,
    [Confirmed] nvarchar(max) NULL,
    [ConfirmedDate] datetime NULL,
    [ConfirmedBy] nvarchar(max) NULL,
    [TaskType] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL,
    [DateDue] nvarchar(max) NULL,
    [ReminderFlag] nvarchar(max) NULL,
    [Reminder] nvarchar(max) NULL,
    [Started] bit NULL,
    [DateStarted] nvarchar(max) NULL,
    [StartedBy] nvarchar(max) NULL,
    [Closed] bit NULL,
    [DateClosed] datetime NULL,
    [ClosedBy] nvarchar(max) NULL,
    [GlobalTask] nvarchar(max) NULL,
    [ContactID] int NULL,
    [ProfileID] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [ProjectID] nvarchar(max) NULL,
    [Hours] nvarchar(max) NULL,
    [IsPublic] bit NULL,
    [AssignedBy] nvarchar(max) NULL,
    [DateAssigned] datetime NULL,
    [HoursProjected] nvarchar(max) NULL,
    [NotifyWhenComplete] nvarchar(max) NULL,
    [Budget] nvarchar(max) NULL,
    [Actual] nvarchar(max) NULL,
    [CreateContactOnClose] nvarchar(max) NULL,
    [PublicNotes] nvarchar(max) NULL,
    [ParentTaskID] int NULL,
    [PercentComplete] nvarchar(max) NULL,
    [URL] nvarchar(max) NULL,
    [OriginalDateDue] nvarchar(max) NULL,
    [EstimatedStartDate] nvarchar(max) NULL,
    [DaysDueFromParentTaskClosed] nvarchar(max) NULL,
    [Milestone] nvarchar(max) NULL,
    [FirstResponse] nvarchar(max) NULL,
    [InitialRequest] nvarchar(max) NULL,
    [ClosedSurveyResponse] nvarchar(max) NULL,
    [ClosedSurveyResponseDate] datetime NULL,
    [SalesID] nvarchar(max) NULL,
    [TaskIsError] nvarchar(max) NULL,
    [PhoneCall] nvarchar(max) NULL,
    [DidNotRespond] nvarchar(max) NULL,
    [FirstTimeResolution] datetime NULL,
    [HowTo] nvarchar(max) NULL,
    [Technical] nvarchar(max) NULL,
    [ContactProfileID] int NULL,
    [Impact] nvarchar(max) NULL,
    [Severity] nvarchar(max) NULL,
    [LevelOfEffort] nvarchar(max) NULL,
    [FYIOnly] nvarchar(max) NULL,
    [Magnitude] nvarchar(max) NULL,
    [Release] nvarchar(max) NULL,
    [NoAction] datetime NULL,
    [RelatedTaskID] int NULL,
    [Custom1] nvarchar(max) NULL,
    [Custom2] nvarchar(max) NULL,
    [Custom3] nvarchar(max) NULL,
    [Custom4] nvarchar(max) NULL,
    [Custom5] nvarchar(max) NULL,
    [TaskId] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Profile] (
    [ASF] nvarchar(150) NULL,
    [ProfileId] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Settings] (
    [TaskOverDueFontColor] nvarchar(50) NULL,
    [TaskOverDueBackColor] nvarchar(50) NULL,
    [TaskMustConfirmFontColor] nvarchar(50) NULL,
    [TaskMustConfirmBackColor] nvarchar(50) NULL,
    [Fax_Username] nvarchar(50) NULL,
    [Fax_Password] nvarchar(50) NULL,
    [Revenue_DefaultInvoiceReportPath_Menu] nvarchar(max) NULL,
    [Revenue_DefaultInvoiceReportPath_Browser] nvarchar(max) NULL,
    [Revenue_DefaultStatementPath_Tran] nvarchar(max) NULL,
    [Revenue_DefaultStatementPath_Menu] nvarchar(max) NULL,
    [Sales_ProspectProtection] bit NULL,
    [TPN_VendorCode] nvarchar(50) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[PaymentTypes] (
    [PaymentType] nvarchar(100) NULL,
    [Descr] nvarchar(max) NULL,
    [GLAccountNum] nvarchar(max) NULL,
    [NormalBalance] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DebitAccount] nvarchar(max) NULL,
    [CreditAccount] nvarchar(max) NULL,
    [CashBasis] bit NULL,
    [CreditCardType] nvarchar(max) NULL,
    [AccountingPackageID] nvarchar(max) NULL,
    [CCGatewayID] nvarchar(max) NULL,
    [CashType] nvarchar(max) NULL,
    [CheckType] nvarchar(max) NULL,
    [ACHType] nvarchar(max) NULL,
    [PaymentTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EventAttendeesHT] (
    [EventSignUpID] int NULL,
    [ProfileID] int NULL,
    [EventID] int NULL,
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
    [Attended] bit NULL,
    [Custom1] nvarchar(max) NULL,
    [Custom2] nvarchar(max) NULL,
    [Custom3] nvarchar(max) NULL,
    [Custom4] nvarchar(max) NULL,
    [Custom5] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [OrgName] nvarchar(max) NULL,
    [SurveyResponseID] int NULL,
    [AttendeeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Affiliation] (
    [AffCode] nvarchar(254) NULL,
    [Descr] nvarchar(254) NULL,
    [PublicDisplay] bit NULL,
    [Icon] datetime NULL,
    [AffCodeTypeID] int NULL,
    [IconText] nvarchar(max) NULL,
    [IconURL] nvarchar(max) NULL,
    [ListIsAvailableOnWebsite] nvarchar(max) NULL,
    [IsAffinity] bit NULL,
    [IsEntity] bit NULL,
    [AffID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[RevenueItems] (
    [ItemName] nvarchar(100) NULL
)
GO
CREATE TABLE [dbo].[EventAttendees] (
    [EventSignUpID] nvarchar(max) NULL,
    [ProfileID] nvarchar(max) NULL,
    [EventID] nvarchar(max) NULL,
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
    [Attended] bit NULL,
    [Custom1] nvarchar(max) NULL,
    [Custom2] nvarchar(max) NULL,
    [Custom3] nvarchar(max) NULL,
    [Custom4] nvarchar(max) NULL,
    [Custom5] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL,
    [SurveyResponseID] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[Listing] (
    [descr] nvarchar(max) NULL,
    [ProfileID] nvarchar(max) NULL,
    [CategoryID] nvarchar(max) NULL,
    [SubCategoryID] nvarchar(max) NULL,
    [ShortDescr] nvarchar(max) NULL,
    [Active] bit NULL,
    [PrimaryListing] nvarchar(max) NULL,
    [Website] nvarchar(max) NULL,
    [Email] nvarchar(max) NULL,
    [DateExpires] datetime NULL,
    [Expires] bit NULL,
    [Keywords] nvarchar(max) NULL,
    [WebListing] nvarchar(max) NULL,
    [PrintListing] nvarchar(max) NULL,
    [Directions] nvarchar(max) NULL,
    [Address1] nvarchar(max) NULL,
    [Address2] nvarchar(max) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(max) NULL,
    [Zip] nvarchar(max) NULL,
    [ZipExt] nvarchar(max) NULL,
    [SoldBy] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [WebsiteRedirect] nvarchar(max) NULL,
    [BusinessLogo] nvarchar(max) NULL,
    [ListingPrefix] nvarchar(max) NULL,
    [DefaultAppearance] nvarchar(max) NULL,
    [ColorHighLightBox] nvarchar(max) NULL,
    [ColorFont] nvarchar(max) NULL,
    [ColorBorder] int NULL,
    [BorderSize] nvarchar(max) NULL,
    [FontStyle] nvarchar(max) NULL,
    [FontSize] nvarchar(max) NULL,
    [ShowMap] bit NULL,
    [ShowAddress] bit NULL,
    [ShowPhone] bit NULL,
    [ShowFax] bit NULL,
    [ShowBusDescr] bit NULL,
    [ShowWebsite] bit NULL,
    [ShowEmail] bit NULL,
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
    [OverrideProfileSettings] nvarchar(max) NULL,
    [OverrideSystemPreferences] nvarchar(max) NULL,
    [EntityID] nvarchar(max) NULL,
    [ListingTypeID] int NULL,
    [ProductsAndServices] nvarchar(max) NULL,
    [DetailsListingTypeID] int NULL,
    [RelatedProfileIdOverride] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[AffPro] (
    [profileid] int NULL,
    [affcode] nvarchar(254) NULL,
    [AffProID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Billing] (
    [profileid] nvarchar(max) NULL,
    [anchormonth] nvarchar(max) NULL,
    [anchorday] nvarchar(max) NULL,
    [itemnum] nvarchar(max) NULL,
    [revenueitem] nvarchar(max) NULL,
    [descr] nvarchar(max) NULL,
    [quantity] float NULL,
    [unitprice] float NULL,
    [baseprice] float NULL,
    [amountpercycle] float NULL,
    [yearlyamount] float NULL,
    [billingcycle] nvarchar(max) NULL,
    [datecreated] nvarchar(max) NULL,
    [datechanged] nvarchar(max) NULL,
    [changedby] nvarchar(max) NULL,
    [startingyear] nvarchar(max) NULL,
    [inactive] bit NULL,
    [BillingID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[WebServiceExternalUsers] (
    [Username] nvarchar(max) NULL,
    [PassKey] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[COM_CommunicationQueue] (
    [MessageID] int NULL,
    [ProfileID] int NULL,
    [ContactID] int NULL,
    [FaxNum] varchar(50) NULL,
    [Email] bit NULL,
    [Fax] bit NULL,
    [SendTO] varchar(255) NULL,
    [SendTODisplayName] varchar(255) NULL,
    [SendCC] varchar(255) NULL,
    [SendBCC] varchar(255) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] varchar(50) NULL
)
GO
CREATE TABLE [dbo].[COM_SentLog] (
    [EmailResponse] nvarchar(max) NULL,
    [FaxTransactionID] int NULL
)
GO
CREATE TABLE [dbo].[eCom_ItemAffCodes] (
    [ECOM_itemid] int NULL,
    [AffCode] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[Audit] (
    [TableName] nvarchar(max) NULL,
    [KeyValue] nvarchar(max) NULL,
    [KeyName] nvarchar(max) NULL,
    [AuditAction] datetime NULL,
    [AuditDate] datetime NULL,
    [UserNum] int NULL,
    [Notes] nvarchar(max) NULL,
    [ProfileHTID] int NULL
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
    [Posted] bit NULL,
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
CREATE TABLE [dbo].[CGIGoCast] (
    [ProfileId] nvarchar(max) NULL,
    [Disabled] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[EventFee] (
    [EventID] nvarchar(max) NULL,
    [FeeType] nvarchar(max) NULL,
    [FeeSubType] nvarchar(max) NULL,
    [IsFlat] bit NULL,
    [Amount] float NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [CreatedBy] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL,
    [Description] datetime NULL,
    [ItemNum] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[AddressType] (
    [AddressType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [BillingDefault] nvarchar(max) NULL,
    [MailingDefault] nvarchar(max) NULL,
    [Public] nvarchar(max) NULL,
    [AddressTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[InvoiceLineItemEventFee] (
    [InvoiceLineItemId] nvarchar(max) NULL,
    [EventFeeId] int NULL,
    [InvoiceLineItemEventFeeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AffCodeType] (
    [AffCodeType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [AssignedTo] int NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [AffCodeTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[PromoCode] (
    [Name] nvarchar(max) NULL,
    [Code] nvarchar(max) NULL,
    [DiscountType] int NULL,
    [Discount] float NULL,
    [MaxUses] int NULL,
    [StartsNow] bit NULL,
    [Expires] bit NULL,
    [StartDate] datetime NULL,
    [StartTime] nvarchar(max) NULL,
    [EndDate] datetime NULL,
    [EndTime] nvarchar(max) NULL,
    [PromoCodeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ProfileRelations] (
    [ProfileID] int NULL,
    [RelProfileID] int NULL,
    [RelationTypeID] int NULL,
    [InvRelationTypeID] int NULL,
    [RelationType] nvarchar(max) NULL,
    [InvRelationType] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [MainContact] bit NULL,
    [ReceivesCommunication] bit NULL,
    [Title] nvarchar(max) NULL,
    [BillingContact] bit NULL,
    [RoleID] nvarchar(max) NULL,
    [RelationID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdProfileAttributes] (
    [Status] nvarchar(max) NULL,
    [Hot] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [ProfileID] nvarchar(max) NULL,
    [AdProfileAttributesID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdCampaignOrderStatus] (
    [OrderStatusName] nvarchar(max) NULL,
    [OrderStatusDescr] nvarchar(max) NULL,
    [Orders] nvarchar(max) NULL,
    [Renewals] nvarchar(max) NULL,
    [Inactive] bit NULL,
    [SortOrder] nvarchar(max) NULL,
    [OrderStatusID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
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
    [AuthNet_ARB] bit NULL,
    [AuthNet_eCheck] bit NULL,
    [Beanstream_Username] nvarchar(max) NULL,
    [Beanstream_Password] nvarchar(max) NULL,
    [Beanstream_CAMerchantID] int NULL,
    [Beanstream_USMerchantID] int NULL,
    [Beanstream_ARBPasscode] nvarchar(max) NULL,
    [Beanstream_ReportingPasscode] nvarchar(max) NULL,
    [PayPoint_ApplicationID] nvarchar(max) NULL,
    [PayPoint_SecurityKey] nvarchar(max) NULL,
    [IsSandbox] bit NULL,
    [CardConnectMerchId] nvarchar(max) NULL,
    [CardConnectUsername] nvarchar(max) NULL,
    [CardConnectPassword] nvarchar(max) NULL,
    [CardConnectCoPilotUsername] nvarchar(max) NULL,
    [CardConnectCoPilotPassword] nvarchar(max) NULL,
    [CardConnectCoPilotClientId] nvarchar(max) NULL,
    [CardConnectCoPilotClientSecret] nvarchar(max) NULL,
    [CCGatewayID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdUnitType] (
    [AdUnitType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [Inactive] bit NULL,
    [AdUnitTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdCampaign] (
    [AgreementID] nvarchar(max) NULL,
    [ProfileID] nvarchar(max) NULL,
    [SalesID] nvarchar(max) NULL,
    [AdCampaignTypeID] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [Quota] float NULL,
    [Target] float NULL,
    [InitialInvestmentRecoup] float NULL,
    [Split_Client] float NULL,
    [Split_Seller] float NULL,
    [AssignedTo] nvarchar(max) NULL,
    [StartDate] nvarchar(max) NULL,
    [EndDate] nvarchar(max) NULL,
    [Closed] bit NULL,
    [WorkingWithProfileID] nvarchar(max) NULL,
    [Status] nvarchar(max) NULL,
    [AdAgreementYearID] nvarchar(max) NULL,
    [PhaseID] nvarchar(max) NULL,
    [AdCampaignID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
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
    [id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[VertAptAssoc_ProfileType_ManagementCompany] (
    [ProfileId] int NULL,
    [TotalUnitsInPortfolio] int NULL,
    [TotalUnitsInPortfolioOverridden] bit NULL,
    [VELVETIXId] nvarchar(max) NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ClassType] (
    [ClassType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [ClassTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Accounts] (
    [AccountNum] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [AccountingPackageID] nvarchar(max) NULL,
    [CheckbookID] int NULL,
    [ExternalAccountId] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ReportTag] (
    [Tag] nvarchar(max) NULL,
    [ReportTagID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Member] (
    [ProfileID] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[SalesOpportunityHistory] (
    [SalesID] nvarchar(max) NULL,
    [ProfileID] nvarchar(max) NULL,
    [WorkingWithProfileID] nvarchar(max) NULL,
    [ReferredByProfileID] nvarchar(max) NULL,
    [ItemNum] nvarchar(max) NULL,
    [Probability] nvarchar(max) NULL,
    [EsitmatedClose] nvarchar(max) NULL,
    [EstimatedAmount] float NULL,
    [Descr] nvarchar(max) NULL,
    [AssignedTo] nvarchar(max) NULL,
    [Closed] bit NULL,
    [ClosedDate] nvarchar(max) NULL,
    [Expired] bit NULL,
    [ExpireDate] nvarchar(max) NULL,
    [ActualAmount] float NULL,
    [Source] nvarchar(max) NULL,
    [Lost] bit NULL,
    [LostDate] nvarchar(max) NULL,
    [LostReason] nvarchar(max) NULL,
    [Started] bit NULL,
    [DateStarted] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [CreatedBy] nvarchar(max) NULL,
    [LastChangedBy] nvarchar(max) NULL,
    [LastChangeDate] nvarchar(max) NULL,
    [InitialPayment] float NULL,
    [ProposalDescr] nvarchar(max) NULL,
    [RenewalAmount] money NULL,
    [AgreementDescr] nvarchar(max) NULL,
    [PaymentTerms] nvarchar(max) NULL,
    [ProposalURL] nvarchar(max) NULL,
    [AgreementURL] nvarchar(max) NULL,
    [ProjectID] nvarchar(max) NULL,
    [DateInserted] datetime NULL,
    [ActualRenewalAmount] money NULL,
    [SalesHistoryID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ListingCategoryEntity] (
    [CategoryID] nvarchar(max) NULL,
    [EntityID] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[VertAptAssoc_OwnerStatusType] (
    [Name] nvarchar(max) NULL,
    [Description] datetime NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[PE_Pages] (
    [VirtualPath] nvarchar(max) NULL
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
CREATE TABLE [dbo].[CertificationActivity] (
    [ProfileCertificationTypeID] int NULL,
    [ProfileId] nvarchar(max) NULL,
    [ActivityType] nvarchar(max) NULL,
    [ActivityDate] nvarchar(max) NULL,
    [CECreditTypeID] int NULL,
    [CEUs] nvarchar(max) NULL,
    [CertificationActivitySourceID] int NULL,
    [EventAttendeeID] int NULL,
    [IRSProgramNumber] nvarchar(max) NULL,
    [CertificationActivityID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCom_ItemOptions] (
    [ItemID] int NULL,
    [ItemOptionTypeID] int NULL,
    [Title] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [AddToPrice] float NULL,
    [AddToShippingUnits] float NULL,
    [AddToShippingPrice] float NULL,
    [SortOrder] int NULL,
    [OptionID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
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
CREATE TABLE [dbo].[AccountingPackages] (
    [EntityID] nvarchar(max) NULL,
    [Name] nvarchar(max) NULL,
    [PackageType] nvarchar(max) NULL,
    [QB_ApplicationDirectory] nvarchar(max) NULL,
    [QB_CompanyFile] nvarchar(max) NULL,
    [MDGP_ConnectionString] nvarchar(max) NULL,
    [Intacct_CustomerID] nvarchar(max) NULL,
    [Intacct_UserID] nvarchar(max) NULL,
    [Intacct_Password] nvarchar(max) NULL,
    [QboToken] nvarchar(max) NULL,
    [QboTokenSecret] nvarchar(max) NULL,
    [AcquiredDate] nvarchar(max) NULL,
    [QboCompanyId] nvarchar(max) NULL,
    [UseQB] bit NULL,
    [UseMDGP] bit NULL,
    [AccountingPackageID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ContactType] (
    [Descr] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [ContactType] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[TaskType] (
    [Descr] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [FontColor] nvarchar(max) NULL,
    [BackColor] nvarchar(max) NULL,
    [CostCenterID] int NULL,
    [Inactive] bit NULL,
    [TaskType] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CapWiz_ProfileOfficials] (
    [officialId] nvarchar(max) NULL,
    [ProfileID] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[VertAptAssoc_HousingType] (
    [Name] nvarchar(max) NULL,
    [Description] nvarchar(max) NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[SubDepartment] (
    [DepartmentID] int NULL,
    [SubDepartment] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [SubDepartmentID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[WebMenu] (
    [ParentMenuID] int NULL,
    [MenuText] nvarchar(max) NULL,
    [ImageURL] nvarchar(max) NULL,
    [NavigateURL] nvarchar(max) NULL,
    [PopOutImageURL] nvarchar(max) NULL,
    [SeperatorImageURL] nvarchar(max) NULL,
    [Hide] bit NULL,
    [AutoCreateSubMenusFromContentTypeID] int NULL,
    [SortIndex] nvarchar(max) NULL,
    [NavigateURLTarget] nvarchar(max) NULL,
    [ActualURL] nvarchar(max) NULL,
    [Domain] nvarchar(max) NULL,
    [ExternalLink] nvarchar(max) NULL,
    [AdvancedCMS] nvarchar(max) NULL,
    [VirtualPath] nvarchar(max) NULL,
    [EntityID] nvarchar(max) NULL,
    [PageID] int NULL,
    [MasterPageThemeName] nvarchar(max) NULL,
    [MasterPageLayoutName] nvarchar(max) NULL,
    [MasterPageCustomName] nvarchar(max) NULL,
    [ContentID] nvarchar(max) NULL,
    [MenuID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCom_Items] (
    [Inactive] bit NULL,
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
    [SalesTax] bit NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [RestrictForMembersOnly] bit NULL,
    [RestrictForAffiliations] bit NULL,
    [Expires] bit NULL,
    [StartDate] datetime NULL,
    [EndDate] datetime NULL,
    [ShowAsTeaserIfRestricted] bit NULL,
    [TeaserMessage] nvarchar(max) NULL,
    [RestrictedMessage] nvarchar(max) NULL,
    [ItemNum] int NULL,
    [ItemNum_SalesTax] int NULL,
    [ShippingAllowDownload] bit NULL,
    [ContentID] int NULL,
    [DownloadAccessDays] int NULL,
    [Keywords] nvarchar(max) NULL,
    [LimitedInventory] bit NULL,
    [ItemID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ProfilePhone] (
    [ProfileID] int NULL,
    [Phone] nvarchar(max) NULL,
    [PhoneType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [ProfilePhoneID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[VertAptAssoc_PropertyType] (
    [Name] nvarchar(max) NULL,
    [Description] datetime NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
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
CREATE TABLE [dbo].[VertAptAssoc_HousingCategoryType] (
    [Name] nvarchar(max) NULL,
    [Description] nvarchar(max) NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdCampaignOrderDetails] (
    [OrderID] int NULL,
    [Descr] nvarchar(max) NULL,
    [ItemNum] nvarchar(max) NULL,
    [Category] nvarchar(max) NULL,
    [Quantity] float NULL,
    [Rate] money NULL,
    [LineItemID] nvarchar(max) NULL,
    [AdCampaignItemID] int NULL,
    [ServicePeriod_StartPeriod] nvarchar(max) NULL,
    [ServicePeriod_EndPeriod] nvarchar(max) NULL,
    [BillingCycle] nvarchar(max) NULL,
    [BannerID] nvarchar(max) NULL,
    [ListingID] nvarchar(max) NULL,
    [Completed] bit NULL,
    [CompletedBy] nvarchar(max) NULL,
    [DateCompleted] nvarchar(max) NULL,
    [BillingID] nvarchar(max) NULL,
    [URL] nvarchar(max) NULL,
    [Comp] bit NULL,
    [CompReason] datetime NULL,
    [Override_AmountInvoiced] nvarchar(max) NULL,
    [Override_AmountPaid] int NULL,
    [Cancelled] nvarchar(max) NULL,
    [DateCancelled] datetime NULL,
    [AdUnitTypeID] int NULL,
    [OrderPackageID] int NULL,
    [OrderDetailID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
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
CREATE TABLE [dbo].[CE_CreditType] (
    [CECreditType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [AccreditationCycleMonths] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL,
    [CECreditTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[PE_LayoutContainers] (
    [PageID] int NULL,
    [LayoutContainerName] nvarchar(max) NULL,
    [LayoutContainerDescription] datetime NULL,
    [LayoutDirectory] nvarchar(max) NULL,
    [LayoutFileName] nvarchar(max) NULL,
    [LayoutDescription] datetime NULL,
    [LayoutDisplayName] nvarchar(max) NULL,
    [Pending] nvarchar(max) NULL,
    [Approved] bit NULL,
    [PendingBy] nvarchar(max) NULL,
    [ApprovedBy] bit NULL,
    [ChangedBy] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [DateApproved] datetime NULL
)
GO
CREATE TABLE [dbo].[CapWiz_Messages] (
    [ProfileID] nvarchar(max) NULL,
    [capwiz_id] int NULL,
    [date_sent] datetime NULL,
    [event_id] int NULL,
    [subject] nvarchar(max) NULL,
    [delivery_status] nvarchar(max) NULL,
    [message_id] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[OrderDetailLineItemMapping] (
    [OrderDetailsID] int NULL,
    [LineItemID] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ProfileNotes] (
    [notes] nvarchar(max) NULL,
    [ProfileID] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[WebSettings] (
    [SettingsType] nvarchar(max) NULL,
    [DIR_HighlightBoxColor] nvarchar(max) NULL,
    [DIR_Format] nvarchar(max) NULL,
    [DIR_MessageFont] nvarchar(max) NULL,
    [DIR_IRReportCode] nvarchar(max) NULL,
    [DIR_GenericAdBanner] nvarchar(max) NULL,
    [DIR_Border] int NULL,
    [DIR_EmailFooter] nvarchar(max) NULL,
    [DIR_MessagFontSize] nvarchar(max) NULL,
    [DIR_ShowURL] nvarchar(max) NULL,
    [DIR_ShowMessage] nvarchar(max) NULL,
    [DIR_ShowEmail] nvarchar(max) NULL,
    [DIR_ShowFax] nvarchar(max) NULL,
    [DIR_ShowAllRep] nvarchar(max) NULL,
    [DIR_ShowRepPersonalEmail] nvarchar(max) NULL,
    [DIR_ShowMapLink] nvarchar(max) NULL,
    [DIR_ShowMemberSince] nvarchar(max) NULL,
    [DIR_ShowNewMemIconDays] nvarchar(max) NULL,
    [DIR_RotateMembers] nvarchar(max) NULL,
    [DIR_ShowPhone] nvarchar(max) NULL,
    [DIR_ShowPhone2] nvarchar(max) NULL,
    [DIR_ShowAllCategories] nvarchar(max) NULL,
    [DIR_ShowMainRepOnly] nvarchar(max) NULL,
    [DIR_HyperlinkMainRepEmail] nvarchar(max) NULL,
    [DIR_NewForDays] nvarchar(max) NULL,
    [DIR_NewIconURL] nvarchar(max) NULL,
    [DIR_NewIconImageName] nvarchar(max) NULL,
    [DIR_EmailImage] nvarchar(max) NULL,
    [DIR_MemberWebSiteTarget] nvarchar(max) NULL,
    [DIR_MapImage] nvarchar(max) NULL,
    [DIR_MapFormat] nvarchar(max) NULL,
    [DIR_MapFormatLegacyCode] nvarchar(max) NULL,
    [DIR_MinReferralsForReport] nvarchar(max) NULL,
    [DIR_DefaultReferralReportDays] nvarchar(max) NULL,
    [DIR_EmailForm] nvarchar(max) NULL,
    [DIR_IncludeListingDescrInSearch] nvarchar(max) NULL,
    [DIR_AllowAnyActiveListingInDirectory] nvarchar(max) NULL,
    [DIR_IncludeBusinessListingInCategoryKeywordSearch] nvarchar(max) NULL,
    [MO_AdminEmail] nvarchar(max) NULL,
    [MO_AdminPhone] nvarchar(max) NULL,
    [MO_InfoURL] nvarchar(max) NULL,
    [MO_PaymentNotifyEmail] nvarchar(max) NULL,
    [MO_LogoURLGoodMembers] nvarchar(max) NULL,
    [MO_LogoURLBadMembers] nvarchar(max) NULL,
    [MO_KeepLoginCookieDays] nvarchar(max) NULL,
    [MO_EnableWhosWho] nvarchar(max) NULL,
    [MO_EnableMOCalendar] nvarchar(max) NULL,
    [MO_EnableNews] nvarchar(max) NULL,
    [MO_AllowProfileUpdate] datetime NULL,
    [MO_AllowCouponUpdate] datetime NULL,
    [MO_AllowDuesPayOnline] nvarchar(max) NULL,
    [MO_PortalMessage] nvarchar(max) NULL,
    [CPN_ModuleName] nvarchar(max) NULL,
    [CPN_AdminEmail] nvarchar(max) NULL,
    [CPN_AdminPhone] nvarchar(max) NULL,
    [CPN_InfoURL] nvarchar(max) NULL,
    [CPN_ApprovalRequired] nvarchar(max) NULL,
    [CPN_Icon] datetime NULL,
    [CPN_ShowCategory] nvarchar(max) NULL,
    [COMCAL_AdminEmail] nvarchar(max) NULL,
    [COMCAL_AdminPhone] nvarchar(max) NULL,
    [COMCAL_InfoURL] nvarchar(max) NULL,
    [COMCAL_AllowEventCategorySelect] nvarchar(max) NULL,
    [COMCAL_AllowEventSponsorSelect] nvarchar(max) NULL,
    [COMCAL_AllowUsersToAcceptReg] nvarchar(max) NULL,
    [COMCAL_AllowUsersToSetRelLink] nvarchar(max) NULL,
    [COMCAL_SendUserEventApprovalEmail] nvarchar(max) NULL,
    [COMCAL_NotifyCalAdminOnSubmit] nvarchar(max) NULL,
    [COMCAL_SubmitLoginsForApproval] nvarchar(max) NULL,
    [ECOM_AdminEmail] nvarchar(max) NULL,
    [ECOM_AdminPhone] nvarchar(max) NULL,
    [ECOM_InfoURL] nvarchar(max) NULL,
    [ECOM_Password] nvarchar(max) NULL,
    [ECOM_CCEmail] nvarchar(max) NULL,
    [ECOM_AllowMemberPricing] nvarchar(max) NULL,
    [ECOM_AllowChangeQuantity] int NULL,
    [ECOM_AllowCanadaShipping] nvarchar(max) NULL,
    [ECOM_AllowUSMBShipping] nvarchar(max) NULL,
    [ECOM_AcceptVisa] nvarchar(max) NULL,
    [ECOM_AcceptMastercard] nvarchar(max) NULL,
    [ECOM_AcceptAmex] nvarchar(max) NULL,
    [ECOM_AcceptJapaneseCC] nvarchar(max) NULL,
    [ECOM_AcceptDiscover] nvarchar(max) NULL,
    [ECOM_StartOrderNumber] nvarchar(max) NULL,
    [ECOM_SalesTax] money NULL,
    [ECOM_DisplayFormat] nvarchar(max) NULL,
    [ECOM_TPNClientCode] nvarchar(max) NULL,
    [BC_AdminEmail] nvarchar(max) NULL,
    [BC_AdminPhone] nvarchar(max) NULL,
    [BC_InfoURL] nvarchar(max) NULL,
    [BC_ModuleName] nvarchar(max) NULL,
    [BC_RequireApprovalOnSubmit] nvarchar(max) NULL,
    [BC_RequireApprovalOnAllResponses] nvarchar(max) NULL,
    [BC_AllowDocUpload] nvarchar(max) NULL,
    [BC_CategoryFreeForm] nvarchar(max) NULL,
    [BC_URL] nvarchar(max) NULL,
    [EMAIL_UnsubscribeEmail] nvarchar(max) NULL,
    [FD_EmailMessage] nvarchar(max) NULL,
    [FD_MemberEmailMessage] nvarchar(max) NULL,
    [BANNER_EnableRandomRotate] nvarchar(max) NULL,
    [DIR_ShowActualURL] nvarchar(max) NULL,
    [ECOM_EnableGlobalSH] nvarchar(max) NULL,
    [ECOM_GlobalSHFormula] nvarchar(max) NULL,
    [ECOM_GlobalSHItemNum] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCom_ItemTypeItemTypeCustomField] (
    [ItemTypeCustomFieldID] int NULL,
    [ECOM_ItemTypeID] int NULL,
    [DisplayOrder] int NULL,
    [ItemTypeItemTypeCustomFieldID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[VertAptAssoc_PropertyClassType] (
    [Name] nvarchar(max) NULL,
    [Description] datetime NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[GridState] (
    [UserNum] int NULL,
    [FormName] nvarchar(max) NULL,
    [GridName] nvarchar(max) NULL,
    [FieldName] nvarchar(max) NULL,
    [VisibleIndex] nvarchar(max) NULL,
    [Height] nvarchar(max) NULL,
    [Width] nvarchar(max) NULL,
    [SortColumn] nvarchar(max) NULL,
    [SortDirection] datetime NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[VertAptAssoc_LocationClassType] (
    [Name] nvarchar(max) NULL,
    [Description] nvarchar(max) NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CapWiz_Actions] (
    [ProfileID] nvarchar(max) NULL,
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
CREATE TABLE [dbo].[eCom_ItemShippingTypes] (
    [ItemID] nvarchar(max) NULL,
    [ShippingTypeID] nvarchar(max) NULL,
    [ShippingUnits] float NULL,
    [ShippingUnitLabel] nvarchar(max) NULL,
    [FixedAmount] money NULL,
    [VariableAmount] money NULL,
    [Formula] nvarchar(max) NULL,
    [ItemShippingTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCom_ItemCategory] (
    [ItemID] nvarchar(max) NULL,
    [CategoryID] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[EmailAddressType] (
    [Name] nvarchar(max) NULL,
    [Description] datetime NULL,
    [EmailAddressTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[RevenueGroup] (
    [RevenueGroup] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [RevenueGroupID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ConversionDetails] (
    [ConversionHeaderID] int NULL,
    [Message] nvarchar(max) NULL,
    [DateTimeStamp] datetime NULL,
    [ConversionDetailID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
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
    [IsCCAddress] bit NULL,
    [CC_TransactionID] int NULL,
    [IsRefund] bit NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdProfileMapping] (
    [CorpProfileID] int NULL,
    [ClientProfileID] int NULL,
    [ChamberProfileID] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCom_ItemTypeCustomField] (
    [Name] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DataType] nvarchar(max) NULL,
    [Searchable] bit NULL,
    [ShowOnListPages] bit NULL,
    [ShowOnDetailPage] bit NULL,
    [ItemTypeCustomFieldID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[UnappliedPayments] (
    [InvoiceNumber] nvarchar(max) NULL,
    [ProfileID] nvarchar(max) NULL,
    [AppliedToPaymentID] nvarchar(max) NULL,
    [PaymentDate] nvarchar(max) NULL,
    [ApplyDate] nvarchar(max) NULL,
    [PaymentTypeID] nvarchar(max) NULL,
    [PaymentType] nvarchar(max) NULL,
    [Amount] float NULL,
    [Refno] nvarchar(max) NULL,
    [CheckNum] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL,
    [Posted] bit NULL,
    [DatePosted] nvarchar(max) NULL,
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
    [CC_Pin] nvarchar(max) NULL,
    [CC_PhoneNum] nvarchar(max) NULL,
    [PostedBy] nvarchar(max) NULL,
    [UnappliedPaymentID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[WebContent] (
    [ContentTitle] nvarchar(max) NULL,
    [ContentDescr] nvarchar(max) NULL,
    [ContentFormat] nvarchar(max) NULL,
    [FileType] nvarchar(max) NULL,
    [ContentTypeID] int NULL,
    [ContentFile] nvarchar(max) NULL,
    [HTML] nvarchar(max) NULL,
    [ReferralType] nvarchar(max) NULL,
    [ProfileID] int NULL,
    [Expires] bit NULL,
    [DateExpires] datetime NULL,
    [Approved] bit NULL,
    [ApprovedBy] int NULL,
    [ApprovedDate] datetime NULL,
    [RestrictForMembersOnly] bit NULL,
    [RestrictForAffiliations] bit NULL,
    [MenuText] nvarchar(max) NULL,
    [MetaKeywords] nvarchar(max) NULL,
    [MetaDescription] nvarchar(max) NULL,
    [PageTitle] nvarchar(max) NULL,
    [ContentDate] datetime NULL,
    [ChangedBy] nvarchar(max) NULL,
    [DateCreated] datetime NULL,
    [DateChanged] datetime NULL,
    [RestrictedMessage] nvarchar(max) NULL,
    [ShowRestrictedAsTeaser] bit NULL,
    [ReportDirectExport] bit NULL,
    [ReportDirectExportType] nvarchar(max) NULL,
    [NotifyEmail] nvarchar(max) NULL,
    [Internal] bit NULL,
    [StartDate] datetime NULL,
    [SQL] nvarchar(max) NULL,
    [SQLDirectExportType] nvarchar(max) NULL,
    [RoleID] int NULL,
    [ContentID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Jobs_ReportParamValues] (
    [JobID] int NULL,
    [ParameterName] nvarchar(max) NULL,
    [ParameterType] nvarchar(max) NULL,
    [DiscreteOrRangeType] nvarchar(max) NULL,
    [ParameterValueDiscrete] nvarchar(max) NULL,
    [ParameterValueRangeStart] nvarchar(max) NULL,
    [ParameterValueRangeEnd] nvarchar(max) NULL,
    [AnchorDate] datetime NULL,
    [UseRelativeDates] datetime NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CheckBooks] (
    [CheckbookName] nvarchar(max) NULL,
    [BankID] int NULL,
    [BankAccountNumber] nvarchar(max) NULL,
    [MDGPCheckbookID] nvarchar(max) NULL,
    [CheckbookID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ConversionHeader] (
    [StartDate] datetime NULL,
    [EndDate] datetime NULL,
    [TotalSize] int NULL,
    [CustomerID] int NULL,
    [ConversionType] nvarchar(max) NULL,
    [Username] nvarchar(max) NULL,
    [TargetDatabase] nvarchar(max) NULL,
    [ConversionHeaderID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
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
    [Active] bit NULL,
    [SocialMediaID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCom_ItemOptionTypes] (
    [Title] nvarchar(max) NULL,
    [ItemID] int NULL,
    [OptionTypeID] int NULL,
    [SortOrder] int NULL,
    [Required] bit NULL,
    [ItemOptionTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[InformzListsAffCodes] (
    [AffCode] nvarchar(max) NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCom_ItemInventory] (
    [ItemID] nvarchar(max) NULL,
    [Quantity] float NULL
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
    [OKToShare] bit NULL,
    [MembersOnly] bit NULL,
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
CREATE TABLE [dbo].[UserData] (
    [ComputerName] nvarchar(max) NULL,
    [ComputerUsername] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [WCVersionCurrent] nvarchar(max) NULL,
    [WCVersionNew] nvarchar(max) NULL,
    [DaysUntilAbsoluteUpdate] datetime NULL,
    [SelectedUpdateNow] datetime NULL,
    [SelectedUpdateLater] datetime NULL,
    [ReceivedMustUpdateNotice] datetime NULL,
    [UserDataID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[VertAptAssoc_ProfileType_Individual] (
    [ProfileID] nvarchar(max) NULL,
    [NickName] nvarchar(max) NULL,
    [DateEnteredIndustry] datetime NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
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
CREATE TABLE [dbo].[eCom_Cart] (
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [ProfileId] nvarchar(max) NULL,
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[eCom_ItemShippingOption] (
    [ItemID] nvarchar(max) NULL,
    [ShippingTypeID] nvarchar(max) NULL,
    [ShippingUnits] float NULL,
    [ShippingAmount] float NULL,
    [ItemShippingID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[JobListing] (
    [ProfileID] nvarchar(max) NULL,
    [EntityID] nvarchar(max) NULL,
    [PositionTitle] nvarchar(max) NULL,
    [NumberOfOpenings] nvarchar(max) NULL,
    [PositionType] nvarchar(max) NULL,
    [Category] nvarchar(max) NULL,
    [CategoryID] nvarchar(max) NULL,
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
    [InvoiceNum] nvarchar(max) NULL,
    [HideEmployer] bit NULL,
    [Active] bit NULL,
    [ChangedBy] nvarchar(max) NULL,
    [ChangedDate] datetime NULL,
    [RelatedProfileIdOverride] nvarchar(max) NULL,
    [JobListingID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdtempContacts] (
    [Notes] nvarchar(max) NULL,
    [ClientProfileID] int NULL,
    [ChamberProfileID] int NULL,
    [UserNum] int NULL,
    [ContactDate] datetime NULL,
    [Status] nvarchar(max) NULL,
    [Hot] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[MemberActivityType] (
    [ActivityTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ActivityType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [AddCode] nvarchar(max) NULL,
    [DropCode] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[AdjustmentType] (
    [AdjustmentType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [GLAccountNum] nvarchar(max) NULL,
    [NormalBalance] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [DebitAccount] nvarchar(max) NULL,
    [CreditAccount] nvarchar(max) NULL,
    [CashBasis] bit NULL,
    [AccountingPackageID] nvarchar(max) NULL,
    [ReversingEntry] nvarchar(max) NULL,
    [AdjustmentTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[PaymentSource] (
    [PaymentSource] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[PledgeCampaignType] (
    [PledgeCampaignType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[Pledge] (
    [PledgeCampaignID] int NULL,
    [ProfileID] nvarchar(max) NULL,
    [StartDate] nvarchar(max) NULL,
    [EndDate] nvarchar(max) NULL,
    [PledgeLevel] nvarchar(max) NULL,
    [AssignedTo] nvarchar(max) NULL,
    [PledgeTotal] money NULL,
    [PledgeYears] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [ItemNum] nvarchar(max) NULL,
    [BillingCycle] nvarchar(max) NULL,
    [Custom1] nvarchar(max) NULL,
    [Custom2] nvarchar(max) NULL,
    [Custom3] nvarchar(max) NULL,
    [Custom4] nvarchar(max) NULL,
    [Custom5] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[RoleSecurity] (
    [UserRoleID] int NULL,
    [AccessType] nvarchar(max) NULL,
    [SecurityElement] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[MemberSource] (
    [MemberSource] nvarchar(max) NULL,
    [MemberSourceDescr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[AdAgreementClass] (
    [Class] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[COM_MessageAttachement] (
    [MessageID] nvarchar(max) NULL,
    [AttachementPath] nvarchar(max) NULL,
    [FileName] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL,
    [ContentID] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[WebContentReportParameters] (
    [ContentID] nvarchar(max) NULL,
    [ParameterName] nvarchar(max) NULL,
    [ParameterValues] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[AdAgreementType] (
    [AgreementType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[WebContentType] (
    [ContentType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [ContentTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[capWiz_Profiles] (
    [ProfileID] nvarchar(max) NULL,
    [capwiz_id] int NULL,
    [subscription_status] nvarchar(max) NULL,
    [federal_district] nvarchar(max) NULL,
    [state_district_upper] nvarchar(max) NULL,
    [state_district_lower] nvarchar(max) NULL,
    [last_update] datetime NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Transactions] (
    [ApplyDate] nvarchar(max) NULL,
    [EntryDate] nvarchar(max) NULL,
    [DatePosted] nvarchar(max) NULL,
    [Account] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [LineItemID] nvarchar(max) NULL,
    [PaymentID] nvarchar(max) NULL,
    [PaymentHeaderID] nvarchar(max) NULL,
    [AdjustmentID] nvarchar(max) NULL,
    [UnappliedPaymentID] nvarchar(max) NULL,
    [OriginalTranCode] nvarchar(max) NULL,
    [Batch_Posting] nvarchar(max) NULL,
    [DebitAmount] float NULL,
    [CreditAmount] float NULL,
    [AccountingPackageID] nvarchar(max) NULL,
    [DefRevRecog] nvarchar(max) NULL,
    [TransactionID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[PledgeLevel] (
    [PledgeLevel] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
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
    [IsCCAddress] bit NULL,
    [CC_TransactionID] int NULL
)
GO
CREATE TABLE [dbo].[AssociationInfo] (
    [OrgName] nvarchar(max) NULL,
    [Address1] nvarchar(max) NULL,
    [Address2] nvarchar(max) NULL,
    [City] nvarchar(max) NULL,
    [State] nvarchar(max) NULL,
    [Zip] nvarchar(max) NULL,
    [ZipExt] nvarchar(max) NULL,
    [LogoPath] nvarchar(max) NULL,
    [Mission] datetime NULL,
    [PayPalEmail] nvarchar(max) NULL,
    [Phone] nvarchar(max) NULL,
    [County] nvarchar(max) NULL,
    [Email] nvarchar(max) NULL,
    [Fax] nvarchar(max) NULL,
    [TPNCode] nvarchar(max) NULL,
    [Website] nvarchar(max) NULL,
    [ReportLogoPath] nvarchar(max) NULL,
    [Country] nvarchar(max) NULL,
    [AreasServed] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[EntityRelation] (
    [EntityID] nvarchar(max) NULL,
    [ProfileID] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[WebContentDataExportParameters] (
    [ContentID] nvarchar(max) NULL,
    [ParameterName] nvarchar(max) NULL,
    [ParameterDescr] nvarchar(max) NULL,
    [DataType] nvarchar(max) NULL,
    [PickListItems] nvarchar(max) NULL,
    [PickListSQL] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[VirtualURLs] (
    [VirtualPath] nvarchar(max) NULL,
    [ActualPath] nvarchar(max) NULL,
    [EntityID] nvarchar(max) NULL,
    [Issue301Redirect] bit NULL,
    [StandardVirtualURL] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[UsersLoggedIn] (
    [UserName] nvarchar(max) NULL,
    [UserNum] int NULL,
    [LoggedInAt] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[CapWiz_ProfileReps] (
    [ProfileID] nvarchar(max) NULL,
    [capwiz_id] int NULL,
    [title] nvarchar(max) NULL,
    [first_name] nvarchar(max) NULL,
    [last_name] nvarchar(max) NULL,
    [party] nvarchar(max) NULL,
    [office] nvarchar(max) NULL,
    [district] nvarchar(max) NULL,
    [url] nvarchar(max) NULL,
    [full_description] datetime NULL,
    [seat_id] int NULL,
    [RepType] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[WebContentAffCodes] (
    [ContentID] nvarchar(max) NULL,
    [AffCode] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[ProjectStatus] (
    [ProjectStatus] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[URLType] (
    [URLType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DefaultLogoType] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[ListingType] (
    [ListingType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL,
    [CssClass_Listing] nvarchar(max) NULL,
    [CssClass_Detail] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[PROFILECUSTOMFIELDS] (
    [CustomFieldID] int NULL,
    [ProfileID] nvarchar(max) NULL,
    [FieldValue] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ConversationHeader] (
    [ConversationDate] datetime NULL,
    [Subject] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [LicenseKey] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[ConversationDetails] (
    [ConversationID] int NULL,
    [Name] nvarchar(max) NULL,
    [Message] nvarchar(max) NULL,
    [MessageDate] datetime NULL
)
GO
CREATE TABLE [dbo].[Alerts] (
    [Descr] nvarchar(max) NULL,
    [IsOpen] bit NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[AlertAffCodes] (
    [AlertID] int NULL,
    [AffCode] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[EventTypes] (
    [EventType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [IsPublic] bit NULL
)
GO
CREATE TABLE [dbo].[ProjectType] (
    [ProjectType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[ArticleType] (
    [ArticleType] nvarchar(max) NULL,
    [ArticleTypeDescr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[ProjectTemplate] (
    [ProjectType] nvarchar(max) NULL,
    [ProjectTypeID] int NULL,
    [TaskType] nvarchar(max) NULL,
    [MustConfirm] nvarchar(max) NULL,
    [Priority] nvarchar(max) NULL,
    [DateDueDays] datetime NULL,
    [ReminderDateDays] datetime NULL,
    [Descr] nvarchar(max) NULL,
    [GlobalTask] nvarchar(max) NULL,
    [IsPublic] bit NULL,
    [AssignedTo] nvarchar(max) NULL,
    [AssignedBy] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [Hours] nvarchar(max) NULL,
    [HoursProjected] nvarchar(max) NULL,
    [Budget] nvarchar(max) NULL,
    [Actual] nvarchar(max) NULL,
    [MileStone] nvarchar(max) NULL,
    [ParentTaskTemplateID] int NULL,
    [DaysDueFromParentTaskClosed] nvarchar(max) NULL,
    [NotifyEmail] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[AdUnitTypeAvailability] (
    [AgreementID] nvarchar(max) NULL,
    [AdUnitTypeID] int NULL
)
GO
CREATE TABLE [dbo].[ProfileAddress] (
    [address1] nvarchar(max) NULL,
    [address2] nvarchar(max) NULL,
    [city] nvarchar(max) NULL,
    [state] nvarchar(max) NULL,
    [zip] nvarchar(max) NULL,
    [zipext] nvarchar(max) NULL,
    [ProfileID] nvarchar(max) NULL,
    [AddressTypeID] int NULL,
    [AddressType] nvarchar(max) NULL,
    [County] nvarchar(max) NULL,
    [Country] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[eCom_Categories] (
    [ECOM_Category] nvarchar(max) NULL,
    [ECOM_Desc] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [ECOM_CategoryID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[SalesOpportunityLostReason] (
    [LostReason] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[CostCenter] (
    [Title] nvarchar(max) NULL,
    [AssignedTo] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[MemberReferrals] (
    [ProfileID] nvarchar(max) NULL,
    [ReferralType] nvarchar(max) NULL,
    [Username] nvarchar(max) NULL,
    [ReferralDate] nvarchar(max) NULL,
    [ReferralNotes] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[ReferralType] (
    [ReferralType] nvarchar(max) NULL,
    [ReferralTypeDescr] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[CUSTOMFIELDS] (
    [Name] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [DisplayType] nvarchar(max) NULL,
    [DataType] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[ProfileWidgets] (
    [WidgetTypeID] nvarchar(max) NULL,
    [ProfileID] nvarchar(max) NULL,
    [Name] nvarchar(max) NULL,
    [HTML] bit NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[AdAgreementYear] (
    [AgreementID] nvarchar(max) NULL,
    [Year] int NULL,
    [Quota] float NULL,
    [Target] float NULL,
    [Recoup] nvarchar(max) NULL,
    [Split_Client] float NULL,
    [Split_Seller] float NULL,
    [Breakeven] nvarchar(max) NULL,
    [StartDate] nvarchar(max) NULL,
    [EndDate] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[AdCampaignAgreement] (
    [ProfileID] nvarchar(max) NULL,
    [SalesID] nvarchar(max) NULL,
    [AgreementTypeID] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [Notes] nvarchar(max) NULL,
    [Quota] float NULL,
    [Target] float NULL,
    [InitialInvestmentRecoup] float NULL,
    [Split_Client] float NULL,
    [Split_Seller] float NULL,
    [AssignedTo] nvarchar(max) NULL,
    [StartDate] nvarchar(max) NULL,
    [EndDate] nvarchar(max) NULL,
    [Closed] bit NULL,
    [WorkingWithProfileID] nvarchar(max) NULL,
    [ContractDate] nvarchar(max) NULL,
    [ProjectID] nvarchar(max) NULL,
    [InvoiceMethod] nvarchar(max) NULL,
    [ClassID] nvarchar(max) NULL,
    [StatusID] nvarchar(max) NULL,
    [AdQuantityPerUnitType] nvarchar(max) NULL,
    [AgreementID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[DashboardReports] (
    [UserNum] int NULL,
    [TabName] nvarchar(max) NULL,
    [TabPosition] datetime NULL,
    [ReportPath] nvarchar(max) NULL,
    [IsWebPage] bit NULL,
    [PassuserNum] int NULL,
    [OpenInBrowser] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[NewsArticles] (
    [ShortDescr] nvarchar(max) NULL,
    [ArticleDate] datetime NULL,
    [ArticleType] nvarchar(max) NULL,
    [LongDescr] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [StartDate] nvarchar(max) NULL,
    [EndDate] nvarchar(max) NULL,
    [Headline] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[AnnonymousWebInterestType] (
    [InterestType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[MemberDirectoryDescr] (
    [DirectoryDescr] nvarchar(max) NULL,
    [ProfileID] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[MemberGenBusInfo] (
    [GenBusInfo] nvarchar(max) NULL,
    [ProfileID] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[MemberProductsAndServices] (
    [ProductsAndServices] nvarchar(max) NULL,
    [ProfileID] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[MemberBusLocation] (
    [BusLocation] datetime NULL,
    [ProfileID] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[MemberBusDirections] (
    [BusDirections] nvarchar(max) NULL,
    [ProfileID] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[MemberGuaranteePolicy] (
    [GuaranteePolicy] nvarchar(max) NULL,
    [ProfileID] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[MemberPaymentAccepted] (
    [PaymentAccepted] nvarchar(max) NULL,
    [ProfileID] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[EntityType] (
    [EntityType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[Batch] (
    [BatchNum] int NULL,
    [BatchYear] int NULL
)
GO
CREATE TABLE [dbo].[CUSTOMFIELDVALUES] (
    [CustomFieldID] int NULL,
    [FieldValue] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[EventPrice] (
    [EventID] nvarchar(max) NULL,
    [ItemNum] nvarchar(max) NULL,
    [UnitPrice] float NULL,
    [BasePrice] float NULL,
    [FlatFee] float NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [AttendeesForItem] nvarchar(max) NULL,
    [Taxable] bit NULL,
    [IsPublic] bit NULL,
    [IsSponsorship] bit NULL,
    [MaxItemsAvail] nvarchar(max) NULL,
    [InvoiceDateDue] nvarchar(max) NULL,
    [MembersOnly] bit NULL,
    [RestrictForAffiliations] bit NULL,
    [Expires] bit NULL,
    [StartDate] nvarchar(max) NULL,
    [EndDate] nvarchar(max) NULL,
    [ShowAsTeaserIfRestricted] bit NULL,
    [TeaserMessage] nvarchar(max) NULL,
    [RestrictedMessage] nvarchar(max) NULL,
    [EventPriceID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EventPriceAffCodes] (
    [EventPriceID] nvarchar(max) NULL,
    [AffCode] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[EventPriceType] (
    [EventPriceType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[RevenueItemTaxItems] (
    [ItemNum] nvarchar(max) NULL,
    [TaxItemNum] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[BenefitType] (
    [Name] nvarchar(max) NULL,
    [Value] nvarchar(max) NULL,
    [IsEventBenefit] bit NULL
)
GO
CREATE TABLE [dbo].[SalesOpportunitySource] (
    [Source] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[SalesOpportunityProbability] (
    [Probability] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[WebContentAnnonymousWebInterestTypes] (
    [ContentID] nvarchar(max) NULL,
    [InterestTypeID] int NULL
)
GO
CREATE TABLE [dbo].[Survey] (
    [Title] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [IsOpen] bit NULL,
    [StartDate] nvarchar(max) NULL,
    [EndDate] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [SurveyID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[SurveyQuestions] (
    [SurveyID] nvarchar(max) NULL,
    [Question] nvarchar(max) NULL,
    [AnswerUI] nvarchar(max) NULL,
    [AnswerOrder] int NULL
)
GO
CREATE TABLE [dbo].[SurveyQuestionPickList] (
    [SurveyID] nvarchar(max) NULL,
    [QuestionID] nvarchar(max) NULL,
    [Sequence] int NULL,
    [Response] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[SurveyAnswers] (
    [SurveyID] nvarchar(max) NULL,
    [QuestionID] nvarchar(max) NULL,
    [ProfileID] nvarchar(max) NULL,
    [Answer] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [ResponseID] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[UserRoleQuickTasks] (
    [Role] nvarchar(max) NULL,
    [QuickTask] nvarchar(max) NULL,
    [UserRoleID] int NULL
)
GO
CREATE TABLE [dbo].[EntityDomains] (
    [EntityID] nvarchar(max) NULL,
    [Domain] nvarchar(max) NULL,
    [PathFromRootToEntityPagesFolder] nvarchar(max) NULL,
    [DomainTypeID] int NULL,
    [RedirectToDomain] nvarchar(max) NULL,
    [AdvancedCMS] nvarchar(max) NULL,
    [SettingBatch] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[MemberType] (
    [MemberType] nvarchar(max) NULL,
    [MemberTypeDescr] nvarchar(max) NULL,
    [MemberIconBlue] nvarchar(max) NULL,
    [MemberIconGreen] nvarchar(max) NULL,
    [MemberIconPurple] nvarchar(max) NULL,
    [MemberIconYellow] nvarchar(max) NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[HTMLTemplates] (
    [HTMLTemplateTypeID] int NULL,
    [HTML] bit NULL,
    [Title] nvarchar(max) NULL,
    [Usernum] int NULL
)
GO
CREATE TABLE [dbo].[RevenueItemsOptional] (
    [ID] nvarchar(max) NULL,
    [ItemNum] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [FlatAmount] float NULL,
    [PercentOfLineItemAmount] float NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [ChangedBy] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[EventSponsors] (
    [ProfileID] nvarchar(max) NULL,
    [EventID] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [SponsorMessage] nvarchar(max) NULL,
    [SponsorLogoURL] nvarchar(max) NULL,
    [SponsorWebsite] nvarchar(max) NULL,
    [SponsorName] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[StandardCategoryDescr] (
    [StandardCategoryID] int NULL,
    [Descr] nvarchar(max) NULL,
    [Keywords] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[BannerType] (
    [BannerType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [BannerTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CONTACT] (
    [ProfileID] nvarchar(max) NULL,
    [ContactDate] datetime NULL,
    [ContactType] nvarchar(max) NULL,
    [Descr] nvarchar(max) NULL,
    [ReminderDate] datetime NULL,
    [TalkedWith] nvarchar(max) NULL,
    [DateCreated] nvarchar(max) NULL,
    [DateChanged] nvarchar(max) NULL,
    [Contactee] nvarchar(max) NULL,
    [Subject] nvarchar(max) NULL,
    [Hours] nvarchar(max) NULL,
    [MessageID] nvarchar(max) NULL,
    [ContactId] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Jobs] (
    [mint_JobID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[VertAptAssoc_ProfileType_Property] (
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ListingSubCategory] (
    [SubCategoryID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CapWiz_RepOffices] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Invoice] (
    [InvoiceNum] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[SalesOpportunity] (
    [SalesID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CapWiz_Officials] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[SystemURLCache] (
    [SystemURLCacheID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[PhoneType] (
    [PhoneTypeID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[MailChimpListsAffCodes] (
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[Banners] (
    [BannerID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[RelationType] (
    [RelationTypeId] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CapWiz_ProfileActions] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[AdCampaignOrderRenewals] (
    [AdCampaignOrderRenewalsID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CapWiz_ProfileMessages] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ProfileType] (
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[MemberActivity] (
    [ActivityID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ReportCategoryTags] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[InvoiceLineItem] (
    [serviceperiod_startperiod] nvarchar(max) NULL,
    [serviceperiod_endperiod] nvarchar(max) NULL,
    [LineItemID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[DataQuery] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[JobApplication] (
    [ApplicationID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EventCustomRegField] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EventList] (
    [EventId] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EventCustomRegFieldAvailValues] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[EventSignUps] (
    [EventSignUpID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[ViewNames] (
    [ViewNameID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[SocialMediaSettings] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
CREATE TABLE [dbo].[CC_Transaction] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO
