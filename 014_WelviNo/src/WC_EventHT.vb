' Holds the data shapes for events: a full event record, a per-item sales summary, and a set of
' event-management filter criteria. In WC_EventHT every setter stores the new value in its backing
' field and then passes the property's name to OnPropertyChanged, so a listener always sees the
' updated value. WC_EventItemSummary is a plain holder whose only logic is two read-only
' properties: Status builds on Available, which is derived from MaxItemsAvailable and
' QuantitySold. WC_EventManagementFilter stores filter values with no change notification and no
' checking between fields.
Imports Newtonsoft.Json
''' <summary>
''' The event record. Every one of its properties carries WC_DataStructure(True) and follows one
''' pattern: a getter that returns the field, and a setter that writes the field and then calls
''' OnPropertyChanged.
''' </summary>
Public Class WC_EventHT
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Stays 0 until a caller or loader assigns a real identifier, so code reading a fresh record
    ''' sees 0 for the ID.
    ''' </summary>
    Private mint_EventID As Integer = 0
    ''' <summary>
    ''' Start and end times are free-form strings kept apart from the Date fields below. Nothing
    ''' here parses them or checks them against EventDate or EventEndDate.
    ''' </summary>
    Private mstr_EventTime As String = ""
    Private mstr_EndTime As String = ""
    ''' <summary>
    ''' Every Date field in this class starts at 1/1/1900 rather than Nothing or Date.MinValue. Code
    ''' that tests whether a date has been set has to compare against that literal.
    ''' </summary>
    Private mdte_EventDate As Date = #1/1/1900#
    Private mdte_EventEndDate As Date = #1/1/1900#
    Private mstr_EventType As String = ""
    Private mstr_Descr As String = ""
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#
    Private mstr_Location As String = ""
    Private mstr_Phone As String = ""
    Private mstr_Email As String = ""
    Private mstr_RelatedWebsite As String = ""
    Private mstr_EventName As String = ""
    ''' <summary>
    ''' The limit is stored as given. Nothing in this class rejects negative values or checks it
    ''' against sign-ups.
    ''' </summary>
    Private mint_MaxAttendees As Integer = 0
    Private mstr_Address1 As String = ""
    Private mstr_Address2 As String = ""
    Private mstr_City As String = ""
    Private mstr_State As String = ""
    Private mstr_Zip As String = ""
    Private mstr_ZipExt As String = ""
    Private mstr_SpecialRegistrationURL As String = ""
    Private mstr_SponsorMessage As String = ""
    Private mstr_SponsorLogoURL As String = ""
    Private mstr_SponsorWebsite As String = ""
    Private mstr_SponsorName As String = ""
    Private mstr_MapLink As String = ""
    Private mstr_WeatherLink As String = ""

    ''' <summary>
    ''' Approved and Rejected are separate flags. Nothing in this class stops both from being True
    ''' or both from being False at once.
    ''' </summary>
    Private mbol_Approved As Boolean = False
    Private mbol_Rejected As Boolean = False
    ''' <summary>
    ''' The submitter's name, phone and email are kept apart from the event's own Phone and Email
    ''' fields.
    ''' </summary>
    Private mstr_YourName As String = ""
    Private mstr_YourPhone As String = ""
    Private mstr_YourEmail As String = ""

    ''' <summary>
    ''' The attribute argument is True on this and on every other property of the class.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property EventID As Integer
        Get
            Return mint_EventID
        End Get
        Set(value As Integer)
            ' The field is written before the notification is raised, so a handler that reads
            ' EventID back gets the new value.
            mint_EventID = value
            ' The name string must match the property name exactly, because it is passed as a
            ' literal. Renaming the property without changing this string would announce a name
            ' that no longer exists.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EventID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EventTime As String
        Get
            Return mstr_EventTime
        End Get
        Set(value As String)
            mstr_EventTime = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EventTime"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EndTime As String
        Get
            Return mstr_EndTime
        End Get
        Set(value As String)
            mstr_EndTime = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EndTime"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property EventDate As Date
        Get
            Return mdte_EventDate
        End Get
        Set(value As Date)
            ' A notification is raised on every assignment, even when the new date equals the old
            ' one. The setter makes no comparison first.
            mdte_EventDate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EventDate"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property EventEndDate As Date
        Get
            Return mdte_EventEndDate
        End Get
        Set(value As Date)
            mdte_EventEndDate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EventEndDate"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property EventType As String
        Get
            Return mstr_EventType
        End Get
        Set(value As String)
            mstr_EventType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EventType"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Descr As String
        Get
            Return mstr_Descr
        End Get
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property DateCreated As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property DateChanged As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Location As String
        Get
            Return mstr_Location
        End Get
        Set(value As String)
            mstr_Location = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Location"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Phone As String
        Get
            Return mstr_Phone
        End Get
        Set(value As String)
            mstr_Phone = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Phone"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Email As String
        Get
            Return mstr_Email
        End Get
        Set(value As String)
            mstr_Email = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Email"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property RelatedWebsite As String
        Get
            Return mstr_RelatedWebsite
        End Get
        Set(value As String)
            mstr_RelatedWebsite = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("RelatedWebsite"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property EventName As String
        Get
            Return mstr_EventName
        End Get
        Set(value As String)
            mstr_EventName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EventName"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property MaxAttendees As Integer
        Get
            Return mint_MaxAttendees
        End Get
        Set(value As Integer)
            ' Any Integer is accepted, including 0 and negative numbers, and the change is
            ' reported the same way.
            mint_MaxAttendees = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("MaxAttendees"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Address1 As String
        Get
            Return mstr_Address1
        End Get
        Set(value As String)
            mstr_Address1 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Address1"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Address2 As String
        Get
            Return mstr_Address2
        End Get
        Set(value As String)
            mstr_Address2 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Address2"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property City As String
        Get
            Return mstr_City
        End Get
        Set(value As String)
            mstr_City = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("City"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property State As String
        Get
            Return mstr_State
        End Get
        Set(value As String)
            mstr_State = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("State"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Zip As String
        Get
            Return mstr_Zip
        End Get
        Set(value As String)
            mstr_Zip = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Zip"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ZipExt As String
        Get
            Return mstr_ZipExt
        End Get
        Set(value As String)
            mstr_ZipExt = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ZipExt"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property SpecialRegistrationURL As String
        Get
            Return mstr_SpecialRegistrationURL
        End Get
        Set(value As String)
            mstr_SpecialRegistrationURL = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SpecialRegistrationURL"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property SponsorMessage As String
        Get
            Return mstr_SponsorMessage
        End Get
        Set(value As String)
            mstr_SponsorMessage = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SponsorMessage"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property SponsorLogoURL As String
        Get
            Return mstr_SponsorLogoURL
        End Get
        Set(value As String)
            mstr_SponsorLogoURL = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SponsorLogoURL"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property SponsorWebsite As String
        Get
            Return mstr_SponsorWebsite
        End Get
        Set(value As String)
            mstr_SponsorWebsite = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SponsorWebsite"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property SponsorName As String
        Get
            Return mstr_SponsorName
        End Get
        Set(value As String)
            mstr_SponsorName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SponsorName"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property MapLink As String
        Get
            Return mstr_MapLink
        End Get
        Set(value As String)
            mstr_MapLink = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("MapLink"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property WeatherLink As String
        Get
            Return mstr_WeatherLink
        End Get
        Set(value As String)
            mstr_WeatherLink = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("WeatherLink"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Approved As Boolean
        Get
            Return mbol_Approved
        End Get
        Set(value As Boolean)
            ' Setting Approved leaves Rejected untouched. A caller moving an event between these
            ' states must set both flags.
            mbol_Approved = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Approved"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Rejected As Boolean
        Get
            Return mbol_Rejected
        End Get
        Set(value As Boolean)
            ' The same store-then-notify order as Approved. The two flags raise separate
            ' notifications, one per property name.
            mbol_Rejected = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Rejected"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property YourName As String
        Get
            Return mstr_YourName
        End Get
        Set(value As String)
            mstr_YourName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("YourName"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property YourPhone As String
        Get
            Return mstr_YourPhone
        End Get
        Set(value As String)
            mstr_YourPhone = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("YourPhone"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property YourEmail As String
        Get
            Return mstr_YourEmail
        End Get
        Set(value As String)
            mstr_YourEmail = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("YourEmail"))
        End Set
    End Property
End Class

''' <summary>
''' Per-item sales figures for one event price entry. Unlike the classes around it, it does not
''' inherit WC_DataStructureBase, and its setters raise no notifications.
''' </summary>
Public Class WC_EventItemSummary
    'This is an unmapped data object used in a method like a data structure to bring together event items and their statistics.
    Private mint_EventPriceID As Integer = 0
    Private mstr_EventItem As String = ""
    ''' <summary>
    ''' Price and the money totals below are Double values. Sums built from them can carry binary
    ''' floating-point rounding.
    ''' </summary>
    Private mdbl_Price As Double = 0.0
    Private mint_QuantitySold As Integer = 0
    Private mint_MaxItemsAvailable As Integer = 0
    Private mdbl_Invoiced As Double = 0.0
    Private mdbl_Paid As Double = 0.0
    ''' <summary>
    ''' Due is only stored. The shown code never computes it from Invoiced and Paid, so keeping the
    ''' three consistent is up to whoever fills them.
    ''' </summary>
    Private mdbl_Due As Double = 0.0
    Property EventPriceID As Integer
        Get
            Return mint_EventPriceID
        End Get
        Set(value As Integer)
            mint_EventPriceID = value
        End Set
    End Property
    Property EventItem As String
        Get
            Return mstr_EventItem
        End Get
        Set(value As String)
            mstr_EventItem = value
        End Set
    End Property
    Property Price As Double
        Get
            Return mdbl_Price
        End Get
        Set(value As Double)
            mdbl_Price = value
        End Set
    End Property
    Property QuantitySold As Integer
        Get
            Return mint_QuantitySold
        End Get
        Set(value As Integer)
            mint_QuantitySold = value
        End Set
    End Property
    Property MaxItemsAvailable As Integer
        Get
            Return mint_MaxItemsAvailable
        End Get
        Set(value As Integer)
            mint_MaxItemsAvailable = value
        End Set
    End Property
    Property Invoiced As Double
        Get
            Return mdbl_Invoiced
        End Get
        Set(value As Double)
            mdbl_Invoiced = value
        End Set
    End Property
    Property Paid As Double
        Get
            Return mdbl_Paid
        End Get
        Set(value As Double)
            mdbl_Paid = value
        End Set
    End Property
    Property Due As Double
        Get
            Return mdbl_Due
        End Get
        Set(value As Double)
            mdbl_Due = value
        End Set
    End Property
    Private mbol_IsPublic As Boolean = False
    Property IsPublic As Boolean
        Get
            Return mbol_IsPublic
        End Get
        Set(value As Boolean)
            mbol_IsPublic = value
        End Set
    End Property
    Private mbol_Expires As Boolean = False
    Property Expires As Boolean
        Get
            Return mbol_Expires
        End Get
        Set(value As Boolean)
            mbol_Expires = value
        End Set
    End Property
    ''' <summary>
    ''' Both dates default to the moment the object is built, not to a fixed placeholder. This
    ''' matters in Status: if Expires is True and EndDate is never set, EndDate is already at or
    ''' before Date.Now on any later read, so Status returns "Expired".
    ''' </summary>
    Private mdte_StartDate As Date = Date.Now
    Property StartDate As Date
        Get
            Return mdte_StartDate
        End Get
        Set(value As Date)
            mdte_StartDate = value
        End Set
    End Property
    Private mdte_EndDate As Date = Date.Now
    Property EndDate As Date
        Get
            Return mdte_EndDate
        End Get
        Set(value As Date)
            mdte_EndDate = value
        End Set
    End Property
    Private mint_Attendees As Integer = 0
    Property Attendees As Integer
        Get
            Return mint_Attendees
        End Get
        Set(value As Integer)
            mint_Attendees = value
        End Set
    End Property
    Private mint_Organizations As Integer = 0
    Property Organizations As Integer
        Get
            Return mint_Organizations
        End Get
        Set(value As Integer)
            mint_Organizations = value
        End Set
    End Property
    ''' <summary>
    ''' Builds the remaining count as a string so it can also carry the word "Unlimited". It assigns
    ''' to the property name, which acts as the getter's return value.
    ''' </summary>
    Public ReadOnly Property Available As String
        Get
            ' A zero maximum is read as "no cap" rather than as "nothing available".
            If mint_MaxItemsAvailable <> 0 Then
                ' For example, a maximum of 50 with 48 sold gives "2". A maximum of 10 with 12
                ' sold gives "-2", because nothing clamps the subtraction.
                Available = CStr(mint_MaxItemsAvailable - mint_QuantitySold)
            Else
                ' Callers comparing Available with a number must allow for this text value.
                Available = "Unlimited"
            End If

        End Get
    End Property
    Private mstr_Status As String = ""
    ''' <summary>
    ''' Picks one label by checking conditions in a fixed order, and the first match wins. It is
    ''' recomputed on each read because it depends on Date.Now.
    ''' </summary>
    Public ReadOnly Property Status As String
        Get
            ' Visibility is checked first. A non-public item reads "Closed" even when it is also
            ' sold out or expired.
            If Not IsPublic Then
                Status = "Closed"
            ElseIf Available = "0" Then
                Status = "Sold Out"
            ElseIf Expires And EndDate <= Date.Now Then
                Status = "Expired"
            ElseIf Expires And StartDate >= Date.Now Then
                Status = "Upcoming"
            Else
                ' Reached when the item is public, not at a zero count, and either does not expire
                ' or is between its start and end dates. For example: IsPublic True,
                ' MaxItemsAvailable 0, and Expires False gives "Open".
                Status = "Open"
            End If


        End Get
    End Property
End Class
''' <summary>
''' Holds the criteria for a management query. It inherits WC_DataStructureBase, but none of its
''' setters call OnPropertyChanged, so changing a field here raises no notification.
''' </summary>
Public Class WC_EventManagementFilter
    Inherits WC_DataStructureBase
    ''' <summary>
    ''' Starts as an empty list rather than Nothing, so callers can add IDs straight away without
    ''' assigning a list first.
    ''' </summary>
    Private mlst_EventIDs As New List(Of Integer)
    Public Property EventIDs As List(Of Integer)
        Get
            ' Returns the stored list instance itself, so an Add made through this getter changes
            ' the filter's own list.
            Return mlst_EventIDs
        End Get
        Set(value As List(Of Integer))
            ' Replaces the reference without copying, and accepts Nothing. Any later change to the
            ' caller's list is then seen by the filter.
            mlst_EventIDs = value
        End Set
    End Property
    Private mint_EventPriceID As Integer = 0
    Public Property EventPriceID As Integer
        Get
            Return mint_EventPriceID
        End Get
        Set(value As Integer)
            mint_EventPriceID = value
        End Set
    End Property
    Private mstr_Keyword As String = ""
    Public Property Keyword As String
        Get
            Return mstr_Keyword
        End Get
        Set(value As String)
            mstr_Keyword = value
        End Set
    End Property
    Private mint_ReviewedStatus As Integer = 0
    Public Property ReviewedStatus As Integer
        Get
            Return mint_ReviewedStatus
        End Get
        Set(value As Integer)
            mint_ReviewedStatus = value
        End Set
    End Property
    Private mstr_EventType As String = ""
    Public Property EventType As String
        Get
            Return mstr_EventType
        End Get
        Set(value As String)
            mstr_EventType = value
        End Set
    End Property
    ''' <summary>
    ''' The defaults come from Date.Today, so both dates start at midnight of the day the object was
    ''' created and are equal to each other.
    ''' </summary>
    Private mdte_StartDate As Date = Date.Today
    Public Property StartDate As Date
        Get
            Return mdte_StartDate
        End Get
        Set(value As Date)
            mdte_StartDate = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing here checks that EndDate is on or after StartDate.
    ''' </summary>
    Private mdte_EndDate As Date = Date.Today
    Public Property EndDate As Date
        Get
            Return mdte_EndDate
        End Get
        Set(value As Date)
            mdte_EndDate = value
        End Set
    End Property
    Private mbol_MembersOnlyEvent As Boolean = False
    Public Property MembersOnlyEvent As Boolean
        Get
            Return mbol_MembersOnlyEvent
        End Get
        Set(value As Boolean)
            mbol_MembersOnlyEvent = value
        End Set
    End Property
    Private mbol_OrgEvent As Boolean = False
    Public Property OrgEvent As Boolean
        Get
            Return mbol_OrgEvent
        End Get
        Set(value As Boolean)
            mbol_OrgEvent = value
        End Set
    End Property
    Private mbol_CommunityEvent As Boolean = False
    Public Property CommunityEvent As Boolean
        Get
            Return mbol_CommunityEvent
        End Get
        Set(value As Boolean)
            mbol_CommunityEvent = value
        End Set
    End Property
    Private mbol_InternalEvent As Boolean = False
    Public Property InternalEvent As Boolean
        Get
            Return mbol_InternalEvent
        End Get
        Set(value As Boolean)
            mbol_InternalEvent = value
        End Set
    End Property
    ''' <summary>
    ''' This flag and IncludeCategoryFilter both default to False. They are stored next to the date
    ''' and category fields, which keep their own values regardless of these flags.
    ''' </summary>
    Private mbol_IncludeDateFilter As Boolean = False
    Public Property IncludeDateFilter As Boolean
        Get
            Return mbol_IncludeDateFilter
        End Get
        Set(value As Boolean)
            mbol_IncludeDateFilter = value
        End Set
    End Property
    Private mbol_IncludeCategoryFilter As Boolean = False
    Public Property IncludeCategoryFilter As Boolean
        Get
            Return mbol_IncludeCategoryFilter
        End Get
        Set(value As Boolean)
            mbol_IncludeCategoryFilter = value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to 0 and is stored with no checking, like the other integer criteria in this class.
    ''' </summary>
    Private mint_EventSignUpIDForAttendeeList As Integer = 0
    Public Property EventSignUpIDForAttendeeList As Integer
        Get
            Return mint_EventSignUpIDForAttendeeList
        End Get
        Set(value As Integer)
            mint_EventSignUpIDForAttendeeList = value
        End Set
    End Property
End Class
