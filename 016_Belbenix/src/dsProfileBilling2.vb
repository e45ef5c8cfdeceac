Partial Public Class dsProfileBilling2


    Partial Public Class BillingDataTable

    End Class


End Class
