''' <summary>
''' Holds one billing record as private fields exposed through read-write properties, with no
''' validation and no calculation between values. Every setter stores the new value first and then
''' calls the base class's OnPropertyChanged with the property's name. Most properties carry
''' WC_DataStructure(True). ProfileASF is the one marked False, and DuesType, under the "No Table
''' properties" region, carries no attribute. Related values are never kept in step by this class:
''' amounts, flags and their dates, and the bill-to and ship-to groups are set one by one. Whatever
''' fills or saves a record must write each property itself.
''' </summary>
Public Class WC_Billing
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Each field backs exactly one property below. Within this class it is read and written only
    ''' by that property's getter and setter, so the properties are the single place where values
    ''' change.
    ''' </summary>
    Private mint_BillingID As Integer = 0
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' AnchorMonth, AnchorDay and StartingYear start at 0 and are stored without range checks.
    ''' AnchorMonth 2 with AnchorDay 30, or a month of 13, is kept exactly as given, so any calendar
    ''' check must happen in the caller.
    ''' </summary>
    Private mint_AnchorMonth As Integer = 0
    Private mint_AnchorDay As Integer = 0
    Private mint_StartingYear As Integer = 0
    Private mstr_RevenueItem As String = ""
    Private mint_ItemNum As Integer = 0
    ''' <summary>
    ''' Quantity, UnitPrice, BasePrice and FlatFee are independent values. Nothing here multiplies
    ''' Quantity by UnitPrice or adds FlatFee, so setting Quantity 3 and UnitPrice 10 leaves every
    ''' amount field unchanged until the caller writes it.
    ''' </summary>
    Private mdbl_Quantity As Double = 0
    Private mdbl_UnitPrice As Double = 0
    Private mdbl_BasePrice As Double = 0
    Private mdbl_FlatFee As Double = 0
    Private mstr_BillingCycle As String = ""
    ''' <summary>
    ''' AmountPerCycle and YearlyAmount are not linked. Setting one never updates the other, and
    ''' BillingCycle is not consulted, so a monthly cycle with AmountPerCycle 10 still shows
    ''' YearlyAmount 0 until it is assigned.
    ''' </summary>
    Private mdbl_AmountPerCycle As Double = 0
    Private mdbl_YearlyAmount As Double = 0
    Private mstr_Notes As String = ""
    ''' <summary>
    ''' The date fields start at a fixed date literal rather than Date.Today, so a new object's
    ''' dates do not depend on when it was created. Code that tests whether a date was ever set must
    ''' compare against this same literal.
    ''' </summary>
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#
    Private mstr_ChangedBy As String = ""
    Private mint_SoldBy As Integer = 0
    ''' <summary>
    ''' Assigning Nothing to a Boolean in Visual Basic gives False, so this and every other Boolean
    ''' field start as False. None of them can hold a separate "not set" state.
    ''' </summary>
    Private mbol_Taxable As Boolean = Nothing
    Private mstr_Descr As String = ""
    Private mstr_Options As String = ""
    Private mstr_Attention As String = ""
    Private mbol_InvoiceSeparately As Boolean = Nothing
    Private mbol_BillManually As Boolean = Nothing
    ''' <summary>
    ''' The three day-number fields start at 0, which is not a calendar day. Nothing here keeps
    ''' StartPeriodDay at or below EndPeriodDay or limits any of them to 1 through 31.
    ''' </summary>
    Private mint_ServicePeriod_StartPeriodDay As Integer = 0
    Private mint_ServicePeriod_EndPeriodDay As Integer = 0
    Private mint_ApplyDateDay As Integer = 0
    Private mbol_Inactive As Boolean = Nothing
    Private mdte_DateInactive As Date = #1/1/1900#
    Private mbol_BillingExpires As Boolean = Nothing
    Private mdte_BillingExpireDate As Date = #1/1/1900#
    Private mstr_Contract As String = ""
    Private mdbl_FairShare As Double = 0
    Private mint_PledgeID As Integer = 0
    ''' <summary>
    ''' The bill-to and ship-to groups each hold seven parallel strings, ending in the zip
    ''' extension. Copying one address into the other means assigning all seven, because no member
    ''' here does it.
    ''' </summary>
    Private mstr_BTName As String = ""
    Private mstr_BTAddress1 As String = ""
    Private mstr_BTAddress2 As String = ""
    Private mstr_BTCity As String = ""
    Private mstr_BTState As String = ""
    Private mstr_BTZip As String = ""
    Private mstr_BTZipExt As String = ""
    Private mstr_STName As String = ""
    Private mstr_STAddress1 As String = ""
    Private mstr_STAddress2 As String = ""
    Private mstr_STCity As String = ""
    Private mstr_STState As String = ""
    Private mstr_STZip As String = ""
    Private mstr_STZipExt As String = ""
    Private mint_CommunicateWithProfileID As Integer = 0
    Private mbol_IsARB As Boolean = Nothing
    Private mint_ARBID As Integer = 0
    Private mstr_ProfileASF As String = ""
    ''' <summary>
    ''' PreTaxAmount and TaxAmount are independent of Taxable and of each other. Setting Taxable to
    ''' False does not zero TaxAmount, and neither is summed into AmountPerCycle.
    ''' </summary>
    Private mdbl_PreTaxAmount As Double = 0
    Private mdbl_TaxAmount As Double = 0
    Private mbol_DuesType As Boolean = Nothing

    ''' <summary>
    ''' The getter returns the field as is. The setter writes the field before notifying, so a
    ''' handler that reads BillingID in response already sees the new value. Every setter in this
    ''' class keeps the same store-then-notify order.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property BillingID() As Integer
        Get
            Return mint_BillingID
        End Get
        Set(ByVal Value As Integer)
            mint_BillingID = Value
            ' The compiler does not check the name string. It must match the property name
            ' exactly, or listeners that match on PropertyName will miss the change. Renaming the
            ' property means renaming this literal too.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BillingID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            ' There is no comparison with the old value. Assigning the same ProfileID twice calls
            ' OnPropertyChanged both times.
            mint_ProfileID = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AnchorMonth() As Integer
        Get
            Return mint_AnchorMonth
        End Get
        Set(ByVal Value As Integer)
            mint_AnchorMonth = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AnchorMonth"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AnchorDay() As Integer
        Get
            Return mint_AnchorDay
        End Get
        Set(ByVal Value As Integer)
            mint_AnchorDay = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AnchorDay"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property StartingYear() As Integer
        Get
            Return mint_StartingYear
        End Get
        Set(ByVal Value As Integer)
            mint_StartingYear = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("StartingYear"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property RevenueItem() As String
        Get
            Return mstr_RevenueItem
        End Get
        Set(ByVal Value As String)
            ' A String setter accepts Nothing. The field then holds Nothing rather than the
            ' initial empty string, so readers of RevenueItem and the other string properties must
            ' allow for both.
            mstr_RevenueItem = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("RevenueItem"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ItemNum() As Integer
        Get
            Return mint_ItemNum
        End Get
        Set(ByVal Value As Integer)
            mint_ItemNum = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ItemNum"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Quantity() As Double
        Get
            Return mdbl_Quantity
        End Get
        Set(ByVal Value As Double)
            ' Any Double is accepted here, including zero, negative values and NaN. Nothing
            ' downstream in this class reacts to the value.
            mdbl_Quantity = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Quantity"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property UnitPrice() As Double
        Get
            Return mdbl_UnitPrice
        End Get
        Set(ByVal Value As Double)
            mdbl_UnitPrice = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("UnitPrice"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BasePrice() As Double
        Get
            Return mdbl_BasePrice
        End Get
        Set(ByVal Value As Double)
            mdbl_BasePrice = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BasePrice"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property FlatFee() As Double
        Get
            Return mdbl_FlatFee
        End Get
        Set(ByVal Value As Double)
            mdbl_FlatFee = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("FlatFee"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BillingCycle() As String
        Get
            Return mstr_BillingCycle
        End Get
        Set(ByVal Value As String)
            ' BillingCycle is free text. This class defines no list of allowed cycles and does not
            ' parse the value.
            mstr_BillingCycle = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BillingCycle"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AmountPerCycle() As Double
        Get
            Return mdbl_AmountPerCycle
        End Get
        Set(ByVal Value As Double)
            mdbl_AmountPerCycle = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AmountPerCycle"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property YearlyAmount() As Double
        Get
            Return mdbl_YearlyAmount
        End Get
        Set(ByVal Value As Double)
            mdbl_YearlyAmount = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("YearlyAmount"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal Value As String)
            mstr_Notes = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Notes"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal Value As Date)
            ' DateCreated is not stamped automatically. It keeps the initial literal until a
            ' caller assigns it, and later assignments overwrite it without any guard.
            mdte_DateCreated = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal Value As Date)
            ' Changing another property does not update DateChanged or ChangedBy. After setting
            ' Notes, both keep their earlier values unless the caller sets them as well.
            mdte_DateChanged = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ChangedBy"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property SoldBy() As Integer
        Get
            Return mint_SoldBy
        End Get
        Set(ByVal Value As Integer)
            mint_SoldBy = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SoldBy"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Taxable() As Boolean
        Get
            Return mbol_Taxable
        End Get
        Set(ByVal Value As Boolean)
            ' Taxable only records a flag. Changing it triggers no recalculation of PreTaxAmount
            ' or TaxAmount.
            mbol_Taxable = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Taxable"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Options() As String
        Get
            Return mstr_Options
        End Get
        Set(ByVal Value As String)
            mstr_Options = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Options"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Attention() As String
        Get
            Return mstr_Attention
        End Get
        Set(ByVal Value As String)
            mstr_Attention = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Attention"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property InvoiceSeparately() As Boolean
        Get
            Return mbol_InvoiceSeparately
        End Get
        Set(ByVal Value As Boolean)
            mbol_InvoiceSeparately = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("InvoiceSeparately"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BillManually() As Boolean
        Get
            Return mbol_BillManually
        End Get
        Set(ByVal Value As Boolean)
            ' BillManually and InvoiceSeparately are stored flags with no effect inside this
            ' class. Both can be True at the same time.
            mbol_BillManually = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BillManually"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ServicePeriod_StartPeriodDay() As Integer
        Get
            Return mint_ServicePeriod_StartPeriodDay
        End Get
        Set(ByVal Value As Integer)
            mint_ServicePeriod_StartPeriodDay = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ServicePeriod_StartPeriodDay"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ServicePeriod_EndPeriodDay() As Integer
        Get
            Return mint_ServicePeriod_EndPeriodDay
        End Get
        Set(ByVal Value As Integer)
            mint_ServicePeriod_EndPeriodDay = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ServicePeriod_EndPeriodDay"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ApplyDateDay() As Integer
        Get
            Return mint_ApplyDateDay
        End Get
        Set(ByVal Value As Integer)
            mint_ApplyDateDay = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ApplyDateDay"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Inactive() As Boolean
        Get
            Return mbol_Inactive
        End Get
        Set(ByVal Value As Boolean)
            ' Setting Inactive to True does not stamp DateInactive, and setting it back to False
            ' does not clear the date. The two must be written together when they need to agree.
            mbol_Inactive = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Inactive"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateInactive() As Date
        Get
            Return mdte_DateInactive
        End Get
        Set(ByVal Value As Date)
            mdte_DateInactive = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateInactive"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BillingExpires() As Boolean
        Get
            Return mbol_BillingExpires
        End Get
        Set(ByVal Value As Boolean)
            ' BillingExpires and BillingExpireDate are kept apart the same way. An expire date can
            ' be present while BillingExpires is False, and the reverse is also possible.
            mbol_BillingExpires = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BillingExpires"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BillingExpireDate() As Date
        Get
            Return mdte_BillingExpireDate
        End Get
        Set(ByVal Value As Date)
            mdte_BillingExpireDate = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BillingExpireDate"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Contract() As String
        Get
            Return mstr_Contract
        End Get
        Set(ByVal Value As String)
            mstr_Contract = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Contract"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property FairShare() As Double
        Get
            Return mdbl_FairShare
        End Get
        Set(ByVal Value As Double)
            mdbl_FairShare = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("FairShare"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PledgeID() As Integer
        Get
            Return mint_PledgeID
        End Get
        Set(ByVal Value As Integer)
            ' PledgeID starts at 0 and is stored without any lookup or existence check.
            mint_PledgeID = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PledgeID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BTName() As String
        Get
            Return mstr_BTName
        End Get
        Set(ByVal Value As String)
            mstr_BTName = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BTName"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BTAddress1() As String
        Get
            Return mstr_BTAddress1
        End Get
        Set(ByVal Value As String)
            mstr_BTAddress1 = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BTAddress1"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BTAddress2() As String
        Get
            Return mstr_BTAddress2
        End Get
        Set(ByVal Value As String)
            mstr_BTAddress2 = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BTAddress2"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BTCity() As String
        Get
            Return mstr_BTCity
        End Get
        Set(ByVal Value As String)
            mstr_BTCity = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BTCity"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BTState() As String
        Get
            Return mstr_BTState
        End Get
        Set(ByVal Value As String)
            mstr_BTState = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BTState"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BTZip() As String
        Get
            Return mstr_BTZip
        End Get
        Set(ByVal Value As String)
            mstr_BTZip = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BTZip"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BTZipExt() As String
        Get
            Return mstr_BTZipExt
        End Get
        Set(ByVal Value As String)
            mstr_BTZipExt = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BTZipExt"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property STName() As String
        Get
            Return mstr_STName
        End Get
        Set(ByVal Value As String)
            mstr_STName = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("STName"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property STAddress1() As String
        Get
            Return mstr_STAddress1
        End Get
        Set(ByVal Value As String)
            mstr_STAddress1 = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("STAddress1"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property STAddress2() As String
        Get
            Return mstr_STAddress2
        End Get
        Set(ByVal Value As String)
            mstr_STAddress2 = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("STAddress2"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property STCity() As String
        Get
            Return mstr_STCity
        End Get
        Set(ByVal Value As String)
            mstr_STCity = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("STCity"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property STState() As String
        Get
            Return mstr_STState
        End Get
        Set(ByVal Value As String)
            mstr_STState = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("STState"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property STZip() As String
        Get
            Return mstr_STZip
        End Get
        Set(ByVal Value As String)
            mstr_STZip = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("STZip"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property STZipExt() As String
        Get
            Return mstr_STZipExt
        End Get
        Set(ByVal Value As String)
            mstr_STZipExt = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("STZipExt"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CommunicateWithProfileID() As Integer
        Get
            Return mint_CommunicateWithProfileID
        End Get
        Set(ByVal Value As Integer)
            ' CommunicateWithProfileID is separate from ProfileID. Both start at 0, and setting
            ' ProfileID does not copy its value here.
            mint_CommunicateWithProfileID = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CommunicateWithProfileID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property IsARB() As Boolean
        Get
            Return mbol_IsARB
        End Get
        Set(ByVal Value As Boolean)
            ' IsARB and ARBID are not tied together. ARBID can be non-zero while IsARB is False.
            mbol_IsARB = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsARB"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ARBID() As Integer
        Get
            Return mint_ARBID
        End Get
        Set(ByVal Value As Integer)
            mint_ARBID = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ARBID"))
        End Set
    End Property

    ''' <summary>
    ''' ProfileASF is the only property in this class marked WC_DataStructure(False). The False
    ''' setting should be preserved when editing this property.
    ''' </summary>
    <WC_DataStructure(False)>
    Public Property ProfileASF() As String
        Get
            Return mstr_ProfileASF
        End Get
        Set(ByVal Value As String)
            mstr_ProfileASF = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileASF"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PreTaxAmount() As Double
        Get
            Return mdbl_PreTaxAmount
        End Get
        Set(ByVal Value As Double)
            ' PreTaxAmount plus TaxAmount is not computed or compared against AmountPerCycle
            ' anywhere in this class.
            mdbl_PreTaxAmount = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PreTaxAmount"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property TaxAmount() As Double
        Get
            Return mdbl_TaxAmount
        End Get
        Set(ByVal Value As Double)
            mdbl_TaxAmount = Value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("TaxAmount"))
        End Set
    End Property

#Region "No Table properties"
    ''' <summary>
    ''' DuesType carries no WC_DataStructure attribute, which sets it apart from every other
    ''' property in this class.
    ''' </summary>
    Public Property DuesType() As Boolean
        Get
            Return mbol_DuesType
        End Get
        Set(ByVal Value As Boolean)
            mbol_DuesType = Value
            ' This setter passes a plain string to a different OnPropertyChanged overload, while
            ' the other setters here build a PropertyChangedEventArgs. The string must still match
            ' the property name exactly.
            OnPropertyChanged("DuesType")
        End Set
    End Property
#End Region

End Class
