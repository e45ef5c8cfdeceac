Imports ElsaRo
Imports WelviNo
Imports Xunit

' The journal entry summary of the post-transactions screen.
Public Class PostTransactionsViewModelTests

    Private Shared Function Line(account As String, classType As String, debit As Double, credit As Double, applyDate As Date) As WC_Transaction
        Dim t As New WC_Transaction
        t.Account = account
        t.ClassType = classType
        t.DebitAmount = debit
        t.CreditAmount = credit
        t.ApplyDate = applyDate
        Return t
    End Function

    <Fact>
    Public Sub LinesOfOneAccountAndClassAreSummedInFirstSeenOrder()
        Dim lines = {
            Line("4000", "None", 0, 10.1, #3/2/2024#),
            Line("1200", "None", 10.1, 0, #3/2/2024#),
            Line("4000 ", "none", 0, 5.2, #3/1/2024#),
            Line("4000", "Dues", 0, 1, #3/3/2024#)}

        Dim summary = WC_PostTransactionsViewModel.SummarizeTransactions(lines)

        Assert.Equal({"4000", "1200", "4000"}, summary.Select(Function(t) t.Account).ToArray())
        Assert.Equal(15.3, summary(0).CreditAmount)
        Assert.Equal(0, summary(0).DebitAmount)
        Assert.Equal(#3/1/2024#, summary(0).ApplyDate)
        Assert.Equal(10.1, summary(1).DebitAmount)
        Assert.Equal("Dues", summary(2).ClassType)
        Assert.Equal(lines.Sum(Function(t) t.CreditAmount), summary.Sum(Function(t) t.CreditAmount), 2)
    End Sub

End Class
