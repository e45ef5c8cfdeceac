Partial Public Class dsPaymentSelector2
End Class
