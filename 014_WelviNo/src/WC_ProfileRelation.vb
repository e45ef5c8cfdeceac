' Describes one relationship from a profile to a related profile. It holds the pair of profile
' IDs, a relation type and its inverse (each as an ID and as text), contact and billing flags, a
' title, timestamps and a WC_Profile object for the related side. The first thirteen properties
' carry WC_DataStructure(True) and the remaining five do not; of those five, RelatedProfile alone
' raises no change notification. Every other setter writes its field and passes a new
' PropertyChangedEventArgs named for the property to the inherited OnPropertyChanged. The class is
' Serializable, and WC_ProfileRelation_Mobile builds on it.
Imports System
Imports System.ComponentModel

''' <summary>
''' Formatters that honour Serializable write every field, including mobj_RelatedProfile. The
''' referenced profile and its own fields are therefore written too, and they must themselves be
''' serializable.
''' </summary>
<Serializable>
Public Class WC_ProfileRelation
    Inherits WC_DataStructureBase
    Private mint_RelationID As Integer = 0
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' Nothing here ties RelProfileID to RelatedProfile: setting one leaves the other as it was, so
    ''' the two can name different profiles.
    ''' </summary>
    Private mint_RelProfileID As Integer = 0
    ''' <summary>
    ''' The type and its inverse are each held twice, as an ID and as text, and none of the four
    ''' setters updates another, so all four have to be set to stay consistent.
    ''' </summary>
    Private mint_RelationTypeID As Integer = 0
    Private mint_InvRelationTypeID As Integer = 0
    Private mstr_RelationType As String = ""
    Private mstr_InvRelationType As String = ""
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#
    ''' <summary>
    ''' These flags start False and are independent; nothing here makes MainContact or
    ''' BillingContact unique across a profile's relations.
    ''' </summary>
    Private mbol_MainContact As Boolean = False
    Private mbol_ReceivesCommunication As Boolean = False
    Private mstr_Title As String = ""
    Private mbol_BillingContact As Boolean = False
    ''' <summary>
    ''' Has no initializer, so it is Nothing until assigned; readers have to check before use.
    ''' </summary>
    Private mobj_RelatedProfile As WC_Profile
    ''' <summary>
    ''' The two descriptions and the two flags below mirror same-named values in WC_RelationType.
    ''' They carry no WC_DataStructure attribute, so code that reads that attribute treats them
    ''' apart from the properties above.
    ''' </summary>
    Private mstr_RelationDescr As String = ""
    Private mstr_InvRelationDescr As String = ""
    Private mbol_PrimaryRelation As Boolean = False
    Private mbol_ViewMembersOnly As Boolean = False

    Public Sub New()

    End Sub
    <WC_DataStructure(True)> _
    Public Property RelationID As Integer
        Get
            Return mint_RelationID
        End Get
        Set(value As Integer)
            mint_RelationID = value
            ' Each notification builds its PropertyChangedEventArgs with the name as a literal, so
            ' a rename has to update the string too.
            OnPropertyChanged(New PropertyChangedEventArgs("RelationID"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property RelProfileID As Integer
        Get
            Return mint_RelProfileID
        End Get
        Set(value As Integer)
            mint_RelProfileID = value
            OnPropertyChanged(New PropertyChangedEventArgs("RelProfileID"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property RelationTypeID As Integer
        Get
            Return mint_RelationTypeID
        End Get
        Set(value As Integer)
            mint_RelationTypeID = value
            OnPropertyChanged(New PropertyChangedEventArgs("RelationTypeID"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property InvRelationTypeID As Integer
        Get
            Return mint_InvRelationTypeID
        End Get
        Set(value As Integer)
            mint_InvRelationTypeID = value
            OnPropertyChanged(New PropertyChangedEventArgs("InvRelationTypeID"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property RelationType As String
        Get
            Return mstr_RelationType
        End Get
        Set(value As String)
            mstr_RelationType = value
            OnPropertyChanged(New PropertyChangedEventArgs("RelationType"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property InvRelationType As String
        Get
            Return mstr_InvRelationType
        End Get
        Set(value As String)
            mstr_InvRelationType = value
            OnPropertyChanged(New PropertyChangedEventArgs("InvRelationType"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property DateCreated As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property DateChanged As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property MainContact As Boolean
        Get
            Return mbol_MainContact
        End Get
        Set(value As Boolean)
            mbol_MainContact = value
            OnPropertyChanged(New PropertyChangedEventArgs("MainContact"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property ReceivesCommunication As Boolean
        Get
            Return mbol_ReceivesCommunication
        End Get
        Set(value As Boolean)
            mbol_ReceivesCommunication = value
            OnPropertyChanged(New PropertyChangedEventArgs("ReceivesCommunication"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property Title As String
        Get
            Return mstr_Title
        End Get
        Set(value As String)
            mstr_Title = value
            OnPropertyChanged(New PropertyChangedEventArgs("Title"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property BillingContact As Boolean
        Get
            Return mbol_BillingContact
        End Get
        Set(value As Boolean)
            mbol_BillingContact = value
            OnPropertyChanged(New PropertyChangedEventArgs("BillingContact"))
        End Set
    End Property
    ''' <summary>
    ''' The setter stores the reference only and raises no OnPropertyChanged, so bound listeners are
    ''' not told when the related profile is swapped.
    ''' </summary>
    Public Property RelatedProfile As WC_Profile
        Get
            Return mobj_RelatedProfile
        End Get
        Set(value As WC_Profile)
            mobj_RelatedProfile = value
        End Set
    End Property
    Public Property RelationDescr As String
        Get
            Return mstr_RelationDescr
        End Get
        Set(value As String)
            mstr_RelationDescr = value
            OnPropertyChanged(New PropertyChangedEventArgs("RelationDescr"))
        End Set
    End Property
    Public Property InvRelationDescr As String
        Get
            Return mstr_InvRelationDescr
        End Get
        Set(value As String)
            mstr_InvRelationDescr = value
            OnPropertyChanged(New PropertyChangedEventArgs("InvRelationDescr"))
        End Set
    End Property
    ''' <summary>
    ''' PrimaryRelation and ViewMembersOnly start False, and both still raise change notifications
    ''' even though they lack the attribute.
    ''' </summary>
    Public Property PrimaryRelation As Boolean
        Get
            Return mbol_PrimaryRelation
        End Get
        Set(value As Boolean)
            mbol_PrimaryRelation = value
            OnPropertyChanged(New PropertyChangedEventArgs("PrimaryRelation"))
        End Set
    End Property
    Public Property ViewMembersOnly As Boolean
        Get
            Return mbol_ViewMembersOnly
        End Get
        Set(value As Boolean)
            mbol_ViewMembersOnly = value
            OnPropertyChanged(New PropertyChangedEventArgs("ViewMembersOnly"))
        End Set
    End Property
End Class
