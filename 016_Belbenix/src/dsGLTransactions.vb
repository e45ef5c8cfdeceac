Partial Class dsGLTransactions
    Partial Public Class TransactionsDataTable

    End Class
    Partial Public Class TransactionsRow

    End Class
End Class
