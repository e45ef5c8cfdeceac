' Holds one sponsor entry for an event: the sponsoring profile, message text, logo and website
' links, a text sort key and a numeric display order. Setters raise change notifications by
' property name through the base class. SponserID and SponsorID are two names over one backing
' field, and each of their setters announces both. HasSponsorLogo and HasSponsorMessage are worked
' out on every read from the trimmed text fields.
Imports System.ComponentModel

Public Class WC_EventSponsor
    Inherits WC_DataStructureBase

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Backing field shared by SponserID and SponsorID, so writing either one changes what both
    ''' return.
    ''' </summary>
    Private mint_SponserID As Int32 = 0
    Private mint_ProfileID As Int32 = 0
    Private mint_EventID As Int32 = 0
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#
    Private mstr_SponsorMessage As String = ""
    Private mstr_SponsorLogoURL As String = ""
    Private mstr_SponsorWebsite As String = ""
    Private mstr_SponsorName As String = ""

    ''' <summary>
    ''' Sort is text and DisplayOrder is an integer; this class does not order anything by either of
    ''' them.
    ''' </summary>
    Private mstr_Sort As String = ""
    Private mint_DisplayOrder As Int32 = 0

    Private mbol_HideSponsorOrgName As Boolean = False

    <WC_DataStructure(True)>
    Public Property SponserID() As Int32
        Get
            Return mint_SponserID
        End Get
        Set(ByVal Value As Int32)
            mint_SponserID = Value
            ' Both names are announced because both properties read the same field; a view bound
            ' to either spelling then refreshes.
            MyBase.OnPropertyChanged("SponserID")
            MyBase.OnPropertyChanged("SponsorID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property SponsorID() As Int32
        Get
            Return mint_SponserID
        End Get
        Set(ByVal Value As Int32)
            mint_SponserID = Value
            ' Same pair of notifications as in SponserID, for the same shared field.
            MyBase.OnPropertyChanged("SponserID")
            MyBase.OnPropertyChanged("SponsorID")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property ProfileID() As Int32
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Int32)
            mint_ProfileID = Value
            MyBase.OnPropertyChanged("ProfileID")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property EventID() As Int32
        Get
            Return mint_EventID
        End Get
        Set(ByVal Value As Int32)
            mint_EventID = Value
            MyBase.OnPropertyChanged("EventID")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal Value As Date)
            mdte_DateCreated = Value
            MyBase.OnPropertyChanged("DateCreated")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal Value As Date)
            mdte_DateChanged = Value
            MyBase.OnPropertyChanged("DateChanged")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property SponsorMessage() As String
        Get
            Return mstr_SponsorMessage
        End Get
        Set(ByVal Value As String)
            mstr_SponsorMessage = Value
            MyBase.OnPropertyChanged("SponsorMessage")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property SponsorLogoURL() As String
        Get
            Return mstr_SponsorLogoURL
        End Get
        Set(ByVal Value As String)
            mstr_SponsorLogoURL = Value
            MyBase.OnPropertyChanged("SponsorLogoURL")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property SponsorWebsite() As String
        Get
            Return mstr_SponsorWebsite
        End Get
        Set(ByVal Value As String)
            mstr_SponsorWebsite = Value
            MyBase.OnPropertyChanged("SponsorWebsite")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property SponsorName() As String
        Get
            Return mstr_SponsorName
        End Get
        Set(ByVal Value As String)
            mstr_SponsorName = Value
            MyBase.OnPropertyChanged("SponsorName")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Sort() As String
        Get
            Return mstr_Sort
        End Get
        Set(ByVal Value As String)
            mstr_Sort = Value
            MyBase.OnPropertyChanged("Sort")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property DisplayOrder() As Int32
        Get
            Return mint_DisplayOrder
        End Get
        Set(ByVal Value As Int32)
            mint_DisplayOrder = Value
        End Set
    End Property

    Public ReadOnly Property HasSponsorLogo() As Boolean
        Get
            ' A URL made only of whitespace counts as no logo: "  " trims to "" and gives False.
            ' Trim is called on the value directly, so SponsorLogoURL must not be Nothing; the
            ' field starts as "", but the setter accepts any value.
            If Me.SponsorLogoURL.Trim <> "" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property HasSponsorMessage() As Boolean
        Get
            ' Same rule as HasSponsorLogo, applied to SponsorMessage, including the requirement
            ' that the value is not Nothing.
            If Me.SponsorMessage.Trim <> "" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    <WC_DataStructure(True)>
    Public Property HideSponsorOrgName As Boolean
        Get
            Return mbol_HideSponsorOrgName
        End Get
        Set(ByVal value As Boolean)
            mbol_HideSponsorOrgName = value
        End Set
    End Property


End Class
