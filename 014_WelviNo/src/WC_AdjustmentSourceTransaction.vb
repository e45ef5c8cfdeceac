''' <summary>
''' Carries the figures of one original transaction that an adjustment draws on: its amounts,
''' identifiers, apply date, invoice number and an optional card number string. Stored properties
''' follow one pattern: a private field plus a setter that writes it and raises the inherited
''' OnPropertyChanged with the property's name. Unlike the other entities in this set, none of them
''' carries the WC_DataStructure attribute. Two read-only properties are computed from
''' CreditCardNum, and its setter raises notifications for both, so anything bound to them refreshes
''' when the string changes.
''' </summary>
Public Class WC_AdjustmentSourceTransaction
    Inherits WC_DataStructureBase

    Private mstr_Descr As String = ""
    Private mstr_TransactionType As String = ""
    Private mdbl_OriginalTransactionAmount As Double = 0
    ''' <summary>
    ''' Kept apart from OriginalTransactionAmount and AmountToAdjust; this class never computes one
    ''' from the others, so callers must keep the three consistent.
    ''' </summary>
    Private mdbl_AdjustedTransactionAmountRemaining As Double = 0
    Private mdbl_AmountToAdjust As Double = 0
    ''' <summary>
    ''' Despite its prefix this field holds a String; it backs OriginalTransactionCode.
    ''' </summary>
    Private mdbl_OriginalTransactionCode As String = ""
    Private mint_OriginalTransactionID As Integer = 0
    ''' <summary>
    ''' An unset apply date reads as this fixed literal rather than Date.MinValue.
    ''' </summary>
    Private mdte_OriginalTransactionApplyDate As Date = #1/1/1900#
    Private mint_OriginalTransactionInvoiceNum As Integer = 0
    Private mint_OriginalTransactionProfileID As Integer = 0
    Private mint_PaymentTypeID As Integer = 0
    ''' <summary>
    ''' Starts as String.Empty, so HasRelatedCreditCardTransaction is False and
    ''' CreditCardTransactionID is 0 on a new instance.
    ''' </summary>
    Private mstr_CreditCardNum As String = String.Empty
    Private mbol_CreditCardType As Boolean = False

    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
        End Set
    End Property
    Public Property TransactionType() As String
        Get
            Return mstr_TransactionType
        End Get
        Set(ByVal value As String)
            mstr_TransactionType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("TransactionType"))
        End Set
    End Property
    Public Property PaymentTypeID() As Integer
        Get
            Return mint_PaymentTypeID
        End Get
        Set(ByVal value As Integer)
            mint_PaymentTypeID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PaymentTypeID"))
        End Set
    End Property
    Public Property OriginalTransactionAmount() As Double
        Get
            Return mdbl_OriginalTransactionAmount
        End Get
        Set(ByVal value As Double)
            mdbl_OriginalTransactionAmount = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("OriginalTransactionAmount"))
        End Set
    End Property
    Public Property AdjustedTransactionAmountRemaining() As Double
        Get
            Return mdbl_AdjustedTransactionAmountRemaining
        End Get
        Set(ByVal value As Double)
            mdbl_AdjustedTransactionAmountRemaining = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AdjustedTransactionAmountRemaining"))
        End Set
    End Property
    Public Property AmountToAdjust() As Double
        Get
            Return mdbl_AmountToAdjust
        End Get
        Set(ByVal value As Double)
            mdbl_AmountToAdjust = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AmountToAdjust"))
        End Set
    End Property
    Public Property OriginalTransactionCode() As String
        Get
            Return mdbl_OriginalTransactionCode
        End Get
        Set(ByVal value As String)
            mdbl_OriginalTransactionCode = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("OriginalTransactionCode"))
        End Set
    End Property
    Public Property OriginalTransactionID() As Integer
        Get
            Return mint_OriginalTransactionID
        End Get
        Set(ByVal value As Integer)
            mint_OriginalTransactionID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("OriginalTransactionID"))
        End Set
    End Property
    Public Property OriginalTransactionApplyDate() As Date
        Get
            Return mdte_OriginalTransactionApplyDate
        End Get
        Set(ByVal value As Date)
            mdte_OriginalTransactionApplyDate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("OriginalTransactionApplyDate"))
        End Set
    End Property
    Public Property OriginalTransactionInvoiceNum() As Integer
        Get
            Return mint_OriginalTransactionInvoiceNum
        End Get
        Set(ByVal value As Integer)
            mint_OriginalTransactionInvoiceNum = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("OriginalTransactionInvoiceNum"))
        End Set
    End Property
    Public Property OriginalTransactionProfileID() As Integer
        Get
            Return mint_OriginalTransactionProfileID
        End Get
        Set(ByVal value As Integer)
            mint_OriginalTransactionProfileID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("OriginalTransactionProfileID"))
        End Set
    End Property
    Public Property CreditCardType() As Boolean
        Get
            Return mbol_CreditCardType
        End Get
        Set(ByVal value As Boolean)
            mbol_CreditCardType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CreditCardType"))
        End Set
    End Property
    Public Property CreditCardNum() As String
        Get
            Return mstr_CreditCardNum
        End Get
        Set(ByVal value As String)
            mstr_CreditCardNum = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CreditCardNum"))
            ' The two derived properties depend on this field and have no setters of their own, so
            ' their notifications are raised here; without them bound views would keep showing the
            ' old derived values.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("HasRelatedCreditCardTransaction"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CreditCardTransactionID"))
        End Set
    End Property
    Public ReadOnly Property CreditCardTransactionID() As Integer
        Get
            Dim newTransID As Integer = 0

            ' An empty string skips parsing and returns 0; a Nothing value would throw at the
            ' Length call, as would HasRelatedCreditCardTransaction.
            If CreditCardNum.Length > 0 Then
                ' Drops the first five characters and parses the rest as Int32. For example,
                ' "XXXXX1234" has length 9, so Right takes 9 - 5 = 4 characters, giving 1234. A
                ' string of exactly five characters leaves an empty tail and Convert.ToInt32
                ' throws FormatException. Shorter strings give Right a negative length, which
                ' throws ArgumentException. A non-numeric tail throws FormatException, and too
                ' many digits throw OverflowException.
                newTransID = Convert.ToInt32(Microsoft.VisualBasic.Right(mstr_CreditCardNum, Microsoft.VisualBasic.Len(mstr_CreditCardNum) - 5))

            End If

            Return newTransID
        End Get
    End Property
    Public ReadOnly Property HasRelatedCreditCardTransaction() As Boolean
        Get
            ' True for any non-empty CreditCardNum, including strings too short or non-numeric for
            ' CreditCardTransactionID to parse.
            Return CreditCardNum.Length > 0
        End Get
    End Property


End Class
