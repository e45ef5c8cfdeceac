''' <summary>
''' One row of the ConfigSettings table (SettingGroup, SettingName, SettingValue, SettingBatch,
''' SettingSubBatch, SettingSubGroup) together with the editing hints that the settings screens
''' show: display name, descriptions, data type, limits and pick list. Each SettingGroupEnum
''' member that has settings names a nested enum of the same name that lists its setting names.
''' </summary>
<Serializable>
Public Class WC_ConfigSetting
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Sets nothing itself. The field initializers below already give a new setting group _None,
    ''' empty-string name and value, empty lists, String as DataType, and the editable and valid
    ''' flags. XmlSerializer needs this public parameterless constructor to rebuild the object, and
    ''' the XmlIgnore marks below show that XML is one of its forms.
    ''' </summary>
    Public Sub New()

    End Sub

#Region " Enums "

    ''' <summary>
    ''' Groups are stored in ConfigSettings.SettingGroup by name. Where two names share a value
    ''' (Conversion and ConversionSettings), the short one is the group that
    ''' WC_ConfigSettingManager.GetConfigSettings builds and the one ending in Settings names the
    ''' nested enum that lists its setting names, so both reach the same settings. Portal is 26,
    ''' the number frmProfileChangeRequests passes for the portal settings. A value of 0 builds no
    ''' settings.
    ''' </summary>
    Public Enum SettingGroupEnum As Integer
        ''' <summary>
        ''' This is the group of a freshly built setting. GetSettingGroupDisplayName strips the
        ''' underscore and shows "None", and no nested enum is named _None, so
        ''' GetSettingNameEnumType returns Nothing for it.
        ''' </summary>
        _None = 0
        All = 1
        Unknown = 2
        ''' <summary>
        ''' No member has the value 3. A SettingGroup cast from 3 prints as "3" and finds no nested
        ''' enum. All, Unknown and WebsiteSettings have no nested enum either.
        ''' </summary>
        WebsiteSettings = 4
        Profile = 5
        SMBMobileWebAppSettings = 6
        ''' <summary>
        ''' Conversion and ConversionSettings are one value, so SettingGroup cannot tell them apart
        ''' once set, and Enum.ToString may return either name. Anything that saves, compares or
        ''' shows a group by name must accept any alias of the value.
        ''' </summary>
        Conversion = 7
        ConversionSettings = 7
        JobBank = 8
        JobBankSettings = 8
        ListingSearch = 9
        ListingSearchSettings = 9
        ListingCategories = 10
        ListingCategoriesSettings = 10
        ListingDetails = 11
        ListingDetailsSettings = 11
        ''' <summary>
        ''' This is a third name for 11. No nested enum carries it, yet GetSettingNameEnumType still
        ''' returns ListingDetailsSettings because it matches on the shared value.
        ''' GetSettingGroupDisplayName may show 11 as "Listing Details" or "Directory Search",
        ''' whichever name ToString yields.
        ''' </summary>
        DirectorySearchSettings = 11
        ListingResults = 12
        ListingResultsSettings = 12
        Login = 13
        LoginSettings = 13
        MobileWebApp = 14
        MobileWebAppSettings = 14
        ReferralReporting = 15
        ReferralReportingSettings = 15
        EventRegistration = 16
        EventRegistrationSettings = 16
        CapWiz = 17
        ''' <summary>
        ''' The names for 17 differ by more than the Settings suffix, so the nested enum is
        ''' CapWizIntegrationSettings, not CapWizSettings. The heading may read "Cap Wiz" or "Cap
        ''' Wiz Integration".
        ''' </summary>
        CapWizIntegrationSettings = 17
        WebsiteDefault = 18
        WebsiteConfiguration = 18
        ''' <summary>
        ''' Of the three names for 18, only this one names a nested enum. WebsiteDefault and
        ''' WebsiteConfiguration reach it through the shared value.
        ''' </summary>
        WebsiteConfigurationSettings = 18
        WebsiteTheme = 19
        ''' <summary>
        ''' Theme shares 19 with WebsiteTheme, so a group parsed from the short name still resolves
        ''' to WebsiteThemeSettings.
        ''' </summary>
        Theme = 19
        WebsiteThemeSettings = 19
        Membership = 20
        MembershipSettings = 20
        Benefit = 21
        BenefitSettings = 21
        iPad = 22
        iPadSettings = 22
        WebClient = 23
        WebClientSettings = 23
        Email = 24
        EmailSettings = 24
        MobileWebsite = 25
        MobileWebsiteSettings = 25
        Portal = 26
        PortalSettings = 26
        SmartClient = 27
        ''' <summary>
        ''' There are three names for 27. The nested enum is SmartClientSettings, not
        ''' SmartClientsSettings.
        ''' </summary>
        SmartClients = 27
        SmartClientSettings = 27
        PayPalExpress = 28
        PayPalExpressSettings = 28
        CVENT = 29
        CVENTSettings = 29
        EventsList = 30
        ''' <summary>
        ''' The nested enum follows this spelling, EventListSettings, while the other name for 30 is
        ''' EventsList. GetSettingNameEnumType bridges the two through the value.
        ''' </summary>
        EventListSettings = 30
        ProfileUpdateForm = 31
        ProfileUpdateFormSettings = 31
        Bigcommerce = 32
        BigcommerceSettings = 32
        AutomaticReceipt = 33
        AutomaticReceipts = 33
        AutomaticReceiptsSettings = 33
        ProfilePortal = 34
        ProfilePortalSettings = 34
        CivicData = 35
        CivicDataSettings = 35
        CopyMe = 36
        CopyMeSettings = 36
        BoardEffect = 37
        BoardEffectSettings = 37
        ''' <summary>
        ''' From 101 on, no name has a nested enum. GetSettingNameEnumType therefore returns Nothing
        ''' for each of these groups, and SettingNameEnumObject gives back SettingName as a String.
        ''' </summary>
        PageEvent = 101
        PageEventsAll = 102
        PageSearch = 103
        PageSearchResult = 104
        PageCategoriesAll = 105
        PageDirectoryDefault = 106
        ListingPortalSocialNetworks = 107
        OrderConfig = 108
        ''' <summary>
        ''' This name ends in Settings but has no nested enum behind it; its heading is "Item".
        ''' </summary>
        ItemSettings = 109
        AdminConsoleIntegrationSettings = 110
        AdminConsoleThemes = 111
        ''' <summary>
        ''' Heading trace: there is no break before T, which follows "BC", but there is one before
        ''' D, which follows "te", giving "ODBCTemplate DB".
        ''' </summary>
        ODBCTemplateDB = 112
        ''' <summary>
        ''' Heading trace: a space goes before C, which follows "eb", and then the underscore
        ''' becomes a space, giving "Web Connect Automated".
        ''' </summary>
        WebConnect_Automated = 113
        FilterSearchSettings = 114
        ''' <summary>
        ''' Profiles is 115 and Profile is 5, so these are separate groups despite the
        ''' near-identical names.
        ''' </summary>
        Profiles = 115
    End Enum

    ''' <summary>
    ''' Only None = 0 is declared. SettingAssociationVerticalTypeId is an Integer?, not this enum,
    ''' so it can hold vertical numbers that have no member here.
    ''' </summary>
    Public Enum AssociationVerticalTypesEnum As Integer
        None = 0
    End Enum

    ''' <summary>
    ''' No caller names an SMB mobile web app setting and GetConfigSettings builds none for the
    ''' group; a VB enum needs a member.
    ''' </summary>
    Public Enum SMBMobileWebAppSettings
        None
    End Enum

    Public Enum ConversionSettings
        ''' <summary>
        ''' This is the one setting name that group 7 resolves to, whether SettingGroup was set as
        ''' Conversion or ConversionSettings.
        ''' </summary>
        InjectBelbenixUrl
    End Enum

    Public Enum JobBankSettings
        ''' <summary>
        ''' Group 8 resolves to these three names under either JobBank or JobBankSettings.
        ''' </summary>
        EmailAddressForJobBankStudents
        PageTemplateBaseMasterPage
        PageTemplateCustomThemeUrl
    End Enum

    ''' <summary>
    ''' SettingNameEnumObject matches members to stored names exactly and case-sensitively, so the
    ''' mixed casing here (requireMemberLogin beside ShowGoogleMap) is part of the lookup. A stored
    ''' "RequireMemberLogin" would come back as a String. Renaming a member has the same effect on
    ''' rows saved under the old name.
    ''' </summary>
    Public Enum ListingSearchSettings
        AffiliationAreaColumns
        AffiliationAreaLeader
        EnableMapInfoWindowListingDetails
        ExpandAllAffiliationTypeFilters
        FooterText
        GoogleMapsAPIKey
        GoogleMapsLocatorIconID
        maintenance_filteraffiliationcode
        maintenance_filterentityid
        pageinstructionstext
        pagetitle
        PickListAffiliationCodeTypeIDs
        PickListQuicklinksCategoryListTypes
        ProfileTypeIds
        QuicklinksNumberOfCategories
        QuicklinksNumberOfColumns
        requireMemberLogin
        RightColumnsText
        ShouldFilterByAffiliationTypeDefiniteOrder
        ShowAffiliationCodeFilter
        ShowCategoryFilter
        ShowContentMainRight
        showfeaturedresources
        showfiltercity
        showfiltercountry
        showfiltercounty
        showfilterstate
        ShowGoogleMap
        ShowIndividualsOnly
        ShowLinkAdvancedSearch
        ShowLinkAllCategories
        ShowLinkCoupons
        ShowLinkNewMembers
        ShowLinkSearch
        showmembersonly
        showmultiplelistings
        showNonmembersOnly
        ShowOrganizationsOnly
        ShowZipCodeFilter
        Square1
        Square1Height
        Square1Width
        Square2
        Square2Height
        Square2Width
        Square3
        Square3Height
        Square3Width
        TemplateCustomThemeURL
        TemplateName
        V11MasterPageFileName
    End Enum

    Public Enum ListingCategoriesSettings
        ''' <summary>
        ''' Every name here carries the vw_category_ prefix in lower case, and a stored name must
        ''' match it exactly to resolve to a member.
        ''' </summary>
        vw_category_columns
        vw_category_env_rightsquare1
        vw_category_env_rightsquare1height
        vw_category_env_rightsquare1width
        vw_category_env_rightsquare2
        vw_category_env_rightsquare2height
        vw_category_env_rightsquare2width
        vw_category_env_rightsquare3
        vw_category_env_rightsquare3height
        vw_category_env_rightsquare3width
        vw_category_footer_text
        vw_category_page_template_name
        vw_category_page_text
        vw_category_profile_type_id
        vw_category_require_member_login
        vw_category_restrict_affiliation_code
        vw_category_restrict_entity_id
        vw_category_right_text
        vw_category_show_all_category_link
        vw_category_show_coupon_link
        vw_category_show_individual_only
        vw_category_show_member_only
        vw_category_show_new_membership_link
        vw_category_show_non_member_only
        vw_category_show_organization_only
        vw_category_show_primary_listing_only
        vw_category_show_right
        vw_category_show_search_advanced_link
        vw_category_show_search_link
    End Enum

    Public Enum ListingDetailsSettings
        ''' <summary>
        ''' These names are reached from value 11, so setting SettingGroup to ListingDetails,
        ''' ListingDetailsSettings or DirectorySearchSettings resolves names against this list.
        ''' </summary>
        AffiliationFilterToUse
        EntityIDsToSearch
        LimitSearchToIndividuals
        LimitSearchToMembers
        LimitSearchToNonMembers
        LimitSearchToOrganizations
        LimitSearchToPrimaryListings
        ProfileTypeToSearch
    End Enum

    Public Enum ListingResultsSettings
        ''' <summary>
        ''' This is the only setting name for group 12.
        ''' </summary>
        IncludeNonMemberListingsInAllSearches
    End Enum

    Public Enum LoginSettings
        ''' <summary>
        ''' Email here is a setting name of the Login group. It is unrelated to
        ''' SettingGroupEnum.Email (24), which resolves to EmailSettings.
        ''' </summary>
        Email
        EnableMemberAreaSignOnToAdminArea
        IntegratedCMS
        MasterConfig
        rememberMe
    End Enum

    Public Enum MobileWebAppSettings
        ''' <summary>
        ''' There are ten link slots, nav01 to nav10, each with the same eleven names from AltText
        ''' to Visible. Slot numbers have two digits, so a stored "nav1Title" matches no member.
        ''' </summary>
        background
        backgroundColor
        backgroundCSS
        bloggerURL
        buttonColor
        facebookURL
        icon
        linkedinURL
        logo
        nav01AltText
        nav01CSSClass
        nav01CSSID
        nav01HomePageVisible
        nav01Icon
        nav01LinkTarget
        nav01SortOrder
        nav01SubTitle
        nav01Title
        nav01URL
        nav01Visible
        nav02AltText
        nav02CSSClass
        nav02CSSID
        nav02HomePageVisible
        nav02Icon
        nav02LinkTarget
        nav02SortOrder
        nav02SubTitle
        nav02Title
        nav02URL
        nav02Visible
        nav03AltText
        nav03CSSClass
        nav03CSSID
        nav03HomePageVisible
        nav03Icon
        nav03LinkTarget
        nav03SortOrder
        nav03SubTitle
        nav03Title
        nav03URL
        nav03Visible
        nav04AltText
        nav04CSSClass
        nav04CSSID
        nav04HomePageVisible
        nav04Icon
        nav04LinkTarget
        nav04SortOrder
        nav04SubTitle
        nav04Title
        nav04URL
        nav04Visible
        nav05AltText
        nav05CSSClass
        nav05CSSID
        nav05HomePageVisible
        nav05Icon
        nav05LinkTarget
        nav05SortOrder
        nav05SubTitle
        nav05Title
        nav05URL
        nav05Visible
        nav06AltText
        nav06CSSClass
        nav06CSSID
        nav06HomePageVisible
        nav06Icon
        nav06LinkTarget
        nav06SortOrder
        nav06SubTitle
        nav06Title
        nav06URL
        nav06Visible
        nav07AltText
        nav07CSSClass
        nav07CSSID
        nav07HomePageVisible
        nav07Icon
        nav07LinkTarget
        nav07SortOrder
        nav07SubTitle
        nav07Title
        nav07URL
        nav07Visible
        nav08AltText
        nav08CSSClass
        nav08CSSID
        nav08HomePageVisible
        nav08Icon
        nav08LinkTarget
        nav08SortOrder
        nav08SubTitle
        nav08Title
        nav08URL
        nav08Visible
        nav09AltText
        nav09CSSClass
        nav09CSSID
        nav09HomePageVisible
        nav09Icon
        nav09LinkTarget
        nav09SortOrder
        nav09SubTitle
        nav09Title
        nav09URL
        nav09Visible
        nav10AltText
        nav10CSSClass
        nav10CSSID
        nav10HomePageVisible
        nav10Icon
        nav10LinkTarget
        nav10SortOrder
        nav10SubTitle
        nav10Title
        nav10URL
        nav10Visible
        orgName
        splashBodyBackground
        splashEnabled
        splashFooterBackground
        splashHeaderBackground
        splashLogo
        twitterURL
        wordpressURL
        youtubeURL
    End Enum

    Public Enum ReferralReportingSettings
        ''' <summary>
        ''' Group 15 resolves to these names under either ReferralReporting or
        ''' ReferralReportingSettings. Each is matched by its exact spelling.
        ''' </summary>
        FilterByEngineIndex
        ReferralReportHeaderImpression
        ReferralReportHeaderLead
        ReferralReportHeaderUserDefined
        ReferralReportType
        ReferralTypeAngiesListClick
        ReferralTypeBannerClick
        ReferralTypeBannerDisplayed
        ReferralTypeBusinessConnectDetailDisplay
        ReferralTypeBusinessConnectRequestListingDisplay
        ReferralTypeCouponDetailDisplay
        ReferralTypeCouponListingDisplay
        ReferralTypeDailyVacancy
        ReferralTypeDirectoryListingDisplay
        ReferralTypeEmailFormAcess
        ReferralTypeEventsSponsorImpression
        ReferralTypeEventsSponsorMessageImpression
        ReferralTypeFaceBook
        ReferralTypeFlickr
        ReferralTypeFourSquareClick
        ReferralTypeFrontDesk
        ReferralTypeGooglePlusClick
        ReferralTypeHoutzClick
        ReferralTypeInstagramClick
        ReferralTypeLinkedIn
        ReferralTypeListingDetailDisplay
        ReferralTypeListingDetailWebsiteLinkClick
        ReferralTypeMapDisplay
        ReferralTypeOpenTableClick
        ReferralTypePicasa
        ReferralTypePinterest
        ReferralTypeSponsorImageClick
        ReferralTypeTripAdvisorIconClick
        ReferralTypeTwitter
        ReferralTypeWebContentDisplay
        ReferralTypeWebsiteLinkClick
        ReferralTypeYelp
        ReferralTypeYouTube
        ReportVersion
        ReportVersionOneCustomFilterByEngineIndexed
        ShowVOI
        VOIText
        VOIThreshold
    End Enum

    Public Enum EventRegistrationSettings
        ''' <summary>
        ''' Group 16 resolves to these names under either EventRegistration or
        ''' EventRegistrationSettings.
        ''' </summary>
        AcceptBenniesPastExpired
        AdditionalQuestionsText
        CheckDoNotModifyByDefault
        CustomThemeUrl
        DefaultPaymentTypeID
        EventDetailPageLayoutId
        EventRegistrationIsAttendeeDefaultChecked
        EventRegistrationTemplateModuleName
        EventsVersion
        HideSignInButton
        RegistrationAssociationProfileAssignment
        RegistrationEmailMessage
        RegistrationEmailSubject
        RegistrationShowButtonImageURL
        RegistrationVersion
        ShowAdditionalLink
        ShowAdditionalQuestions
        ShowDrivingDirections
        ShowSponsorImage
        ShowSponsorMessage
        ShowWeather
        SignInButtonText
    End Enum

    Public Enum CapWizIntegrationSettings
        CapWizPassword
        CapWizUsername
    End Enum

    Public Enum WebsiteConfigurationSettings
        ''' <summary>
        ''' V11MasterPageFileName also appears in ListingSearchSettings, and CustomThemeUrl in
        ''' EventRegistrationSettings. SettingGroup decides which enum a name resolves against, so
        ''' the same text gives a different member in each group.
        ''' </summary>
        CustomTemplateModuleName
        CustomThemeHourUpdate
        CustomThemeUrl
        DisableDirectoryPageCache
        DisablePageCaching
        GoogleCustomSearchEngineId
        PathToBelbenixTheme
        V11MasterPageFileName
        WeeblySiteId
        WeeblyUserId
    End Enum

    Public Enum WebsiteThemeSettings
        ''' <summary>
        ''' Each of the eleven regions (Header1 to 4, Content1, SubContent1 to 3, Footer1 to 3) has
        ''' seven Page names: five background ones, Html and Visibility. The page itself has the
        ''' five background names, each with a twin ending in Page.
        ''' </summary>
        Content1DefaultModuleId
        Footer1DefaultModuleId
        Footer2DefaultModuleId
        Footer3DefaultModuleId
        Header1DefaultModuleId
        Header2DefaultModuleId
        Header3DefaultModuleId
        Header4DefaultModuleId
        PageBackgroundImageAttachment
        PageBackgroundImageAttachmentPage
        PageBackgroundImageColor
        PageBackgroundImageColorPage
        PageBackgroundImageFileName
        PageBackgroundImageFileNamePage
        PageBackgroundImagePosition
        PageBackgroundImagePositionPage
        PageBackgroundImageRepeat
        PageBackgroundImageRepeatPage
        PageBodyHeadContent
        PageBodyWidth
        PageContent1BackgroundImageAttachment
        PageContent1BackgroundImageColor
        PageContent1BackgroundImageFileName
        PageContent1BackgroundImagePosition
        PageContent1BackgroundImageRepeat
        PageContent1Html
        PageContent1Visibility
        PageFooter1BackgroundImageAttachment
        PageFooter1BackgroundImageColor
        PageFooter1BackgroundImageFileName
        PageFooter1BackgroundImagePosition
        PageFooter1BackgroundImageRepeat
        PageFooter1Html
        PageFooter1Visibility
        PageFooter2BackgroundImageAttachment
        PageFooter2BackgroundImageColor
        PageFooter2BackgroundImageFileName
        PageFooter2BackgroundImagePosition
        PageFooter2BackgroundImageRepeat
        PageFooter2Html
        PageFooter2Visibility
        PageFooter3BackgroundImageAttachment
        PageFooter3BackgroundImageColor
        PageFooter3BackgroundImageFileName
        PageFooter3BackgroundImagePosition
        PageFooter3BackgroundImageRepeat
        PageFooter3Html
        PageFooter3Visibility
        PageHeader1BackgroundImageAttachment
        PageHeader1BackgroundImageColor
        PageHeader1BackgroundImageFileName
        PageHeader1BackgroundImagePosition
        PageHeader1BackgroundImageRepeat
        PageHeader1Html
        PageHeader1Visibility
        PageHeader2BackgroundImageAttachment
        PageHeader2BackgroundImageColor
        PageHeader2BackgroundImageFileName
        PageHeader2BackgroundImagePosition
        PageHeader2BackgroundImageRepeat
        PageHeader2Html
        PageHeader2Visibility
        PageHeader3BackgroundImageAttachment
        PageHeader3BackgroundImageColor
        PageHeader3BackgroundImageFileName
        PageHeader3BackgroundImagePosition
        PageHeader3BackgroundImageRepeat
        PageHeader3Html
        PageHeader3Visibility
        PageHeader4BackgroundImageAttachment
        PageHeader4BackgroundImageColor
        PageHeader4BackgroundImageFileName
        PageHeader4BackgroundImagePosition
        PageHeader4BackgroundImageRepeat
        PageHeader4Html
        PageHeader4Visibility
        PageSubContent1BackgroundImageAttachment
        PageSubContent1BackgroundImageColor
        PageSubContent1BackgroundImageFileName
        PageSubContent1BackgroundImagePosition
        PageSubContent1BackgroundImageRepeat
        PageSubContent1Html
        PageSubContent1Visibility
        PageSubContent2BackgroundImageAttachment
        PageSubContent2BackgroundImageColor
        PageSubContent2BackgroundImageFileName
        PageSubContent2BackgroundImagePosition
        PageSubContent2BackgroundImageRepeat
        PageSubContent2Html
        PageSubContent2Visibility
        PageSubContent3BackgroundImageAttachment
        PageSubContent3BackgroundImageColor
        PageSubContent3BackgroundImageFileName
        PageSubContent3BackgroundImagePosition
        PageSubContent3BackgroundImageRepeat
        PageSubContent3Html
        PageSubContent3Visibility
        SubContent1DefaultModuleId
        SubContent2DefaultModuleId
        SubContent3DefaultModuleId
        ThemeRegionFooterModuleName
        ThemeRegionHeaderLargeModuleName
        ThemeRegionHeaderSmallModuleName
        ThemeRegionLeftSideBarModuleName
        ThemeRegionPageContentModuleName
        ThemeRegionPostContentModuleName
        ThemeRegionPostLeftSideBarModuleName
        ThemeRegionPostMainContentModuleName
        ThemeRegionPostRightSideBarModuleName
        ThemeRegionPreContentModuleName
        ThemeRegionPreLeftSideBarModuleName
        ThemeRegionPreMainContentModuleName
        ThemeRegionPreRightSideBarModuleName
        ThemeRegionRightSideBarModuleName
    End Enum

    Public Enum MembershipSettings
        DefaultDroppedMemberActivityType
        DefaultNewMemberMemberActivityAddTypeID
        DefaultNewMemberPaymentTypeID
        DefaultNewMemberRevenueItemNum
        DefaultNewMembershipMemberActivityType
        DefaultNewMembershipPaymentType
        DefaultNewMembershipRevenueItem
        DefaultOnDemandBatchProcessLinkEntity
        DeleteMemberCheckBoxRemovesEntity
        DropMemberActivityTypeID
        LastMemberActivityTypeIDUsed
        MembershipSearchBillToColumnChosen
        MembershipSearchDisplayAddress
        MembershipSearchDisplayEmail
        MembershipSearchDisplayLastTransactionDate
        MembershipSearchDisplayMembershipStatus
        MembershipSearchDisplayMembershipType
        MembershipSearchDisplayPassportID
        MembershipSearchDisplayPhoneNumber
        MembershipSearchDisplaySubGroup
        MembershipSearchExcludeInactiveMemberTypes
        MembershipSearchExcludeInactiveRevenueItems
        MembershipSearchMemberActivitiesChosen
        MembershipSearchMemberProfileColumnChosen
        MembershipSearchMemberRenewalHistoryColumnchosen
        MembershipSearchRevenueItemsChosen
        MembershipSearchRunTransactionReportOnMembersOnly
        NewMembershipEmail
        PortalNewMemberSendToEmailAddress
        UseStudentDropDateLogic
    End Enum

    Public Enum BenefitSettings
        AutoRenewalNotificationEmail
    End Enum

    Public Enum iPadSettings
        CashPayTypeID
        CCPayTypeID
        CheckPayTypeID
        DefaultEventRegistrationCashPaymentTypeID
        DefaultEventRegistrationCheckPaymentTypeID
        DefaultEventRegistrationCreditCardPaymentTypeID
        DefaultNewMemberJoinedNotificationEmail
        DefaultNewMembershipActivityType
        DefaultNewMembershipCashPaymentTypeID
        DefaultNewMembershipCheckPaymentTypeID
        DefaultNewMembershipCreditCardPaymentTypeID
        DefaultNewMembershipRevenueItemNum
        DefaultPayExistingInvoiceCashPaymentTypeID
        DefaultPayExistingInvoiceCheckPaymentTypeID
        DefaultPayExistingInvoiceCreditCardPaymentTypeID
        DefaultPayExistingInvoiceNotificationEmail
        DefaultThirdPartyProcessorID
        EventCashPayTypeID
        EventCCPayTypeID
        EventCheckPayTypeID
        MembershipAPIID
        MembershipCashPayTypeID
        MembershipCCPayTypeID
        MembershipCheckPayTypeID
        MembershipID
        MembershipYearID
    End Enum

    Public Enum WebClientSettings
        DisplayOpenInBrowserLink
        IsProfileCascadeProfileStatus
        ProfileCascadeStatus
        WebClientEnabled
    End Enum

    Public Enum EmailSettings
        BlacklistEmailAddresses
    End Enum

    Public Enum MobileWebsiteSettings
        FooterBackgroundColor
        FooterFontColor
        FooterText
        HeaderBackgroundColor
        HeaderFontColor
        HeaderText
    End Enum

    Public Enum PortalSettings
        DeleteProfileRequestsAffCode
        NewProfileRequestsAffCode
        PortalFooterFontColor
        PortalFooterHighlightColor
        PortalFooterText
        PortalHeaderFontColor
        PortalHeaderHighlightColor
        PortalHeaderText
        PortalWelcomeMessage
        ProfileChangeRequestDefaultFormerContactCD
        ProfileChangeRequestDefaultRelatedContactCD
    End Enum

    Public Enum SmartClientSettings
        AllowExternalIdentifier
        CustomProfileFormTabUrl
        CustomTab1
        CustomTab1Name
        ExternalIdentifierName
        ExternalIdName
        ProfileCustomTabName
        ProfileCustomTabURL
        ProfileDisplayExternalIdField
        ProfileExternalIdFieldName
        UseExternalId
    End Enum

    Public Enum PayPalExpressSettings
        EnableBillPayPal
        EnableEventPayPal
        PayPalExpressPaymentTypeID
    End Enum

    Public Enum CVENTSettings
        ''' <summary>
        ''' Both CVENT_-prefixed names and unprefixed ones, such as CVENT_Password and
        ''' CVENTPassword, are members. A stored name in either form resolves, but to a distinct
        ''' member.
        ''' </summary>
        CVENT_AccountNumber
        CVENT_CompanySourceIDCustomFieldID
        CVENT_ContactTypeCode
        CVENT_CVentAdminEmail
        CVENT_DefaultCountryCode
        CVENT_EventItemName
        CVENT_IsActive
        CVENT_Password
        CVENT_PaymentTypeID
        CVENT_RevenueItemNum
        CVENT_SandBoxMode
        CVENT_Username
        CVENTAcct
        CVENTAdminEmail
        CVENTCompanySourceIdID
        CVENTContactTypeCode
        CVENTDefaultCountryCode
        CVENTEventItemName
        CVENTPassword
        CVENTPaymentTypeID
        CVENTRevenueItem
        CVENTSandbox
        CVENTUsername
        EnableCVENT
    End Enum

    Public Enum EventListSettings
        ColorPrimary
        ColorSecondary
        EventListTemplateModuleName
        EventsDaysToShow
        EventsEntityId
        EventsShowCommEntity
        EventsShowIntEntity
        EventsShowMembEntity
        EventsShowOrgEntity
        EventsShowPastEvents
        EventsTypeId
    End Enum

    ''' <summary>
    ''' Declared in the order of the fields on the profile update form; see
    ''' GetProfileUpdateFormSettingsFieldOrder.
    ''' </summary>
    Public Enum ProfileUpdateFormSettings
        ''' <summary>
        ''' Members have no explicit values, so each is numbered from 0 in declaration order, and
        ''' Enum.GetValues returns them in that order. Moving a member moves its field on the form,
        ''' and giving any member an explicit value can reorder the list.
        ''' </summary>
        enableNew
        customText
        editOrgOnOff
        orgNameLabel
        editPrefixOnOff
        prefixLabel
        editFNameOnOff
        fNameLabel
        editMiOnOff
        miLabel
        editLNameOnOff
        lNameLabel
        editSuffixOnOff
        suffixLabel
        editPersonalTitleOnOff
        personalTitleLabel
        personalTitleDescription
        editReportNameOnOff
        reportNameLabel
        editCustomFieldsOnOff
        editCustomFieldsLabel
        editAddressOnOff
        address1Label
        editAddress2OnOff
        address2Label
        editCityOnOff
        cityLabel
        editStateOnOff
        stateLabel
        editZipOnOff
        zipLabel
        editZipExt
        zipExtLabel
        editCountyOnOff
        countyLabel
        editCountry
        countryLabel
        editWorkPhoneOnOff
        workPhoneLabel
        editWorkExt
        workExtLabel
        editHomePhoneOnOff
        homePhoneLabel
        editPhoneDefault
        phoneDefaultLabel
        editFaxPhoneOnOff
        faxPhoneLabel
        editEmailOnOff
        emailLabel
        invaildEmailMessage
        editWebsiteOnOff
        websiteLabel
        editPreferredContactMethodOnOff
        preferredContactMethodLabel
        editPreferredBillingMethodOnOff
        preferredBillingMethodLabel
        editFullTimeEmployeesOnOff
        fullTimeEmployeesLabel
        fullTimeEmployeesInvalidMessage
        editPartTimeEmployeesOnOff
        partTimeEmployeesLabel
        partTimeEmployeesInvalidMessage
        enableEditingOfAffiliationsOnOff
        affilliationsLabel
        enableEditingListingsOnOff
        listingsCount
        editingPrimaryListingFlagOnOff
        directoryListingLabel
        listingCategoryLabel
        listingSubCategoryLabel
        enableEditingBusinessDescriptionOnOff
        listingDescriptionLabel
        enableEditingShortDescriptionOnOff
        listingShortDescriptionLabel
        enableEditingKeywordsOnOff
        listingKeywordsLabel
        editingListingsMemberOnOff
        editRelatedOnOff
        allowMainContactToProxyCanEditMyOrganization
        allowMakePaymentsFromOtherProfiles
        onlyAllowMainContactsTobeAbleToEditRelatedProfile
        mainContactLabel
        editReceivesCommunicationFlagOnOff
        receivesCommunicationFlagLabel
        editBillingContactFlagOnOff
        billingContactFlagLabel
        relationTypeLabel
        relationshipTitleLabel
        editingRelationTypeOnOff
        relationTypeForNewIndividual
        relationTypeForNewOrganization
        relationTypeForRemovedIndividual
        relationTypeForRemovedOrganization
        savedMessage
        sendConfirmationEmailOnOff
        editSupplierProfileTypeFieldsOnOff
        editOwnerProfileTypeFieldsOnOff
        editManagementCompanyProfileFieldsOnOff
        editPropertyProfileTypeFieldsOnOff
        allowOwnerOrPmcToProxyAsActivePropertiesForWhichItIsAnActiveMainContact
        editAffilateProfileTypeFieldsOnOff
        editGeneralOrganizationProfileTypeFieldsOnOff
        editIndividualProfileTypeFieldsOnOff
        UseLegacyChangeRequests
        UseNewForm
        UseNewProfileUpdateForm
    End Enum

    Public Enum BigcommerceSettings
        ''' <summary>
        ''' Group 32 resolves against these names. The BC_, BC and Bigcommerce forms are separate
        ''' members, each matched only by its exact spelling.
        ''' </summary>
        BC_AdjustmentType
        BC_GiftWrappingRevenueItem
        BC_PaymentType
        BC_RevenueItem
        BC_ShippingHandlingRevenueItem
        BC_TaxRevenueItem
        BCCreateInvoiceOnOrganizationRelation
        BCIndividualMainContact
        BCIndividualPrimaryRelation
        BCMemberDefaultGroup
        BCNonMemberDefaultGroup
        BCNonMembersWithoutMemberOrg
        BCNotificationEmailAddress
        BCNotificationEnabled
        BigcommerceAccessToken
        BigcommerceAPIToken
        BigcommerceStoreHash
        BigcommerceUserEmail
        BigcommerceUserID
    End Enum

    Public Enum AutomaticReceiptsSettings
        ''' <summary>
        ''' EmailSubject, Email_Subject and ReceiptSubject are separate members, and a stored name
        ''' resolves only to the one it spells exactly.
        ''' </summary>
        AutomaticReceiptTextFormat
        Email_From
        Email_Subject
        Email_Subject2
        EmailSubject
        EnableAutomaticReceipts
        IncludedMessageText
        Receipt_Email_Message
        ReceiptSenderEmail
        ReceiptSenderName
        ReceiptSubject
        SenderEmail
        SenderName
    End Enum

    Public Enum ProfilePortalSettings
        ''' <summary>
        ''' Group 34 resolves here under ProfilePortal or ProfilePortalSettings. This group is
        ''' separate from PortalSettings, which is 26.
        ''' </summary>
        AccountLoginRestrictionType
        AllowLoginForNonMemberOrg
        CanProfileLoginIfNotRelatedToMember
        ProfilePortalLoginRestriction
    End Enum

    Public Enum CivicDataSettings
        GoogleCivicDataApiKey
    End Enum

    Public Enum CopyMeSettings
        BasedOnRelations_Options1
        BasedOnRelations_Options2
    End Enum

    Public Enum BoardEffectSettings
        BoardEffectApiKey
        BoardEffectApiRoot
    End Enum

#End Region

#Region " Properties "

    Private mint_SettingID As Integer = 0
    Public Property SettingID As Integer
        Get
            Return Me.mint_SettingID
        End Get
        Set(value As Integer)
            Me.mint_SettingID = value
            ' Every setter here raises OnPropertyChanged with the property's name as a literal
            ' string, without comparing the old and new values. A rename must change the string
            ' too, and assigning an unchanged value still sends a notice.
            OnPropertyChanged("SettingID")
        End Set
    End Property

    ''' <summary>
    ''' The group starts as _None, for which GetSettingNameEnumType returns Nothing, so
    ''' SettingNameEnumObject yields the plain name until a group is set.
    ''' </summary>
    Private mobj_SettingGroup As SettingGroupEnum = SettingGroupEnum._None
    Public Property SettingGroup As SettingGroupEnum
        Get
            Return Me.mobj_SettingGroup
        End Get
        Set(value As SettingGroupEnum)
            Me.mobj_SettingGroup = value
            OnPropertyChanged("SettingGroup")
        End Set
    End Property

    ''' <summary>
    ''' Heading under which the settings screen lists the setting.
    ''' </summary>
    Private mstr_SettingSubGroup As String = ""
    Public Property SettingSubGroup As String
        Get
            Return Me.mstr_SettingSubGroup
        End Get
        Set(value As String)
            Me.mstr_SettingSubGroup = value
            OnPropertyChanged("SettingSubGroup")
        End Set
    End Property

    ''' <summary>
    ''' SettingNameEnumObject resolves this against the group's nested enum by exact, case-sensitive
    ''' name.
    ''' </summary>
    Private mstr_SettingName As String = ""
    Public Property SettingName As String
        Get
            Return Me.mstr_SettingName
        End Get
        Set(value As String)
            Me.mstr_SettingName = value
            OnPropertyChanged("SettingName")
        End Set
    End Property

    ''' <summary>
    ''' Holds a String, Boolean or number as the setting's DataType calls for; values read
    ''' from the database arrive as text.
    ''' </summary>
    Private mobj_SettingValue As Object = ""
    ''' <summary>
    ''' The value starts as an empty String, not Nothing. A Boolean setting may hold True or the
    ''' text "True", depending on whether it was set in code or read from the database.
    ''' </summary>
    Public Property SettingValue As Object
        Get
            Return Me.mobj_SettingValue
        End Get
        Set(value As Object)
            Me.mobj_SettingValue = value
            OnPropertyChanged("SettingValue")
        End Set
    End Property

    ''' <summary>
    ''' Further values of a setting that holds more than one.
    ''' </summary>
    Private mobj_SettingValues As List(Of String) = New List(Of String)
    ''' <summary>
    ''' The setter accepts any list, including Nothing, and keeps the caller's instance. Later
    ''' changes to that list therefore show through without a change notice.
    ''' </summary>
    Public Property SettingValues As List(Of String)
        Get
            Return Me.mobj_SettingValues
        End Get
        Set(value As List(Of String))
            Me.mobj_SettingValues = value
            OnPropertyChanged("SettingValues")
        End Set
    End Property

    Private mstr_SettingBatch As String = ""
    Public Property SettingBatch As String
        Get
            Return Me.mstr_SettingBatch
        End Get
        Set(value As String)
            Me.mstr_SettingBatch = value
            OnPropertyChanged("SettingBatch")
        End Set
    End Property

    Private mstr_SettingSubBatch As String = ""
    Public Property SettingSubBatch As String
        Get
            Return Me.mstr_SettingSubBatch
        End Get
        Set(value As String)
            Me.mstr_SettingSubBatch = value
            OnPropertyChanged("SettingSubBatch")
        End Set
    End Property

    ''' <summary>
    ''' Vertical (WC_AssociationInfo.VerticalType) the setting applies to; Nothing or 0 means every
    ''' vertical.
    ''' </summary>
    Private mobj_SettingAssociationVerticalTypeId As Integer? = Nothing
    Public Property SettingAssociationVerticalTypeId As Integer?
        Get
            Return Me.mobj_SettingAssociationVerticalTypeId
        End Get
        Set(value As Integer?)
            Me.mobj_SettingAssociationVerticalTypeId = value
            OnPropertyChanged("SettingAssociationVerticalTypeId")
        End Set
    End Property

    ''' <summary>
    ''' The same value as SettingAssociationVerticalTypeId, under the name the setting builders use.
    ''' </summary>
    <XmlIgnore>
    <JsonIgnore>
    Public Property AssociationVerticalTypeId As Integer?
        Get
            ' Reads and writes go through SettingAssociationVerticalTypeId, so the change notice
            ' names that property and never AssociationVerticalTypeId. XmlIgnore and JsonIgnore
            ' keep the value from being written twice.
            Return Me.SettingAssociationVerticalTypeId
        End Get
        Set(value As Integer?)
            Me.SettingAssociationVerticalTypeId = value
        End Set
    End Property

    ''' <summary>
    ''' The member of the group's setting-name enum whose name is SettingName, or SettingName itself
    ''' when the group has no such enum or the enum has no such member.
    ''' </summary>
    <XmlIgnore>
    <JsonIgnore>
    Public ReadOnly Property SettingNameEnumObject As Object
        Get
            ' The group's enum is looked up on every read. Changing SettingGroup or SettingName
            ' therefore changes the result, though no notice is raised for this property.
            Dim enumType As Type = GetSettingNameEnumType(Me.SettingGroup)
            ' Enum.IsDefined with a String checks member names only and is case-sensitive. For
            ' ListingSearchSettings, "pagetitle" yields the member, while "PageTitle" or "0" stays
            ' a String. Checking first keeps Enum.Parse from throwing or from accepting a number.
            If enumType IsNot Nothing AndAlso [Enum].IsDefined(enumType, Me.SettingName) Then
                Return [Enum].Parse(enumType, Me.SettingName)
            End If
            ' Callers get either an enum member or a String, so they must test the type before
            ' treating the result as an enum.
            Return Me.SettingName
        End Get
    End Property


    Private mstr_SettingDisplayName As String = ""
    Public Property SettingDisplayName As String
        Get
            Return Me.mstr_SettingDisplayName
        End Get
        Set(value As String)
            Me.mstr_SettingDisplayName = value
            OnPropertyChanged("SettingDisplayName")
        End Set
    End Property

    Private mstr_Description As String = ""
    Public Property Description As String
        Get
            Return Me.mstr_Description
        End Get
        Set(value As String)
            Me.mstr_Description = value
            OnPropertyChanged("Description")
        End Set
    End Property

    Private mstr_DescriptionAdditionalInfo As String = ""
    Public Property DescriptionAdditionalInfo As String
        Get
            Return Me.mstr_DescriptionAdditionalInfo
        End Get
        Set(value As String)
            Me.mstr_DescriptionAdditionalInfo = value
            OnPropertyChanged("DescriptionAdditionalInfo")
        End Set
    End Property

    Private mstr_DescriptionWarnings As String = ""
    Public Property DescriptionWarnings As String
        Get
            Return Me.mstr_DescriptionWarnings
        End Get
        Set(value As String)
            Me.mstr_DescriptionWarnings = value
            OnPropertyChanged("DescriptionWarnings")
        End Set
    End Property

    ''' <summary>
    ''' System.Type cannot be written to XML or JSON, so a setting read back from either is a String.
    ''' </summary>
    Private mobj_DataType As Type = GetType(String)
    ''' <summary>
    ''' After a round trip through XML or JSON this holds String again, so ValueIsString reads True.
    ''' The other type flags then rest only on the values written for them.
    ''' </summary>
    <XmlIgnore>
    <JsonIgnore>
    Public Property DataType As Type
        Get
            Return Me.mobj_DataType
        End Get
        Set(value As Type)
            Me.mobj_DataType = value
            OnPropertyChanged("DataType")
        End Set
    End Property


    Private mbln_Required As Boolean = False
    Public Property Required As Boolean
        Get
            Return Me.mbln_Required
        End Get
        Set(value As Boolean)
            Me.mbln_Required = value
            OnPropertyChanged("Required")
        End Set
    End Property

    ''' <summary>
    ''' Internal settings are kept for support staff and hidden from customers.
    ''' </summary>
    Private mbln_Internal As Boolean = False
    Public Property Internal As Boolean
        Get
            Return Me.mbln_Internal
        End Get
        Set(value As Boolean)
            Me.mbln_Internal = value
            OnPropertyChanged("Internal")
        End Set
    End Property

    ''' <summary>
    ''' This flag starts True, unlike every other flag here, which starts False.
    ''' </summary>
    Private mbln_ValueIsEditable As Boolean = True
    Public Property ValueIsEditable As Boolean
        Get
            Return Me.mbln_ValueIsEditable
        End Get
        Set(value As Boolean)
            Me.mbln_ValueIsEditable = value
            OnPropertyChanged("ValueIsEditable")
        End Set
    End Property

    Private mint_MaxLength As Integer = 0
    Public Property MaxLength As Integer
        Get
            Return Me.mint_MaxLength
        End Get
        Set(value As Integer)
            Me.mint_MaxLength = value
            OnPropertyChanged("MaxLength")
        End Set
    End Property

    ''' <summary>
    ''' The limits are kept as Double even for Integer settings, and both start at 0.
    ''' </summary>
    Private mobj_MinNumberValue As Double = 0
    Public Property MinNumberValue As Double
        Get
            Return Me.mobj_MinNumberValue
        End Get
        Set(value As Double)
            Me.mobj_MinNumberValue = value
            OnPropertyChanged("MinNumberValue")
        End Set
    End Property

    Private mobj_MaxNumberValue As Double = 0
    Public Property MaxNumberValue As Double
        Get
            Return Me.mobj_MaxNumberValue
        End Get
        Set(value As Double)
            Me.mobj_MaxNumberValue = value
            OnPropertyChanged("MaxNumberValue")
        End Set
    End Property

    ''' <summary>
    ''' The shared GetPickList functions below build a new list on each call. One setting's list is
    ''' shared with another only if the same instance is assigned to both.
    ''' </summary>
    Private mobj_ValuesPicklist As List(Of WC_NameValue) = New List(Of WC_NameValue)
    Public Property ValuesPicklist As List(Of WC_NameValue)
        Get
            Return Me.mobj_ValuesPicklist
        End Get
        Set(value As List(Of WC_NameValue))
            Me.mobj_ValuesPicklist = value
            OnPropertyChanged("ValuesPicklist")
        End Set
    End Property

    ''' <summary>
    ''' The Boolean, Number, Double, Date and String flags follow DataType unless set to True.
    ''' </summary>
    Private mbln_ValueIsBoolean As Boolean = False
    Public Property ValueIsBoolean As Boolean
        Get
            ' The result is True when either the flag was set or DataType is Boolean, so setting
            ' the flag False cannot hide a Boolean DataType. For example, DataType Boolean with
            ' the flag False still reads True.
            Return Me.mbln_ValueIsBoolean OrElse DataType Is GetType(Boolean)
        End Get
        Set(value As Boolean)
            ' Only this property's notice is raised here, and the DataType setter raises only
            ' "DataType". A view bound to this flag is therefore not told when a change of
            ' DataType alters it.
            Me.mbln_ValueIsBoolean = value
            OnPropertyChanged("ValueIsBoolean")
        End Set
    End Property

    Private mbln_ValueIsNumber As Boolean = False
    Public Property ValueIsNumber As Boolean
        Get
            ' Integer, Short and Long count as numbers. Byte and unsigned types do not, Decimal
            ' goes to ValueIsDouble, and Nullable types such as Integer? match none of these
            ' checks.
            Return Me.mbln_ValueIsNumber OrElse DataType Is GetType(Integer) OrElse DataType Is GetType(Short) OrElse DataType Is GetType(Long)
        End Get
        Set(value As Boolean)
            Me.mbln_ValueIsNumber = value
            OnPropertyChanged("ValueIsNumber")
        End Set
    End Property

    Private mbln_ValueIsDouble As Boolean = False
    Public Property ValueIsDouble As Boolean
        Get
            ' Double, Decimal and Single count here. A Type is only one of these, so DataType
            ' alone never makes a setting both number and double.
            Return Me.mbln_ValueIsDouble OrElse DataType Is GetType(Double) OrElse DataType Is GetType(Decimal) OrElse DataType Is GetType(Single)
        End Get
        Set(value As Boolean)
            Me.mbln_ValueIsDouble = value
            OnPropertyChanged("ValueIsDouble")
        End Set
    End Property

    Private mbln_ValueIsDate As Boolean = False
    Public Property ValueIsDate As Boolean
        Get
            ' Only System.DateTime matches; DateTimeOffset does not.
            Return Me.mbln_ValueIsDate OrElse DataType Is GetType(Date)
        End Get
        Set(value As Boolean)
            Me.mbln_ValueIsDate = value
            OnPropertyChanged("ValueIsDate")
        End Set
    End Property

    Private mbln_ValueIsString As Boolean = False
    Public Property ValueIsString As Boolean
        Get
            ' DataType starts as String, so every new setting reads True here. A serializer that
            ' writes public read-write properties saves this computed True, and reading it back
            ' sets the field, which then stays True even after DataType changes.
            Return Me.mbln_ValueIsString OrElse DataType Is GetType(String)
        End Get
        Set(value As Boolean)
            Me.mbln_ValueIsString = value
            OnPropertyChanged("ValueIsString")
        End Set
    End Property

    ''' <summary>
    ''' From here on the flags are plain, with no DataType behind them, so each reads only what was
    ''' set.
    ''' </summary>
    Private mbln_ValueIsEmail As Boolean = False
    Public Property ValueIsEmail As Boolean
        Get
            Return Me.mbln_ValueIsEmail
        End Get
        Set(value As Boolean)
            Me.mbln_ValueIsEmail = value
            OnPropertyChanged("ValueIsEmail")
        End Set
    End Property

    Private mbln_ValueIsHTML As Boolean = False
    Public Property ValueIsHTML As Boolean
        Get
            Return Me.mbln_ValueIsHTML
        End Get
        Set(value As Boolean)
            Me.mbln_ValueIsHTML = value
            OnPropertyChanged("ValueIsHTML")
        End Set
    End Property

    Private mbln_ValueIsMultiLineText As Boolean = False
    Public Property ValueIsMultiLineText As Boolean
        Get
            Return Me.mbln_ValueIsMultiLineText
        End Get
        Set(value As Boolean)
            Me.mbln_ValueIsMultiLineText = value
            OnPropertyChanged("ValueIsMultiLineText")
        End Set
    End Property

    Private mbln_ValueIsTextBlock As Boolean = False
    Public Property ValueIsTextBlock As Boolean
        Get
            Return Me.mbln_ValueIsTextBlock
        End Get
        Set(value As Boolean)
            Me.mbln_ValueIsTextBlock = value
            OnPropertyChanged("ValueIsTextBlock")
        End Set
    End Property

    Private mbln_ValueIsURL As Boolean = False
    Public Property ValueIsURL As Boolean
        Get
            Return Me.mbln_ValueIsURL
        End Get
        Set(value As Boolean)
            Me.mbln_ValueIsURL = value
            OnPropertyChanged("ValueIsURL")
        End Set
    End Property

    Private mbln_ValueIsColor As Boolean = False
    Public Property ValueIsColor As Boolean
        Get
            Return Me.mbln_ValueIsColor
        End Get
        Set(value As Boolean)
            Me.mbln_ValueIsColor = value
            OnPropertyChanged("ValueIsColor")
        End Set
    End Property

    Private mbln_ValueIsPhoneNumber As Boolean = False
    Public Property ValueIsPhoneNumber As Boolean
        Get
            Return Me.mbln_ValueIsPhoneNumber
        End Get
        Set(value As Boolean)
            Me.mbln_ValueIsPhoneNumber = value
            OnPropertyChanged("ValueIsPhoneNumber")
        End Set
    End Property

    Private mbln_ValueIsImageURL As Boolean = False
    Public Property ValueIsImageURL As Boolean
        Get
            Return Me.mbln_ValueIsImageURL
        End Get
        Set(value As Boolean)
            Me.mbln_ValueIsImageURL = value
            OnPropertyChanged("ValueIsImageURL")
        End Set
    End Property

    Private mbln_ValueAllowsFileUpload As Boolean = False
    Public Property ValueAllowsFileUpload As Boolean
        Get
            Return Me.mbln_ValueAllowsFileUpload
        End Get
        Set(value As Boolean)
            Me.mbln_ValueAllowsFileUpload = value
            OnPropertyChanged("ValueAllowsFileUpload")
        End Set
    End Property

    Private mbln_ValueAllowsImageUpload As Boolean = False
    Public Property ValueAllowsImageUpload As Boolean
        Get
            Return Me.mbln_ValueAllowsImageUpload
        End Get
        Set(value As Boolean)
            Me.mbln_ValueAllowsImageUpload = value
            OnPropertyChanged("ValueAllowsImageUpload")
        End Set
    End Property

    ''' <summary>
    ''' Extensions (without the dot) that an uploaded file or image URL may end with; empty allows any.
    ''' </summary>
    Private mobj_FileExtensionsAllowed As List(Of String) = New List(Of String)
    Public Property FileExtensionsAllowed As List(Of String)
        Get
            Return Me.mobj_FileExtensionsAllowed
        End Get
        Set(value As List(Of String))
            Me.mobj_FileExtensionsAllowed = value
            OnPropertyChanged("FileExtensionsAllowed")
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore and JsonIgnore keep validation results out of saved forms, so a setting read back
    ''' starts valid with an empty message, whatever it held before.
    ''' </summary>
    Private mbln_IsValid As Boolean = True
    <XmlIgnore>
    <JsonIgnore>
    Public Property IsValid As Boolean
        Get
            Return Me.mbln_IsValid
        End Get
        Set(value As Boolean)
            Me.mbln_IsValid = value
            OnPropertyChanged("IsValid")
        End Set
    End Property

    Private mstr_ValidationMessage As String = ""
    <XmlIgnore>
    <JsonIgnore>
    Public Property ValidationMessage As String
        Get
            Return Me.mstr_ValidationMessage
        End Get
        Set(value As String)
            Me.mstr_ValidationMessage = value
            OnPropertyChanged("ValidationMessage")
        End Set
    End Property

#End Region
#Region " Shared Functions "

    ''' <summary>
    ''' The nested enum that lists the setting names of a group: the one named like one of the
    ''' group's SettingGroupEnum names (ConversionSettings for Conversion). Nothing when the group
    ''' has none.
    ''' </summary>
    Public Shared Function GetSettingNameEnumType(ByVal Group As SettingGroupEnum) As Type
        ' Walks every name, aliases included, and parses each back to its value. Every name of the
        ' group's value is tried, so one of them naming a nested enum is enough. Each value's
        ' names match at most one nested enum, so the GetNames order does not change the result.
        For Each groupName As String In [Enum].GetNames(GetType(SettingGroupEnum))
            If CInt([Enum].Parse(GetType(SettingGroupEnum), groupName)) = CInt(Group) Then
                ' GetNestedType with only a name finds public nested types by exact,
                ' case-sensitive name. The IsEnum check skips a nested type of that name that is
                ' not an enum.
                Dim nestedType As Type = GetType(WC_ConfigSetting).GetNestedType(groupName)
                If nestedType IsNot Nothing AndAlso nestedType.IsEnum Then Return nestedType
            End If
        Next
        ' This is reached for values with no nested enum, such as WebsiteSettings (4), 101 to 115,
        ' and any number without a name.
        Return Nothing
    End Function

    ''' <summary>
    ''' The group's name for headings: the name without a leading underscore or a trailing
    ''' "Settings", split into words at capitals, e.g. "Listing Search" for ListingSearchSettings
    ''' ("iPad" stays whole).
    ''' </summary>
    Public Shared Function GetSettingGroupDisplayName(ByVal Group As SettingGroupEnum) As String
        ' For a value with aliases, ToString picks one name, so 11 may read "Listing Details" or
        ' "Directory Search". A number without a name, such as 3, comes through as "3".
        Dim groupName As String = Group.ToString().TrimStart("_"c)
        ' The length test stops a name that is exactly "Settings" from being cut to nothing.
        ' ItemSettings becomes "Item", and EventListSettings becomes "EventList" before spacing.
        If groupName.EndsWith("Settings") AndAlso groupName.Length > "Settings".Length Then
            groupName = groupName.Substring(0, groupName.Length - "Settings".Length)
        End If
        ' A space goes before each capital that follows two lowercase letters or a digit, and then
        ' underscores become spaces. "SMBMobileWebApp" becomes "SMBMobile Web App", with no break
        ' after the single capitals, and "EventList" becomes "Event List".
        Return System.Text.RegularExpressions.Regex.Replace(groupName, "(?<=[a-z][a-z]|[0-9])(?=[A-Z])", " ").Replace("_", " ")
    End Function

    ''' <summary>
    ''' The profile update form's fields in the order the form shows them.
    ''' </summary>
    Public Shared Function GetProfileUpdateFormSettingsFieldOrder() As List(Of ProfileUpdateFormSettings)
        ' Builds a new list on each call. The order is that of the enum's values, which equals
        ' declaration order only while every member keeps its implicit number.
        Return [Enum].GetValues(GetType(ProfileUpdateFormSettings)).Cast(Of ProfileUpdateFormSettings)().ToList()
    End Function

    Private Shared Function GetPickList(ByVal ParamArray NamesAndValues As String()) As List(Of WC_NameValue)
        Dim lst_PickList As New List(Of WC_NameValue)
        ' Walks the arguments in pairs, stepping by 2 up to Length - 2. ("Show", "block", "Hide",
        ' "none") gives two entries, from indexes 0 and 2. An odd last argument has no partner and
        ' is dropped, and zero or one argument gives an empty list.
        For int_Index As Integer = 0 To NamesAndValues.Length - 2 Step 2
            lst_PickList.Add(New WC_NameValue(NamesAndValues(int_Index), NamesAndValues(int_Index + 1)))
        Next
        Return lst_PickList
    End Function

    Private Shared Function GetPickListOfValues(ByVal ParamArray Values As String()) As List(Of WC_NameValue)
        Dim lst_PickList As New List(Of WC_NameValue)
        ' Each value serves as both the shown name and the stored value.
        For Each str_Value As String In Values
            lst_PickList.Add(New WC_NameValue(str_Value, str_Value))
        Next
        Return lst_PickList
    End Function

    ''' <summary>
    ''' The theme master pages (WC_MasterPage.WC_MasterPageThemeType), named as
    ''' GetMasterPageNameValueList names the custom ones: "basic2column" shows as "basic2column".
    ''' </summary>
    Public Shared Function GetPickList_AllMasterPageNames() As List(Of WC_NameValue)
        Dim lst_PickList As New List(Of WC_NameValue)
        For Each str_Name As String In [Enum].GetNames(GetType(WC_MasterPage.WC_MasterPageThemeType))
            ' Skips the none member by comparing names, so every other theme type is offered, in
            ' GetNames order.
            If str_Name <> WC_MasterPage.WC_MasterPageThemeType.none.ToString() Then
                ' Only the shown name swaps underscores for spaces; the value keeps the enum name
                ' as written.
                lst_PickList.Add(New WC_NameValue(str_Name.Replace("_", " "), str_Name))
            End If
        Next
        Return lst_PickList
    End Function

    ''' <summary>
    ''' The banner positions of WC_PageModule.WC_PageModuleType (Banner_Leaderboard gives
    ''' "Leaderboard").
    ''' </summary>
    Public Shared Function GetPickList_BannerNames() As List(Of WC_NameValue)
        Dim lst_PickList As New List(Of WC_NameValue)
        For Each str_Name As String In [Enum].GetNames(GetType(WC_PageModule.WC_PageModuleType))
            ' The prefix match is case-sensitive, so only names that begin exactly with "Banner_"
            ' are taken.
            If str_Name.StartsWith("Banner_") Then
                ' The stored value drops the prefix too, so it matches a WC_PageModuleType name
                ' only once "Banner_" is put back in front.
                lst_PickList.Add(New WC_NameValue(str_Name.Substring("Banner_".Length), str_Name.Substring("Banner_".Length)))
            End If
        Next
        Return lst_PickList
    End Function

    Public Shared Function GetPickList_ReferralReportVersions() As List(Of WC_NameValue)
        ' Versions are stored as the text "1" and "2", not as numbers.
        Return GetPickList("Version 1", "1", "Version 2", "2")
    End Function

    Public Shared Function GetPickList_ColumnsToShow() As List(Of WC_NameValue)
        ' The values are the text "1" to "4", shown as they are stored.
        Return GetPickListOfValues("1", "2", "3", "4")
    End Function

    Public Shared Function GetPickList_MaxCategoriesToShow() As List(Of WC_NameValue)
        ' This list starts at "0", unlike the columns list, which starts at "1".
        Return GetPickListOfValues("0", "1", "2", "3")
    End Function

    Public Shared Function GetPickList_CategoryListTypes() As List(Of WC_NameValue)
        ' The third choice stores the two names joined by "_and_", so a stored value is one of
        ' three fixed strings.
        Return GetPickList("Standard Categories", "StandardCategories", "Categories", "Categories", "Standard Categories and Categories", "StandardCategories_and_Categories")
    End Function

    Public Shared Function GetPickList_GoogleMapsLocatorIcon() As List(Of WC_NameValue)
        ' Default stores an empty value, while Custom Image stores its own display text as the
        ' value.
        Return GetPickList("Default", "", "Custom Image", "Custom Image")
    End Function

    Public Shared Function GetPickList_ProfilePortalLoginRestrictionTypes() As List(Of WC_NameValue)
        Dim lst_PickList As New List(Of WC_NameValue)
        For Each obj_Type As WC_PortalLoginRestrictionTypeEnum In [Enum].GetValues(GetType(WC_PortalLoginRestrictionTypeEnum))
            ' Lists every member of WC_PortalLoginRestrictionTypeEnum in value order. A space goes
            ' before each capital that follows a single lowercase letter, so "iPad" would read "i
            ' Pad" here but not in GetSettingGroupDisplayName. The value is the Integer, not text
            ' as in the other lists.
            lst_PickList.Add(New WC_NameValue(System.Text.RegularExpressions.Regex.Replace(obj_Type.ToString(), "(?<=[a-z])(?=[A-Z])", " "), CInt(obj_Type)))
        Next
        Return lst_PickList
    End Function

    Public Shared Function GetPickList_CssBackgroundImageAttachment() As List(Of WC_NameValue)
        ' These are the CSS background-attachment keywords, shown and stored as the same text.
        Return GetPickListOfValues("scroll", "fixed")
    End Function

    Public Shared Function GetPickList_CssBackgroundImagePosition() As List(Of WC_NameValue)
        ' There are eleven background-position values: single keywords first, then pairs. A pair
        ' is stored with its space, for example "left top".
        Return GetPickListOfValues("left", "center", "right", "top", "bottom", "left top", "left bottom", "right top", "right bottom", "center top", "center bottom")
    End Function

    Public Shared Function GetPickList_CssBackgroundImageRepeat() As List(Of WC_NameValue)
        ' These are the four CSS background-repeat keywords, shown and stored alike.
        Return GetPickListOfValues("repeat", "repeat-x", "repeat-y", "no-repeat")
    End Function

    Public Shared Function GetPickList_CSSForBackgroundImages() As List(Of WC_NameValue)
        ' Returns the same choices as GetPickList_CssBackgroundImageRepeat, as a new list.
        Return GetPickList_CssBackgroundImageRepeat()
    End Function

    Public Shared Function GetPickList_CssDisplay() As List(Of WC_NameValue)
        ' The choices are shown as Show and Hide but stored as the CSS display values "block" and
        ' "none".
        Return GetPickList("Show", "block", "Hide", "none")
    End Function

    Public Shared Function GetPickList_PageWidth() As List(Of WC_NameValue)
        ' The choices are a fixed pixel width or the full width, each stored with its unit.
        Return GetPickListOfValues("960px", "100%")
    End Function

    Public Shared Function GetPickList_LinkTarget() As List(Of WC_NameValue)
        ' The stored values are the HTML target keywords with their leading underscore, while the
        ' shown names are plain words.
        Return GetPickList("Same Window", "_self", "New Window", "_blank", "Parent Frame", "_parent", "Whole Window", "_top")
    End Function

    Public Shared Function GetPickList_EventDetailLayouts() As List(Of WC_NameValue)
        ' The values are zero-padded text, "01" and "02", so a value stored as "1" matches neither
        ' choice.
        Return GetPickList("Layout 1", "01", "Layout 2", "02")
    End Function

    ''' <summary>
    ''' The icons under /external/wcpages/wcmobile/images that the mobile app's links use.
    ''' </summary>
    Public Shared Function GetPickList_MobileWebAppIcons() As List(Of WC_NameValue)
        ' Only file names are stored here, while GetPickList_MobileWebAppBackgroundImages stores a
        ' path from the site root.
        Return GetPickListOfValues("Calendar.png", "Discount.png", "Feed.png", "Info.png", "Search.png")
    End Function

    Public Shared Function GetPickList_MobileWebAppBackgroundImages() As List(Of WC_NameValue)
        ' None stores an empty value, and Darken stores a path from the site root.
        Return GetPickList("None", "", "Darken", "/external/wcpages/wcmobile/images/background_darken_4.png")
    End Function

    ''' <summary>
    ''' The region defaults hold a module ID; the empty choice leaves the region without a default
    ''' module.
    ''' </summary>
    Public Shared Function GetPickList_WebsiteHeaderModules() As List(Of WC_NameValue)
        ' Builds a one-entry list, new on each call, so adding module choices to it affects no
        ' other setting.
        Return GetPickList("None", "")
    End Function

    Public Shared Function GetPickList_WebsiteContentModules() As List(Of WC_NameValue)
        ' Gives the same single None choice as the header list, as a separate list.
        Return GetPickList("None", "")
    End Function

    Public Shared Function GetPickList_WebsiteSubContentModules() As List(Of WC_NameValue)
        ' Gives the same single None choice, as a new list on each call.
        Return GetPickList("None", "")
    End Function

    Public Shared Function GetPickList_WebsiteFooterModules() As List(Of WC_NameValue)
        ' Gives the same single None choice, as a new list on each call.
        Return GetPickList("None", "")
    End Function

#End Region

End Class
