Option Explicit On
Option Strict On

Partial Class dsProfileBilling
End Class

Partial Class dsProfileBilling
    Partial Class BillingDataTable

    End Class

End Class

Partial Class dsProfileBilling
End Class
