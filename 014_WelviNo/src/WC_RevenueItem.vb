' Describes one revenue item: its prices, tax settings, general ledger accounts, deferral
' settings, proposal and agreement text, and links to external department and location maps. It
' inherits WC_DataStructureBase, and every property carries WC_DataStructure(True). Each setter
' follows the same pattern: it stores the value in its backing field, then calls OnPropertyChanged
' with a PropertyChangedEventArgs naming that property. No setter validates, compares or converts
' its input, so any value, including Nothing for strings or out-of-range numbers, is stored and
' reported as given.
Imports System.ComponentModel

Public Class WC_RevenueItem
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' String fields start empty and numbers start at zero, so a newly constructed item can be read
    ''' without Nothing checks until a caller assigns Nothing.
    ''' </summary>
    Private mint_ItemNum As Integer                = 0
    Private mstr_ItemName As String                = ""
    Private mstr_Descr As String                   = ""
    Private mdbl_UnitPrice As Double               = 0
    Private mbol_Taxable As Boolean                = False
    Private mdbl_BasePrice As Double               = 0
    Private mdbl_FlatFee As Double                 = 0

    'the GLAccountNum used to be called the ARDebitAccount BUT historically it has always been used as a CREDIT to revenue so changing the name to REVENUE GLAccountNum.
    'Added a column to the Revenue Item table called NormalBalance which is tinyint. It will default to '-1' (which indicates credit normal) but can be changed to '1' which indicates debit normal.
    Private mstr_GLAccountNum As String            = ""
    ''' <summary>
    ''' Held as a String although the note above describes numeric codes, so whatever text is
    ''' assigned is stored unchanged and never checked against those codes.
    ''' </summary>
    Private mstr_NormalBalance As String           = "" 'is part of the GL Account Chart info in other web application

    Private mbol_DuesType As Boolean               = False
    ''' <summary>
    ''' Both dates default to a fixed early value instead of today, unlike WC_RevenueItemOptional,
    ''' so an item that never had dates assigned shows that fixed value rather than its construction
    ''' time.
    ''' </summary>
    Private mdte_DateCreated As Date               = New Date(1900, 1, 1)
    Private mdte_DateChanged As Date               = New Date(1900, 1, 1)
    Private mbol_DeferredRevenue As Boolean        = False
    Private mstr_DebitAccount As String            = ""
    Private mstr_CreditAccount As String           = ""
    Private mbol_CashBasis As Boolean              = False
    Private mbol_TaxType As Boolean                = False
    Private mdbl_TaxPercent As Double              = 0
    Private mdbl_TaxFlatAmount As Double           = 0
    Private mbol_Inactive As Boolean               = False
    Private mbol_Pledge As Boolean                 = False
    Private mstr_ProposalDescr As String           = ""
    Private mstr_ProposalPriceFormula As String    = ""
    Private mstr_ProposalRenewalFormula As String  = ""
    Private mstr_AgreementDescr As String          = ""
    Private mstr_ProposalURL As String             = ""
    Private mstr_AgreementURL As String            = ""
    Private mint_AccountingPackageID As Integer    = 0
    Private mdbl_PercentNotToDefer As Double       = 0
    Private mint_RevenueGroupID As Integer         = 0
    Private mint_ClassTypeID As Integer            = 0
    Private mstr_QboClassId As String              = ""

    ' Cached items.
    Private mint_DefaultServicePeriodDays As Integer = 0

    'This comes defaulted from the WC_ProductLine
    'but It can be changed here and is stored.
    Private mobj_ExternalReferenceToIntacctDepartment As WC_ExternalSystemMap = Nothing
    ''' <summary>
    ''' Both map references start as Nothing and their setters also accept Nothing.
    ''' </summary>
    Private mobj_ExternalReferenceToIntacctLocation As WC_ExternalSystemMap = Nothing

    <WC_DataStructure(True)>
    Public Property ItemNum() As Integer
        Get
            Return mint_ItemNum
        End Get
        Set
            mint_ItemNum = Value
            ' The field is assigned before OnPropertyChanged runs, so anything it does already
            ' sees the new value. The name string is typed by hand, so a renamed property must
            ' have this string updated to match exactly.
            OnPropertyChanged(New PropertyChangedEventArgs("ItemNum"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ItemName() As String
        Get
            Return mstr_ItemName
        End Get
        Set
            mstr_ItemName = Value
            ' A notification is raised on every assignment, even when the value is unchanged,
            ' because the setter makes no comparison first.
            OnPropertyChanged(New PropertyChangedEventArgs("ItemName"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set
            mstr_Descr = Value
            OnPropertyChanged(New PropertyChangedEventArgs("Descr"))
        End Set
    End Property

    ''' <summary>
    ''' UnitPrice, BasePrice and FlatFee are stored separately; nothing in this class derives one
    ''' from another or keeps them consistent.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property UnitPrice() As Double
        Get
            Return mdbl_UnitPrice
        End Get
        Set
            mdbl_UnitPrice = Value
            OnPropertyChanged(New PropertyChangedEventArgs("UnitPrice"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Taxable() As Boolean
        Get
            Return mbol_Taxable
        End Get
        Set
            mbol_Taxable = Value
            OnPropertyChanged(New PropertyChangedEventArgs("Taxable"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BasePrice() As Double
        Get
            Return mdbl_BasePrice
        End Get
        Set
            mdbl_BasePrice = Value
            OnPropertyChanged(New PropertyChangedEventArgs("BasePrice"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property FlatFee() As Double
        Get
            Return mdbl_FlatFee
        End Get
        Set
            mdbl_FlatFee = Value
            OnPropertyChanged(New PropertyChangedEventArgs("FlatFee"))
        End Set
    End Property

    ''' <summary>
    ''' Kept as text, so leading zeros or separators in an account number survive exactly as
    ''' entered.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property GLAccountNum() As String
        Get
            Return mstr_GLAccountNum
        End Get
        Set
            mstr_GLAccountNum = Value
            OnPropertyChanged(New PropertyChangedEventArgs("GLAccountNum"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property NormalBalance() As String
        Get
            Return mstr_NormalBalance
        End Get
        Set
            mstr_NormalBalance = Value
            OnPropertyChanged(New PropertyChangedEventArgs("NormalBalance"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DuesType() As Boolean
        Get
            Return mbol_DuesType
        End Get
        Set
            mbol_DuesType = Value
            OnPropertyChanged(New PropertyChangedEventArgs("DuesType"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set
            mdte_DateCreated = Value
            OnPropertyChanged(New PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set
            mdte_DateChanged = Value
            OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    ''' <summary>
    ''' DeferredRevenue, PercentNotToDefer and DefaultServicePeriodDays are stored independently;
    ''' turning deferral off does not clear the percentage or the day count.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property DeferredRevenue() As Boolean
        Get
            Return mbol_DeferredRevenue
        End Get
        Set
            mbol_DeferredRevenue = Value
            OnPropertyChanged(New PropertyChangedEventArgs("DeferredRevenue"))
        End Set
    End Property

    ''' <summary>
    ''' DebitAccount and CreditAccount are separate from GLAccountNum, and this class does not
    ''' require either to be filled or the two to differ.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property DebitAccount() As String
        Get
            Return mstr_DebitAccount
        End Get
        Set
            mstr_DebitAccount = Value
            OnPropertyChanged(New PropertyChangedEventArgs("DebitAccount"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CreditAccount() As String
        Get
            Return mstr_CreditAccount
        End Get
        Set
            mstr_CreditAccount = Value
            OnPropertyChanged(New PropertyChangedEventArgs("CreditAccount"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CashBasis() As Boolean
        Get
            Return mbol_CashBasis
        End Get
        Set
            mbol_CashBasis = Value
            OnPropertyChanged(New PropertyChangedEventArgs("CashBasis"))
        End Set
    End Property

    ''' <summary>
    ''' TaxType, TaxPercent, TaxFlatAmount and Taxable sit side by side; this class does not choose
    ''' between the percentage and the flat amount, nor apply either to a price.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property TaxType() As Boolean
        Get
            Return mbol_TaxType
        End Get
        Set
            mbol_TaxType = Value
            OnPropertyChanged(New PropertyChangedEventArgs("TaxType"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property TaxPercent() As Double
        Get
            Return mdbl_TaxPercent
        End Get
        Set
            mdbl_TaxPercent = Value
            OnPropertyChanged(New PropertyChangedEventArgs("TaxPercent"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property TaxFlatAmount() As Double
        Get
            Return mdbl_TaxFlatAmount
        End Get
        Set
            mdbl_TaxFlatAmount = Value
            OnPropertyChanged(New PropertyChangedEventArgs("TaxFlatAmount"))
        End Set
    End Property

    ''' <summary>
    ''' Setting this flag only stores it and raises the notification; no other property changes.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property Inactive() As Boolean
        Get
            Return mbol_Inactive
        End Get
        Set
            mbol_Inactive = Value
            OnPropertyChanged(New PropertyChangedEventArgs("Inactive"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Pledge() As Boolean
        Get
            Return mbol_Pledge
        End Get
        Set
            mbol_Pledge = Value
            OnPropertyChanged(New PropertyChangedEventArgs("Pledge"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ProposalDescr() As String
        Get
            Return mstr_ProposalDescr
        End Get
        Set
            mstr_ProposalDescr = Value
            OnPropertyChanged(New PropertyChangedEventArgs("ProposalDescr"))
        End Set
    End Property

    ''' <summary>
    ''' The formula text is kept as a plain string; nothing in this class parses or evaluates it.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property ProposalPriceFormula() As String
        Get
            Return mstr_ProposalPriceFormula
        End Get
        Set
            mstr_ProposalPriceFormula = Value
            OnPropertyChanged(New PropertyChangedEventArgs("ProposalPriceFormula"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ProposalRenewalFormula() As String
        Get
            Return mstr_ProposalRenewalFormula
        End Get
        Set
            mstr_ProposalRenewalFormula = Value
            OnPropertyChanged(New PropertyChangedEventArgs("ProposalRenewalFormula"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AgreementDescr() As String
        Get
            Return mstr_AgreementDescr
        End Get
        Set
            mstr_AgreementDescr = Value
            OnPropertyChanged(New PropertyChangedEventArgs("AgreementDescr"))
        End Set
    End Property

    ''' <summary>
    ''' Both URL properties store any text as given, with no format check.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property ProposalURL() As String
        Get
            Return mstr_ProposalURL
        End Get
        Set
            mstr_ProposalURL = Value
            OnPropertyChanged(New PropertyChangedEventArgs("ProposalURL"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AgreementURL() As String
        Get
            Return mstr_AgreementURL
        End Get
        Set
            mstr_AgreementURL = Value
            OnPropertyChanged(New PropertyChangedEventArgs("AgreementURL"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AccountingPackageID() As Integer
        Get
            Return mint_AccountingPackageID
        End Get
        Set
            mint_AccountingPackageID = Value
            OnPropertyChanged(New PropertyChangedEventArgs("AccountingPackageID"))
        End Set
    End Property

    ''' <summary>
    ''' No range or scale is enforced, so any Double, including negative values, is stored.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property PercentNotToDefer() As Double
        Get
            Return mdbl_PercentNotToDefer
        End Get
        Set
            mdbl_PercentNotToDefer = Value
            OnPropertyChanged(New PropertyChangedEventArgs("PercentNotToDefer"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property RevenueGroupID() As Integer
        Get
            Return mint_RevenueGroupID
        End Get
        Set
            mint_RevenueGroupID = Value
            OnPropertyChanged(New PropertyChangedEventArgs("RevenueGroupID"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property ClassTypeID() As Integer
        Get
            Return mint_ClassTypeID
        End Get
        Set(value As Integer)
            mint_ClassTypeID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ClassTypeID"))
        End Set
    End Property

    ''' <summary>
    ''' Stored as a string rather than a number, so any identifier text passes through unchanged.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property QboClassId() As String
        Get
            Return mstr_QboClassId
        End Get
        Set
            mstr_QboClassId = Value
            OnPropertyChanged(New PropertyChangedEventArgs("QboClassId"))
        End Set
    End Property

    ''' <summary>
    ''' Although the field is listed under cached items, this property is tagged and notifies
    ''' exactly like the stored properties around it.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property DefaultServicePeriodDays As Integer
        Get
            Return mint_DefaultServicePeriodDays
        End Get
        Set
            mint_DefaultServicePeriodDays = Value
            OnPropertyChanged(New PropertyChangedEventArgs("DefaultServicePeriodDays"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ExternalReferenceToIntacctDepartment() As WC_ExternalSystemMap
        Get
            Return mobj_ExternalReferenceToIntacctDepartment
        End Get
        Set(ByVal value As WC_ExternalSystemMap)
            ' Replaces the whole map reference and notifies under this property's name; changes
            ' made later through the map's own members do not pass through this setter, so they
            ' raise no notification here.
            mobj_ExternalReferenceToIntacctDepartment = value
            OnPropertyChanged(New PropertyChangedEventArgs("ExternalReferenceToIntacctDepartment"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ExternalReferenceToIntacctLocation() As WC_ExternalSystemMap
        Get
            Return mobj_ExternalReferenceToIntacctLocation
        End Get
        Set(ByVal value As WC_ExternalSystemMap)
            mobj_ExternalReferenceToIntacctLocation = value
            OnPropertyChanged(New PropertyChangedEventArgs("ExternalReferenceToIntacctLocation"))
        End Set
    End Property
End Class
