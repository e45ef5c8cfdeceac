' Holds one invoice line item as a set of plain fields: each property with a WC_DataStructure
' marker stores its value and then calls the inherited OnPropertyChanged with its own name. No
' property computes anything. Prices, amounts, commission, dates and posting state are kept
' exactly as callers assign them, and nothing checks one value against another. Each instance also
' builds its own payment list, adjustment list, default WC_Payment and default WC_RevenueItem when
' it is constructed. Callers fill the scalar values, attach related records through those members,
' and read everything back unchanged.
Imports System.ComponentModel

Public Class WC_InvoiceLineItem
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Backing fields for the marked properties below. Numbers start at 0, flags at False and
    ''' strings at an empty string, so a line item that was never loaded reads as zeros and empty
    ''' text rather than Nothing.
    ''' </summary>
    Private mint_LineItemID As Integer = 0
    Private mint_InvoiceNum As Integer = 0
    Private mstr_Item As String = ""
    Private mint_ItemNum As Integer = 0
    Private mdbl_UnitPrice As Double = 0.0
    Private mdbl_Quantity As Double = 0.0
    Private mdbl_BasePrice As Double = 0.0
    Private mdbl_FlatFee As Double = 0.0
    Private mstr_Descr As String = ""
    ''' <summary>
    ''' Amount is stored on its own. Nothing in this class multiplies UnitPrice by Quantity or adds
    ''' BasePrice or FlatFee into it.
    ''' </summary>
    Private mdbl_Amount As Double = 0.0
    Private mbol_Taxable As Boolean = False
    Private mstr_Options As String = ""
    ''' <summary>
    ''' Date fields are set to Date.Today as each instance is constructed, so a new object carries
    ''' today's date at midnight. Code reading these fields cannot tell an unset date from one that
    ''' really is today.
    ''' </summary>
    Private mdte_DateCreated As Date = Date.Today
    Private mdte_DateChanged As Date = Date.Today
    Private mstr_ChangedBy As String = ""
    Private mint_SoldBy As Integer = 0
    Private mdte_ApplyDate As Date = Date.Today
    Private mdte_ServicePeriod_StartPeriod As Date = Date.Today
    Private mdte_ServicePeriod_EndPeriod As Date = Date.Today
    Private mdbl_CommissionPercent As Double = 0.0
    Private mdbl_CommissionAmount As Double = 0.0
    Private mint_EventSignUpID As Integer = 0
    Private mint_BillingID As Integer = 0
    Private mint_PledgeID As Integer = 0
    Private mint_ProjectID As Integer = 0
    Private mint_eCommerceItemID As Integer = 0
    ''' <summary>
    ''' Posted starts False while DatePosted still starts at today's date, so test Posted, not
    ''' DatePosted, to learn whether posting happened.
    ''' </summary>
    Private mbol_Posted As Boolean = False
    Private mdte_DatePosted As Date = Date.Today
    Private mstr_Batch_Creation As String = ""
    Private mstr_Batch_Posting As String = ""
    Private mstr_PostedBy As String = ""
    Private mint_SalesID As Integer = 0
    Private mint_TaxAppliedToLineItemID As Integer = 0

    ''' <summary>
    ''' Every property from here through TaxAppliedToLineItemID follows one pattern. The getter
    ''' returns the backing field, and the setter stores the value and then notifies with no
    ''' equality check, so assigning the same value again still raises a notification. The name
    ''' string passed must match the property name exactly, or listeners are told about the wrong
    ''' property.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property LineItemID As Integer
        Get
            Return mint_LineItemID
        End Get
        Set(ByVal value As Integer)
            ' The field is written before the notification, so a handler that reads LineItemID
            ' while handling it sees the new value.
            mint_LineItemID = value
            OnPropertyChanged(New PropertyChangedEventArgs("LineItemID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property InvoiceNum As Integer
        Get
            Return mint_InvoiceNum
        End Get
        Set(ByVal value As Integer)
            mint_InvoiceNum = value
            OnPropertyChanged(New PropertyChangedEventArgs("InvoiceNum"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Item As String
        Get
            Return mstr_Item
        End Get
        Set(ByVal value As String)
            mstr_Item = value
            OnPropertyChanged(New PropertyChangedEventArgs("Item"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ItemNum As Integer
        Get
            Return mint_ItemNum
        End Get
        Set(ByVal value As Integer)
            mint_ItemNum = value
            OnPropertyChanged(New PropertyChangedEventArgs("ItemNum"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property UnitPrice As Double
        Get
            Return mdbl_UnitPrice
        End Get
        Set(ByVal value As Double)
            mdbl_UnitPrice = value
            OnPropertyChanged(New PropertyChangedEventArgs("UnitPrice"))
        End Set
    End Property
    ''' <summary>
    ''' Quantity is a Double with no range check, so fractional, zero and negative quantities are
    ''' stored as given.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property Quantity As Double
        Get
            Return mdbl_Quantity
        End Get
        Set(ByVal value As Double)
            mdbl_Quantity = value
            OnPropertyChanged(New PropertyChangedEventArgs("Quantity"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property BasePrice As Double
        Get
            Return mdbl_BasePrice
        End Get
        Set(ByVal value As Double)
            mdbl_BasePrice = value
            OnPropertyChanged(New PropertyChangedEventArgs("BasePrice"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property FlatFee As Double
        Get
            Return mdbl_FlatFee
        End Get
        Set(ByVal value As Double)
            mdbl_FlatFee = value
            OnPropertyChanged(New PropertyChangedEventArgs("FlatFee"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Descr As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = value
            OnPropertyChanged(New PropertyChangedEventArgs("Descr"))
        End Set
    End Property
    ''' <summary>
    ''' Worked case: setting UnitPrice to 12.5 and Quantity to 4 on a new object leaves Amount at
    ''' 0.0. Nothing here derives it, so whoever changes price or quantity must also assign Amount.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property Amount As Double
        Get
            Return mdbl_Amount
        End Get
        Set(ByVal value As Double)
            mdbl_Amount = value
            OnPropertyChanged(New PropertyChangedEventArgs("Amount"))
        End Set
    End Property
    ''' <summary>
    ''' Taxable is only a flag. Changing it creates no tax line item and does not touch
    ''' HasTaxLineItem or TaxAppliedToLineItemID.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property Taxable As Boolean
        Get
            Return mbol_Taxable
        End Get
        Set(ByVal value As Boolean)
            mbol_Taxable = value
            OnPropertyChanged(New PropertyChangedEventArgs("Taxable"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Options As String
        Get
            Return mstr_Options
        End Get
        Set(ByVal value As String)
            mstr_Options = value
            OnPropertyChanged(New PropertyChangedEventArgs("Options"))
        End Set
    End Property
    ''' <summary>
    ''' Neither DateCreated nor DateChanged is stamped when other properties change. Both keep their
    ''' construction-day value until a caller assigns them.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property DateCreated As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property DateChanged As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ChangedBy As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal value As String)
            mstr_ChangedBy = value
            OnPropertyChanged(New PropertyChangedEventArgs("ChangedBy"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property SoldBy As Integer
        Get
            Return mint_SoldBy
        End Get
        Set(ByVal value As Integer)
            mint_SoldBy = value
            OnPropertyChanged(New PropertyChangedEventArgs("SoldBy"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ApplyDate As Date
        Get
            Return mdte_ApplyDate
        End Get
        Set(ByVal value As Date)
            mdte_ApplyDate = value
            OnPropertyChanged(New PropertyChangedEventArgs("ApplyDate"))
        End Set
    End Property
    ''' <summary>
    ''' The service period start and end are set separately with no ordering check, so an end date
    ''' before the start date is accepted. On a new object both hold the same default date.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property ServicePeriod_StartPeriod As Date
        Get
            Return mdte_ServicePeriod_StartPeriod
        End Get
        Set(ByVal value As Date)
            mdte_ServicePeriod_StartPeriod = value
            OnPropertyChanged(New PropertyChangedEventArgs("ServicePeriod_StartPeriod"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ServicePeriod_EndPeriod As Date
        Get
            Return mdte_ServicePeriod_EndPeriod
        End Get
        Set(ByVal value As Date)
            mdte_ServicePeriod_EndPeriod = value
            OnPropertyChanged(New PropertyChangedEventArgs("ServicePeriod_EndPeriod"))
        End Set
    End Property
    ''' <summary>
    ''' CommissionPercent and CommissionAmount are independent. Setting a percent of 10 on an Amount
    ''' of 200 does not make CommissionAmount 20; it stays at whatever was last assigned.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property CommissionPercent As Double
        Get
            Return mdbl_CommissionPercent
        End Get
        Set(ByVal value As Double)
            mdbl_CommissionPercent = value
            OnPropertyChanged(New PropertyChangedEventArgs("CommissionPercent"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CommissionAmount As Double
        Get
            Return mdbl_CommissionAmount
        End Get
        Set(ByVal value As Double)
            mdbl_CommissionAmount = value
            OnPropertyChanged(New PropertyChangedEventArgs("CommissionAmount"))
        End Set
    End Property

    ''' <summary>
    ''' The integer keys from here on default to 0, and the class gives 0 no special meaning.
    ''' Deciding whether a key means "no linked record" is left to callers.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property EventSignUpID As Integer
        Get
            Return mint_EventSignUpID
        End Get
        Set(ByVal value As Integer)
            mint_EventSignUpID = value
            OnPropertyChanged(New PropertyChangedEventArgs("EventSignUpID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property BillingID As Integer
        Get
            Return mint_BillingID
        End Get
        Set(ByVal value As Integer)
            mint_BillingID = value
            OnPropertyChanged(New PropertyChangedEventArgs("BillingID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property PledgeID As Integer
        Get
            Return mint_PledgeID
        End Get
        Set(ByVal value As Integer)
            mint_PledgeID = value
            OnPropertyChanged(New PropertyChangedEventArgs("PledgeID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ProjectID As Integer
        Get
            Return mint_ProjectID
        End Get
        Set(ByVal value As Integer)
            mint_ProjectID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ProjectID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property eCommerceItemID As Integer
        Get
            Return mint_eCommerceItemID
        End Get
        Set(ByVal value As Integer)
            mint_eCommerceItemID = value
            OnPropertyChanged(New PropertyChangedEventArgs("eCommerceItemID"))
        End Set
    End Property
    ''' <summary>
    ''' Setting Posted does not change DatePosted, Batch_Posting or PostedBy. Each must be assigned
    ''' on its own.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property Posted As Boolean
        Get
            Return mbol_Posted
        End Get
        Set(ByVal value As Boolean)
            mbol_Posted = value
            OnPropertyChanged(New PropertyChangedEventArgs("Posted"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property DatePosted As Date
        Get
            Return mdte_DatePosted
        End Get
        Set(ByVal value As Date)
            mdte_DatePosted = value
            OnPropertyChanged(New PropertyChangedEventArgs("DatePosted"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Batch_Creation As String
        Get
            Return mstr_Batch_Creation
        End Get
        Set(ByVal value As String)
            mstr_Batch_Creation = value
            OnPropertyChanged(New PropertyChangedEventArgs("Batch_Creation"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Batch_Posting As String
        Get
            Return mstr_Batch_Posting
        End Get
        Set(ByVal value As String)
            mstr_Batch_Posting = value
            OnPropertyChanged(New PropertyChangedEventArgs("Batch_Posting"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property PostedBy As String
        Get
            Return mstr_PostedBy
        End Get
        Set(ByVal value As String)
            mstr_PostedBy = value
            OnPropertyChanged(New PropertyChangedEventArgs("PostedBy"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property SalesID As Integer
        Get
            Return mint_SalesID
        End Get
        Set(ByVal value As Integer)
            mint_SalesID = value
            OnPropertyChanged(New PropertyChangedEventArgs("SalesID"))
        End Set
    End Property
    ''' <summary>
    ''' Nothing here keeps TaxAppliedToLineItemID consistent with HasTaxLineItem or Taxable.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property TaxAppliedToLineItemID As Integer
        Get
            Return mint_TaxAppliedToLineItemID
        End Get
        Set(ByVal value As Integer)
            mint_TaxAppliedToLineItemID = value
            OnPropertyChanged(New PropertyChangedEventArgs("TaxAppliedToLineItemID"))
        End Set
    End Property

    ''' <summary>
    ''' The members from here down carry no WC_DataStructure marker, unlike the columns above. Any
    ''' code that selects properties by that marker passes over them.
    ''' </summary>
    Private mint_OrderDetailID As Integer = 0
    Public Property OrderDetailID As Integer
        Get
            Return mint_OrderDetailID
        End Get
        Set
            ' This setter raises no change notification, so listeners are not told when
            ' OrderDetailID changes.
            mint_OrderDetailID = Value
        End Set
    End Property

    Private mbol_HasTaxLineItem As Boolean = False
    ''' <summary>
    ''' Like OrderDetailID, this flag changes without notification and is never derived from the
    ''' tax-related values above.
    ''' </summary>
    Public Property HasTaxLineItem As Boolean
        Get
            Return mbol_HasTaxLineItem
        End Get
        Set
            mbol_HasTaxLineItem = Value
        End Set
    End Property

    Private mdbl_AdjustedAmountDue As Double = 0.0
    ''' <summary>
    ''' The three adjusted values are not computed from Amount, InvoicePayments or Adjustments. An
    ''' Amount of 100 with one payment of 30 in the list still leaves AdjustedAmountDue at 0.0 until
    ''' a caller assigns 70.
    ''' </summary>
    Public Property AdjustedAmountDue As Double
        Get
            Return mdbl_AdjustedAmountDue
        End Get
        Set
            mdbl_AdjustedAmountDue = Value
            ' This uses the string-taking form of OnPropertyChanged rather than a
            ' PropertyChangedEventArgs; the name must still match the property.
            OnPropertyChanged("AdjustedAmountDue")
        End Set
    End Property

    Private mdbl_AdjustedPaymentAmount As Double = 0.0
    Public Property AdjustedPaymentAmount As Double
        Get
            Return mdbl_AdjustedPaymentAmount
        End Get
        Set
            mdbl_AdjustedPaymentAmount = Value
            OnPropertyChanged("AdjustedPaymentAmount")
        End Set
    End Property

    Private mdbl_AdjustedLineItemAmount As Double = 0.0
    Public Property AdjustedLineItemAmount As Double
        Get
            Return mdbl_AdjustedLineItemAmount
        End Get
        Set
            mdbl_AdjustedLineItemAmount = Value
            OnPropertyChanged("AdjustedLineItemAmount")
        End Set
    End Property

    ''' <summary>
    ''' Each line item starts with its own empty list, so callers can add payments without a Nothing
    ''' check. The getter returns the live list, so anything added through it changes this object.
    ''' </summary>
    Private mlst_InvoicePayments As New List(Of WC_InvoicePayment)
    Public Property InvoicePayments As List(Of WC_InvoicePayment)
        Get
            Return mlst_InvoicePayments
        End Get
        Set
            ' The setter keeps the caller's list reference without copying it. It also accepts
            ' Nothing, after which the getter returns Nothing. No notification is raised here.
            mlst_InvoicePayments = Value
        End Set
    End Property

    ''' <summary>
    ''' Follows the same ownership rules as InvoicePayments. Unlike WC_InvoicePayment, whose
    ''' Adjustments starts as Nothing, this list starts empty.
    ''' </summary>
    Private mlst_Adjustments As New List(Of WC_Adjustment)
    Public Property Adjustments As List(Of WC_Adjustment)
        Get
            Return mlst_Adjustments
        End Get
        Set
            mlst_Adjustments = Value
        End Set
    End Property

    ''' <summary>
    ''' Each line item constructs its own WC_Payment, so two line items share this object only if a
    ''' caller assigns the same instance to both.
    ''' </summary>
    Private mobj_PaymentObjectToUseWhenCreatingInvoicePayments As WC_Payment = New WC_Payment()
    Public Property PaymentObjectToUseWhenCreatingInvoicePayments As WC_Payment
        Get
            Return mobj_PaymentObjectToUseWhenCreatingInvoicePayments
        End Get
        Set
            mobj_PaymentObjectToUseWhenCreatingInvoicePayments = Value
            OnPropertyChanged("PaymentObjectToUseWhenCreatingInvoicePayments")
        End Set
    End Property

    ''' <summary>
    ''' Also created per instance, so a fresh line item returns a default WC_RevenueItem rather than
    ''' Nothing. Replacing the object notifies, but changing properties inside the existing object
    ''' does not go through this setter.
    ''' </summary>
    Private mobj_RevenueItem As New WC_RevenueItem
    Public Property RevenueItem As WC_RevenueItem
        Get
            Return mobj_RevenueItem
        End Get
        Set
            mobj_RevenueItem = Value
            OnPropertyChanged("RevenueItem")
        End Set
    End Property

    ''' <summary>
    ''' A plain integer with no notification. No code here ties it to a WC_InvoiceLineItemEventFee
    ''' record.
    ''' </summary>
    Private mobj_EventFeeId As Integer = 0
    Public Property EventFeeId As Integer
        Get
            Return mobj_EventFeeId
        End Get
        Set
            mobj_EventFeeId = Value
        End Set
    End Property

End Class
