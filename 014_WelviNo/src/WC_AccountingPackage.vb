' Carries the settings of one accounting package connection. These are a name and a numeric
' package type, plus per-package fields for desktop QuickBooks paths, a Dynamics GP connection
' string, Intacct sign-in values and QuickBooks Online token data. Each setter stores its value
' and then raises the inherited OnPropertyChanged; the first seven setters pass a
' PropertyChangedEventArgs, while the later ones pass the bare name string. PackageTypeDescription
' converts the stored integer into the nested AccountingPackageType enum on every read, so it
' always reflects the latest PackageType. PackageTypeDescription and the properties from
' PaymentTypeID onward carry no WC_DataStructureAttribute.
Imports Newtonsoft.Json
Public Class WC_AccountingPackage
	Inherits WC_DataStructureBase

#Region "Private mstr_"
    ''' <summary>
    ''' Int32 and Integer are the same type in VB, so these fields match the Integer properties that
    ''' expose them.
    ''' </summary>
    Private mint_AccountingPackageID As Int32 = 0
    Private mint_EntityID As Int32 = 0
	Private mstr_Name As String = ""
	Private mint_PackageType As Integer = 0
	Private mstr_QB_ApplicationDirectory As String = ""
	Private mstr_QB_CompanyFile As String = ""
	Private mstr_MDGP_ConnectionString As String = ""
    Private mstr_Intacct_CustomerID As String = ""
    Private mstr_Intacct_UserID As String = ""
    Private mstr_Intacct_Password As String = ""
    Private mint_PaymentTypeID As Integer = 0
    ''' <summary>
    ''' These QuickBooks Online strings have no initializer, so unlike the other strings they read
    ''' back as Nothing until set. Callers therefore need to check for Nothing, not only for "".
    ''' </summary>
    Private mstr_QboToken As String
    Private mstr_QboTokenSecret As String
    ''' <summary>
    ''' AcquiredDate is a Date value type, so before it is set it holds Date.MinValue rather than
    ''' Nothing.
    ''' </summary>
    Private mstr_AcquiredDate As Date
    Private mstr_QboCompanyId As String
    Private mint_ItemNum As Integer = 0
#End Region
#Region "Constructors"
#End Region
#Region "Public Properties"
    <WC_DataStructureAttribute(True)>
    Public Property AccountingPackageID() As Integer
        Get
            Return mint_AccountingPackageID
        End Get
        Set(ByVal value As Integer)
            mint_AccountingPackageID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AccountingPackageID"))
        End Set
    End Property
	<WC_DataStructureAttribute(true)>
    Public Property EntityID() As Integer
        Get
            Return mint_EntityID
        End Get
        Set(ByVal value As Integer)
            mint_EntityID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EntityID"))
        End Set
    End Property
    <WC_DataStructureAttribute(True)>
    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal value As String)
            mstr_Name = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Name"))
        End Set
    End Property
    <WC_DataStructureAttribute(True)>
    Public Property PackageType() As Integer
        Get
            Return mint_PackageType
        End Get
        Set(ByVal value As Integer)
            ' Any integer is accepted here, and nothing checks it against AccountingPackageType.
            ' Out-of-range codes are only resolved later, when PackageTypeDescription is read.
            mint_PackageType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PackageType"))
        End Set
    End Property
    <WC_DataStructureAttribute(True)>
    Public Property QB_ApplicationDirectory() As String
        Get
            Return mstr_QB_ApplicationDirectory
        End Get
        Set(ByVal value As String)
            mstr_QB_ApplicationDirectory = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("QB_ApplicationDirectory"))
        End Set
    End Property
    <WC_DataStructureAttribute(True)>
    Public Property QB_CompanyFile() As String
        Get
            Return mstr_QB_CompanyFile
        End Get
        Set(ByVal value As String)
            mstr_QB_CompanyFile = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("QB_CompanyFile"))
        End Set
    End Property
    <WC_DataStructureAttribute(True)>
    Public Property MDGP_ConnectionString() As String
        Get
            Return mstr_MDGP_ConnectionString
        End Get
        Set(ByVal value As String)
            mstr_MDGP_ConnectionString = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("MDGP_ConnectionString"))
        End Set
    End Property
    ''' <summary>
    ''' Maps the stored integer to the enum by explicit comparison rather than a cast, so codes with
    ''' no branch collapse to None. For example, 2 gives MicrosoftDynamicsGP, while 4
    ''' (QuickbooksOnline) and 9 both fall through to None. Setting PackageType raises a
    ''' notification only for "PackageType", not for this property.
    ''' </summary>
    Public ReadOnly Property PackageTypeDescription() As WC_AccountingPackage.AccountingPackageType
        Get
            If mint_PackageType = AccountingPackageType.Quickbooks Then
                Return AccountingPackageType.Quickbooks
            ElseIf mint_PackageType = AccountingPackageType.MicrosoftDynamicsGP Then
                Return AccountingPackageType.MicrosoftDynamicsGP
            ElseIf mint_PackageType = AccountingPackageType.Intacct Then
                Return AccountingPackageType.Intacct
            Else
                Return AccountingPackageType.None
            End If
        End Get
    End Property
    <WC_DataStructureAttribute(True)>
    Public Property Intacct_CustomerID As String
        Get
            Return mstr_Intacct_CustomerID
        End Get
        Set(value As String)
            mstr_Intacct_CustomerID = value
            ' From here on the setters pass the bare name to an OnPropertyChanged overload that
            ' takes a string, instead of building a PropertyChangedEventArgs. Both overloads come
            ' from the base class.
            OnPropertyChanged("Intacct_CustomerID")
        End Set
    End Property
    <WC_DataStructureAttribute(True)>
    Public Property Intacct_UserID As String
        Get
            Return mstr_Intacct_UserID
        End Get
        Set(value As String)
            mstr_Intacct_UserID = value
            OnPropertyChanged("Intacct_UserID")
        End Set
    End Property
    <WC_DataStructureAttribute(True)>
    Public Property Intacct_Password As String
        Get
            Return mstr_Intacct_Password
        End Get
        Set(value As String)
            mstr_Intacct_Password = value
            OnPropertyChanged("Intacct_Password")
        End Set
    End Property
    ''' <summary>
    ''' Unlike the properties above it, PaymentTypeID and the properties after it carry no
    ''' WC_DataStructureAttribute.
    ''' </summary>
    Public Property PaymentTypeID() As Integer
        Get
            Return mint_PaymentTypeID
        End Get
        Set(ByVal value As Integer)
            mint_PaymentTypeID = value
            OnPropertyChanged("PaymentTypeID")
        End Set
    End Property
    Public Property QboToken() As String
        Get
            Return mstr_QboToken
        End Get
        Set(ByVal value As String)
            mstr_QboToken = value
            OnPropertyChanged("QboToken")
        End Set
    End Property
    Public Property QboTokenSecret() As String
        Get
            Return mstr_QboTokenSecret
        End Get
        Set(ByVal value As String)
            mstr_QboTokenSecret = value
            OnPropertyChanged("QboTokenSecret")
        End Set
    End Property
    Public Property AcquiredDate() As Date
        Get
            Return mstr_AcquiredDate
        End Get
        Set(ByVal value As Date)
            ' The value is stored as given, including any time-of-day part.
            mstr_AcquiredDate = value
            OnPropertyChanged("AcquiredDate")
        End Set
    End Property
    Public Property QboCompanyId() As String
        Get
            Return mstr_QboCompanyId
        End Get
        Set(ByVal value As String)
            mstr_QboCompanyId = value
            OnPropertyChanged("QboCompanyId")
        End Set
    End Property
    Public Property ItemNum() As Integer
        Get
            Return mint_ItemNum
        End Get
        Set(ByVal value As Integer)
            mint_ItemNum = value
            ' ItemNum starts at 0 and accepts any integer, with no range check.
            OnPropertyChanged("ItemNum")
        End Set
    End Property

#End Region
    ''' <summary>
    ''' The values are the integer codes stored in PackageType, with 0 meaning none. Code 4 has no
    ''' branch in PackageTypeDescription, so it reads back as None there.
    ''' </summary>
    Public Enum AccountingPackageType As Integer
        None = 0
        Quickbooks = 1
        MicrosoftDynamicsGP = 2
        Intacct = 3
        QuickbooksOnline = 4
    End Enum

End Class
