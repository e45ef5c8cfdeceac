''' <summary>
''' Carries the settings for sending a payment receipt: whether to send one, where to send it, the
''' receipt markup, the payment total, the account's last four characters and the invoice numbers
''' covered. It only stores these values and applies no logic to them.
''' </summary>
Public Class WC_ReceiptOptions
    Private mbol_SendReceipt As Boolean
    Private mobj_ReceiptEmailAddress As String
    Private mstr_ReceiptMarkUp As String
    Private mdbl_PaymentTotal As Double
    Private mstr_AccountLastFour As String
    ''' <summary>
    ''' No initializer, so ReceiptInvoices is Nothing until a list is assigned, and callers must set
    ''' one before adding invoice numbers; the string fields also start as Nothing rather than empty
    ''' strings.
    ''' </summary>
    Private mlst_ReceiptInvoices As List(Of Integer)

    Public Property SendReceipt() As Boolean
        Get
            Return mbol_SendReceipt
        End Get
        Set(ByVal value As Boolean)
            mbol_SendReceipt = value
        End Set
    End Property
    Public Property ReceiptEmailAddress() As String
        Get
            Return mobj_ReceiptEmailAddress
        End Get
        Set(ByVal value As String)
            mobj_ReceiptEmailAddress = value
        End Set
    End Property
    Public Property ReceiptMarkUp() As String
        Get
            Return mstr_ReceiptMarkUp
        End Get
        Set(ByVal value As String)
            mstr_ReceiptMarkUp = value
        End Set
    End Property
    Public Property PaymentTotal() As Double
        Get
            Return mdbl_PaymentTotal
        End Get
        Set(ByVal value As Double)
            mdbl_PaymentTotal = value
        End Set
    End Property
    Public Property AccountLastFour() As String
        Get
            Return mstr_AccountLastFour
        End Get
        Set(ByVal value As String)
            mstr_AccountLastFour = value
        End Set
    End Property
    Public Property ReceiptInvoices() As List(Of Integer)
        Get
            Return mlst_ReceiptInvoices
        End Get
        Set(ByVal value As List(Of Integer))
            mlst_ReceiptInvoices = value
        End Set
    End Property
End Class
