' User record carrying login name, password and token, full name, contact and role data, pay rate,
' department links, activity dates and feature flags, built on WC_DataStructureBase. Most setters
' store into their field and then call OnPropertyChanged with the property name; ShowPasswords
' stores without notifying, and the two DMS ID lists have no setter at all. Most properties are
' tagged WC_DataStructure(True), with DMSDepartmentIDs, DMSSubDepartmentIDs and Token left
' untagged. No property cross-checks another, so related fields must be kept in step by callers.
Imports System.ComponentModel

''' <summary>
''' Binary serialization copies every instance field, Pass and Token included, and succeeds only if
''' WC_DataStructureBase is also marked serializable; any field added later is serialized too unless
''' marked NonSerialized.
''' </summary>
<Serializable()> _
Public Class WC_User
    Inherits WelviNo.WC_DataStructureBase

    ''' <summary>
    ''' Integer IDs default to 0 and strings to empty, so a user that was never loaded holds no
    ''' Nothing values until a setter stores one.
    ''' </summary>
    Private mint_UserNum As Integer = 0
    Private mint_ProfileId As Integer = 0
    Private mstr_UserName As String = ""
    Private mstr_FullName As String = ""
    Private mstr_Pass As String = ""

    Private mstr_LevelCode As String = ""
    ''' <summary>
    ''' All four dates start at 1/1/1900 instead of Date.MinValue, so an unfilled DateStarted or
    ''' DateInactive reads as that day.
    ''' </summary>
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#
    Private mstr_Email As String = ""
    ''' <summary>
    ''' Role text and UserRoleID are separate fields; setting one does not update the other, so both
    ''' must be assigned together.
    ''' </summary>
    Private mstr_Role As String = ""
    Private mint_UserRoleID As Integer = 0

    Private mbol_Inactive As Boolean = False

    Private mdbl_Rate As Double = 0
    Private mbol_PELNOVELContact As Boolean = False
    Private mdte_DateStarted As Date = #1/1/1900#
    Private mdte_DateInactive As Date = #1/1/1900#
    Private mstr_ContactType As String = ""
    Private mint_DepartmentID As Integer = 0
    Private mint_SubDepartmentID As Integer = 0

    ''' <summary>
    ''' These two comma-separated lists are fixed at construction and have no setter, so every
    ''' instance returns "7" and "2,3,7"; callers needing single IDs must split on the comma
    ''' themselves.
    ''' </summary>
    Private mstr_DMSDepartmentIDs As String = "7"
    Private mstr_DMSSubDepartmentIDs As String = "2,3,7"
    Private mstr_Token As String = ""
    Private mbol_iPadUser As Boolean = False
    Private mbol_ShowPasswords As Boolean = False

#Region "Properties"

    <WC_DataStructure(True)> _
    Public Property UserNum() As Integer
        Get
            Return mint_UserNum
        End Get
        Set(ByVal value As Integer)
            mint_UserNum = value
            OnPropertyChanged(New PropertyChangedEventArgs("UserNum"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property ProfileId() As Integer
        Get
            Return mint_ProfileId
        End Get
        Set(ByVal value As Integer)
            mint_ProfileId = value
            OnPropertyChanged(New PropertyChangedEventArgs("ProfileId"))
        End Set
    End Property


    <WC_DataStructure(True)> _
    Public Property UserName() As String
        Get
            Return mstr_UserName
        End Get
        Set(ByVal value As String)
            mstr_UserName = value
            OnPropertyChanged(New PropertyChangedEventArgs("UserName"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property FullName() As String
        Get
            Return mstr_FullName
        End Get
        Set(ByVal value As String)
            mstr_FullName = value
            OnPropertyChanged(New PropertyChangedEventArgs("FullName"))
        End Set
    End Property

    ''' <summary>
    ''' Pass is returned exactly as it was assigned; this class applies no transformation to it.
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property Pass() As String
        Get
            Return mstr_Pass
        End Get
        Set(ByVal value As String)
            mstr_Pass = value
            OnPropertyChanged(New PropertyChangedEventArgs("Pass"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property LevelCode() As String
        Get
            Return mstr_LevelCode
        End Get
        Set(ByVal value As String)
            mstr_LevelCode = value
            OnPropertyChanged(New PropertyChangedEventArgs("LevelCode"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property


    <WC_DataStructure(True)> _
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(ByVal value As String)
            mstr_Email = value
            OnPropertyChanged(New PropertyChangedEventArgs("Email"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Role() As String
        Get
            Return mstr_Role
        End Get
        Set(ByVal value As String)
            mstr_Role = value
            OnPropertyChanged(New PropertyChangedEventArgs("Role"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property UserRoleID() As Integer
        Get
            Return mint_UserRoleID
        End Get
        Set(ByVal value As Integer)
            mint_UserRoleID = value
            OnPropertyChanged(New PropertyChangedEventArgs("UserRoleID"))
        End Set
    End Property

    ''' <summary>
    ''' Setting Inactive does not touch DateInactive or DateStarted; callers that retire a user must
    ''' set the date separately if it is to be recorded.
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property Inactive() As Boolean
        Get
            Return mbol_Inactive
        End Get
        Set(ByVal value As Boolean)
            mbol_Inactive = value
            OnPropertyChanged(New PropertyChangedEventArgs("Inactive"))
        End Set
    End Property

    ''' <summary>
    ''' Rate is an unchecked Double defaulting to 0, so a user with no rate set reads as a zero
    ''' rate.
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property Rate() As Double
        Get
            Return mdbl_Rate
        End Get
        Set(ByVal value As Double)
            mdbl_Rate = value
            OnPropertyChanged(New PropertyChangedEventArgs("Rate"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property PELNOVELContact() As Boolean
        Get
            Return mbol_PELNOVELContact
        End Get
        Set(ByVal value As Boolean)
            mbol_PELNOVELContact = value
            OnPropertyChanged(New PropertyChangedEventArgs("PELNOVELContact"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property DateStarted() As Date
        Get
            Return mdte_DateStarted
        End Get
        Set(ByVal value As Date)
            mdte_DateStarted = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateStarted"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property DateInactive() As Date
        Get
            Return mdte_DateInactive
        End Get
        Set(ByVal value As Date)
            mdte_DateInactive = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateInactive"))
        End Set
    End Property

    ''' <summary>
    ''' ContactType is a free string with no link to PELNOVELContact; setting either leaves the
    ''' other unchanged.
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property ContactType() As String
        Get
            Return mstr_ContactType
        End Get
        Set(ByVal value As String)
            mstr_ContactType = value
            OnPropertyChanged(New PropertyChangedEventArgs("ContactType"))
        End Set
    End Property

    ''' <summary>
    ''' DepartmentID and SubDepartmentID are single integers kept apart from the DMS comma lists
    ''' below; neither is checked against them.
    ''' </summary>
    <WC_DataStructure(True)> _
     Public Property DepartmentID() As Integer
        Get
            Return mint_DepartmentID
        End Get
        Set(ByVal value As Integer)
            mint_DepartmentID = value
            OnPropertyChanged(New PropertyChangedEventArgs("DepartmentID"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property SubDepartmentID() As Integer
        Get
            Return mint_SubDepartmentID
        End Get
        Set(ByVal value As Integer)
            mint_SubDepartmentID = value
            OnPropertyChanged(New PropertyChangedEventArgs("SubDepartmentID"))
        End Set
    End Property

    ''' <summary>
    ''' These getters are not tagged WC_DataStructure, so code that picks properties by that
    ''' attribute leaves them out.
    ''' </summary>
    Public ReadOnly Property DMSDepartmentIDs As String
        Get
            Return mstr_DMSDepartmentIDs
        End Get
    End Property

    Public ReadOnly Property DMSSubDepartmentIDs As String
        Get
            Return mstr_DMSSubDepartmentIDs
        End Get
    End Property

    ''' <summary>
    ''' Token raises a change event like its neighbours but carries no WC_DataStructure tag, so
    ''' anything that selects properties by that attribute will skip it while change listeners still
    ''' see its updates.
    ''' </summary>
    Public Property Token As String
        Get
            Return mstr_Token
        End Get
        Set(value As String)
            mstr_Token = value
            OnPropertyChanged(New PropertyChangedEventArgs("Token"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property iPadUser() As Boolean
        Get
            Return mbol_iPadUser
        End Get
        Set(ByVal value As Boolean)
            mbol_iPadUser = value
            OnPropertyChanged(New PropertyChangedEventArgs("iPadUser"))
        End Set
    End Property

    ''' <summary>
    ''' This setter stores the value without calling OnPropertyChanged, so listeners subscribed
    ''' through WC_DataStructureBase are not told when ShowPasswords changes and must read it again
    ''' themselves.
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property ShowPasswords() As Boolean
        Get
            Return mbol_ShowPasswords
        End Get
        Set(ByVal value As Boolean)
            mbol_ShowPasswords = value
        End Set
    End Property

#End Region

End Class
