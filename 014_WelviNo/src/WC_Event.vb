' Holds one event's stored settings as properties that send change notices, and derives display
' text, dates and registration state from those settings. Each stored setter first writes its
' backing field and then passes the property name to the base class's OnPropertyChanged. A few of
' the later properties make no such call. The computed read-only properties build on one another:
' EventStartDateTime and EventEndDateTime turn the date fields and the free-text time fields into
' Date values, which TimeToEventLongString and Status then compare with the clock. IsPastEvent and
' IsSoldOut feed CanRegister and the properties that combine it, and AddressDisplay feeds every
' location string. Nothing is cached, so each read recomputes from the current field values, and
' the Regex import serves only the time parsing in EventStartSortDateTime.
Imports System.Text.RegularExpressions

''' <summary>
''' Binary serialization walks every field, so each field type must be serializable, including the
''' element types of the lists further down, or serializing an instance fails.
''' </summary>
<Serializable()>
Public Class WC_Event
    Inherits WC_DataStructureBase


    Private mint_EventId As Integer = 0


    ''' <summary>
    ''' Every property in this upper block carries WC_DataStructure(True). The block that begins at
    ''' DescrTextOnly does not, so the two groups differ wherever that attribute is read.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property EventId() As Integer
        Get
            Return Me.mint_EventId
        End Get
        Set(ByVal Value As Integer)
            Me.mint_EventId = Value
            ' The field is written before the notice goes out, so a handler that reads EventId
            ' already sees the new value. Every notifying setter below keeps the same order.
            OnPropertyChanged("EventId")
        End Set
    End Property


    ''' <summary>
    ''' This is free text rather than a time value. EventStartDateTime and EventStartSortDateTime
    ''' each parse it in their own way, and both accept forms such as "7 PM" or "7:30 PM". A blank
    ''' value means no start time is known.
    ''' </summary>
    Private mstr_EventTime As String = ""


    <WC_DataStructure(True)>
    Public Property EventTime() As String
        Get
            Return Me.mstr_EventTime
        End Get
        Set(ByVal Value As String)
            Me.mstr_EventTime = Value
            OnPropertyChanged("EventTime")
        End Set
    End Property


    ''' <summary>
    ''' When this is blank, EventEndDateTime falls back to midnight at the start of EventEndDate,
    ''' and the time-range strings show only the start time.
    ''' </summary>
    Private mstr_EndTime As String = ""


    <WC_DataStructure(True)>
    Public Property EndTime() As String
        Get
            Return Me.mstr_EndTime
        End Get
        Set(ByVal Value As String)
            Me.mstr_EndTime = Value
            OnPropertyChanged("EndTime")
        End Set
    End Property


    ''' <summary>
    ''' Defaults to the day the object was created, with a zero time of day. The time of day for the
    ''' event is kept in EventTime, not here.
    ''' </summary>
    Private mdte_EventDate As Date = Date.Today


    <WC_DataStructure(True)>
    Public Property EventDate() As Date
        Get
            Return Me.mdte_EventDate
        End Get
        Set(ByVal Value As Date)
            Me.mdte_EventDate = Value
            OnPropertyChanged("EventDate")
        End Set
    End Property


    ''' <summary>
    ''' Shares the default of EventDate, so a new instance reads as a one-day event today, and the
    ''' date-range strings collapse to a single date.
    ''' </summary>
    Private mdte_EventEndDate As Date = Date.Today


    <WC_DataStructure(True)>
    Public Property EventEndDate() As Date
        Get
            Return Me.mdte_EventEndDate
        End Get
        Set(ByVal Value As Date)
            Me.mdte_EventEndDate = Value
            OnPropertyChanged("EventEndDate")
        End Set
    End Property


    Private mstr_EventType As String = ""


    <WC_DataStructure(True)>
    Public Property EventType() As String
        Get
            Return Me.mstr_EventType
        End Get
        Set(ByVal Value As String)
            Me.mstr_EventType = Value
            OnPropertyChanged("EventType")
        End Set
    End Property


    Private mstr_Descr As String = ""


    <WC_DataStructure(True)>
    Public Property Descr() As String
        Get
            Return Me.mstr_Descr
        End Get
        Set(ByVal Value As String)
            Me.mstr_Descr = Value
            OnPropertyChanged("Descr")
        End Set
    End Property


    ''' <summary>
    ''' Starts at the fixed literal date rather than at today, unlike EventDate and EventEndDate.
    ''' Both audit dates share this default.
    ''' </summary>
    Private mdte_DateCreated As Date = #1/1/1900#


    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return Me.mdte_DateCreated
        End Get
        Set(ByVal Value As Date)
            Me.mdte_DateCreated = Value
            OnPropertyChanged("DateCreated")
        End Set
    End Property


    Private mdte_DateChanged As Date = #1/1/1900#


    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return Me.mdte_DateChanged
        End Get
        Set(ByVal Value As Date)
            Me.mdte_DateChanged = Value
            OnPropertyChanged("DateChanged")
        End Set
    End Property


    Private mstr_Location As String = ""


    <WC_DataStructure(True)>
    Public Property Location() As String
        Get
            Return Me.mstr_Location
        End Get
        Set(ByVal Value As String)
            Me.mstr_Location = Value
            OnPropertyChanged("Location")
        End Set
    End Property


    Private mstr_Phone As String = ""


    <WC_DataStructure(True)>
    Public Property Phone() As String
        Get
            Return Me.mstr_Phone
        End Get
        Set(ByVal Value As String)
            Me.mstr_Phone = Value
            OnPropertyChanged("Phone")
        End Set
    End Property


    Private mstr_Email As String = ""


    <WC_DataStructure(True)>
    Public Property Email() As String
        Get
            Return Me.mstr_Email
        End Get
        Set(ByVal Value As String)
            Me.mstr_Email = Value
            OnPropertyChanged("Email")
        End Set
    End Property


    Private mstr_RelatedWebsite As String = ""


    <WC_DataStructure(True)>
    Public Property RelatedWebsite() As String
        Get
            Return Me.mstr_RelatedWebsite
        End Get
        Set(ByVal Value As String)
            Me.mstr_RelatedWebsite = Value
            OnPropertyChanged("RelatedWebsite")
        End Set
    End Property


    Private mstr_EventName As String = ""


    <WC_DataStructure(True)>
    Public Property EventName() As String
        Get
            Return Me.mstr_EventName
        End Get
        Set(ByVal Value As String)
            Me.mstr_EventName = Value
            OnPropertyChanged("EventName")
        End Set
    End Property


    ''' <summary>
    ''' A value of 0 or less means there is no cap. IsSoldOut treats any positive value as the
    ''' capacity and compares it with AttendeeCount.
    ''' </summary>
    Private mint_MaxAttendees As Integer = 0


    <WC_DataStructure(True)>
    Public Property MaxAttendees() As Integer
        Get
            Return Me.mint_MaxAttendees
        End Get
        Set(ByVal Value As Integer)
            Me.mint_MaxAttendees = Value
            OnPropertyChanged("MaxAttendees")
        End Set
    End Property


    Private mstr_Address1 As String = ""


    <WC_DataStructure(True)>
    Public Property Address1() As String
        Get
            Return Me.mstr_Address1
        End Get
        Set(ByVal Value As String)
            Me.mstr_Address1 = Value
            OnPropertyChanged("Address1")
        End Set
    End Property


    Private mstr_Address2 As String = ""


    <WC_DataStructure(True)>
    Public Property Address2() As String
        Get
            Return Me.mstr_Address2
        End Get
        Set(ByVal Value As String)
            Me.mstr_Address2 = Value
            OnPropertyChanged("Address2")
        End Set
    End Property


    Private mstr_City As String = ""


    <WC_DataStructure(True)>
    Public Property City() As String
        Get
            Return Me.mstr_City
        End Get
        Set(ByVal Value As String)
            Me.mstr_City = Value
            OnPropertyChanged("City")
        End Set
    End Property


    Private mstr_State As String = ""


    <WC_DataStructure(True)>
    Public Property State() As String
        Get
            Return Me.mstr_State
        End Get
        Set(ByVal Value As String)
            Me.mstr_State = Value
            OnPropertyChanged("State")
        End Set
    End Property


    Private mstr_Zip As String = ""


    <WC_DataStructure(True)>
    Public Property Zip() As String
        Get
            Return Me.mstr_Zip
        End Get
        Set(ByVal Value As String)
            Me.mstr_Zip = Value
            OnPropertyChanged("Zip")
        End Set
    End Property


    Private mstr_ZipExt As String = ""


    <WC_DataStructure(True)>
    Public Property ZipExt() As String
        Get
            Return Me.mstr_ZipExt
        End Get
        Set(ByVal Value As String)
            Me.mstr_ZipExt = Value
            OnPropertyChanged("ZipExt")
        End Set
    End Property


    Private mbol_OrgEvent As Boolean = False


    <WC_DataStructure(True)>
    Public Property OrgEvent() As Boolean
        Get
            Return Me.mbol_OrgEvent
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_OrgEvent = Value
            OnPropertyChanged("OrgEvent")
        End Set
    End Property


    Private mbol_IsPublic As Boolean = False


    <WC_DataStructure(True)>
    Public Property IsPublic() As Boolean
        Get
            Return Me.mbol_IsPublic
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_IsPublic = Value
            OnPropertyChanged("IsPublic")
        End Set
    End Property


    Private mbol_MembersOnly As Boolean = False


    <WC_DataStructure(True)>
    Public Property MembersOnly() As Boolean
        Get
            Return Me.mbol_MembersOnly
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_MembersOnly = Value
            OnPropertyChanged("MembersOnly")
        End Set
    End Property


    Private mbol_Internal As Boolean = False


    <WC_DataStructure(True)>
    Public Property Internal() As Boolean
        Get
            Return Me.mbol_Internal
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_Internal = Value
            OnPropertyChanged("Internal")
        End Set
    End Property


    Private mint_ProfileID As Integer = 0


    <WC_DataStructure(True)>
    Public Property ProfileID() As Integer
        Get
            Return Me.mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            Me.mint_ProfileID = Value
            OnPropertyChanged("ProfileID")
        End Set
    End Property


    Private mbol_Closed As Boolean = False


    <WC_DataStructure(True)>
    Public Property Closed() As Boolean
        Get
            Return Me.mbol_Closed
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_Closed = Value
            OnPropertyChanged("Closed")
        End Set
    End Property


    Private mint_AssignedTo As Integer = 0


    <WC_DataStructure(True)>
    Public Property AssignedTo() As Integer
        Get
            Return Me.mint_AssignedTo
        End Get
        Set(ByVal Value As Integer)
            Me.mint_AssignedTo = Value
            OnPropertyChanged("AssignedTo")
        End Set
    End Property


    Private mbol_DisableRegistration As Boolean = False


    <WC_DataStructure(True)>
    Public Property DisableRegistration() As Boolean
        Get
            Return Me.mbol_DisableRegistration
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_DisableRegistration = Value
            OnPropertyChanged("DisableRegistration")
        End Set
    End Property


    Private mstr_SendQuestionsToEmail As String = ""


    <WC_DataStructure(True)>
    Public Property SendQuestionsToEmail() As String
        Get
            Return Me.mstr_SendQuestionsToEmail
        End Get
        Set(ByVal Value As String)
            Me.mstr_SendQuestionsToEmail = Value
            OnPropertyChanged("SendQuestionsToEmail")
        End Set
    End Property


    Private mstr_SpecialRegistrationURL As String = ""


    <WC_DataStructure(True)>
    Public Property SpecialRegistrationURL() As String
        Get
            Return Me.mstr_SpecialRegistrationURL
        End Get
        Set(ByVal Value As String)
            Me.mstr_SpecialRegistrationURL = Value
            OnPropertyChanged("SpecialRegistrationURL")
        End Set
    End Property


    Private mint_TimeZoneId As Integer = 0

    <WC_DataStructure(True)>
    Public Property TimeZoneId() As Integer
        Get
            Return Me.mint_TimeZoneId
        End Get
        Set(ByVal Value As Integer)
            Me.mint_TimeZoneId = Value
            OnPropertyChanged("TimeZoneId")
        End Set
    End Property


    Private mint_ProjectID As Integer = 0


    <WC_DataStructure(True)>
    Public Property ProjectID() As Integer
        Get
            Return Me.mint_ProjectID
        End Get
        Set(ByVal Value As Integer)
            Me.mint_ProjectID = Value
            OnPropertyChanged("ProjectID")
        End Set
    End Property


    Private mbol_FreeEvent As Boolean = False


    <WC_DataStructure(True)>
    Public Property FreeEvent() As Boolean
        Get
            Return Me.mbol_FreeEvent
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_FreeEvent = Value
            OnPropertyChanged("FreeEvent")
        End Set
    End Property


    Private mbol_AcceptAmex As Boolean = False


    <WC_DataStructure(True)>
    Public Property AcceptAmex() As Boolean
        Get
            Return Me.mbol_AcceptAmex
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_AcceptAmex = Value
            OnPropertyChanged("AcceptAmex")
        End Set
    End Property


    Private mbol_AcceptMasterCard As Boolean = False


    <WC_DataStructure(True)>
    Public Property AcceptMasterCard() As Boolean
        Get
            Return Me.mbol_AcceptMasterCard
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_AcceptMasterCard = Value
            OnPropertyChanged("AcceptMasterCard")
        End Set
    End Property


    Private mbol_AcceptVisa As Boolean = False


    <WC_DataStructure(True)>
    Public Property AcceptVisa() As Boolean
        Get
            Return Me.mbol_AcceptVisa
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_AcceptVisa = Value
            OnPropertyChanged("AcceptVisa")
        End Set
    End Property


    Private mbol_AcceptDiscover As Boolean = False


    <WC_DataStructure(True)>
    Public Property AcceptDiscover() As Boolean
        Get
            Return Me.mbol_AcceptDiscover
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_AcceptDiscover = Value
            OnPropertyChanged("AcceptDiscover")
        End Set
    End Property


    Private mbol_AcceptBillSignUp As Boolean = False


    <WC_DataStructure(True)>
    Public Property AcceptBillSignUp() As Boolean
        Get
            Return Me.mbol_AcceptBillSignUp
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_AcceptBillSignUp = Value
            OnPropertyChanged("AcceptBillSignUp")
        End Set
    End Property


    Private mbol_AcceptPayAtDoor As Boolean = False


    <WC_DataStructure(True)>
    Public Property AcceptPayAtDoor() As Boolean
        Get
            Return Me.mbol_AcceptPayAtDoor
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_AcceptPayAtDoor = Value
            OnPropertyChanged("AcceptPayAtDoor")
        End Set
    End Property


    Private mstr_MapLink As String = ""


    <WC_DataStructure(True)>
    Public Property MapLink() As String
        Get
            Return Me.mstr_MapLink
        End Get
        Set(ByVal Value As String)
            Me.mstr_MapLink = Value
            OnPropertyChanged("MapLink")
        End Set
    End Property


    Private mstr_WeatherLink As String = ""


    <WC_DataStructure(True)>
    Public Property WeatherLink() As String
        Get
            Return Me.mstr_WeatherLink
        End Get
        Set(ByVal Value As String)
            Me.mstr_WeatherLink = Value
            OnPropertyChanged("WeatherLink")
        End Set
    End Property


    Private mint_EntityID As Integer = 0


    <WC_DataStructure(True)>
    Public Property EntityID() As Integer
        Get
            Return Me.mint_EntityID
        End Get
        Set(ByVal Value As Integer)
            Me.mint_EntityID = Value
            OnPropertyChanged("EntityID")
        End Set
    End Property


    Private mstr_ConfirmationMessage As String = ""


    <WC_DataStructure(True)>
    Public Property ConfirmationMessage() As String
        Get
            Return Me.mstr_ConfirmationMessage
        End Get
        Set(ByVal Value As String)
            Me.mstr_ConfirmationMessage = Value
            OnPropertyChanged("ConfirmationMessage")
        End Set
    End Property


    ''' <summary>
    ''' With the default of 0, HasMinimumNumberOfAttendees is true for any attendee count that is
    ''' zero or more.
    ''' </summary>
    Private mint_MinAttendees As Integer = 0


    <WC_DataStructure(True)>
    Public Property MinAttendees() As Integer
        Get
            Return Me.mint_MinAttendees
        End Get
        Set(ByVal Value As Integer)
            Me.mint_MinAttendees = Value
            OnPropertyChanged("MinAttendees")
        End Set
    End Property


    ''' <summary>
    ''' Defaults to today, and IsPastMinAttendeesActionDate counts today as past, so a new instance
    ''' reports the action date as already reached.
    ''' </summary>
    Private mdte_MinAttendeesActionDate As Date = Date.Today


    <WC_DataStructure(True)>
    Public Property MinAttendeesActionDate() As Date
        Get
            Return Me.mdte_MinAttendeesActionDate
        End Get
        Set(ByVal Value As Date)
            Me.mdte_MinAttendeesActionDate = Value
            OnPropertyChanged("MinAttendeesActionDate")
        End Set
    End Property


    Private mstr_ImageFileName As String = ""


    <WC_DataStructure(True)>
    Public Property ImageFileName() As String
        Get
            Return Me.mstr_ImageFileName
        End Get
        Set(ByVal Value As String)
            Me.mstr_ImageFileName = Value
            OnPropertyChanged("ImageFileName")
        End Set
    End Property


    Private mstr_ImageCaption As String = ""


    <WC_DataStructure(True)>
    Public Property ImageCaption() As String
        Get
            Return Me.mstr_ImageCaption
        End Get
        Set(ByVal Value As String)
            Me.mstr_ImageCaption = Value
            OnPropertyChanged("ImageCaption")
        End Set
    End Property


    Private mstr_SpecialDetailsPageURL As String = ""


    <WC_DataStructure(True)>
    Public Property SpecialDetailsPageURL() As String
        Get
            Return Me.mstr_SpecialDetailsPageURL
        End Get
        Set(ByVal Value As String)
            Me.mstr_SpecialDetailsPageURL = Value
            OnPropertyChanged("SpecialDetailsPageURL")
        End Set
    End Property


    Private mstr_ShortDescr As String = ""


    <WC_DataStructure(True)>
    Public Property ShortDescr() As String
        Get
            Return Me.mstr_ShortDescr
        End Get
        Set(ByVal Value As String)
            Me.mstr_ShortDescr = Value
            OnPropertyChanged("ShortDescr")
        End Set
    End Property


    Private mbol_ShowMap As Boolean = False


    <WC_DataStructure(True)>
    Public Property ShowMap() As Boolean
        Get
            Return Me.mbol_ShowMap
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_ShowMap = Value
            OnPropertyChanged("ShowMap")
        End Set
    End Property


    Private mbol_UseOrgAddress As Boolean = False


    <WC_DataStructure(True)>
    Public Property UseOrgAddress() As Boolean
        Get
            Return Me.mbol_UseOrgAddress
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_UseOrgAddress = Value
            OnPropertyChanged("UseOrgAddress")
        End Set
    End Property


    Private mstr_ImageURL As String = ""


    <WC_DataStructure(True)>
    Public Property ImageURL() As String
        Get
            Return Me.mstr_ImageURL
        End Get
        Set(ByVal Value As String)
            Me.mstr_ImageURL = Value
            OnPropertyChanged("ImageURL")
        End Set
    End Property


    Private mint_RepeatingEventID As Integer = 0


    <WC_DataStructure(True)>
    Public Property RepeatingEventID() As Integer
        Get
            Return Me.mint_RepeatingEventID
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RepeatingEventID = Value
            OnPropertyChanged("RepeatingEventID")
        End Set
    End Property


    Private mbol_FeaturedEvent As Boolean = False


    <WC_DataStructure(True)>
    Public Property FeaturedEvent() As Boolean
        Get
            Return Me.mbol_FeaturedEvent
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_FeaturedEvent = Value
            OnPropertyChanged("FeaturedEvent")
        End Set
    End Property


    Private mint_CCGatewayID As Integer = 0


    <WC_DataStructure(True)>
    Public Property CCGatewayID() As Integer
        Get
            Return Me.mint_CCGatewayID
        End Get
        Set(ByVal Value As Integer)
            Me.mint_CCGatewayID = Value
            OnPropertyChanged("CCGatewayID")
        End Set
    End Property


    ''' <summary>
    ''' The Reg...Visible and Reg...Required integers come in pairs, one pair per registration
    ''' field. Their defaults differ by field: 3 and 1 for email, the names, company, address and
    ''' phone; 2 and 0 for the badge name and title; 1 and 0 for mobile; 0 and 0 for prefix.
    ''' </summary>
    Private mint_RegEmailVisible As Integer = 3


    <WC_DataStructure(True)>
    Public Property RegEmailVisible() As Integer
        Get
            Return Me.mint_RegEmailVisible
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegEmailVisible = Value
            OnPropertyChanged("RegEmailVisible")
        End Set
    End Property


    Private mint_RegEmailRequired As Integer = 1


    <WC_DataStructure(True)>
    Public Property RegEmailRequired() As Integer
        Get
            Return Me.mint_RegEmailRequired
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegEmailRequired = Value
            OnPropertyChanged("RegEmailRequired")
        End Set
    End Property


    Private mint_RegPrefixVisible As Integer = 0


    <WC_DataStructure(True)>
    Public Property RegPrefixVisible() As Integer
        Get
            Return Me.mint_RegPrefixVisible
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegPrefixVisible = Value
            OnPropertyChanged("RegPrefixVisible")
        End Set
    End Property


    Private mint_RegPrefixRequired As Integer = 0


    <WC_DataStructure(True)>
    Public Property RegPrefixRequired() As Integer
        Get
            Return Me.mint_RegPrefixRequired
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegPrefixRequired = Value
            OnPropertyChanged("RegPrefixRequired")
        End Set
    End Property


    Private mint_RegFNameVisible As Integer = 3


    <WC_DataStructure(True)>
    Public Property RegFNameVisible() As Integer
        Get
            Return Me.mint_RegFNameVisible
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegFNameVisible = Value
            OnPropertyChanged("RegFNameVisible")
        End Set
    End Property


    Private mint_RegFNameRequired As Integer = 1


    <WC_DataStructure(True)>
    Public Property RegFNameRequired() As Integer
        Get
            Return Me.mint_RegFNameRequired
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegFNameRequired = Value
            OnPropertyChanged("RegFNameRequired")
        End Set
    End Property


    Private mint_RegLNameVisible As Integer = 3


    <WC_DataStructure(True)>
    Public Property RegLNameVisible() As Integer
        Get
            Return Me.mint_RegLNameVisible
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegLNameVisible = Value
            OnPropertyChanged("RegLNameVisible")
        End Set
    End Property


    Private mint_RegLNameRequired As Integer = 1


    <WC_DataStructure(True)>
    Public Property RegLNameRequired() As Integer
        Get
            Return Me.mint_RegLNameRequired
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegLNameRequired = Value
            OnPropertyChanged("RegLNameRequired")
        End Set
    End Property


    Private mint_RegNameForBadgeVisible As Integer = 2


    <WC_DataStructure(True)>
    Public Property RegNameForBadgeVisible() As Integer
        Get
            Return Me.mint_RegNameForBadgeVisible
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegNameForBadgeVisible = Value
            OnPropertyChanged("RegNameForBadgeVisible")
        End Set
    End Property


    Private mint_RegNameForBadgeRequired As Integer = 0


    <WC_DataStructure(True)>
    Public Property RegNameForBadgeRequired() As Integer
        Get
            Return Me.mint_RegNameForBadgeRequired
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegNameForBadgeRequired = Value
            OnPropertyChanged("RegNameForBadgeRequired")
        End Set
    End Property


    Private mint_RegCompanyNameVisible As Integer = 3


    <WC_DataStructure(True)>
    Public Property RegCompanyNameVisible() As Integer
        Get
            Return Me.mint_RegCompanyNameVisible
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegCompanyNameVisible = Value
            OnPropertyChanged("RegCompanyNameVisible")
        End Set
    End Property


    Private mint_RegCompanyNameRequired As Integer = 1


    <WC_DataStructure(True)>
    Public Property RegCompanyNameRequired() As Integer
        Get
            Return Me.mint_RegCompanyNameRequired
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegCompanyNameRequired = Value
            OnPropertyChanged("RegCompanyNameRequired")
        End Set
    End Property


    Private mint_RegAddressVisible As Integer = 3


    <WC_DataStructure(True)>
    Public Property RegAddressVisible() As Integer
        Get
            Return Me.mint_RegAddressVisible
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegAddressVisible = Value
            OnPropertyChanged("RegAddressVisible")
        End Set
    End Property


    Private mint_RegAddressRequired As Integer = 1


    <WC_DataStructure(True)>
    Public Property RegAddressRequired() As Integer
        Get
            Return Me.mint_RegAddressRequired
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegAddressRequired = Value
            OnPropertyChanged("RegAddressRequired")
        End Set
    End Property


    Private mint_RegPhoneVisible As Integer = 3


    <WC_DataStructure(True)>
    Public Property RegPhoneVisible() As Integer
        Get
            Return Me.mint_RegPhoneVisible
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegPhoneVisible = Value
            OnPropertyChanged("RegPhoneVisible")
        End Set
    End Property


    Private mint_RegPhoneRequired As Integer = 1


    <WC_DataStructure(True)>
    Public Property RegPhoneRequired() As Integer
        Get
            Return Me.mint_RegPhoneRequired
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegPhoneRequired = Value
            OnPropertyChanged("RegPhoneRequired")
        End Set
    End Property


    Private mint_RegMobileVisible As Integer = 1


    <WC_DataStructure(True)>
    Public Property RegMobileVisible() As Integer
        Get
            Return Me.mint_RegMobileVisible
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegMobileVisible = Value
            OnPropertyChanged("RegMobileVisible")
        End Set
    End Property


    Private mint_RegMobileRequired As Integer = 0


    <WC_DataStructure(True)>
    Public Property RegMobileRequired() As Integer
        Get
            Return Me.mint_RegMobileRequired
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegMobileRequired = Value
            OnPropertyChanged("RegMobileRequired")
        End Set
    End Property


    Private mint_RegTitleVisible As Integer = 2


    <WC_DataStructure(True)>
    Public Property RegTitleVisible() As Integer
        Get
            Return Me.mint_RegTitleVisible
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegTitleVisible = Value
            OnPropertyChanged("RegTitleVisible")
        End Set
    End Property


    Private mint_RegTitleRequired As Integer = 0


    <WC_DataStructure(True)>
    Public Property RegTitleRequired() As Integer
        Get
            Return Me.mint_RegTitleRequired
        End Get
        Set(ByVal Value As Integer)
            Me.mint_RegTitleRequired = Value
            OnPropertyChanged("RegTitleRequired")
        End Set
    End Property


    Private mbol_ShowAttendeeDetail As Boolean = False


    <WC_DataStructure(True)>
    Public Property ShowAttendeeDetail() As Boolean
        Get
            Return Me.mbol_ShowAttendeeDetail
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_ShowAttendeeDetail = Value
            OnPropertyChanged("ShowAttendeeDetail")
        End Set
    End Property


    ''' <summary>
    ''' Compared with the count of the Attendees list, not with AttendeeCount, in
    ''' CanDisplayAttendeesOnPublicPage. With 0, any list size passes once ShowAttendeeDetail is on.
    ''' </summary>
    Private mint_AttendeeDetailThreshold As Integer = 0


    <WC_DataStructure(True)>
    Public Property AttendeeDetailThreshold() As Integer
        Get
            Return Me.mint_AttendeeDetailThreshold
        End Get
        Set(ByVal Value As Integer)
            Me.mint_AttendeeDetailThreshold = Value
            OnPropertyChanged("AttendeeDetailThreshold")
        End Set
    End Property


    Private mint_AttendeeGoal As Integer = 0


    <WC_DataStructure(True)>
    Public Property AttendeeGoal() As Integer
        Get
            Return Me.mint_AttendeeGoal
        End Get
        Set(ByVal Value As Integer)
            Me.mint_AttendeeGoal = Value
            OnPropertyChanged("AttendeeGoal")
        End Set
    End Property


    ''' <summary>
    ''' Stored as a Double like the invoiced and paid amounts, so fractional currency values are
    ''' kept approximately rather than exactly.
    ''' </summary>
    Private mdbl_SalesGoal As Double = 0


    <WC_DataStructure(True)>
    Public Property SalesGoal() As Double
        Get
            Return Me.mdbl_SalesGoal
        End Get
        Set(ByVal Value As Double)
            Me.mdbl_SalesGoal = Value
            OnPropertyChanged("SalesGoal")
        End Set
    End Property


    Private mstr_DescrTextOnly As String = ""


    ''' <summary>
    ''' From here on the properties carry no WC_DataStructure attribute, though most of them still
    ''' send change notices.
    ''' </summary>
    Public Property DescrTextOnly() As String
        Get
            Return Me.mstr_DescrTextOnly
        End Get
        Set(ByVal Value As String)
            Me.mstr_DescrTextOnly = Value
            OnPropertyChanged("DescrTextOnly")
        End Set
    End Property


    Private mstr_Venue As String = ""


    Public Property Venue() As String
        Get
            Return Me.mstr_Venue
        End Get
        Set(ByVal Value As String)
            Me.mstr_Venue = Value
            OnPropertyChanged("Venue")
        End Set
    End Property


    ''' <summary>
    ''' EventStartSortDateTime reads this value. When it equals 3, the start comes from
    ''' StartDateTimeUtc; any other value makes it parse EventDate and EventTime instead.
    ''' </summary>
    Private mdbl_Version As Double = 0


    Public Property Version() As Double
        Get
            Return Me.mdbl_Version
        End Get
        Set(ByVal Value As Double)
            Me.mdbl_Version = Value
            OnPropertyChanged("Version")
        End Set
    End Property


    Private mbol_AcceptPO As Boolean = False


    Public Property AcceptPO() As Boolean
        Get
            Return Me.mbol_AcceptPO
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_AcceptPO = Value
            OnPropertyChanged("AcceptPO")
        End Set
    End Property


    Private mbol_AcceptCreditCard As Boolean = False


    Public Property AcceptCreditCard() As Boolean
        Get
            Return Me.mbol_AcceptCreditCard
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_AcceptCreditCard = Value
            OnPropertyChanged("AcceptCreditCard")
        End Set
    End Property


    Private mbol_ShareEnabled As Boolean = False


    Public Property ShareEnabled() As Boolean
        Get
            Return Me.mbol_ShareEnabled
        End Get
        Set(ByVal Value As Boolean)
            Me.mbol_ShareEnabled = Value
            OnPropertyChanged("ShareEnabled")
        End Set
    End Property


    ''' <summary>
    ''' Unlike the other text fields, this one starts with ready-to-show wording instead of an empty
    ''' string.
    ''' </summary>
    Private mstr_ShareInstructions As String = "Share that you registered for this event on your social networks."


    Public Property ShareInstructions() As String
        Get
            Return Me.mstr_ShareInstructions
        End Get
        Set(ByVal Value As String)
            Me.mstr_ShareInstructions = Value
            OnPropertyChanged("ShareInstructions")
        End Set
    End Property


    ''' <summary>
    ''' This property and EndDateTimeUtc send no change notice. Until they are assigned they hold
    ''' the default DateTime value. Within this class only the start value is read, and only on the
    ''' Version 3 path of EventStartSortDateTime.
    ''' </summary>
    Private mobj_StartDateTimeUtc As DateTime
    Public Property StartDateTimeUtc() As DateTime
        Get
            Return mobj_StartDateTimeUtc
        End Get
        Set(value As DateTime)
            mobj_StartDateTimeUtc = value
        End Set
    End Property


    Private mobj_EndDateTimeUtc As DateTime
    Public Property EndDateTimeUtc() As DateTime
        Get
            Return mobj_EndDateTimeUtc
        End Get
        Set(value As DateTime)
            mobj_EndDateTimeUtc = value
        End Set
    End Property


    Private mint_ProfileName As String = ""


    Public Property ProfileName() As String
        Get
            Return Me.mint_ProfileName
        End Get
        Set(ByVal Value As String)
            Me.mint_ProfileName = Value
            ' This setter and the counters and amounts below call the OnPropertyChanged overload
            ' that takes PropertyChangedEventArgs, while the earlier setters pass a plain name
            ' string. Both forms are in use in this class.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileName"))
        End Set
    End Property


    ''' <summary>
    ''' The counts here are stored values, not derived from the lists. SignUpCount is independent of
    ''' SignUps, and AttendeeCount is independent of Attendees, so the two can disagree unless the
    ''' caller keeps them in step.
    ''' </summary>
    Private mint_SignUpCount As Integer = 0


    Public Property SignUpCount() As Integer
        Get
            Return Me.mint_SignUpCount
        End Get
        Set(ByVal Value As Integer)
            Me.mint_SignUpCount = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SignUpCount"))
        End Set
    End Property


    Private mint_AttendeeCount As Integer = 0


    Public Property AttendeeCount() As Integer
        Get
            Return Me.mint_AttendeeCount
        End Get
        Set(ByVal Value As Integer)
            Me.mint_AttendeeCount = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AttendeeCount"))
        End Set
    End Property


    Private mint_PotentialAttendeeCount As Integer = 0


    Public Property PotentialAttendeeCount() As Integer
        Get
            Return Me.mint_PotentialAttendeeCount
        End Get
        Set(ByVal Value As Integer)
            Me.mint_PotentialAttendeeCount = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PotentialAttendeeCount"))
        End Set
    End Property


    Private mdbl_InvoicedAmount As Double = 0


    Public Property InvoicedAmount() As Double
        Get
            Return Me.mdbl_InvoicedAmount
        End Get
        Set(ByVal Value As Double)
            Me.mdbl_InvoicedAmount = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("InvoicedAmount"))
        End Set
    End Property


    Public ReadOnly Property InvoicedAmountAsString() As Object
        Get
            ' The "c" format uses the current culture's currency symbol and decimal places; under
            ' en-US, 1234.5 becomes "$1,234.50". The result is typed as Object, although it always
            ' holds a String.
            Return Me.InvoicedAmount.ToString("c")
        End Get
    End Property


    Private mdbl_PaidAmount As Double = 0


    Public Property PaidAmount() As Double
        Get
            Return Me.mdbl_PaidAmount
        End Get
        Set(ByVal Value As Double)
            Me.mdbl_PaidAmount = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PaidAmount"))
        End Set
    End Property


    Public ReadOnly Property PaidAmountAsString() As Object
        Get
            ' Formats in the same currency style as InvoicedAmountAsString, so the two read alike
            ' when shown side by side.
            Return Me.PaidAmount.ToString("c")
        End Get
    End Property


    Private mint_PendingRegistrations As Integer = 0


    Public Property PendingRegistrations() As Integer
        Get
            Return Me.mint_PendingRegistrations
        End Get
        Set(ByVal Value As Integer)
            Me.mint_PendingRegistrations = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PendingRegistrations"))
        End Set
    End Property


    Private mbol_IsPastMinAttendeesActionDate As Boolean = False


    Public ReadOnly Property IsPastMinAttendeesActionDate() As Boolean
        Get
            ' The comparison is inclusive, so an action date equal to today already counts as
            ' past. The value is compared as a whole Date, so any time part that was set on it
            ' takes part in the comparison.
            If Me.mdte_MinAttendeesActionDate <= Date.Today Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property HasMinimumNumberOfAttendees() As Boolean
        Get
            ' Uses the stored AttendeeCount. With MinAttendees 10, a count of 10 passes and a
            ' count of 9 fails.
            If Me.AttendeeCount >= Me.MinAttendees Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property IsPastMinAttendeesActionDateAndHasMinimumNumberOfAttendees() As Boolean
        Get
            ' VB's And evaluates both properties every time; the result is true only when the
            ' action date has been reached and the minimum is already met.
            If Me.IsPastMinAttendeesActionDate And Me.HasMinimumNumberOfAttendees Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property EventNameAndDate() As String
        Get
            ' The match is exact and case-sensitive. Only a name of exactly "All Events" is
            ' returned without a date; any other name gets " - " and the short date appended, in
            ' the form "Gala - " followed by the date.
            If Not Me.EventName.Equals("All Events") Then
                Return Me.EventName & " - " & Me.EventDate.ToShortDateString
            Else
                Return Me.EventName
            End If
        End Get
    End Property


    Public ReadOnly Property EventStartDateAsString() As String
        Get
            ' Short date strings follow the current culture, so their order and separators change
            ' with the locale.
            Return Me.EventDate.ToShortDateString
        End Get
    End Property


    Public ReadOnly Property EventEndDateAsString() As String
        Get
            Return Me.EventEndDate.ToShortDateString
        End Get
    End Property


    Public ReadOnly Property EventStartAndEndDateAsString() As String
        Get
            ' Comparing the short-date strings compares calendar days only, because the time part
            ' is dropped. A start and end on the same day give one date; different days give
            ' "start - end".
            If Me.EventDate.ToShortDateString.ToLower.Trim = Me.EventEndDate.ToShortDateString.ToLower.Trim Then
                Return Me.EventDate.ToShortDateString
            Else
                Return Me.EventDate.ToShortDateString & " - " & Me.EventEndDate.ToShortDateString
            End If
        End Get
    End Property


    Public ReadOnly Property EventStartAndEndDateAsLongString() As String
        Get
            ' Same rule as the short form, but with culture long dates, which usually include the
            ' weekday and month name.
            If Me.EventDate.ToLongDateString.ToLower.Trim = Me.EventEndDate.ToLongDateString.ToLower.Trim Then
                Return Me.EventDate.ToLongDateString
            Else
                Return Me.EventDate.ToLongDateString & " - " & Me.EventEndDate.ToLongDateString
            End If
        End Get
    End Property


    Public ReadOnly Property EventStartAndEndTimeAsString() As String
        Get
            ' Start and end both present give "start - end", and a start alone gives just the
            ' start. If the start is blank, the result is "" even when an end time exists.
            If Not Me.EndTime.Trim = "" And Not Me.EventTime.Trim = "" Then
                Return Me.EventTime & " - " & Me.EndTime
            ElseIf Me.EndTime.Trim = "" And Not Me.EventTime.Trim = "" Then
                Return Me.EventTime
            Else
                Return ""
            End If
        End Get
    End Property


    Public ReadOnly Property EventStartAndEndDateAndTimeAsString() As String
        Get
            ' The time range is added after one space only when it is non-blank; otherwise the
            ' date range stands alone.
            If Not Me.EventStartAndEndTimeAsString.Trim = "" Then
                Return Me.EventStartAndEndDateAsString & " " & Me.EventStartAndEndTimeAsString
            Else
                Return Me.EventStartAndEndDateAsString
            End If
        End Get
    End Property


    Public ReadOnly Property EventStartAndEndDateAndTimeAsLongString() As String
        Get
            If Not Me.EventStartAndEndTimeAsString.Trim = "" Then
                ' A same-day event gives the long date followed by the time range. A multi-day
                ' event attaches each time to its own date, giving long start date, start time, "
                ' - ", long end date, end time.
                If Me.EventDate.ToShortDateString.ToLower.Trim = Me.EventEndDate.ToShortDateString.ToLower.Trim Then
                    Return Me.EventDate.ToLongDateString & " " & Me.EventStartAndEndTimeAsString
                Else
                    Return Me.EventDate.ToLongDateString & " " & Me.EventTime & " - " & Me.EventEndDate.ToLongDateString & " " & Me.EndTime
                End If
            Else
                ' With no usable start time, this falls back to the long date range without any
                ' times.
                Return Me.EventStartAndEndDateAsLongString
            End If
        End Get
    End Property


    Public ReadOnly Property EventStartSortDateTime() As DateTime
        Get
            ' When Version equals 3, the stored UTC start is converted to the machine's local time
            ' zone, and the date and time text fields are not consulted.
            If Version = 3 Then
                Return TimeZoneInfo.ConvertTimeFromUtc(StartDateTimeUtc, TimeZoneInfo.Local)
            Else
                ' Starts from midnight on EventDate. If EventTime is missing or cannot be split
                ' into hour, minute and meridiem, this midnight value is what comes back.
                Dim tempDate As New DateTime(mdte_EventDate.Year, mdte_EventDate.Month, mdte_EventDate.Day, 0, 0, 0)

                If Not String.IsNullOrWhiteSpace(mstr_EventTime) Then
                    ' Splits on runs of colons and whitespace, so "7:30 PM" becomes the three
                    ' parts 7, 30 and PM.
                    Dim components As String() = Regex.Split(mstr_EventTime, "[:\s]+")
                    ' At least three parts are required. "7 PM" gives only two parts, and "19:00"
                    ' gives two as well, so both keep the midnight value.
                    If components IsNot Nothing AndAlso components.Count > 2 Then
                        Dim hour As Integer = 0
                        Dim minute As Integer = 0

                        ' A part that does not parse as an integer leaves hour or minute at 0; no
                        ' exception is raised.
                        Integer.TryParse(components(0), hour)
                        Integer.TryParse(components(1), minute)

                        If Not String.IsNullOrWhiteSpace(components(2)) AndAlso _
                            components(2).Trim().ToLower() = "pm" AndAlso _
                            hour < 12 Then

                            ' This is the PM adjustment. "7:30 PM" has hour 7, so it becomes 19,
                            ' while "12:10 PM" keeps hour 12.
                            hour += 12
                        End If

                        If Not String.IsNullOrWhiteSpace(components(2)) AndAlso _
                            components(2).Trim().ToLower() = "am" AndAlso _
                            hour >= 12 Then

                            ' This is the AM adjustment. "12:05 AM" has hour 12, so it becomes 0,
                            ' giving five minutes past midnight.
                            hour -= 12
                        End If

                        ' The offsets are added to the midnight base, so "7:30 PM" gives 19:30 on
                        ' EventDate. The value has no time-zone kind, unlike the Version 3 result.
                        tempDate = tempDate.AddHours(hour)
                        tempDate = tempDate.AddMinutes(minute)
                    End If
                End If

                Return tempDate
            End If
        End Get
    End Property


    ''' <summary>
    ''' The list fields are created empty, so the Count-based Has... checks work on a new instance.
    ''' The setters accept any list, and a list set to Nothing would make those checks throw.
    ''' </summary>
    Private mlst_EventItems As New List(Of WC_EventPrice)


    Public Property EventItems() As List(Of WC_EventPrice)
        Get
            Return Me.mlst_EventItems
        End Get
        Set(ByVal Value As List(Of WC_EventPrice))
            Me.mlst_EventItems = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EventItems"))
        End Set
    End Property


    Private mbol_ItemHasCECredits As Boolean = False


    Public Property ItemHasCECredits() As Boolean
        Get
            Return Me.mbol_ItemHasCECredits
        End Get
        Set(ByVal Value As Boolean)
            ' This setter sends no change notice, unlike the lists on either side of it.
            Me.mbol_ItemHasCECredits = Value
        End Set
    End Property


    Private mlst_Sponsors As New List(Of WC_EventSponsor)


    Public Property Sponsors() As List(Of WC_EventSponsor)
        Get
            Return Me.mlst_Sponsors
        End Get
        Set(ByVal Value As List(Of WC_EventSponsor))
            Me.mlst_Sponsors = Value
            OnPropertyChanged("Sponsors")
        End Set
    End Property


    Private mlst_StandardRegistrationFields As New List(Of WC_EventStandardRegField)


    Public Property StandardRegistrationFields() As List(Of WC_EventStandardRegField)
        Get
            Return Me.mlst_StandardRegistrationFields
        End Get
        Set(ByVal Value As List(Of WC_EventStandardRegField))
            Me.mlst_StandardRegistrationFields = Value
            OnPropertyChanged("StandardRegistrationFields")
        End Set
    End Property


    Private mlst_CustomRegistrationFields As New List(Of WC_EventCustomRegField)


    Public Property CustomRegistrationFields() As List(Of WC_EventCustomRegField)
        Get
            Return Me.mlst_CustomRegistrationFields
        End Get
        Set(ByVal Value As List(Of WC_EventCustomRegField))
            Me.mlst_CustomRegistrationFields = Value
            OnPropertyChanged("CustomRegistrationFields")
        End Set
    End Property


    Private mlst_PromoCodes As New List(Of WC_PromoCode)


    Public Property PromoCodes() As List(Of WC_PromoCode)
        Get
            Return Me.mlst_PromoCodes
        End Get
        Set(ByVal Value As List(Of WC_PromoCode))
            Me.mlst_PromoCodes = Value
            OnPropertyChanged("PromoCodes")
        End Set
    End Property


    Private mlst_SignUpNotifications As New List(Of WC_EventSignUpNotification)


    Public Property SignUpNotifications() As List(Of WC_EventSignUpNotification)
        Get
            Return Me.mlst_SignUpNotifications
        End Get
        Set(ByVal Value As List(Of WC_EventSignUpNotification))
            Me.mlst_SignUpNotifications = Value
            OnPropertyChanged("SignUpNotifications")
        End Set
    End Property


    Private mlst_Attendees As New List(Of WC_EventAttendee)


    Public Property Attendees() As List(Of WC_EventAttendee)
        Get
            Return Me.mlst_Attendees
        End Get
        Set(ByVal Value As List(Of WC_EventAttendee))
            Me.mlst_Attendees = Value
            OnPropertyChanged("Attendees")
        End Set
    End Property


    Private mlst_SignUps As New List(Of WC_EventSignUp)


    Public Property SignUps() As List(Of WC_EventSignUp)
        Get
            Return Me.mlst_SignUps
        End Get
        Set(ByVal Value As List(Of WC_EventSignUp))
            Me.mlst_SignUps = Value
            OnPropertyChanged("SignUps")
        End Set
    End Property


    Private mstr_CalendarTypes As String = String.Empty

    Public Property CalendarTypes() As String
        Get
            Return Me.mstr_CalendarTypes
        End Get
        Set(ByVal Value As String)
            Me.mstr_CalendarTypes = Value
            OnPropertyChanged("CalendarTypes")
        End Set
    End Property


    Private mstr_URL As String = ""


    Public Property URL() As String
        Get
            Return Me.mstr_URL
        End Get
        Set(ByVal Value As String)
            Me.mstr_URL = Value
            OnPropertyChanged("URL")
        End Set
    End Property


    Private mstr_RegistrationURL As String = ""


    Public Property RegistrationURL() As String
        Get
            Return Me.mstr_RegistrationURL
        End Get
        Set(ByVal Value As String)
            Me.mstr_RegistrationURL = Value
            OnPropertyChanged("RegistrationURL")
        End Set
    End Property


    Public ReadOnly Property HasSpecialRegistrationURL() As Boolean
        Get
            ' A value made only of whitespace counts as absent, because it is trimmed before the
            ' comparison. The other Has... text checks below use the same trim test.
            If Not Me.SpecialRegistrationURL.Trim = "" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property HasRelatedWebsite() As Boolean
        Get
            If Not Me.RelatedWebsite.Trim = "" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property HasMapLink() As Boolean
        Get
            If Not Me.MapLink.Trim = "" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property HasWeatherLink() As Boolean
        Get
            If Not Me.WeatherLink.Trim = "" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property HasSponsors() As Boolean
        Get
            ' Reads Count directly, so it relies on Sponsors not having been set to Nothing. The
            ' other list checks below have the same requirement.
            If Me.Sponsors.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property HasEventItems() As Boolean
        Get
            If Me.EventItems.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property HasSignUpNotifications() As Boolean
        Get
            If Me.SignUpNotifications.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property HasCustomRegistrationFields() As Boolean
        Get
            If Me.CustomRegistrationFields.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property HasAttendees() As Boolean
        Get
            If Me.Attendees.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property HasSignUps() As Boolean
        Get
            If Me.SignUps.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property HasImageURL() As Boolean
        Get
            If Not Me.ImageURL.Trim = "" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property HasImageCaption() As Boolean
        Get
            If Not Me.ImageCaption.Trim = "" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property HasSpecialDetailsPageURL() As Boolean
        Get
            If Not Me.SpecialDetailsPageURL.Trim = "" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property HasSendQuestionsToEmail() As Boolean
        Get
            If Not Me.SendQuestionsToEmail.Trim = "" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property CanDisplayAttendeesOnPublicPage() As Boolean
        Get
            ' Registration shows the attendee list only when ShowAttendeeDetail is on and the list
            ' is at least as long as the threshold. With a threshold of 5, a list of 4 hides the
            ' attendees and a list of 5 shows them.
            If Me.ShowAttendeeDetail And Me.Attendees.Count >= Me.AttendeeDetailThreshold Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property CanRegister() As Boolean
        Get
            ' There are three conditions. The event must not have ended before today, and
            ' registration must not be disabled. The third blocks registration when
            ' SpecialRegistrationURL is non-empty yet all whitespace. An empty URL or a real URL
            ' both pass the third condition. Sold-out status is not checked here.
            If Not Me.IsPastEvent And Not Me.DisableRegistration And Not (Not Me.HasSpecialRegistrationURL And Me.SpecialRegistrationURL <> "") Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property CanNotRegister() As Boolean
        Get
            Return Not Me.CanRegister
        End Get
    End Property


    Public ReadOnly Property AddressDisplay() As String
        Get
            ' The parts are joined with vbCrLf, and each part is added only if it is non-blank, in
            ' this order: venue, street, city/state, zip. Each step checks whether retStr is still
            ' empty, so no leading line break appears.
            Dim retStr As String = ""

            If Me.Venue.Trim <> "" Then
                retStr = retStr & Me.Venue.Trim
            End If

            ' Address2 appears only together with Address1, on the same line separated by a space.
            ' If Address1 is blank, Address2 is left out entirely.
            If Me.Address1.Trim <> "" And Me.Address2.Trim <> "" Then
                If retStr = "" Then
                    retStr = Me.Address1.Trim & " " & Me.Address2.Trim
                Else
                    retStr = retStr & vbCrLf & Me.Address1.Trim & " " & Me.Address2.Trim
                End If
            ElseIf Me.Address1.Trim <> "" Then
                If retStr = "" Then
                    retStr = Me.Address1.Trim
                Else
                    retStr = retStr & vbCrLf & Me.Address1.Trim
                End If
            End If

            ' City and State together form one line, "City, ST". When only one of them is present,
            ' that one value becomes the line on its own.
            If Me.City.Trim <> "" And Me.State.Trim <> "" Then
                If retStr = "" Then
                    retStr = Me.City & ", " & Me.State.Trim
                Else
                    retStr = retStr & vbCrLf & Me.City & ", " & Me.State.Trim
                End If
            ElseIf Me.City.Trim <> "" Then
                If retStr = "" Then
                    retStr = Me.City.Trim
                Else
                    retStr = retStr & vbCrLf & Me.City.Trim
                End If
            ElseIf Me.State.Trim <> "" Then
                If retStr = "" Then
                    retStr = Me.State.Trim
                Else
                    retStr = retStr & vbCrLf & Me.State.Trim
                End If
            End If

            ' Zip placement depends on what came before. If nothing came before, the zip stands
            ' alone. If there is no state and no city, it goes on a new line. With a city but no
            ' state, it follows ", ". With a state, it follows two spaces. For example, venue
            ' Hall, street A, city Town, state ST and zip 12345 give "Hall", "A" and "Town, ST
            ' 12345" on three lines.
            If Me.Zip.Trim <> "" Then
                If retStr = "" Then
                    retStr = Me.Zip.Trim
                Else
                    If Me.State = "" Then
                        If Me.City = "" Then
                            retStr = retStr & vbCrLf & Me.Zip.Trim
                        Else
                            retStr = retStr & ", " & Me.Zip.Trim
                        End If
                    Else
                        retStr = retStr & "  " & Me.Zip.Trim
                    End If
                End If
            End If

            Return retStr
        End Get
    End Property


    Public ReadOnly Property AddressDisplayHTML() As String
        Get
            ' Each line break becomes a "<br />" tag; the text itself is passed through unchanged.
            Return Me.AddressDisplay.Replace(vbCrLf, "<br />")
        End Get
    End Property


    Public ReadOnly Property LocationDisplay() As String
        Get
            ' Adds the Location text after the address, on its own line. When the address is
            ' empty, Location alone is returned.
            Dim retStr As String = Me.AddressDisplay

            If Me.Location.Trim <> "" Then
                If retStr = "" Then
                    retStr = retStr & Me.Location.Trim
                Else
                    retStr = retStr & vbCrLf & Me.Location.Trim
                End If
            End If

            Return retStr
        End Get
    End Property


    Public ReadOnly Property LocationDisplayHTML() As String
        Get
            Return Me.LocationDisplay.Replace(vbCrLf, "<br />")
        End Get
    End Property


    Public ReadOnly Property LocationDisplaySingleLine() As String
        Get
            ' Line breaks become single spaces, so the venue, street and city lines run together
            ' as one line.
            Return Me.LocationDisplay.Replace(vbCrLf, " ")
        End Get
    End Property


    Public ReadOnly Property UsesDefaultMapLink() As Boolean
        Get
            ' This is the exact inverse of HasMapLink; a link made only of whitespace also counts
            ' as using the default.
            If Me.MapLink.Trim <> "" Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property


    Public ReadOnly Property UsesDefaultRegistrationLink() As Boolean
        Get
            ' This is the inverse of HasSpecialRegistrationURL, using the same trim test.
            If Me.SpecialRegistrationURL.Trim <> "" Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property


    Public ReadOnly Property EventStartDateTime() As Date
        Get
            ' Builds a date-time string from the culture short date and a normalised EventTime,
            ' then parses it with the current culture.
            Dim eventStartTimeStr As String = Me.EventTime.ToString
            Dim eventStartDateTimeStr As String = ""
            Dim retDate As Date

            If Me.EventTime <> "" Then
                Dim arrEventTime As String() = eventStartTimeStr.Split(" ")
                ' An hour that does not start with 1 or 0 gets a leading zero, so "7 PM" becomes
                ' "07" and "7:30 PM" becomes "07:30".
                If Not arrEventTime(0).StartsWith("1") And Not arrEventTime(0).StartsWith("0") Then
                    arrEventTime(0) = "0" & arrEventTime(0)
                End If

                If arrEventTime.Count > 1 Then
                    ' When a second token such as AM or PM exists, ":00" is appended to the first
                    ' token. "07" becomes "07:00 PM" and "07:30" becomes "07:30:00 PM", and both
                    ' forms parse.
                    eventStartTimeStr = arrEventTime(0) & ":00 " & arrEventTime(1)
                    eventStartDateTimeStr = Me.EventDate.ToShortDateString & " " & eventStartTimeStr
                Else
                    ' A single token such as "19:00" is used as it is, with no meridiem added.
                    eventStartTimeStr = arrEventTime(0)
                    eventStartDateTimeStr = Me.EventDate.ToShortDateString & " " & eventStartTimeStr
                End If
            Else
                ' A blank EventTime means midnight at the start of EventDate.
                eventStartDateTimeStr = Me.EventDate.ToShortDateString & " 12:00:00 AM"
            End If

            ' If the assembled text does not parse, the result falls back to EventDate alone,
            ' which is midnight on that day.
            If Not Date.TryParse(eventStartDateTimeStr, retDate) Then
                retDate = Date.Parse(Me.EventDate)
            End If

            Return retDate
        End Get
    End Property


    Public ReadOnly Property EventEndDateTime() As Date
        Get
            ' Mirrors EventStartDateTime, using EndTime and EventEndDate in place of the start
            ' fields. A blank end time therefore means midnight at the start of the end date.
            Dim eventEndTimeStr As String = Me.EndTime.ToString
            Dim eventEndDateTimeStr As String = ""
            Dim retDate As Date

            If Me.EndTime <> "" Then
                Dim arrEventTime As String() = eventEndTimeStr.Split(" ")
                If Not arrEventTime(0).StartsWith("1") And Not arrEventTime(0).StartsWith("0") Then
                    arrEventTime(0) = "0" & arrEventTime(0)
                End If

                If arrEventTime.Count > 1 Then
                    eventEndTimeStr = arrEventTime(0) & ":00 " & arrEventTime(1)
                    eventEndDateTimeStr = Me.EventEndDate.ToShortDateString & " " & eventEndTimeStr
                Else
                    eventEndTimeStr = arrEventTime(0)
                    eventEndDateTimeStr = Me.EventEndDate.ToShortDateString & " " & eventEndTimeStr
                End If
            Else
                eventEndDateTimeStr = Me.EventEndDate.ToShortDateString & " 12:00:00 AM"
            End If

            If Not Date.TryParse(eventEndDateTimeStr, retDate) Then
                retDate = Date.Parse(Me.EventEndDate)
            End If

            Return retDate
        End Get
    End Property


    Public ReadOnly Property TimeToEventLongString() As String
        Get
            Dim ts As String = Me.EventTime.ToString
            Dim retStr As String = ""

            ' DateDiff counts years and months by calendar change, not by full elapsed periods. An
            ' event early next January, viewed in late December, gives yearInterval 1.
            Dim yearInterval As Integer = DateDiff(DateInterval.Year, Date.Now, EventStartDateTime)
            Dim monthInterval As Integer = DateDiff(DateInterval.Month, Date.Now, EventStartDateTime)
            ' Days are whole elapsed days, truncated. Weeks are those days divided by 7 using
            ' integer division, so 20 days gives 2 weeks.
            Dim weekInterval As Integer = DateDiff(DateInterval.Day, Date.Now, EventStartDateTime) \ 7
            Dim dayInterval As Integer = DateDiff(DateInterval.Day, Date.Now, EventStartDateTime)
            Dim hourInterval As Integer = DateDiff(DateInterval.Hour, Date.Now, EventStartDateTime)

            Try
                ' The largest positive unit wins, and smaller units are ignored. An event 3 months
                ' away reads "3 months" even though its week and day counts are also positive.
                If yearInterval > 0 Then
                    If yearInterval > 1 Then
                        retStr = retStr & yearInterval.ToString & " years"
                    Else
                        retStr = retStr & yearInterval.ToString & " year"
                    End If
                ElseIf monthInterval > 0 Then
                    If monthInterval > 1 Then
                        retStr = retStr & monthInterval.ToString & " months"
                    Else
                        retStr = retStr & monthInterval.ToString & " month"
                    End If
                ElseIf weekInterval > 0 Then
                    If weekInterval > 1 Then
                        retStr = retStr & weekInterval.ToString & " weeks"
                    Else
                        retStr = retStr & weekInterval.ToString & " week"
                    End If
                ElseIf dayInterval > 0 Then
                    If dayInterval > 1 Then
                        retStr = retStr & dayInterval.ToString & " days"
                    Else
                        retStr = retStr & dayInterval.ToString & " day"
                    End If
                ElseIf hourInterval >= 1 Then
                    ' Singular and plural are chosen by the count, so 1 gives "1 hour" and 5 gives
                    ' "5 hours". Every unit above uses the same rule.
                    If hourInterval > 1 Then
                        retStr = retStr & hourInterval.ToString & " hours"
                    Else
                        retStr = retStr & hourInterval.ToString & " hour"
                    End If
                End If

                ' This point is reached only when no unit was positive, which leaves hourInterval
                ' at 0 or below. The result is then "Underway", both for an event less than an
                ' hour away and for one that has started or ended.
                If retStr = "" Then
                    If hourInterval > 0 Then
                        retStr = "< 1 hour"
                    Else
                        retStr = "Underway"
                    End If
                End If
            Catch ex As Exception
                ' Any exception raised inside the Try block turns the whole result into this fixed
                ' text.
                retStr = "Unkown"
            End Try

            Return retStr
        End Get
    End Property


    Public ReadOnly Property Status() As String
        Get
            Dim retStr As String

            ' The start and end are each recomputed, and Date.Now is read again for each
            ' comparison. The current time must fall between start and end, inclusive, for the
            ' status to be "Live".
            If EventStartDateTime <= Date.Now And EventEndDateTime >= Date.Now Then
                retStr = "Live"
            ElseIf EventStartDateTime > Date.Now Then
                retStr = "Future Event"
            ElseIf EventEndDateTime < Date.Now Then
                ' After an end that is earlier than now, the event reads "Past Event", based on
                ' the full end date and time rather than just the day.
                retStr = "Past Event"
            End If

            Return retStr
        End Get
    End Property


    Public ReadOnly Property MinAttendeesActionDateDisplay() As String
        Get
            ' The custom format gives month and day without zero padding and a two-digit year. The
            ' "/" takes the current culture's date separator.
            Return Me.MinAttendeesActionDate.ToString("M/d/yy")
        End Get
    End Property


    Public ReadOnly Property IsPastEvent() As Boolean
        Get
            ' Round-tripping through the short date string drops the time part. An event whose end
            ' date is today is therefore not past; it becomes past from tomorrow on.
            If CDate(Me.EventEndDate.ToShortDateString) < Date.Today Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property IsNotPastEvent() As Boolean
        Get
            ' Used as the positive form of IsPastEvent, so it changes on the same day boundary.
            Return Not Me.IsPastEvent
        End Get
    End Property


    Public ReadOnly Property IsSoldOut() As Boolean
        Get
            ' Only a positive cap can sell out. With MaxAttendees 50, an AttendeeCount of 50 or
            ' more is sold out and 49 is not.
            If Me.MaxAttendees > 0 Then
                If Me.MaxAttendees <= Me.AttendeeCount Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property IsNotSoldOut() As Boolean
        Get
            Return Not Me.IsSoldOut
        End Get
    End Property


    Public ReadOnly Property CanRegisterAndNotSoldOut() As Boolean
        Get
            ' Combines the date, disabled and URL conditions of CanRegister with the capacity
            ' check, so all four must allow registration.
            If Me.CanRegister And Not Me.IsSoldOut Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property CanNotRegisterOrIsSoldOut() As Boolean
        Get
            Return Not Me.CanRegisterAndNotSoldOut
        End Get
    End Property


    ''' <summary>
    ''' Unlike the other lists, this field has no initializer, so it is Nothing until it is
    ''' assigned. Its setter sends no change notice.
    ''' </summary>
    Private mobj_EventFees As List(Of WC_EventFee)
    Public Property EventFees() As List(Of WC_EventFee)
        Get
            Return mobj_EventFees
        End Get
        Set(value As List(Of WC_EventFee))
            mobj_EventFees = value
        End Set
    End Property

    ''' <summary>
    ''' Stored only. Neither CanRegister nor any other property in this class reads it, and its
    ''' setter sends no change notice.
    ''' </summary>
    Private mbol_PublicRegistrationExpired As Boolean = False
    Public Property PublicRegistrationExpired() As Boolean
        Get
            Return mbol_PublicRegistrationExpired
        End Get
        Set(ByVal value As Boolean)
            mbol_PublicRegistrationExpired = value
        End Set
    End Property


End Class
