''' <summary>
''' Holds a record ID plus two integer keys, one for an invoice line item and one for an event fee.
''' All three default to 0, and the setters store values without raising change notifications or
''' checking that the keys exist.
''' </summary>
Public Class WC_InvoiceLineItemEventFee
    Inherits WC_DataStructureBase

    Private mint_InvoiceLineItemEventFeeID As Integer
    Public Property InvoiceLineItemEventFeeID As Integer
        Get
            Return mint_InvoiceLineItemEventFeeID
        End Get
        Set
            mint_InvoiceLineItemEventFeeID = Value
        End Set
    End Property

    Private mint_InvoiceLineItemId As Integer
    Public Property InvoiceLineItemId As Integer
        Get
            Return mint_InvoiceLineItemId
        End Get
        Set
            mint_InvoiceLineItemId = Value
        End Set
    End Property

    Private mint_EventFeeId As Integer
    Public Property EventFeeId As Integer
        Get
            Return mint_EventFeeId
        End Get
        Set
            mint_EventFeeId = Value
        End Set
    End Property
End Class
