' Holds one postal address of a profile as a flat set of fields. These are IDs, street lines,
' place names, a type given both as an ID and as text, a default flag, a date range, a description
' and timestamps. Every property is marked WC_DataStructure(True) and follows one pattern: the
' setter writes the backing field, then passes a new PropertyChangedEventArgs with the property's
' name to the inherited OnPropertyChanged. Nothing here checks or formats the values, so empty
' strings, unknown type IDs or an end date before the start date are kept as given.
Imports System
''' <summary>
''' Each property's name is passed to the notification as a literal string, so renaming a property
''' without changing its literal leaves listeners hearing the old name.
''' </summary>
Public Class WC_ProfileAddress
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Zero on a new object; with the other defaults below, a fresh address has no profile or type
    ''' and all of its text is empty.
    ''' </summary>
    Private mint_ID As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mstr_Address1 As String = ""
    Private mstr_Address2 As String = ""
    Private mstr_City As String = ""
    Private mstr_State As String = ""
    Private mstr_Zip As String = ""
    ''' <summary>
    ''' Kept apart from Zip; nothing joins the two, so any display that wants both must combine
    ''' them.
    ''' </summary>
    Private mstr_ZipExt As String = ""
    Private mstr_County As String = ""
    Private mstr_Country As String = ""
    ''' <summary>
    ''' AddressTypeID and AddressType are stored separately and are not kept in step: setting one
    ''' leaves the other as it was.
    ''' </summary>
    Private mint_AddressTypeID As Integer = 0
    Private mstr_AddressType As String = ""
    ''' <summary>
    ''' False by default; nothing in this class clears the flag on a profile's other addresses when
    ''' one address is set as default.
    ''' </summary>
    Private mbol_ProfileDefault As Boolean = False
    ''' <summary>
    ''' Both dates of the range start at the same fixed literal rather than the type's own default,
    ''' so a new address reports a range of zero length until the dates are set.
    ''' </summary>
    Private mdte_StartDate As Date = #1/1/1900#
    Private mdte_EndDate As Date = #1/1/1900#
    Private mstr_Descr As String = ""
    ''' <summary>
    ''' The timestamps are plain values; no setter here updates DateChanged, so it moves only when
    ''' it is assigned.
    ''' </summary>
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#

    Public Sub New()

    End Sub
    <WC_DataStructure(True)> _
    Public Property ID As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
            ' Raises the change with a fresh PropertyChangedEventArgs each time, unlike the
            ' promo-code types, which pass only the name.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ID"))
        End Set
    End Property
    ''' <summary>
    ''' The owning profile's ID; this class holds no profile object, so the link exists only as this
    ''' number.
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property Address1 As String
        Get
            Return mstr_Address1
        End Get
        Set(value As String)
            mstr_Address1 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Address1"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property Address2 As String
        Get
            Return mstr_Address2
        End Get
        Set(value As String)
            mstr_Address2 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Address2"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property City As String
        Get
            Return mstr_City
        End Get
        Set(value As String)
            mstr_City = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("City"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property State As String
        Get
            Return mstr_State
        End Get
        Set(value As String)
            mstr_State = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("State"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property Zip As String
        Get
            Return mstr_Zip
        End Get
        Set(value As String)
            mstr_Zip = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Zip"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property ZipExt As String
        Get
            Return mstr_ZipExt
        End Get
        Set(value As String)
            mstr_ZipExt = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ZipExt"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property County As String
        Get
            Return mstr_County
        End Get
        Set(value As String)
            mstr_County = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("County"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property Country As String
        Get
            Return mstr_Country
        End Get
        Set(value As String)
            mstr_Country = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Country"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property AddressTypeID As Integer
        Get
            Return mint_AddressTypeID
        End Get
        Set(value As Integer)
            mint_AddressTypeID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AddressTypeID"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property AddressType As String
        Get
            Return mstr_AddressType
        End Get
        Set(value As String)
            mstr_AddressType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AddressType"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property ProfileDefault As Boolean
        Get
            Return mbol_ProfileDefault
        End Get
        Set(value As Boolean)
            mbol_ProfileDefault = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileDefault"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property StartDate As Date
        Get
            Return mdte_StartDate
        End Get
        Set(value As Date)
            mdte_StartDate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("StartDate"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property EndDate As Date
        Get
            Return mdte_EndDate
        End Get
        Set(value As Date)
            mdte_EndDate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EndDate"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property Descr As String
        Get
            Return mstr_Descr
        End Get
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property DateCreated As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property DateChanged As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property
End Class
