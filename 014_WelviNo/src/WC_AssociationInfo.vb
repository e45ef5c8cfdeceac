Imports System.ComponentModel
Imports System.Reflection.MethodBase
Imports Newtonsoft.Json

Public Class WC_AssociationInfo
    Inherits WC_DataStructureBase


    Public Sub New()


    End Sub


    ''' <summary>
    ''' Used to map a field to the select grid in Tenant
    ''' </summary>
    Public Enum AssociationInfoItem
        ''' <summary>
        ''' Members take values 0 upward in declared order, so inserting or moving a member shifts
        ''' the number of every later one. The names mirror property names, but nothing in this
        ''' class maps one to the other. The two sets also do not match one to one; for example,
        ''' ExternalId has no member here.
        ''' </summary>
        AssociationID
        OrgName
        Address1
        Address2
        City
        State
        Zip
        ZipExt
        Mission
        LogoPath
        PayPalEmail
        Email
        Phone
        County
        Fax
        TPNCode
        Website
        ReportLogoPath
        Country
        AreasServed
        FacebookURL
        TwitterURL
        GMTOffSet
        TimeZoneID
        AssociationVerticalTypeId
    End Enum

#Region "Properties"

#Region "DataBase Fields"


    Private mint_AssociationID As Int32 = 0
    ''' <summary>
    ''' Contains Properties for Association Info
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property AssociationID() As Integer
        Get
            Return mint_AssociationID
        End Get
        Set(ByVal value As Integer)
            ' The string passed must equal the property name exactly, since change listeners match
            ' notifications by that name. This holds for every setter in the class.
            mint_AssociationID = Value
            OnPropertyChanged(New PropertyChangedEventArgs("AssociationID"))
        End Set
    End Property
    Private mstr_OrgName As String = ""
    ''' <summary>
    ''' Original Name of the Tenant
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property OrgName() As String
        Get
            Return mstr_OrgName
        End Get
        Set(ByVal value As String)
            mstr_OrgName = Value
            OnPropertyChanged(New PropertyChangedEventArgs("OrgName"))
        End Set
    End Property


    ''' <summary>
    ''' Plain string fields from here on are stored exactly as given, with no trimming, length check
    ''' or format check. A Nothing value is kept as Nothing.
    ''' </summary>
    Private mstr_Address1 As String = ""
    <WC_DataStructure(True)> _
    Public Property Address1() As String
        Get
            Return mstr_Address1
        End Get
        Set(ByVal value As String)
            mstr_Address1 = Value
            OnPropertyChanged(New PropertyChangedEventArgs("Address1"))
        End Set
    End Property
    Private mstr_Address2 As String = ""
    <WC_DataStructure(True)> _
    Public Property Address2() As String
        Get
            Return mstr_Address2
        End Get
        Set(ByVal value As String)
            mstr_Address2 = Value
            OnPropertyChanged(New PropertyChangedEventArgs("Address2"))
        End Set
    End Property
    Private mstr_City As String = ""
    <WC_DataStructure(True)> _
    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(ByVal value As String)
            mstr_City = Value
            OnPropertyChanged(New PropertyChangedEventArgs("City"))
        End Set
    End Property
    Private mstr_State As String = ""
    <WC_DataStructure(True)> _
    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(ByVal value As String)
            mstr_State = Value
            OnPropertyChanged(New PropertyChangedEventArgs("State"))
        End Set
    End Property
    Private mstr_Zip As String = ""
    <WC_DataStructure(True)> _
    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(ByVal value As String)
            mstr_Zip = Value
            OnPropertyChanged(New PropertyChangedEventArgs("Zip"))
        End Set
    End Property
    Private mstr_ZipExt As String = ""
    <WC_DataStructure(True)> _
    Public Property ZipExt() As String
        Get
            Return mstr_ZipExt
        End Get
        Set(ByVal value As String)
            mstr_ZipExt = Value
            OnPropertyChanged(New PropertyChangedEventArgs("ZipExt"))
        End Set
    End Property
    Private mstr_Mission As String = ""
    <WC_DataStructure(True)> _
    Public Property Mission() As String
        Get
            Return mstr_Mission
        End Get
        Set(ByVal value As String)
            mstr_Mission = Value
            OnPropertyChanged(New PropertyChangedEventArgs("Mission"))
        End Set
    End Property
    Private mstr_LogoPath As String = ""
    <WC_DataStructure(True)> _
    Public Property LogoPath() As String
        Get
            Return mstr_LogoPath
        End Get
        Set(ByVal value As String)
            mstr_LogoPath = Value
            OnPropertyChanged(New PropertyChangedEventArgs("LogoPath"))
        End Set
    End Property
    Private mstr_PayPalEmail As String = ""
    <WC_DataStructure(True)> _
    Public Property PayPalEmail() As String
        Get
            Return mstr_PayPalEmail
        End Get
        Set(ByVal value As String)
            mstr_PayPalEmail = Value
            OnPropertyChanged(New PropertyChangedEventArgs("PayPalEmail"))
        End Set
    End Property
    Private mstr_Email As String = ""
    <WC_DataStructure(True)> _
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(ByVal value As String)
            mstr_Email = Value
            OnPropertyChanged(New PropertyChangedEventArgs("Email"))
        End Set
    End Property
    Private mstr_Phone As String = ""
    <WC_DataStructure(True)> _
    Public Property Phone() As String
        Get
            Return mstr_Phone
        End Get
        Set(ByVal value As String)
            mstr_Phone = Value
            OnPropertyChanged(New PropertyChangedEventArgs("Phone"))
        End Set
    End Property
    Private mstr_County As String = ""
    <WC_DataStructure(True)> _
    Public Property County() As String
        Get
            Return mstr_County
        End Get
        Set(ByVal value As String)
            mstr_County = Value
            OnPropertyChanged(New PropertyChangedEventArgs("County"))
        End Set
    End Property
    Private mstr_Fax As String = ""
    <WC_DataStructure(True)> _
    Public Property Fax() As String
        Get
            Return mstr_Fax
        End Get
        Set(ByVal value As String)
            mstr_Fax = Value
            OnPropertyChanged(New PropertyChangedEventArgs("Fax"))
        End Set
    End Property
    Private mstr_TPNCode As String = ""
    <WC_DataStructure(True)> _
    Public Property TPNCode() As String
        Get
            Return mstr_TPNCode
        End Get
        Set(ByVal value As String)
            mstr_TPNCode = Value
            OnPropertyChanged(New PropertyChangedEventArgs("TPNCode"))
        End Set
    End Property
    Private mstr_Website As String = ""
    <WC_DataStructure(True)> _
    Public Property Website() As String
        Get
            Return mstr_Website
        End Get
        Set(ByVal value As String)
            mstr_Website = Value
            OnPropertyChanged(New PropertyChangedEventArgs("Website"))
        End Set
    End Property
    Private mstr_ReportLogoPath As String = ""
    <WC_DataStructure(True)> _
    Public Property ReportLogoPath() As String
        Get
            Return mstr_ReportLogoPath
        End Get
        Set(ByVal value As String)
            mstr_ReportLogoPath = Value
            OnPropertyChanged(New PropertyChangedEventArgs("ReportLogoPath"))
        End Set
    End Property
    Private mstr_Country As String = ""
    <WC_DataStructure(True)> _
    Public Property Country() As String
        Get
            Return mstr_Country
        End Get
        Set(ByVal value As String)
            mstr_Country = Value
            OnPropertyChanged(New PropertyChangedEventArgs("Country"))
        End Set
    End Property
    Private mstr_AreasServed As String = ""
    <WC_DataStructure(True)> _
    Public Property AreasServed() As String
        Get
            Return mstr_AreasServed
        End Get
        Set(ByVal value As String)
            mstr_AreasServed = Value
            OnPropertyChanged(New PropertyChangedEventArgs("AreasServed"))
        End Set
    End Property

    Private mstr_FacebookURL As String = ""

    <WC_DataStructure(True)> _
    Public Property FacebookURL() As String
        Get
            Return mstr_FacebookURL
        End Get
        Set(ByVal value As String)
            ' In Visual Basic a Nothing string compares equal to String.Empty, so both empty and
            ' Nothing skip the prefix and are stored unchanged. This lets a caller clear the link.
            If Not value = String.Empty Then
                If Not value.ToLower.Trim.StartsWith("http://") And Not value.ToLower.Trim.StartsWith("https://") Then
                    mstr_FacebookURL = "http://" & value
                Else
                    mstr_FacebookURL = value
                End If
            Else
                mstr_FacebookURL = value
            End If

            OnPropertyChanged(New PropertyChangedEventArgs("FacebookURL"))
        End Set
    End Property

    Public ReadOnly Property FacebookUsername() As String
        Get
            If FacebookURL.Contains("/") Then
                Return FacebookURL.Substring(FacebookURL.LastIndexOf("/") + 1)
            End If
            Return ""
        End Get
    End Property


    Private mstr_TwitterURL As String = ""
    <WC_DataStructure(True)> _
    Public Property TwitterURL() As String
        Get
            Return mstr_TwitterURL
        End Get
        Set(ByVal value As String)
            If Not value = String.Empty Then
                If Not value.ToLower.Trim.StartsWith("http://") And Not value.ToLower.Trim.StartsWith("https://") Then
                    mstr_TwitterURL = "http://" & value
                Else
                    mstr_TwitterURL = value
                End If
            Else
                mstr_TwitterURL = value
            End If

            OnPropertyChanged(New PropertyChangedEventArgs("TwitterURL"))
        End Set
    End Property

    ''' <summary>
    ''' Treats an empty country as US, so an association with no country set gets US labels. Other
    ''' matches, ignoring case and outer spaces, are exactly "us" or "usa", or any text containing
    ''' "united states". Example: "United States of America" is true, "U.S." is false.
    ''' </summary>
    Public ReadOnly Property IsUSCountry() As Boolean
        Get
            If Country.ToLower.Trim = "" Or Country.ToLower.Trim = "us" Or Country.ToLower.Trim = "usa" Or Country.ToLower.Trim.Contains("united states") Then
                Return True
            Else
                Return False
            End If

        End Get
    End Property
    Public ReadOnly Property IsCanadaCountry() As Boolean
        Get
            ' True for "ca" (ignoring case and outer spaces) or "canada" (ignoring case). An empty
            ' country is false here, because it already counts as US.
            If Country.ToLower.Trim = "ca" Or Country.ToLower = "canada" Then
                Return True
            Else
                Return False
            End If

        End Get
    End Property

    ''' <summary>
    ''' Only a Canadian country switches the label to "Province"; US, empty and every other country
    ''' read "State".
    ''' </summary>
    Public ReadOnly Property StateOrProvinceLabelDisplay() As String
        Get
            If Not IsCanadaCountry Then
                Return "State"
            Else
                Return "Province"
            End If
        End Get
    End Property

    ''' <summary>
    ''' Follows IsUSCountry rather than IsCanadaCountry. So a country such as "Mexico" gets "State"
    ''' from the label above but "Postal Code" here, and Canada gets "Province" and "Postal Code".
    ''' </summary>
    Public ReadOnly Property ZipOrPostalCodeLabelDisplay() As String
        Get
            If IsUSCountry Then
                Return "Zip"
            Else
                Return "Postal Code"
            End If
        End Get
    End Property

    Private mint_TimeZoneID As Int32 = 0
    <WC_DataStructure(True)> _
    Public Property TimeZoneID() As Integer
        Get
            Return mint_TimeZoneID
        End Get
        Set(ByVal value As Integer)
            mint_TimeZoneID = Value
            OnPropertyChanged(New PropertyChangedEventArgs("TimeZoneID"))
        End Set
    End Property

    ''' <summary>
    ''' Stored as a plain Integer. The VerticalType enum below numbers its members 0 to 6, and a
    ''' cast between the two goes by that number with no range check here, so an id such as 9 is
    ''' kept as is.
    ''' </summary>
    Private mint_AssociationVerticalTypeId As Int32 = 0
    <WC_DataStructure(True)> _
    Public Property AssociationVerticalTypeId() As Integer
        Get
            Return mint_AssociationVerticalTypeId
        End Get
        Set(ByVal value As Integer)
            mint_AssociationVerticalTypeId = Value
            OnPropertyChanged(New PropertyChangedEventArgs("AssociationVerticalTypeId"))
        End Set
    End Property

    Private mstr_ExternalId As String = ""
    <WC_DataStructure(True)> _
    Public Property ExternalId() As String
        Get
            Return mstr_ExternalId
        End Get
        Set(value As String)
            mstr_ExternalId = value
            OnPropertyChanged(New PropertyChangedEventArgs("ExternalId"))
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Members carry explicit numbers, so reordering them keeps their values. None = 0 matches the
    ''' 0 that AssociationVerticalTypeId holds before it is set.
    ''' </summary>
    Public Enum VerticalType
        None = 0
        Chamber = 1
        Association = 2
        NationalApartmentAssociation = 3
        Hba = 4
        AssociatedBuilderAndContractor = 5
        RestaurantAssociation = 6
    End Enum

#End Region

End Class
