Partial Class dsInvoicePayments
End Class
