' Maps an internal record id to an id in an external system and stores an integer kind code for
' each side, along with audit fields. The two kind codes are values of the nested enums, and the
' two Display properties turn them into member names on each read. Each setter raises a change
' notification named after its property.
Imports System.ComponentModel

Public Class WC_ExternalSystemMap
    Inherits WC_DataStructureBase

    Public Sub New()
        MyBase.New()
    End Sub

    Private mint_ID As Integer = 0
    Private mint_WCID As Integer = 0
    ''' <summary>
    ''' External ids are stored as strings and internal ids as integers; neither is validated here.
    ''' </summary>
    Private mstr_ExternalID As String = ""
    ''' <summary>
    ''' WCIDType and ExternalIDType hold values of WCIDTypeEnum and ExternalIDTypeEnum. Since 0 is a
    ''' real member in both enums, the default names the first member instead of meaning "unset".
    ''' </summary>
    Private mint_WCIDType As Integer = 0
    Private mint_ExternalIDType As Integer = 0
    ''' <summary>
    ''' Both timestamps default to the date on which the object is constructed, with a zero time
    ''' part.
    ''' </summary>
    Private mdte_DateCreated As Date = Date.Today
    Private mdte_DateChanged As Date = Date.Today
    Private mstr_ChangedBy As String = ""

    <WC_DataStructure(True)> _
    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal Value As Integer)
            mint_ID = Value
            OnPropertyChanged("ID")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property WCID() As Integer
        Get
            Return mint_WCID
        End Get
        Set(ByVal Value As Integer)
            mint_WCID = Value
            OnPropertyChanged("WCID")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property ExternalID() As String
        Get
            Return mstr_ExternalID
        End Get
        Set(ByVal Value As String)
            mstr_ExternalID = Value
            OnPropertyChanged("ExternalID")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property WCIDType() As Integer
        Get
            Return mint_WCIDType
        End Get
        Set(ByVal Value As Integer)
            mint_WCIDType = Value
            OnPropertyChanged("WCIDType")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property ExternalIDType() As Integer
        Get
            Return mint_ExternalIDType
        End Get
        Set(ByVal Value As Integer)
            mint_ExternalIDType = Value
            OnPropertyChanged("ExternalIDType")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal Value As Date)
            mdte_DateCreated = Value
            OnPropertyChanged("DateCreated")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal Value As Date)
            mdte_DateChanged = Value
            OnPropertyChanged("DateChanged")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = Value
            OnPropertyChanged("ChangedBy")
        End Set
    End Property

    Public ReadOnly Property WCIDTypeDisplay() As String
        Get
            ' Enum.GetName returns the member name for a defined value and Nothing for any other.
            ' WCIDType 2 gives "EventSignUp", and 10 gives Nothing because the members run from 0
            ' to 9.
            Return System.Enum.GetName(GetType(WCIDTypeEnum), Me.WCIDType)
        End Get
    End Property

    Public ReadOnly Property ExternalIDTypeDisplay() As String
        Get
            ' ExternalIDTypeEnum members run from 0 to 12 in declaration order, so 0 names the
            ' first member and any value of 13 or more gives Nothing.
            Return System.Enum.GetName(GetType(ExternalIDTypeEnum), Me.ExternalIDType)
        End Get
    End Property

    ''' <summary>
    ''' Members have implicit values starting at 0 in declaration order, so inserting or reordering
    ''' members changes what stored ExternalIDType codes mean.
    ''' </summary>
    Public Enum ExternalIDTypeEnum
        CVentContact
        CVentEvent
        CVentRegistration
        CVentGuest
        IntacctJournal
        IntacctDepartment
        IntacctLocation
        AuthorizeNetCustomerProfile
        BigcommerceCustomer
        BigcommerceProduct
        BigcommerceOrder
        BigcommerceCustomerGroup
        BigcommerceCustomerAddress
    End Enum

    ''' <summary>
    ''' The same implicit numbering holds here: Profile is 0 and ProfileAddress is 9, and reordering
    ''' members shifts stored WCIDType codes.
    ''' </summary>
    Public Enum WCIDTypeEnum
        Profile
        ''' <summary>
        ''' Event is in brackets because it is a VB keyword.
        ''' </summary>
        [Event]
        EventSignUp
        EventAttendee
        RevenueItem
        AccountingPackage
        PaymentType
        Invoice
        Affiliation
        ProfileAddress
    End Enum


End Class
