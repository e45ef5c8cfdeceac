' Represents one payment: amount, type, date, check number, notes, a tax and non-tax split, plus a
' credit card transaction object and a gateway payment profile created with it. Setters raise the
' base class change notification by name, except GatewayPaymentProfile. PayType is inferred as
' well as stored: its getter promotes the type to CreditCard whenever the card transaction holds
' card data. The Amount setter uses that result to copy the amount into the card transaction,
' keeping the two equal for card payments.
Imports System.Xml.Serialization

Imports Newtonsoft.Json

Public Class WC_Payment
    Inherits WC_DataStructureBase
    ''' <summary>
    ''' Members take the implicit values 0 to 4 in declared order, so inserting or reordering them
    ''' changes any number stored or compared elsewhere.
    ''' </summary>
    Public Enum PayTypeEnum
        Cash
        Check
        CreditCard
        ''' <summary>
        ''' A payment type that is neither cash nor check (021 WC_PaymentTypesManager), and a
        ''' payment taken by an outside event system (021 WC_CVentManager).
        ''' </summary>
        PrePayment
        EventPayment
    End Enum

    Private mdbl_Amount As Double = 0
    Private mint_PaymentTypeID As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mdte_PaymentDate As Date = Date.Today
    Private mstr_CheckNumber As String = ""
    Private mstr_Notes As String = ""
    Private mobj_PayType As PayTypeEnum = PayTypeEnum.Cash
    ''' <summary>
    ''' Created with every payment, so the card transaction is not Nothing unless a caller assigns
    ''' Nothing through CreditCardTransaction.
    ''' </summary>
    Private mobj_CreditCardTransaction As New WC_CreditCardTransaction
    Private mdbl_TaxAmount As Double = 0
    Private mdbl_NonTaxAmount As Double = 0
    Private mobj_GatewayPaymentProfile As New WC_GatewayPaymentProfile


    'Public

    Public Property Amount() As Double
        Get
            Return mdbl_Amount
        End Get
        Set(ByVal value As Double)
            mdbl_Amount = value

            'check if cc transaction needs updating

            If Me.PayType = PayTypeEnum.CreditCard Then
                If Not Me.CreditCardTransaction Is Nothing Then
                    If Me.CreditCardTransaction.Amount <> mdbl_Amount Then
                        Me.CreditCardTransaction.Amount = mdbl_Amount
                    End If
                End If
            End If

            OnPropertyChanged("Amount")
        End Set
    End Property

    Public ReadOnly Property DisplayAmount() As String
        Get
            ' Currency format follows the current culture, so 1234.5 shows as $1,234.50 under
            ' en-US.
            Return Format(Amount, "c")
        End Get
    End Property

    Public Property PaymentTypeID() As Integer
        Get
            Return mint_PaymentTypeID
        End Get
        Set(ByVal value As Integer)
            mint_PaymentTypeID = value
            OnPropertyChanged("PaymentTypeID")
        End Set
    End Property
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
            OnPropertyChanged("ProfileID")
        End Set
    End Property
    Public Property PaymentDate() As Date
        Get
            Return mdte_PaymentDate
        End Get
        Set(ByVal value As Date)
            mdte_PaymentDate = value
            OnPropertyChanged("PaymentDate")
        End Set
    End Property
    Public Property CheckNumber() As String
        Get
            Return mstr_CheckNumber
        End Get
        Set(ByVal value As String)
            mstr_CheckNumber = value
            OnPropertyChanged("CheckNumber")
        End Set
    End Property
    Public Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal value As String)
            mstr_Notes = value
            OnPropertyChanged("Notes")
        End Set
    End Property
    Public Property PayType() As PayTypeEnum
        Get
            If Not Me.CreditCardTransaction Is Nothing Then
                ' Or evaluates all three operands, so CardNum is trimmed even when an encryption
                ' flag is already true; a non-blank number or either flag alone is enough.
                If CreditCardTransaction.CardNum.Trim <> ""   _
                            Or CreditCardTransaction.CardEncryptedANSIX9241 _
                            Or CreditCardTransaction.CardEncryptedWC Then
                    ' The promotion is written to the field without a change notification, and it
                    ' is not undone if the card data is later cleared.
                    mobj_PayType = PayTypeEnum.CreditCard
                End If
            End If
            Return mobj_PayType
        End Get
        Set(ByVal value As PayTypeEnum)
            mobj_PayType = value
            OnPropertyChanged("PayType")
        End Set
    End Property


    ' Credit Card Information

    Public Property CreditCardTransaction() As WC_CreditCardTransaction
        Get
            Return mobj_CreditCardTransaction
        End Get
        Set(ByVal value As WC_CreditCardTransaction)
            mobj_CreditCardTransaction = value
            OnPropertyChanged("CreditCardTransaction")
        End Set
    End Property

    Public Property TaxAmount() As Double
        Get
            Return mdbl_TaxAmount
        End Get
        Set(ByVal value As Double)
            mdbl_TaxAmount = value
            OnPropertyChanged("TaxAmount")
        End Set
    End Property

    Public Property NonTaxAmount() As Double
        Get
            Return mdbl_NonTaxAmount
        End Get
        Set(ByVal value As Double)
            mdbl_NonTaxAmount = value
            OnPropertyChanged("NonTaxAmount")
        End Set
    End Property

    Public ReadOnly Property TaxAmountDisplay
        Get
            Return Format(TaxAmount, "c")
        End Get
    End Property

    Public ReadOnly Property NonTaxAmountDisplay
        Get
            Return Format(NonTaxAmount, "c")
        End Get
    End Property

    Public Property GatewayPaymentProfile As WC_GatewayPaymentProfile
        Get
            Return mobj_GatewayPaymentProfile
        End Get
        Set(ByVal value As WC_GatewayPaymentProfile)
            ' Unlike the other setters, replacing this object raises no change notification.
            mobj_GatewayPaymentProfile = value
        End Set
    End Property

End Class
