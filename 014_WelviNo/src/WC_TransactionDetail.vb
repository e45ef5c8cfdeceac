' Holds one transaction-detail row as a bindable object, built the same way as WC_Transaction:
' each setter writes its backing field, then calls the inherited OnPropertyChanged with a
' PropertyChangedEventArgs naming the property. Every member is a plain stored value and none is
' computed from another. Related groups, such as the posting fields, the invoice and paid amounts,
' the commission pair and the three adjusted line-item amounts, stay consistent only if callers
' set them together. Every property except State and ErrorMessage carries
' WC_DataStructureAttribute(True). WC_Transaction refers to one of these through its
' OriginalTransactionDetail property.
Imports System.ComponentModel
Public Class WC_TransactionDetail
    Inherits WC_DataStructureBase

#Region " Properties "
    ''' <summary>
    ''' A free-form String stored as given, unlike WC_Transaction.TranType, which is a
    ''' TransactionType computed from IDs; nothing here converts between the two.
    ''' </summary>
    Private mstr_TranType As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property TranType As String
        Get
            Return mstr_TranType
        End Get
        Set(value As String)
            ' As in WC_Transaction, each setter stores first and then raises the change event with
            ' its name as a literal. It does so on every assignment, whether or not the value
            ' changed, and a renamed property needs its string renamed too.
            mstr_TranType = value
            OnPropertyChanged(New PropertyChangedEventArgs("TranType"))
        End Set
    End Property
    ''' <summary>
    ''' Integer fields start at 0 and are never range-checked here, so negative values are stored as
    ''' given.
    ''' </summary>
    Private mint_TranID As Integer = 0
    <WC_DataStructureAttribute(True)>
    Public Property TranID As Integer
        Get
            Return mint_TranID
        End Get
        Set(value As Integer)
            mint_TranID = value
            OnPropertyChanged(New PropertyChangedEventArgs("TranID"))
        End Set
    End Property
    Private mint_ProfileID As Integer = 0
    <WC_DataStructureAttribute(True)>
    Public Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property
    Private mstr_ReportName As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property ReportName As String
        Get
            Return mstr_ReportName
        End Get
        Set(value As String)
            mstr_ReportName = value
            OnPropertyChanged(New PropertyChangedEventArgs("ReportName"))
        End Set
    End Property
    Private mint_InvoiceNum As Integer = 0
    ''' <summary>
    ''' Marked with WC_DataStructureAttribute here, whereas WC_Transaction.InvoiceNum is not;
    ''' neither class copies the value to the other.
    ''' </summary>
    <WC_DataStructureAttribute(True)>
    Public Property InvoiceNum As Integer
        Get
            Return mint_InvoiceNum
        End Get
        Set(value As Integer)
            mint_InvoiceNum = value
            OnPropertyChanged(New PropertyChangedEventArgs("InvoiceNum"))
        End Set
    End Property
    ''' <summary>
    ''' Date fields start at the same fixed early default as in WC_Transaction, not Date.MinValue.
    ''' </summary>
    Private mdte_ApplyDate As Date = New Date(1900, 1, 1)
    <WC_DataStructureAttribute(True)>
    Public Property ApplyDate As Date
        Get
            Return mdte_ApplyDate
        End Get
        Set(value As Date)
            mdte_ApplyDate = value
            OnPropertyChanged(New PropertyChangedEventArgs("ApplyDate"))
        End Set
    End Property
    ''' <summary>
    ''' DateDue is not compared with ApplyDate, so a due date before the apply date is accepted.
    ''' </summary>
    Private mdte_DateDue As Date = New Date(1900, 1, 1)
    <WC_DataStructureAttribute(True)>
    Public Property DateDue As Date
        Get
            Return mdte_DateDue
        End Get
        Set(value As Date)
            mdte_DateDue = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateDue"))
        End Set
    End Property
    ''' <summary>
    ''' TranAmount stands apart from InvoiceAmt, InvoicePaidAmount and the adjusted amounts below;
    ''' setting it updates none of them.
    ''' </summary>
    Private mdbl_TranAmount As Double = 0
    <WC_DataStructureAttribute(True)>
    Public Property TranAmount As Double
        Get
            Return mdbl_TranAmount
        End Get
        Set(value As Double)
            mdbl_TranAmount = value
            OnPropertyChanged(New PropertyChangedEventArgs("TranAmount"))
        End Set
    End Property
    ''' <summary>
    ''' Nothing here copies TranCode to or from WC_Transaction.OriginalTranCode.
    ''' </summary>
    Private mstr_TranCode As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property TranCode As String
        Get
            Return mstr_TranCode
        End Get
        Set(value As String)
            mstr_TranCode = value
            OnPropertyChanged(New PropertyChangedEventArgs("TranCode"))
        End Set
    End Property
    ''' <summary>
    ''' Kept as a String, so values are stored exactly as given, leading zeros and letters included.
    ''' </summary>
    Private mstr_CheckNum As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property CheckNum As String
        Get
            Return mstr_CheckNum
        End Get
        Set(value As String)
            mstr_CheckNum = value
            OnPropertyChanged(New PropertyChangedEventArgs("CheckNum"))
        End Set
    End Property
    Private mstr_Refno As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property Refno As String
        Get
            Return mstr_Refno
        End Get
        Set(value As String)
            mstr_Refno = value
            OnPropertyChanged(New PropertyChangedEventArgs("Refno"))
        End Set
    End Property
    Private mstr_AccountNum As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property AccountNum As String
        Get
            Return mstr_AccountNum
        End Get
        Set(value As String)
            mstr_AccountNum = value
            OnPropertyChanged(New PropertyChangedEventArgs("AccountNum"))
        End Set
    End Property
    ''' <summary>
    ''' DebitAccount and CreditAccount are independent strings; nothing checks that they differ or
    ''' that either is filled.
    ''' </summary>
    Private mstr_DebitAccount As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property DebitAccount As String
        Get
            Return mstr_DebitAccount
        End Get
        Set(value As String)
            mstr_DebitAccount = value
            OnPropertyChanged(New PropertyChangedEventArgs("DebitAccount"))
        End Set
    End Property
    Private mstr_CreditAccount As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property CreditAccount As String
        Get
            Return mstr_CreditAccount
        End Get
        Set(value As String)
            mstr_CreditAccount = value
            OnPropertyChanged(New PropertyChangedEventArgs("CreditAccount"))
        End Set
    End Property
    ''' <summary>
    ''' The description fields hold only what callers assign. Changing DebitAccount or CreditAccount
    ''' does not refresh them, so a new account keeps the old description until its description is
    ''' assigned too.
    ''' </summary>
    Private mstr_DebitAccountDescr As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property DebitAccountDescr As String
        Get
            Return mstr_DebitAccountDescr
        End Get
        Set(value As String)
            mstr_DebitAccountDescr = value
            OnPropertyChanged(New PropertyChangedEventArgs("DebitAccountDescr"))
        End Set
    End Property
    Private mstr_CreditAccountDescr As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property CreditAccountDescr As String
        Get
            Return mstr_CreditAccountDescr
        End Get
        Set(value As String)
            mstr_CreditAccountDescr = value
            OnPropertyChanged(New PropertyChangedEventArgs("CreditAccountDescr"))
        End Set
    End Property
    Private mstr_Descr As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property Descr As String
        Get
            Return mstr_Descr
        End Get
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged(New PropertyChangedEventArgs("Descr"))
        End Set
    End Property
    ''' <summary>
    ''' Posted, PostedBy and DatePosted are separate: setting Posted to True stamps no user or date,
    ''' and clearing it leaves both in place.
    ''' </summary>
    Private mbol_Posted As Boolean = False
    <WC_DataStructureAttribute(True)>
    Public Property Posted As Boolean
        Get
            Return mbol_Posted
        End Get
        Set(value As Boolean)
            mbol_Posted = value
            OnPropertyChanged(New PropertyChangedEventArgs("Posted"))
        End Set
    End Property
    Private mstr_PostedBy As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property PostedBy As String
        Get
            Return mstr_PostedBy
        End Get
        Set(value As String)
            mstr_PostedBy = value
            OnPropertyChanged(New PropertyChangedEventArgs("PostedBy"))
        End Set
    End Property
    Private mdte_DatePosted As Date = New Date(1900, 1, 1)
    <WC_DataStructureAttribute(True)>
    Public Property DatePosted As Date
        Get
            Return mdte_DatePosted
        End Get
        Set(value As Date)
            mdte_DatePosted = value
            OnPropertyChanged(New PropertyChangedEventArgs("DatePosted"))
        End Set
    End Property
    ''' <summary>
    ''' ChangedBy holds only what a caller assigns; no setter in this class updates it.
    ''' </summary>
    Private mstr_ChangedBy As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property ChangedBy As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(value As String)
            mstr_ChangedBy = value
            OnPropertyChanged(New PropertyChangedEventArgs("ChangedBy"))
        End Set
    End Property
    ''' <summary>
    ''' Batch_Creation has no counterpart on WC_Transaction, which holds only Batch_Posting; neither
    ''' class copies batch values to the other.
    ''' </summary>
    Private mstr_Batch_Creation As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property Batch_Creation As String
        Get
            Return mstr_Batch_Creation
        End Get
        Set(value As String)
            mstr_Batch_Creation = value
            OnPropertyChanged(New PropertyChangedEventArgs("Batch_Creation"))
        End Set
    End Property
    Private mstr_Batch_Posting As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property Batch_Posting As String
        Get
            Return mstr_Batch_Posting
        End Get
        Set(value As String)
            mstr_Batch_Posting = value
            OnPropertyChanged(New PropertyChangedEventArgs("Batch_Posting"))
        End Set
    End Property
    ''' <summary>
    ''' The service period bounds are not checked against each other: a start after the end is
    ''' stored as given, and both keep the fixed default until assigned.
    ''' </summary>
    Private mdte_ServicePeriod_StartPeriod As Date = New Date(1900, 1, 1)
    <WC_DataStructureAttribute(True)>
    Public Property ServicePeriod_StartPeriod As Date
        Get
            Return mdte_ServicePeriod_StartPeriod
        End Get
        Set(value As Date)
            mdte_ServicePeriod_StartPeriod = value
            OnPropertyChanged(New PropertyChangedEventArgs("ServicePeriod_StartPeriod"))
        End Set
    End Property
    Private mdte_ServicePeriod_EndPeriod As Date = New Date(1900, 1, 1)
    <WC_DataStructureAttribute(True)>
    Public Property ServicePeriod_EndPeriod As Date
        Get
            Return mdte_ServicePeriod_EndPeriod
        End Get
        Set(value As Date)
            mdte_ServicePeriod_EndPeriod = value
            OnPropertyChanged(New PropertyChangedEventArgs("ServicePeriod_EndPeriod"))
        End Set
    End Property
    ''' <summary>
    ''' InvoiceAmt and InvoicePaidAmount are stored side by side with no computed balance; the
    ''' unpaid part has to be worked out from the two by whoever needs it.
    ''' </summary>
    Private mdbl_InvoiceAmt As Double = 0
    <WC_DataStructureAttribute(True)>
    Public Property InvoiceAmt As Double
        Get
            Return mdbl_InvoiceAmt
        End Get
        Set(value As Double)
            mdbl_InvoiceAmt = value
            OnPropertyChanged(New PropertyChangedEventArgs("InvoiceAmt"))
        End Set
    End Property
    Private mdbl_InvoicePaidAmount As Double = 0
    <WC_DataStructureAttribute(True)>
    Public Property InvoicePaidAmount As Double
        Get
            Return mdbl_InvoicePaidAmount
        End Get
        Set(value As Double)
            mdbl_InvoicePaidAmount = value
            OnPropertyChanged(New PropertyChangedEventArgs("InvoicePaidAmount"))
        End Set
    End Property
    Private mstr_SalesPerson As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property SalesPerson As String
        Get
            Return mstr_SalesPerson
        End Get
        Set(value As String)
            mstr_SalesPerson = value
            OnPropertyChanged(New PropertyChangedEventArgs("SalesPerson"))
        End Set
    End Property
    ''' <summary>
    ''' CommissionAmount is not derived from CommissionPercent or from any amount: after
    ''' CommissionPercent is set, CommissionAmount keeps whatever it held, which is 0 on a new
    ''' object.
    ''' </summary>
    Private mdbl_CommissionPercent As Double = 0
    <WC_DataStructureAttribute(True)>
    Public Property CommissionPercent As Double
        Get
            Return mdbl_CommissionPercent
        End Get
        Set(value As Double)
            mdbl_CommissionPercent = value
            OnPropertyChanged(New PropertyChangedEventArgs("CommissionPercent"))
        End Set
    End Property
    Private mdbl_CommissionAmount As Double = 0
    <WC_DataStructureAttribute(True)>
    Public Property CommissionAmount As Double
        Get
            Return mdbl_CommissionAmount
        End Get
        Set(value As Double)
            mdbl_CommissionAmount = value
            OnPropertyChanged(New PropertyChangedEventArgs("CommissionAmount"))
        End Set
    End Property
    ''' <summary>
    ''' Shares its name with WC_Transaction.PaymentHeaderID, but no code here links or compares the
    ''' two.
    ''' </summary>
    Private mint_PaymentHeaderID As Integer = 0
    <WC_DataStructureAttribute(True)>
    Public Property PaymentHeaderID As Integer
        Get
            Return mint_PaymentHeaderID
        End Get
        Set(value As Integer)
            mint_PaymentHeaderID = value
            OnPropertyChanged(New PropertyChangedEventArgs("PaymentHeaderID"))
        End Set
    End Property
    Private mstr_Notes As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property Notes As String
        Get
            Return mstr_Notes
        End Get
        Set(value As String)
            mstr_Notes = value
            OnPropertyChanged(New PropertyChangedEventArgs("Notes"))
        End Set
    End Property
    ''' <summary>
    ''' DateCreated and DateChanged are never stamped by the class; assigning any other property
    ''' leaves both as they were.
    ''' </summary>
    Private mdte_DateCreated As Date = New Date(1900, 1, 1)
    <WC_DataStructureAttribute(True)>
    Public Property DateCreated As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property
    Private mdte_DateChanged As Date = New Date(1900, 1, 1)
    <WC_DataStructureAttribute(True)>
    Public Property DateChanged As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property
    ''' <summary>
    ''' The three adjusted amounts are independent fields, and AdjustedLineItemAmountDue is not
    ''' computed from the other two. Example: setting AdjustedLineItemAmount to 100 and
    ''' AdjustedLineItemPaymentAmount to 40 leaves AdjustedLineItemAmountDue at 0 on a new object
    ''' until it is assigned.
    ''' </summary>
    Private mdbl_AdjustedLineItemAmount As Double = 0
    <WC_DataStructureAttribute(True)>
    Public Property AdjustedLineItemAmount As Double
        Get
            Return mdbl_AdjustedLineItemAmount
        End Get
        Set(value As Double)
            mdbl_AdjustedLineItemAmount = value
            OnPropertyChanged(New PropertyChangedEventArgs("AdjustedLineItemAmount"))
        End Set
    End Property
    Private mdbl_AdjustedLineItemPaymentAmount As Double = 0
    <WC_DataStructureAttribute(True)>
    Public Property AdjustedLineItemPaymentAmount As Double
        Get
            Return mdbl_AdjustedLineItemPaymentAmount
        End Get
        Set(value As Double)
            mdbl_AdjustedLineItemPaymentAmount = value
            OnPropertyChanged(New PropertyChangedEventArgs("AdjustedLineItemPaymentAmount"))
        End Set
    End Property
    Private mdbl_AdjustedLineItemAmountDue As Double = 0
    <WC_DataStructureAttribute(True)>
    Public Property AdjustedLineItemAmountDue As Double
        Get
            Return mdbl_AdjustedLineItemAmountDue
        End Get
        Set(value As Double)
            mdbl_AdjustedLineItemAmountDue = value
            OnPropertyChanged(New PropertyChangedEventArgs("AdjustedLineItemAmountDue"))
        End Set
    End Property
    Private mint_AccountingPackageID As Integer = 0
    <WC_DataStructureAttribute(True)>
    Public Property AccountingPackageID As Integer
        Get
            Return mint_AccountingPackageID
        End Get
        Set(value As Integer)
            mint_AccountingPackageID = value
            OnPropertyChanged(New PropertyChangedEventArgs("AccountingPackageID"))
        End Set
    End Property
    ''' <summary>
    ''' An Integer here, whereas WC_Transaction keeps a ClassType string with a HasClassType test;
    ''' this class has no such test, and 0 is simply the default.
    ''' </summary>
    Private mint_ClassTypeID As Integer = 0
    <WC_DataStructureAttribute(True)>
    Public Property ClassTypeID As Integer
        Get
            Return mint_ClassTypeID
        End Get
        Set(value As Integer)
            mint_ClassTypeID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ClassTypeID"))
        End Set
    End Property
    ''' <summary>
    ''' Only the Intacct IDs are held here; unlike WC_Transaction, this class has no
    ''' IntacctDepartment or IntacctLocation field.
    ''' </summary>
    Private mstr_IntacctDepartmentID As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property IntacctDepartmentID As String
        Get
            Return mstr_IntacctDepartmentID
        End Get
        Set(value As String)
            mstr_IntacctDepartmentID = value
            OnPropertyChanged(New PropertyChangedEventArgs("IntacctDepartmentID"))
        End Set
    End Property
    Private mstr_IntacctLocationID As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property IntacctLocationID As String
        Get
            Return mstr_IntacctLocationID
        End Get
        Set(value As String)
            mstr_IntacctLocationID = value
            OnPropertyChanged(New PropertyChangedEventArgs("IntacctLocationID"))
        End Set
    End Property
    ''' <summary>
    ''' Holds the QBO class ID without a name field, unlike WC_Transaction, which also keeps
    ''' QboClassName.
    ''' </summary>
    Private mstr_QboClassId As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property QboClassId As String
        Get
            Return mstr_QboClassId
        End Get
        Set(value As String)
            mstr_QboClassId = value
            OnPropertyChanged(New PropertyChangedEventArgs("QboClassId"))
        End Set
    End Property
    ''' <summary>
    ''' Adjustment_InvoiceLineItemId and Adjustment_PaymentId are plain stored links; unlike the IDs
    ''' behind WC_Transaction.TranType, nothing here reads them to classify the row.
    ''' </summary>
    Private mint_Adjustment_InvoiceLineItemId As Integer = 0
    <WC_DataStructureAttribute(True)>
    Public Property Adjustment_InvoiceLineItemId As Integer
        Get
            Return mint_Adjustment_InvoiceLineItemId
        End Get
        Set(value As Integer)
            mint_Adjustment_InvoiceLineItemId = value
            OnPropertyChanged(New PropertyChangedEventArgs("Adjustment_InvoiceLineItemId"))
        End Set
    End Property
    Private mint_Adjustment_PaymentId As Integer = 0
    <WC_DataStructureAttribute(True)>
    Public Property Adjustment_PaymentId As Integer
        Get
            Return mint_Adjustment_PaymentId
        End Get
        Set(value As Integer)
            mint_Adjustment_PaymentId = value
            OnPropertyChanged(New PropertyChangedEventArgs("Adjustment_PaymentId"))
        End Set
    End Property

    ''' <summary>
    ''' State and ErrorMessage are the only members without WC_DataStructureAttribute; nothing in
    ''' the class sets or reads them.
    ''' </summary>
    Private mstr_State As String = ""
    Public Property State As String
        Get
            Return mstr_State
        End Get
        Set(value As String)
            mstr_State = value
            OnPropertyChanged(New PropertyChangedEventArgs("State"))
        End Set
    End Property
    ''' <summary>
    ''' Starts empty and is never cleared by the class, so a value left from an earlier assignment
    ''' stays until it is reassigned.
    ''' </summary>
    Private mstr_ErrorMessage As String = ""
    Public Property ErrorMessage As String
        Get
            Return mstr_ErrorMessage
        End Get
        Set(value As String)
            mstr_ErrorMessage = value
            OnPropertyChanged(New PropertyChangedEventArgs("ErrorMessage"))
        End Set
    End Property

#End Region
End Class
