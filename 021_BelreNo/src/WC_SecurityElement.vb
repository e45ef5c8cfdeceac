' Describes one securable part of the application. The constructor derives each property from a
' single WC_SecurityElementName member: the display name from the member's text, Command or
' Display from GetSecurityElementType, and the parent module from GetParentSecurityElement. Those
' two lookup functions hold the only classification rules, so a new member is a Display with no
' parent unless it is added to their Select Case lists. The security manager builds one element
' per enum member and matches stored role rows against the member names.
Imports System
Public Class WC_SecurityElement
    ''' <summary>
    ''' Set in the constructor from the enum member name with underscores turned into spaces, e.g.
    ''' Manage_User_Codes gives "Manage User Codes"; the setter can replace it afterward.
    ''' </summary>
    Private mstr_DisplayName As String = "" ' Display Name property
    Private mobj_ElementName As WC_SecurityElementName = WC_SecurityElementName.None ' Name property
    Private mobj_ElementType As WC_SecurityElementType = WC_SecurityElementType.Display ' ElementType property
    ''' <summary>
    ''' Stays None unless GetParentSecurityElement lists a parent for the member.
    ''' </summary>
    Private mobj_ParentSecurityElement As WC_SecurityElementName = WC_SecurityElementName.None

    ''' <summary>
    ''' Member names double as the keys matched against stored role rows (lowercased, with spaces
    ''' turned into underscores), so renaming a member changes which stored rows apply to it. Values
    ''' are implicit ordinals, and GetParentSecurityElement tests the ProfileGeneral_Tab to
    ''' ProfileURL_Tab span by ordinal, so members must not be inserted or reordered inside that
    ''' span.
    ''' </summary>
    Public Enum WC_SecurityElementName
        Profiles_Module
        ProfileGeneral_Tab
        ProfileDetails_Tab
        ProfilePhone_Number_Tab
        ProfileAddresses_Tab
        ProfileRelated_Profiles_Tab
        ProfileAffiliations_Tab
        ProfileCommittees_Tab
        ProfileTasks_Tab
        ProfileContacts_Tab
        ProfileNotes_Tab
        ProfileMember_Tab
        ProfileMember_Activity_Tab
        ProfileListings_Tab
        ProfileReferrals_Tab
        ProfileBilling_Tab
        ProfileTransactions_Tab
        ProfileEvents_Tab
        ProfilePortal_Tab
        ProfileCustom_Info_Tab
        ProfileURL_Tab
        Delete_Profile
        Set_Profile_As_Prospect
        Set_Profile_As_Member
        New_Organization_Wizard
        Contacts_Module
        Close_Sales_Opportunity
        Tasks_And_Projects_Module
        Events_Module
        Committees_Module
        Revenue_Module
        Credit_Card_Processing
        Credit_Card_Refund_Processing
        Mass_Change_Payment_Types
        Reports_Module
        Communications_Module
        Belbenix_Messenger
        Send_Mass_Communicatons
        Message_Status
        Send_Fax
        Fax_Status
        Web_Content_Management
        Web_Input
        Web_Template_Manager
        Manage_Web_Components
        Browse_Directory_Web_Components
        Browse_Calendar_Web_Components
        Browse_ENews_Web_Components
        Web_Files_Manager
        News_Articles
        Alerts
        Surveys
        BusinessConnectRequests
        Banner_Ads
        Coupons
        Create_Portal_Logins
        HTML_Editor
        Admin_Module
        Association_Info
        Manage_Users
        Manage_User_Codes
        Manage_Profile_Codes
        Manage_Member_Codes
        Manage_Member_Source_Codes
        Manage_Referral_Type_Codes
        Manage_Category_Codes
        Manage_Member_Activity_Codes
        Manage_Committee_Type_Codes
        Manage_Contact_Codes
        Manage_Task_Codes
        Manage_Project_Codes
        Manage_Event_Codes
        Manage_Revenue_Codes
        Manage_Web_Portal_Codes
        Manage_Sales_Opportunity_Codes
        Manage_Custom_Fields
        Set_Preferences
        Download_Core_Data
        Encryption_Tool
        Profile_Reports
        Member_Reports
        Referral_Reports
        Contact_Reports
        Task_Reports
        Event_Reports
        Committee_Reports
        Revenue_Reports
        Web_Reports
        Directory_Web_Reports
        Referral_Web_Reports
        Event_Web_Reports
        Communication_Web_Reports
        Admin_Reports
        Custom_Reports
        Summary_Statistics
        Report_Writer
        Data_Dictionary
        Update_Reports
        Upload_Custom_Report
        Dashboard_Retention
        Dashboard_Membership
        Dashboard_Financial
        ''' <summary>
        ''' None sits among the other members rather than at the end, so its ordinal is not zero,
        ''' and enumerating every value yields an element for None as well; it is still the default
        ''' for unset names and parents.
        ''' </summary>
        None
        Query_Tool
        MySavedQueries_Module
        ' Elements the WPF client (SelvaTix) and the report viewer check that no earlier member
        ' stands for; appended so that no value above moves.
        Automated_Jobs
        MemberCollectionManagementPages
        OtherProfileManagement
        ProfileSelector_ProfileSelectorSettings_ToolsMenu
        ebiz_DropMember
    End Enum
    ''' <summary>
    ''' Only the members listed in GetSecurityElementType are Command; every other member is
    ''' Display.
    ''' </summary>
    Public Enum WC_SecurityElementType
        Command
        Display
    End Enum

    Public Property DisplayName() As String
        Get
            Return mstr_DisplayName
        End Get
        Set(value As String)
            mstr_DisplayName = value
        End Set
    End Property

    Public Property ElementName() As WC_SecurityElementName
        Get
            Return mobj_ElementName
        End Get
        Set(value As WC_SecurityElementName)
            mobj_ElementName = value
        End Set
    End Property

    Public Property ElementType() As WC_SecurityElementType
        Get
            Return mobj_ElementType
        End Get
        Set(value As WC_SecurityElementType)
            mobj_ElementType = value
        End Set
    End Property

    Public Property ParentSecurityElement() As WC_SecurityElementName
        Get
            Return mobj_ParentSecurityElement
        End Get
        Set(value As WC_SecurityElementName)
            mobj_ParentSecurityElement = value
        End Set
    End Property

    ''' <summary>
    ''' Every property comes from the enum member, so two elements built from the same member hold
    ''' the same values. GetName returns the member's declared name, e.g. Set_Profile_As_Member
    ''' gives the display name "Set Profile As Member", while a name without underscores such as
    ''' BusinessConnectRequests is kept as it is.
    ''' </summary>
    Public Sub New(Element As WC_SecurityElementName)
        Me.DisplayName = System.Enum.GetName(Element.GetType, Element).Replace("_", " ")
        Me.ElementName = Element
        Me.ElementType = GetSecurityElementType(Element)
        Me.ParentSecurityElement = GetParentSecurityElement(Element)
    End Sub

    ''' <summary>
    ''' Maps a member to its parent module. Only the listed admin tools and the profile tab range
    ''' have a parent; every other member returns None.
    ''' </summary>
    Function GetParentSecurityElement(ByVal SecurityElement As WC_SecurityElementName) As WC_SecurityElementName
        Dim xobj_Element As WC_SecurityElementName = WC_SecurityElementName.None
        Select Case SecurityElement
            ' These admin tools get Admin_Module as their parent; members not listed, e.g.
            ' Manage_Web_Portal_Codes, get None.
            Case WC_SecurityElementName.Manage_Web_Components,
            WC_SecurityElementName.Manage_Users,
            WC_SecurityElementName.Manage_User_Codes,
            WC_SecurityElementName.Manage_Profile_Codes,
            WC_SecurityElementName.Manage_Member_Codes,
            WC_SecurityElementName.Manage_Member_Source_Codes,
            WC_SecurityElementName.Manage_Referral_Type_Codes,
            WC_SecurityElementName.Manage_Category_Codes,
            WC_SecurityElementName.Manage_Member_Activity_Codes,
            WC_SecurityElementName.Manage_Committee_Type_Codes,
            WC_SecurityElementName.Manage_Contact_Codes,
            WC_SecurityElementName.Manage_Task_Codes,
            WC_SecurityElementName.Manage_Project_Codes,
            WC_SecurityElementName.Manage_Event_Codes,
            WC_SecurityElementName.Manage_Revenue_Codes,
            WC_SecurityElementName.Manage_Sales_Opportunity_Codes,
            WC_SecurityElementName.Manage_Custom_Fields,
            WC_SecurityElementName.Set_Preferences,
            WC_SecurityElementName.Encryption_Tool
                xobj_Element = WC_SecurityElementName.Admin_Module
            ' Ordinal range test covering every member declared from ProfileGeneral_Tab through
            ' ProfileURL_Tab inclusive, so a member added inside that span would also become a
            ' child of Profiles_Module.
            Case WC_SecurityElementName.ProfileGeneral_Tab To WC_SecurityElementName.ProfileURL_Tab
                xobj_Element = WC_SecurityElementName.Profiles_Module
        End Select
        Return xobj_Element
    End Function
    ''' <summary>
    ''' Only the twelve listed members are Command; all others, including None and the members
    ''' appended at the end, stay Display.
    ''' </summary>
    Function GetSecurityElementType(ByVal SecurityElement As WC_SecurityElementName) As WC_SecurityElementType
        'Commands
        Dim xobj_Type As WC_SecurityElementType = WC_SecurityElementType.Display
        Select Case SecurityElement
            Case WC_SecurityElementName.Delete_Profile,
            WC_SecurityElementName.Set_Profile_As_Prospect,
            WC_SecurityElementName.Set_Profile_As_Member,
            WC_SecurityElementName.Close_Sales_Opportunity,
            WC_SecurityElementName.Credit_Card_Processing,
            WC_SecurityElementName.Credit_Card_Refund_Processing,
            WC_SecurityElementName.Send_Mass_Communicatons,
            WC_SecurityElementName.Send_Fax,
            WC_SecurityElementName.Create_Portal_Logins,
            WC_SecurityElementName.Download_Core_Data,
            WC_SecurityElementName.Update_Reports,
            WC_SecurityElementName.Upload_Custom_Report
                xobj_Type = WC_SecurityElementType.Command
        End Select
        Return xobj_Type
    End Function
End Class
