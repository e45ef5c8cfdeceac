' Holds one referral record as a set of change-notifying properties, and converts between its
' short referral-type code, a SystemReferralType enum value and a readable description. Every
' property setter except IncludeBots stores its value and then calls the base class's
' OnPropertyChanged, so listeners on the base class hear about each change. ReferralType stores
' the code string, and ReferralTypeEnum is computed from that string on each read; setting the
' enum writes the matching code back into ReferralType. Three shared functions do the conversions:
' enum to code, code to enum, and code to description. ReferralsToShow works out a display count
' from ReferralCount, BotCount and IncludeBots.
Imports System.ComponentModel
Imports Newtonsoft.Json

Public Class WC_Referral
    Inherits WC_DataStructureBase

#Region " Private Properties "
    ''' <summary>
    ''' Backing fields for the public properties below, one field per property. The string fields
    ''' start as empty strings rather than Nothing, so at their defaults calls such as Replace,
    ''' ToUpper and Trim on ReferralType do not meet a null.
    ''' </summary>
    Private mint_ReferralID As Integer = 0
    Private mstr_ReferralType As String = ""
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' The three date fields share the same fixed early default rather than Date's own minimum
    ''' value, so a record that was never filled carries that default date.
    ''' </summary>
    Private mdte_ReferralDate As Date = #1/1/1900#
    Private mdte_FirstReferralDateTime As Date = #1/1/1900#
    Private mdte_LastReferralDateTime As Date = #1/1/1900#
    ''' <summary>
    ''' Read together with mint_BotCount by ReferralsToShow; neither value is range-checked when
    ''' set.
    ''' </summary>
    Private mint_ReferralCount As Integer = 0
    Private mint_ContentID As Integer = 0
    Private mint_ListingID As Integer = 0
    Private mint_CouponID As Integer = 0
    Private mint_BCRequestID As Integer = 0
    Private mint_InquiryID As Integer = 0
    Private mint_EventID As Integer = 0
    Private mbol_OKToShare As Boolean = False
    Private mbol_MembersOnly As Boolean = False
    Private mstr_ReferralNotes As String = ""
    Private mstr_UserName As String = ""
    Private mstr_PageName As String = ""
    Private mstr_ControlName As String = ""
    Private mint_WebInputResponseID As Integer = 0
    Private mint_EntityID As Integer = 0
    Private mint_BannerID As Integer = 0
    ''' <summary>
    ''' Subtracted from ReferralCount by ReferralsToShow when IncludeBots is False.
    ''' </summary>
    Private mint_BotCount As Integer = 0

    Private mstr_URL As String = ""
    Private mstr_RefURL As String = ""

    ''' <summary>
    ''' Held separately from mstr_ReferralType: nothing in this class fills it from
    ''' GetSystemReferralTypeDescription, so it keeps whatever the caller last assigned.
    ''' </summary>
    Private mstr_ReferralTypeDescription As String = ""

    ''' <summary>
    ''' Starts True, so ReferralsToShow returns the raw ReferralCount until a caller turns bot
    ''' filtering on.
    ''' </summary>
    Private mbol_IncludeBots As Boolean = True

    Private mstr_Tooltip As String = ""

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Passes the property name as a plain string, while most other setters pass a
    ''' PropertyChangedEventArgs; both forms go through base-class overloads of OnPropertyChanged.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property ReferralID() As Integer
        Get
            Return mint_ReferralID
        End Get
        Set(value As Integer)
            mint_ReferralID = value
            OnPropertyChanged("ReferralID")
        End Set
    End Property

    ''' <summary>
    ''' Holds the short code that the shared functions translate, for example "AC" or "SNFB". The
    ''' setter accepts any string without checking it, and ReferralTypeEnum reports an unmatched
    ''' code as Unknown.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property ReferralType() As String
        Get
            Return mstr_ReferralType
        End Get
        Set(value As String)

            mstr_ReferralType = value
            ' Two notices go out because a new code changes what ReferralTypeEnum and any bound
            ' description should show, even though mstr_ReferralTypeDescription itself is not
            ' rewritten here.
            OnPropertyChanged(New PropertyChangedEventArgs("ReferralType"))
            OnPropertyChanged(New PropertyChangedEventArgs("ReferralTypeDescription"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property

    ''' <summary>
    ''' ReferralDate, FirstReferralDateTime and LastReferralDateTime are set independently; no code
    ''' here keeps them in order relative to one another.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property ReferralDate() As Date
        Get
            Return mdte_ReferralDate
        End Get
        Set(value As Date)
            mdte_ReferralDate = value
            OnPropertyChanged(New PropertyChangedEventArgs("ReferralDate"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property FirstReferralDateTime() As Date
        Get
            Return mdte_FirstReferralDateTime
        End Get
        Set(value As Date)
            mdte_FirstReferralDateTime = value
            OnPropertyChanged(New PropertyChangedEventArgs("FirstReferralDateTime"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property LastReferralDateTime() As Date
        Get
            Return mdte_LastReferralDateTime
        End Get
        Set(value As Date)
            mdte_LastReferralDateTime = value
            OnPropertyChanged(New PropertyChangedEventArgs("LastReferralDateTime"))
        End Set
    End Property

    ''' <summary>
    ''' Raw count as supplied by the caller; ReferralsToShow reads this together with BotCount and
    ''' IncludeBots to produce the displayed figure.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property ReferralCount() As Integer
        Get
            Return mint_ReferralCount
        End Get
        Set(value As Integer)
            mint_ReferralCount = value
            OnPropertyChanged(New PropertyChangedEventArgs("ReferralCount"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ContentID() As Integer
        Get
            Return mint_ContentID
        End Get
        Set(value As Integer)
            mint_ContentID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ContentID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ListingID() As Integer
        Get
            Return mint_ListingID
        End Get
        Set(value As Integer)
            mint_ListingID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ListingID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CouponID() As Integer
        Get
            Return mint_CouponID
        End Get
        Set(value As Integer)
            mint_CouponID = value
            OnPropertyChanged(New PropertyChangedEventArgs("CouponID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BCRequestID() As Integer
        Get
            Return mint_BCRequestID
        End Get
        Set(value As Integer)
            mint_BCRequestID = value
            OnPropertyChanged(New PropertyChangedEventArgs("BCRequestID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property InquiryID() As Integer
        Get
            Return mint_InquiryID
        End Get
        Set(value As Integer)
            mint_InquiryID = value
            OnPropertyChanged(New PropertyChangedEventArgs("InquiryID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EventID() As Integer
        Get
            Return mint_EventID
        End Get
        Set(value As Integer)
            mint_EventID = value
            OnPropertyChanged(New PropertyChangedEventArgs("EventID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property OKToShare() As Boolean
        Get
            Return mbol_OKToShare
        End Get
        Set(value As Boolean)
            mbol_OKToShare = value
            OnPropertyChanged(New PropertyChangedEventArgs("OKToShare"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property MembersOnly() As Boolean
        Get
            Return mbol_MembersOnly
        End Get
        Set(value As Boolean)
            mbol_MembersOnly = value
            OnPropertyChanged(New PropertyChangedEventArgs("MembersOnly"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ReferralNotes() As String
        Get
            Return mstr_ReferralNotes
        End Get
        Set(value As String)
            mstr_ReferralNotes = value
            OnPropertyChanged(New PropertyChangedEventArgs("ReferralNotes"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property UserName() As String
        Get
            Return mstr_UserName
        End Get
        Set(value As String)
            mstr_UserName = value
            OnPropertyChanged(New PropertyChangedEventArgs("UserName"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PageName() As String
        Get
            Return mstr_PageName
        End Get
        Set(value As String)
            mstr_PageName = value
            OnPropertyChanged(New PropertyChangedEventArgs("PageName"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ControlName() As String
        Get
            Return mstr_ControlName
        End Get
        Set(value As String)
            mstr_ControlName = value
            OnPropertyChanged(New PropertyChangedEventArgs("ControlName"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property WebInputResponseID() As Integer
        Get
            Return mint_WebInputResponseID
        End Get
        Set(value As Integer)
            mint_WebInputResponseID = value
            OnPropertyChanged(New PropertyChangedEventArgs("WebInputResponseID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EntityID() As Integer
        Get
            Return mint_EntityID
        End Get
        Set(value As Integer)
            mint_EntityID = value
            OnPropertyChanged(New PropertyChangedEventArgs("EntityID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BannerID() As Integer
        Get
            Return mint_BannerID
        End Get
        Set(value As Integer)
            mint_BannerID = value
            OnPropertyChanged(New PropertyChangedEventArgs("BannerID"))
        End Set
    End Property

    ''' <summary>
    ''' Setting this changes ReferralsToShow when IncludeBots is False, but only a BotCount notice
    ''' is raised, not a ReferralsToShow notice.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property BotCount() As Integer
        Get
            Return mint_BotCount
        End Get
        Set(value As Integer)
            mint_BotCount = value
            OnPropertyChanged(New PropertyChangedEventArgs("BotCount"))
        End Set
    End Property

    ''' <summary>
    ''' URL and RefURL are stored exactly as given; no parsing or normalisation happens in this
    ''' class.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property URL() As String
        Get
            Return mstr_URL
        End Get
        Set(value As String)
            mstr_URL = value
            OnPropertyChanged(New PropertyChangedEventArgs("URL"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property RefURL() As String
        Get
            Return mstr_RefURL
        End Get
        Set(value As String)
            mstr_RefURL = value
            OnPropertyChanged(New PropertyChangedEventArgs("RefURL"))
        End Set
    End Property

    ''' <summary>
    ''' Unlike the properties above, this one and Tooltip carry no WC_DataStructure attribute.
    ''' </summary>
    Public Property ReferralTypeDescription As String
        Get
            Return mstr_ReferralTypeDescription
        End Get
        Set(value As String)
            mstr_ReferralTypeDescription = value
            OnPropertyChanged("ReferralTypeDescription")
        End Set
    End Property

    ''' <summary>
    ''' Plain stored text with a change notice; nothing else in this class reads or fills it.
    ''' </summary>
    Public Property Tooltip() As String
        Get
            Return mstr_Tooltip
        End Get
        Set(value As String)
            mstr_Tooltip = value
            OnPropertyChanged("Tooltip")
        End Set
    End Property

    ''' <summary>
    ''' Members take implicit values from zero in declaration order, so BannerAdClick is 0, None is
    ''' 26 and Unknown is 27. The default value of this type is therefore BannerAdClick, not None.
    ''' Inserting a member anywhere but the end renumbers every member after it.
    ''' </summary>
    Public Enum SystemReferralType
        BannerAdClick
        BannerAdDisplay
        BusinessConnectDetailView
        BusinessConnectRequestListingView
        CouponDetailView
        CouponListView
        DirectoryDisplay
        DailyVacancyReferral
        EmailSent
        EventDetailDisplayed
        EventReminderSet
        EventRegistrationSubmitted
        EventRegistrationViewed
        FrontDeskReferral
        MembersOnlyLogin
        ''' <summary>
        ''' Shares the code "M" with MapReferral in GetReferralType, so this value cannot survive a
        ''' round trip through the code string.
        ''' </summary>
        MapReferral
        MapDirectionsDisplayed
        NewsDisplay
        SponsorImageClick
        SponsorImageDisplay
        SponsorMessageDisplay
        WebsiteRedirect
        WebContentDisplay
        ListingDetailsDisplayView
        ListingDetailWebsiteClick
        ListingDetailEmailSubmit
        ''' <summary>
        ''' GetReferralTypeEnum returns None only for an empty or all-blank code and Unknown for any
        ''' code it does not match; GetReferralType turns both back into an empty string.
        ''' </summary>
        None
        Unknown
        GenericSocialNetworkRedirect
        FacebookSocialNetworkRedirect
        TwitterSocialNetworkRedirect
        LinkedInSocialNetworkRedirect
        PinterestSocialNetworkRedirect
        BloggerSocialNetworkRedirect
        RSSFeedRedirect
        YouTubeSocialNetworkRedirect
        FlickRSocialNetworkRedirect
        PicasaSocialNetworkRedirect
        YelpSocialNetworkRedirect
        OpenTableSocialNetworkRedirect
        GooglePlusSocialNetworkRedirect
        InstagramSocialNetworkRedirect
        FourSquareSocialNetworkRedirect
        TripAdvisorSocialNetworkRedirect
        AngiesListSocialNetworkRedirect
        HouzzSocialNetworkRedirect
    End Enum

    ''' <summary>
    ''' Starts at BannerAdClick, the enum's zero value; the ReferralTypeEnum getter does not read
    ''' this field.
    ''' </summary>
    Private mobj_ReferralTypeEnum As SystemReferralType

    ''' <summary>
    ''' Each read is derived from the current ReferralType string, so the enum and the code cannot
    ''' drift apart. Setting MapDirectionsDisplayed stores "M", which reads back as MapReferral.
    ''' Setting Unknown stores an empty string, which reads back as None.
    ''' </summary>
    Public Property ReferralTypeEnum As SystemReferralType
        Get
            ' Apostrophes are removed before lookup, so a stored code of "'SC'" becomes "SC" and
            ' yields SponsorImageClick. Case and surrounding spaces are handled inside
            ' GetReferralTypeEnum.
            Return GetReferralTypeEnum(ReferralType.Replace("'", ""))
        End Get
        Set(value As SystemReferralType)
            mobj_ReferralTypeEnum = value
            ' Going through the ReferralType property rather than the field means the ReferralType
            ' and ReferralTypeDescription notices are raised for this change too.
            ReferralType = GetReferralType(value)
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other setters, this one raises no change notice, and toggling it changes
    ''' ReferralsToShow without announcing that either.
    ''' </summary>
    Public Property IncludeBots() As Boolean
        Get
            Return mbol_IncludeBots
        End Get
        Set(value As Boolean)
            mbol_IncludeBots = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only and computed on every read, never stored.
    ''' </summary>
    Public ReadOnly Property ReferralsToShow() As Integer
        Get
            Dim returnVal As Integer = 0

            ' With bots excluded, ReferralCount 10 and BotCount 3 give 7. No lower bound is
            ' applied, so a BotCount above ReferralCount gives a negative result.
            If IncludeBots = False Then
                returnVal = ReferralCount - BotCount
            Else
                ' With bots included, BotCount is ignored and ReferralCount 10 gives 10.
                returnVal = ReferralCount
            End If

            Return returnVal
        End Get
    End Property
#End Region

#Region "Functions"


    ''' <summary>
    ''' Gets the shortened string token used to represent the referral type
    ''' based on the incoming enum.
    ''' </summary>
    ''' <param name="Type">the enum representing the referral type</param>
    ''' <returns>At string identifying the referral type.</returns>
    ''' <remarks>
    ''' 2013-06-05 Add Map Directions Displayed
    ''' 2014-02-04 Add DailyVacancyReferral
    ''' </remarks>
    Public Shared Function GetReferralType(ByVal Type As SystemReferralType) As String
        ' Starts empty, so any enum value without a branch below also comes back as an empty
        ' string.
        Dim returnVal As String = ""

        Try
            ' Each branch assigns one fixed code. The codes have different lengths (one to four
            ' characters), so callers must not assume a fixed width.
            Select Case Type
                Case SystemReferralType.BannerAdClick
                    returnVal = "AC"
                Case SystemReferralType.BannerAdDisplay
                    returnVal = "AD"
                Case SystemReferralType.BusinessConnectDetailView
                    returnVal = "BD"
                Case SystemReferralType.BusinessConnectRequestListingView
                    returnVal = "BV"
                Case SystemReferralType.CouponDetailView
                    returnVal = "CD"
                Case SystemReferralType.CouponListView
                    returnVal = "CV"
                Case SystemReferralType.DirectoryDisplay
                    returnVal = "D"
                Case SystemReferralType.DailyVacancyReferral
                    returnVal = "DV"
                Case SystemReferralType.EmailSent
                    returnVal = "E"
                Case SystemReferralType.EventDetailDisplayed
                    returnVal = "ED"
                Case SystemReferralType.EventReminderSet
                    returnVal = "EM"
                Case SystemReferralType.EventRegistrationSubmitted
                    returnVal = "ER"
                Case SystemReferralType.EventRegistrationViewed
                    returnVal = "EV"
                Case SystemReferralType.FrontDeskReferral
                    returnVal = "F"
                Case SystemReferralType.MembersOnlyLogin
                    returnVal = "ML"
                Case SystemReferralType.MapReferral
                    returnVal = "M"
                ' Same code as MapReferral just above, so GetReferralTypeEnum and
                ' GetSystemReferralTypeDescription treat both as MapReferral.
                Case SystemReferralType.MapDirectionsDisplayed
                    returnVal = "M"
                Case SystemReferralType.NewsDisplay
                    returnVal = "ND"
                Case SystemReferralType.SponsorImageClick
                    returnVal = "SC"
                Case SystemReferralType.SponsorImageDisplay
                    returnVal = "SD"
                Case SystemReferralType.SponsorMessageDisplay
                    returnVal = "SM"
                Case SystemReferralType.WebsiteRedirect
                    returnVal = "W"
                Case SystemReferralType.WebContentDisplay
                    ' Begins with an underscore and is matched literally by the reverse lookups,
                    ' since ToUpper leaves the underscore unchanged.
                    returnVal = "_D"
                Case SystemReferralType.ListingDetailsDisplayView
                    returnVal = "LD"
                Case SystemReferralType.ListingDetailWebsiteClick
                    returnVal = "LW"
                Case SystemReferralType.ListingDetailEmailSubmit
                    returnVal = "LE"
                Case SystemReferralType.GenericSocialNetworkRedirect
                    returnVal = "SN"
                Case SystemReferralType.FacebookSocialNetworkRedirect
                    returnVal = "SNFB"
                Case SystemReferralType.TwitterSocialNetworkRedirect
                    returnVal = "SNTW"
                Case SystemReferralType.LinkedInSocialNetworkRedirect
                    returnVal = "SNLI"
                Case SystemReferralType.PinterestSocialNetworkRedirect
                    returnVal = "SNPN"
                Case SystemReferralType.BloggerSocialNetworkRedirect
                    returnVal = "SNBL"
                Case SystemReferralType.RSSFeedRedirect
                    returnVal = "RSS"
                Case SystemReferralType.YouTubeSocialNetworkRedirect
                    returnVal = "SNYT"
                Case SystemReferralType.FlickRSocialNetworkRedirect
                    returnVal = "SNFL"
                Case SystemReferralType.PicasaSocialNetworkRedirect
                    returnVal = "SNPC"
                Case SystemReferralType.YelpSocialNetworkRedirect
                    returnVal = "SNYP"
                Case SystemReferralType.OpenTableSocialNetworkRedirect
                    returnVal = "SNOT"
                Case SystemReferralType.GooglePlusSocialNetworkRedirect
                    returnVal = "SNGP"
                Case SystemReferralType.InstagramSocialNetworkRedirect
                    returnVal = "SNIG"
                Case SystemReferralType.FourSquareSocialNetworkRedirect
                    returnVal = "SNFS"
                Case SystemReferralType.TripAdvisorSocialNetworkRedirect
                    returnVal = "SNTA"
                Case SystemReferralType.AngiesListSocialNetworkRedirect
                    returnVal = "SNAL"
                Case SystemReferralType.HouzzSocialNetworkRedirect
                    returnVal = "SNHO"
                ' None and the Case Else below both give an empty string; Case Else catches
                ' Unknown and any integer cast to the enum that matches no member.
                Case SystemReferralType.None
                    returnVal = ""
                Case Else
                    returnVal = ""
            End Select
        Catch ex As Exception
            Throw ex
        End Try
        Return returnVal
    End Function

    ''' <summary>
    ''' Gets the expanded description of the referral type based on the incoming string token
    ''' used to identify the referral type.
    ''' </summary>
    ''' <param name="ReferralType">A string identifying the referral type,</param>
    ''' <returns>A string of the expanded description of the referral type</returns>
    Public Shared Function GetSystemReferralTypeDescription(ByVal ReferralType As String) As String
        ' Has no initial value, but every branch including Case Else assigns it before the Return.
        Dim returnVal As String

        ' Matching ignores case and surrounding whitespace, so " sntw " becomes "SNTW" and returns
        ' the Twitter text. A Nothing argument fails on the ToUpper call before any branch is
        ' tried.
        Select Case ReferralType.ToUpper.Trim
            Case "AC"
                returnVal = "Banner Ad Click"
            Case "AD"
                returnVal = "Banner Ad Display"
            Case "BD"
                returnVal = "Business Connect Detail View"
            Case "BV"
                returnVal = "Business Connect Request Listing View"
            Case "CD"
                returnVal = "Coupon Detail View"
            Case "CV"
                returnVal = "Coupon List View"
            Case "D"
                returnVal = "Directory Display"
            Case "DV"
                returnVal = "Daily Vacancy Referral"
            Case "E"
                returnVal = "Email Sent"
            Case "ED"
                returnVal = "Event Detail Displayed"
            Case "EM"
                returnVal = "Event Reminder Set"
            Case "ER"
                returnVal = "Event Registration Submitted"
            Case "EV"
                returnVal = "Event Registration Viewed"
            Case "F"
                returnVal = "Front Desk Referral"
            Case "ML"
                returnVal = "Member's Only Login"
            ' Because GetReferralType also writes "M" for MapDirectionsDisplayed, a record with
            ' that type is described as a map referral.
            Case "M"
                returnVal = "Map Referral"
            Case "ND"
                returnVal = "News Display"
            Case "SC"
                returnVal = "Sponsor Image Click"
            Case "SD"
                returnVal = "Sponsor Image Display"
            Case "SM"
                returnVal = "Sponsor Message Display"
            Case "W"
                returnVal = "Website Redirect"
            Case "_D"
                returnVal = "Web Content Display"
            ' This code has a description but no branch in GetReferralTypeEnum, so a record
            ' holding it is described here yet reports Unknown through ReferralTypeEnum.
            Case "LV" 'Added to catch old value stored in referral table.
                returnVal = "Listing Detail Page Display"
            ' "LD" and "LV" produce similar but distinct texts, so records with the two codes show
            ' different labels for listing views.
            Case "LD"
                returnVal = "Listing Details Displayed"
            Case "LW"
                returnVal = "Listing Detail Website Click"
            Case "LE"
                returnVal = "Listing Detail Email Submit"
            Case "SN"
                returnVal = "Generic Social Network Redirect"
            Case "SNFB"
                returnVal = "Facebook Social Network Redirect"
            Case "SNTW"
                returnVal = "Twitter Social Network Redirect"
            Case "SNLI"
                returnVal = "LinkedIn Social Network Redirect"
            Case "SNPN"
                returnVal = "Pinterest Social Network Redirect"
            Case "SNBL"
                returnVal = "Blogger Social Network Redirect"
            Case "RSS"
                returnVal = "RSS Feed Redirect"
            Case "SNYT"
                returnVal = "YouTube Social Network Redirect"
            Case "SNFL"
                returnVal = "FlickR Social Network Redirect"
            Case "SNPC"
                returnVal = "Picasa Social Network Redirect"
            Case "SNYP"
                returnVal = "Yelp Social Network Redirect"
            Case "SNOT"
                returnVal = "Open Table Social Network Redirect"
            Case "SNGP"
                returnVal = "Google Plus Social Network Redirect"
            Case "SNIG"
                returnVal = "Instagram Social Network Redirect"
            Case "SNFS"
                returnVal = "FourSquare Social Network Redirect"
            Case "SNTA"
                returnVal = "TripAdvisor Social Network Redirect"
            Case "SNAL"
                returnVal = "Angie's List Social Network Redirect"
            Case "SNHO"
                returnVal = "Houzz Social Network Redirect"
            ' Empty, blank and unmatched codes all give an empty description; there is no separate
            ' wording for none versus unknown.
            Case Else
                returnVal = ""
        End Select

        Return returnVal
    End Function

    ''' <summary>
    ''' Gets the enum value of the SystemReferralType based on the incoming string token
    ''' used to refer to it.
    ''' </summary>
    ''' <param name="ReferralType">String identifying the referral type.</param>
    ''' <returns>Enum of the SystemReferralType based on the incoming string.</returns>
    Public Shared Function GetReferralTypeEnum(ByVal ReferralType As String) As SystemReferralType
        ' Starts at the enum's zero value, BannerAdClick, but each branch below overwrites it, so
        ' that default never reaches the caller.
        Dim returnVal As SystemReferralType

        Try
            ' Normalised the same way as in GetSystemReferralTypeDescription, so "ac" and " AC "
            ' both map to BannerAdClick. Apostrophes are not stripped here; the ReferralTypeEnum
            ' getter removes them before calling.
            Select Case ReferralType.ToUpper.Trim
                Case "AC"
                    returnVal = SystemReferralType.BannerAdClick
                Case "AD"
                    returnVal = SystemReferralType.BannerAdDisplay
                Case "BD"
                    returnVal = SystemReferralType.BusinessConnectDetailView
                Case "BV"
                    returnVal = SystemReferralType.BusinessConnectRequestListingView
                Case "CD"
                    returnVal = SystemReferralType.CouponDetailView
                Case "CV"
                    returnVal = SystemReferralType.CouponListView
                Case "D"
                    returnVal = SystemReferralType.DirectoryDisplay
                Case "DV"
                    returnVal = SystemReferralType.DailyVacancyReferral
                Case "E"
                    returnVal = SystemReferralType.EmailSent
                Case "ED"
                    returnVal = SystemReferralType.EventDetailDisplayed
                Case "EM"
                    returnVal = SystemReferralType.EventReminderSet
                Case "ER"
                    returnVal = SystemReferralType.EventRegistrationSubmitted
                Case "EV"
                    returnVal = SystemReferralType.EventRegistrationViewed
                Case "F"
                    returnVal = SystemReferralType.FrontDeskReferral
                Case "ML"
                    returnVal = SystemReferralType.MembersOnlyLogin
                ' Only MapReferral is produced for "M"; MapDirectionsDisplayed is never returned
                ' by this function.
                Case "M"
                    returnVal = SystemReferralType.MapReferral
                Case "ND"
                    returnVal = SystemReferralType.NewsDisplay
                Case "SC"
                    returnVal = SystemReferralType.SponsorImageClick
                Case "SD"
                    returnVal = SystemReferralType.SponsorImageDisplay
                Case "SM"
                    returnVal = SystemReferralType.SponsorMessageDisplay
                Case "W"
                    returnVal = SystemReferralType.WebsiteRedirect
                Case "_D"
                    returnVal = SystemReferralType.WebContentDisplay
                Case "LD"
                    returnVal = SystemReferralType.ListingDetailsDisplayView
                Case "LW"
                    returnVal = SystemReferralType.ListingDetailWebsiteClick
                Case "LE"
                    returnVal = SystemReferralType.ListingDetailEmailSubmit
                Case "SN"
                    returnVal = SystemReferralType.GenericSocialNetworkRedirect
                Case "SNFB"
                    returnVal = SystemReferralType.FacebookSocialNetworkRedirect
                Case "SNTW"
                    returnVal = SystemReferralType.TwitterSocialNetworkRedirect
                Case "SNLI"
                    returnVal = SystemReferralType.LinkedInSocialNetworkRedirect
                Case "SNPN"
                    returnVal = SystemReferralType.PinterestSocialNetworkRedirect
                Case "SNBL"
                    returnVal = SystemReferralType.BloggerSocialNetworkRedirect
                Case "RSS"
                    returnVal = SystemReferralType.RSSFeedRedirect
                Case "SNYT"
                    returnVal = SystemReferralType.YouTubeSocialNetworkRedirect
                Case "SNFL"
                    returnVal = SystemReferralType.FlickRSocialNetworkRedirect
                Case "SNPC"
                    returnVal = SystemReferralType.PicasaSocialNetworkRedirect
                Case "SNYP"
                    returnVal = SystemReferralType.YelpSocialNetworkRedirect
                Case "SNOT"
                    returnVal = SystemReferralType.OpenTableSocialNetworkRedirect
                Case "SNGP"
                    returnVal = SystemReferralType.GooglePlusSocialNetworkRedirect
                Case "SNIG"
                    returnVal = SystemReferralType.InstagramSocialNetworkRedirect
                Case "SNFS"
                    returnVal = SystemReferralType.FourSquareSocialNetworkRedirect
                Case "SNTA"
                    returnVal = SystemReferralType.TripAdvisorSocialNetworkRedirect
                Case "SNAL"
                    returnVal = SystemReferralType.AngiesListSocialNetworkRedirect
                Case "SNHO"
                    returnVal = SystemReferralType.HouzzSocialNetworkRedirect
                ' After Trim, an all-blank code also reaches this branch, so "   " yields None
                ' rather than Unknown.
                Case ""
                    returnVal = SystemReferralType.None
                ' Any other code, including "LV" and mistyped codes, lands here; GetReferralType
                ' maps Unknown back to an empty string, so writing this value through
                ' ReferralTypeEnum clears the stored code.
                Case Else
                    returnVal = SystemReferralType.Unknown
            End Select
        Catch ex As Exception
            Throw ex
        End Try

        Return returnVal
    End Function
#End Region

End Class
