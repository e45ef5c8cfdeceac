''' <summary>
''' Holds the identity fields of one logon as two parallel sets, Profile* and Users*. Each set is a
''' private field behind a property that stores the assigned value and raises a change notification
''' through the inherited OnPropertyChanged, passing a PropertyChangedEventArgs named after the
''' property. Every property carries WC_DataStructure(True). Two enums give an access level by
''' number, where a lower number is a higher level. The class never checks or derives a level
''' itself, and no property links one set of fields to the other.
''' </summary>
Public Class WC_Logon
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Numbered from 1 for Admin to 4 for Visitor, so range tests rely on the order: level &lt;=
    ''' User, for example, holds for Admin (1) and User (2) but not for Member (3).
    ''' </summary>
    Public Enum AuthenticationLevel
        Admin = 1
        User = 2
        Member = 3
        Visitor = 4
        ''' <summary>
        ''' No level (a token that grants none). It is numbered after Visitor so that a comparison
        ''' such as level &lt;= Member still matches only Admin, User and Member. It has no
        ''' counterpart in AuthenticationLevelAbbreviated.
        ''' </summary>
        None = 5
    End Enum
    ''' <summary>
    ''' Carries the same numbers 1 to 4 as Admin through Visitor, so converting a value between the
    ''' two enums by its number maps Admin to a1u1m1p1 and Visitor to a0u0m0p1. Across the four
    ''' names, the leading 1 digits change to 0 one at a time as the number rises.
    ''' </summary>
    Public Enum AuthenticationLevelAbbreviated
        a1u1m1p1 = 1
        a0u1m1p1 = 2
        a0u0m1p1 = 3
        a0u0m0p1 = 4
    End Enum

    ''' <summary>
    ''' Profile-side identity. Integers start at 0 and strings at an empty string rather than
    ''' Nothing, so callers can read them before anything is assigned without a null check.
    ''' </summary>
    Private mint_ProfileProfileID As Integer = 0
    Private mstr_ProfileUserName As String = ""
    Private mstr_ProfileEmailAddress As String = ""
    Private mstr_ProfilePassword As String = ""
    Private mstr_ProfileFirstName As String = ""
    Private mstr_ProfileLastName As String = ""
    Private mstr_ProfileOrgName As String = ""
    ''' <summary>
    ''' Unlike every other field in the class, this flag starts True, so a new instance reports a
    ''' member until something sets it False.
    ''' </summary>
    Private mbol_ProfileMember As Boolean = True

    ''' <summary>
    ''' Users-side identity, a second set kept apart from the Profile fields; nothing here copies or
    ''' compares values between the two.
    ''' </summary>
    Private mint_UsersUserNum As Integer = 0
    Private mstr_UsersUserName As String = ""
    Private mstr_UsersEmailAddress As String = ""
    Private mstr_UsersPassword As String = ""
    Private mstr_UsersFullName As String = ""
    ''' <summary>
    ''' The level code is kept as free text; nothing here converts it to, or checks it against,
    ''' AuthenticationLevel or AuthenticationLevelAbbreviated.
    ''' </summary>
    Private mstr_UsersLevelCode As String = ""
    Private mstr_UsersRole As String = ""
    Private mint_UsersDepartmentID As Integer = 0
    Private mint_UsersSubDepartmentID As Integer = 0

    ''' <summary>
    ''' The setter stores first and then notifies, so a listener reading ProfileProfileID from the
    ''' event sees the new value. No setter in the class compares with the old value, so assigning
    ''' the same value again still raises the event.
    ''' </summary>
    <WC_DataStructure(True)> Property ProfileProfileID As Integer
        Set(value As Integer)
            mint_ProfileProfileID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileProfileID"))
        End Set
        Get
            Return mint_ProfileProfileID
        End Get
    End Property
    <WC_DataStructure(True)> Property ProfileUserName As String
        Set(value As String)
            mstr_ProfileUserName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileUserName"))
        End Set
        Get
            Return mstr_ProfileUserName
        End Get
    End Property
    <WC_DataStructure(True)> Property ProfileEmailAddress As String
        Set(value As String)
            mstr_ProfileEmailAddress = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileEmailAddress"))
        End Set
        Get
            Return mstr_ProfileEmailAddress
        End Get
    End Property
    ''' <summary>
    ''' Stores the string exactly as assigned and returns it unchanged; no hashing or comparison
    ''' happens in this class.
    ''' </summary>
    <WC_DataStructure(True)> Property ProfilePassword As String
        Set(value As String)
            mstr_ProfilePassword = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfilePassword"))
        End Set
        Get
            Return mstr_ProfilePassword
        End Get
    End Property
    <WC_DataStructure(True)> Property ProfileFirstName As String
        Set(value As String)
            mstr_ProfileFirstName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileFirstName"))
        End Set
        Get
            Return mstr_ProfileFirstName
        End Get
    End Property
    <WC_DataStructure(True)> Property ProfileLastName As String
        Set(value As String)
            mstr_ProfileLastName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileLastName"))
        End Set
        Get
            Return mstr_ProfileLastName
        End Get
    End Property
    <WC_DataStructure(True)> Property ProfileOrgName As String
        Set(value As String)
            mstr_ProfileOrgName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileOrgName"))
        End Set
        Get
            Return mstr_ProfileOrgName
        End Get
    End Property
    <WC_DataStructure(True)> Property ProfileMember As Boolean
        Set(value As Boolean)
            mbol_ProfileMember = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileMember"))
        End Set
        Get
            Return mbol_ProfileMember
        End Get
    End Property
    <WC_DataStructure(True)> Property UsersUserNum As Integer
        Set(value As Integer)
            mint_UsersUserNum = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("UsersUserNum"))
        End Set
        Get
            Return mint_UsersUserNum
        End Get
    End Property
    <WC_DataStructure(True)> Property UsersUserName As String
        Set(value As String)
            mstr_UsersUserName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("UsersUserName"))
        End Set
        Get
            Return mstr_UsersUserName
        End Get
    End Property
    <WC_DataStructure(True)> Property UsersEmailAddress As String
        Set(value As String)
            mstr_UsersEmailAddress = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("UsersEmailAddress"))
        End Set
        Get
            Return mstr_UsersEmailAddress
        End Get
    End Property
    ''' <summary>
    ''' Like ProfilePassword, holds the assigned string unchanged; the class does not compare the
    ''' two passwords with each other.
    ''' </summary>
    <WC_DataStructure(True)> Property UsersPassword As String
        Set(value As String)
            mstr_UsersPassword = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("UsersPassword"))
        End Set
        Get
            Return mstr_UsersPassword
        End Get
    End Property
    <WC_DataStructure(True)> Property UsersFullName As String
        Set(value As String)
            mstr_UsersFullName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("UsersFullName"))
        End Set
        Get
            Return mstr_UsersFullName
        End Get
    End Property
    <WC_DataStructure(True)> Property UsersLevelCode As String
        Set(value As String)
            mstr_UsersLevelCode = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("UsersLevelCode"))
        End Set
        Get
            Return mstr_UsersLevelCode
        End Get
    End Property
    <WC_DataStructure(True)> Property UsersRole As String
        Set(value As String)
            mstr_UsersRole = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("UsersRole"))
        End Set
        Get
            Return mstr_UsersRole
        End Get
    End Property
    ''' <summary>
    ''' Department and sub-department are independent integers defaulting to 0; nothing here checks
    ''' that the sub-department belongs to the department.
    ''' </summary>
    <WC_DataStructure(True)> Property UsersDepartmentID As Integer
        Set(value As Integer)
            mint_UsersDepartmentID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("UsersDepartmentID"))
        End Set
        Get
            Return mint_UsersDepartmentID
        End Get
    End Property
    <WC_DataStructure(True)> Property UsersSubDepartmentID As Integer
        Set(value As Integer)
            mint_UsersSubDepartmentID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("UsersSubDepartmentID"))
        End Set
        Get
            Return mint_UsersSubDepartmentID
        End Get
    End Property
End Class
