' Holds one accounting transaction as a bindable object. Each property setter stores into its
' private backing field, then calls the inherited OnPropertyChanged with a
' PropertyChangedEventArgs naming that property. The stored columns carry
' WC_DataStructureAttribute(True). From AccountDescr down, only the four Intacct fields and
' QboClassId carry it. Two read-only members are computed rather than stored: TranType picks a
' TransactionType from whichever source ID is positive, and HasClassType tests ClassType.
' CreditTransaction and DebitTransaction share a rule that keeps at most one of them set.
Imports System.ComponentModel

Public Class WC_Transaction
    Inherits WC_DataStructureBase

#Region " Properties "
    Private mint_TransactionID As Integer = 0
    <WC_DataStructureAttribute(True)>
    Public Property TransactionID As Integer
        Get
            Return mint_TransactionID
        End Get
        Set(value As Integer)
            mint_TransactionID = value
            ' The name in each PropertyChangedEventArgs is a string literal that must match its
            ' property exactly, so renaming a property without its string leaves the event naming
            ' the old one. Every setter in this class raises the event on each assignment, even
            ' when the new value equals the stored one, because none compares first.
            OnPropertyChanged(New PropertyChangedEventArgs("TransactionID"))
        End Set
    End Property
    ''' <summary>
    ''' Every Date field starts at the same fixed early default rather than Date.MinValue, so a
    ''' freshly built object reports that value until it is assigned.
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
    Private mdte_EntryDate As Date = New Date(1900, 1, 1)
    <WC_DataStructureAttribute(True)>
    Public Property EntryDate As Date
        Get
            Return mdte_EntryDate
        End Get
        Set(value As Date)
            mdte_EntryDate = value
            OnPropertyChanged(New PropertyChangedEventArgs("EntryDate"))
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
    ''' String fields start as an empty string, not Nothing, so a new object never returns Nothing
    ''' from them unless a caller assigns it.
    ''' </summary>
    Private mstr_Account As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property Account As String
        Get
            Return mstr_Account
        End Get
        Set(value As String)
            mstr_Account = value
            OnPropertyChanged(New PropertyChangedEventArgs("Account"))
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
    ''' Zero is the starting value of each Integer ID, and TranType treats only values above zero as
    ''' present, so 0 here leaves LineItemID out of the classification.
    ''' </summary>
    Private mint_LineItemID As Integer = 0
    <WC_DataStructureAttribute(True)>
    Public Property LineItemID As Integer
        Get
            Return mint_LineItemID
        End Get
        Set(value As Integer)
            mint_LineItemID = value
            OnPropertyChanged(New PropertyChangedEventArgs("LineItemID"))
        End Set
    End Property
    Private mint_PaymentID As Integer = 0
    <WC_DataStructureAttribute(True)>
    Public Property PaymentID As Integer
        Get
            Return mint_PaymentID
        End Get
        Set(value As Integer)
            mint_PaymentID = value
            OnPropertyChanged(New PropertyChangedEventArgs("PaymentID"))
        End Set
    End Property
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
    ''' <summary>
    ''' AdjustmentID is the first ID TranType checks, so any positive value here makes the row an
    ''' Adjustment whatever LineItemID, PaymentID or UnappliedPaymentID hold.
    ''' </summary>
    Private mint_AdjustmentID As Integer = 0
    <WC_DataStructureAttribute(True)>
    Public Property AdjustmentID As Integer
        Get
            Return mint_AdjustmentID
        End Get
        Set(value As Integer)
            mint_AdjustmentID = value
            OnPropertyChanged(New PropertyChangedEventArgs("AdjustmentID"))
        End Set
    End Property
    Private mint_UnappliedPaymentID As Integer = 0
    <WC_DataStructureAttribute(True)>
    Public Property UnappliedPaymentID As Integer
        Get
            Return mint_UnappliedPaymentID
        End Get
        Set(value As Integer)
            mint_UnappliedPaymentID = value
            OnPropertyChanged(New PropertyChangedEventArgs("UnappliedPaymentID"))
        End Set
    End Property
    Private mstr_OriginalTranCode As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property OriginalTranCode As String
        Get
            Return mstr_OriginalTranCode
        End Get
        Set(value As String)
            mstr_OriginalTranCode = value
            OnPropertyChanged(New PropertyChangedEventArgs("OriginalTranCode"))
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
    ''' DebitAmount and CreditAmount are independent: nothing in this class keeps one at zero when
    ''' the other is set, or checks either for sign.
    ''' </summary>
    Private mdbl_DebitAmount As Double = 0
    <WC_DataStructureAttribute(True)>
    Public Property DebitAmount As Double
        Get
            Return mdbl_DebitAmount
        End Get
        Set(value As Double)
            mdbl_DebitAmount = value
            OnPropertyChanged(New PropertyChangedEventArgs("DebitAmount"))
        End Set
    End Property
    Private mdbl_CreditAmount As Double = 0
    <WC_DataStructureAttribute(True)>
    Public Property CreditAmount As Double
        Get
            Return mdbl_CreditAmount
        End Get
        Set(value As Double)
            mdbl_CreditAmount = value
            OnPropertyChanged(New PropertyChangedEventArgs("CreditAmount"))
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
    Private mbol_DefRevRecog As Boolean = False
    <WC_DataStructureAttribute(True)>
    Public Property DefRevRecog As Boolean
        Get
            Return mbol_DefRevRecog
        End Get
        Set(value As Boolean)
            mbol_DefRevRecog = value
            OnPropertyChanged(New PropertyChangedEventArgs("DefRevRecog"))
        End Set
    End Property
    Private mstr_AccountDescr As String = ""
    ''' <summary>
    ''' AccountDescr is stored as given; nothing here looks it up from Account or keeps the two in
    ''' step.
    ''' </summary>
    Public Property AccountDescr As String
        Get
            Return mstr_AccountDescr
        End Get
        Set(value As String)
            mstr_AccountDescr = value
            OnPropertyChanged(New PropertyChangedEventArgs("AccountDescr"))
        End Set
    End Property
    Private mint_InvoiceNum As Integer = 0
    Public Property InvoiceNum As Integer
        Get
            Return mint_InvoiceNum
        End Get
        Set(value As Integer)
            mint_InvoiceNum = value
            OnPropertyChanged(New PropertyChangedEventArgs("InvoiceNum"))
        End Set
    End Property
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
    Private mstr_IntacctDepartment As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property IntacctDepartment As String
        Get
            Return mstr_IntacctDepartment
        End Get
        Set(value As String)
            mstr_IntacctDepartment = value
            OnPropertyChanged(New PropertyChangedEventArgs("IntacctDepartment"))
        End Set
    End Property
    Private mstr_IntacctLocation As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property IntacctLocation As String
        Get
            Return mstr_IntacctLocation
        End Get
        Set(value As String)
            mstr_IntacctLocation = value
            OnPropertyChanged(New PropertyChangedEventArgs("IntacctLocation"))
        End Set
    End Property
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
    Private mstr_QboClassName As String = ""
    Public Property QboClassName As String
        Get
            Return mstr_QboClassName
        End Get
        Set(value As String)
            mstr_QboClassName = value
            OnPropertyChanged(New PropertyChangedEventArgs("QboClassName"))
        End Set
    End Property
    ''' <summary>
    ''' CreditTransaction and DebitTransaction exclude each other. Assigning either a non-Nothing
    ''' value clears the other's backing field, so at most one is set at a time, while assigning
    ''' Nothing leaves the other untouched.
    ''' </summary>
    Private mobj_CreditTransaction As WC_Transaction
    Public Property CreditTransaction As WC_Transaction
        Get
            Return mobj_CreditTransaction
        End Get
        Set(value As WC_Transaction)
            mobj_CreditTransaction = value
            If mobj_CreditTransaction IsNot Nothing Then
                ' The debit side is cleared through its field, not its property, so no event is
                ' raised for it. Example: with DebitTransaction holding Y, assigning X here leaves
                ' CreditTransaction = X and DebitTransaction = Nothing. Only a "CreditTransaction"
                ' event goes out, so a listener bound to DebitTransaction keeps showing Y until it
                ' reads again.
                mobj_DebitTransaction = Nothing
            End If
            OnPropertyChanged(New PropertyChangedEventArgs("CreditTransaction"))
        End Set
    End Property
    Private mobj_DebitTransaction As WC_Transaction
    Public Property DebitTransaction As WC_Transaction
        Get
            Return mobj_DebitTransaction
        End Get
        Set(value As WC_Transaction)
            mobj_DebitTransaction = value
            If mobj_DebitTransaction IsNot Nothing Then
                ' Mirror of the CreditTransaction setter: the credit side is cleared without its
                ' own change event.
                mobj_CreditTransaction = Nothing
            End If
            OnPropertyChanged(New PropertyChangedEventArgs("DebitTransaction"))
        End Set
    End Property
    ''' <summary>
    ''' Holds a single WC_TransactionDetail by reference; this class copies nothing out of it.
    ''' </summary>
    Private mobj_OriginalTransactionDetail As WC_TransactionDetail
    Public Property OriginalTransactionDetail As WC_TransactionDetail
        Get
            Return mobj_OriginalTransactionDetail
        End Get
        Set(value As WC_TransactionDetail)
            mobj_OriginalTransactionDetail = value
            OnPropertyChanged(New PropertyChangedEventArgs("OriginalTransactionDetail"))
        End Set
    End Property
    ''' <summary>
    ''' The list is created with the object, so OriginalTransactions is never Nothing unless a
    ''' caller assigns Nothing. Adding or removing items changes the list in place and raises no
    ''' change event; only replacing the whole list does.
    ''' </summary>
    Private mlst_OriginalTransactions As New List(Of WC_Transaction)
    Public Property OriginalTransactions As List(Of WC_Transaction)
        Get
            Return mlst_OriginalTransactions
        End Get
        Set(value As List(Of WC_Transaction))
            ' The setter keeps the caller's list itself, so later changes the caller makes to that
            ' list show up here too.
            mlst_OriginalTransactions = value
            OnPropertyChanged(New PropertyChangedEventArgs("OriginalTransactions"))
        End Set
    End Property

    ''' <summary>
    ''' State and ErrorMessage are plain strings with no WC_DataStructureAttribute; no member of
    ''' this class reads or writes them.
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
    ''' <summary>
    ''' TranType is computed on each read and has no setter or event of its own. Assigning
    ''' AdjustmentID, UnappliedPaymentID, PaymentID or LineItemID raises only that ID's name, so
    ''' anything showing TranType must re-read it to see the new classification.
    ''' </summary>
    Public ReadOnly Property TranType As TransactionType
        Get
            ' The checks run in priority order and the first match wins, so reordering them
            ' reclassifies rows with more than one positive ID. Example: AdjustmentID 0,
            ' UnappliedPaymentID 0, PaymentID 7 and LineItemID 3 give InvoicePayment, not
            ' InvoiceLineItem.
            If AdjustmentID > 0 Then Return TransactionType.Adjustment
            If UnappliedPaymentID > 0 Then Return TransactionType.UnappliedPayment
            If PaymentID > 0 Then Return TransactionType.InvoicePayment
            ' The PaymentID = 0 test only matters when PaymentID is not positive. With LineItemID
            ' 3 and PaymentID -1 it fails, and the result falls through to Undefined.
            If LineItemID > 0 And PaymentID = 0 Then Return TransactionType.InvoiceLineItem
            ' Reached when no ID is above zero, as on a new object where all start at 0.
            Return TransactionType.Undefined
        End Get
    End Property

    Private mstr_ClassType As String = ""
    ''' <summary>
    ''' Stored exactly as given; only HasClassType interprets it.
    ''' </summary>
    Public Property ClassType As String
        Get
            Return mstr_ClassType
        End Get
        Set(value As String)
            mstr_ClassType = value
            OnPropertyChanged(New PropertyChangedEventArgs("ClassType"))
        End Set
    End Property
    Public ReadOnly Property HasClassType As Boolean
        Get
            ' VB string equality treats Nothing as equal to "", so Nothing returns False before
            ' ToLower could be called on it. Trimming applies only to the "none" test: " None "
            ' gives False, but "   " is not "", trims to "", differs from "none", and gives True.
            If ClassType = "" OrElse ClassType.ToLower.Trim() = "none" Then Return False
            Return True
        End Get
    End Property

#End Region

#Region " Enums "
    ''' <summary>
    ''' Values are set explicitly, so reordering the members does not change their numbers.
    ''' InvoiceLineItem is 0, which makes it, not Undefined, the value of an unassigned
    ''' TransactionType variable.
    ''' </summary>
    Public Enum TransactionType
        InvoiceLineItem = 0
        InvoicePayment = 1
        Adjustment = 2
        UnappliedPayment = 3
        Undefined = 4
        ''' <summary>
        ''' A filter value for every type (021 WC_TransactionDetailManager, SQL parameter "All"); no
        ''' transaction has it as its TranType.
        ''' </summary>
        All = 5
        ''' <summary>
        ''' Named by 026's ucPostTransactions filter; TranType never gives it.
        ''' </summary>
        Service = 6
    End Enum
#End Region
End Class
