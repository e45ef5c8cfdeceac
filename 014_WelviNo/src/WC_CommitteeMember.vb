' Stores one committee membership record: committee and profile keys, a title, several dates, an
' active flag, notes and five free-form text slots. Each property writes its private field, then
' raises OnPropertyChanged with its own name, and each carries WC_DataStructure(True) as in
' WC_Committee. Setters accept any value without checks. Nothing in the class keeps related
' properties consistent with each other.
Option Explicit On
Option Strict On
Option Infer On

Public Class WC_CommitteeMember
    Inherits WC_DataStructureBase

#Region " Properties "

    ''' <summary>
    ''' All four Integer keys default to 0; the class never assigns or checks them, so 0 stays until
    ''' a caller or loader sets a value.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property CommitteeMemberID() As Integer
        Get
            Return mint_CommitteeMemberID
        End Get
        Set(ByVal value As Integer)
            mint_CommitteeMemberID = value
            OnPropertyChanged("CommitteeMemberID")
        End Set
    End Property
    Private mint_CommitteeMemberID As Integer = 0

    ''' <summary>
    ''' CommitteeID is a plain Integer, and nothing here links it to a WC_Committee instance;
    ''' matching the two is up to the code that fills them.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property CommitteeID() As Integer
        Get
            Return mint_CommitteeID
        End Get
        Set(ByVal value As Integer)
            mint_CommitteeID = value
            OnPropertyChanged("CommitteeID")
        End Set
    End Property
    Private mint_CommitteeID As Integer = 0

    <WC_DataStructure(True)>
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
            OnPropertyChanged("ProfileID")
        End Set
    End Property
    ''' <summary>
    ''' ProfileID and OrgProfileID are separate keys; either may be left at 0, because nothing here
    ''' requires one of them to be set.
    ''' </summary>
    Private mint_ProfileID As Integer = 0

    <WC_DataStructure(True)>
    Public Property OrgProfileID() As Integer
        Get
            Return mint_OrgProfileID
        End Get
        Set(ByVal value As Integer)
            mint_OrgProfileID = value
            OnPropertyChanged("OrgProfileID")
        End Set
    End Property
    Private mint_OrgProfileID As Integer = 0

    <WC_DataStructure(True)>
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal value As String)
            mstr_Title = value
            OnPropertyChanged("Title")
        End Set
    End Property
    Private mstr_Title As String = ""

    <WC_DataStructure(True)>
    Public Property MemberSince() As Date
        Get
            Return mdte_MemberSince
        End Get
        Set(ByVal value As Date)
            mdte_MemberSince = value
            OnPropertyChanged("MemberSince")
        End Set
    End Property
    ''' <summary>
    ''' MemberSince and the other Date fields read Date.Today at construction, so every date of a
    ''' new member, including TermExpires, shows the creation day.
    ''' </summary>
    Private mdte_MemberSince As Date = Date.Today

    ''' <summary>
    ''' Active starts False while DateInactive starts as today, and neither setter updates the
    ''' other, so callers must set both when they need them to agree.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property Active() As Boolean
        Get
            Return mbol_Active
        End Get
        Set(ByVal value As Boolean)
            mbol_Active = value
            OnPropertyChanged("Active")
        End Set
    End Property
    Private mbol_Active As Boolean = False

    <WC_DataStructure(True)>
    Public Property DateInactive() As Date
        Get
            Return mdte_DateInactive
        End Get
        Set(ByVal value As Date)
            mdte_DateInactive = value
            OnPropertyChanged("DateInactive")
        End Set
    End Property
    Private mdte_DateInactive As Date = Date.Today

    <WC_DataStructure(True)>
    Public Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal value As String)
            mstr_Notes = value
            OnPropertyChanged("Notes")
        End Set
    End Property
    Private mstr_Notes As String = ""

    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal value As Date)
            mdte_DateCreated = value
            OnPropertyChanged("DateCreated")
        End Set
    End Property
    Private mdte_DateCreated As Date = Date.Today

    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            OnPropertyChanged("DateChanged")
        End Set
    End Property
    Private mdte_DateChanged As Date = Date.Today

    <WC_DataStructure(True)>
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal value As String)
            mstr_ChangedBy = value
            ' The literal must stay equal to the property name, because it is the only link
            ' between this notification and the property that changed.
            OnPropertyChanged("ChangedBy")
        End Set
    End Property
    Private mstr_ChangedBy As String = ""

    <WC_DataStructure(True)>
    Public Property TermExpires() As Date
        Get
            Return mdte_TermExpires
        End Get
        Set(ByVal value As Date)
            mdte_TermExpires = value
            OnPropertyChanged("TermExpires")
        End Set
    End Property
    Private mdte_TermExpires As Date = Date.Today

    ''' <summary>
    ''' Custom1 through Custom5 are independent strings that start empty and are never validated
    ''' here; their meaning comes from whatever reads them.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property Custom1() As String
        Get
            Return mstr_Custom1
        End Get
        Set(ByVal value As String)
            mstr_Custom1 = value
            OnPropertyChanged("Custom1")
        End Set
    End Property
    Private mstr_Custom1 As String = ""

    <WC_DataStructure(True)>
    Public Property Custom2() As String
        Get
            Return mstr_Custom2
        End Get
        Set(ByVal value As String)
            mstr_Custom2 = value
            OnPropertyChanged("Custom2")
        End Set
    End Property
    Private mstr_Custom2 As String = ""

    <WC_DataStructure(True)>
    Public Property Custom3() As String
        Get
            Return mstr_Custom3
        End Get
        Set(ByVal value As String)
            mstr_Custom3 = value
            OnPropertyChanged("Custom3")
        End Set
    End Property
    Private mstr_Custom3 As String = ""

    <WC_DataStructure(True)>
    Public Property Custom4() As String
        Get
            Return mstr_Custom4
        End Get
        Set(ByVal value As String)
            mstr_Custom4 = value
            OnPropertyChanged("Custom4")
        End Set
    End Property
    Private mstr_Custom4 As String = ""

    <WC_DataStructure(True)>
    Public Property Custom5() As String
        Get
            Return mstr_Custom5
        End Get
        Set(ByVal value As String)
            mstr_Custom5 = value
            OnPropertyChanged("Custom5")
        End Set
    End Property
    Private mstr_Custom5 As String = ""

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Only calls the base constructor; the field initializers run right after it and give the
    ''' defaults listed above.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

#End Region

End Class
