' Covers the post-transactions screen: how SummarizeTransactions merges journal lines, and a full
' post to an Intacct package. The Intacct test class's constructor resets the tables and points
' the application's connection string and the Intacct client at the test database and gateway. It
' also loads the one package and sets two adjustment details on the view model. Dispose restores
' the connection string and disposes the gateway. Each test then picks a journal, runs
' PostCommand, and checks both what the gateway recorded and what the database marks as posted.
Imports System.Data.SqlClient
Imports BelreNo
Imports ElsaRo
Imports IntacctGateway
Imports WelviNo
Imports Xunit

' The journal entry summary of the post-transactions screen.
Public Class PostTransactionsViewModelTests

    ''' <summary>
    ''' Builds one journal line with only the fields the summary reads.
    ''' </summary>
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

        ' The third line's trailing space and lower-case class still match the first line, so the
        ' two merge; the Dues line stays apart because its class differs.
        Dim summary = WC_PostTransactionsViewModel.SummarizeTransactions(lines)

        ' Groups come out in the order in which their first line appears.
        Assert.Equal({"4000", "1200", "4000"}, summary.Select(Function(t) t.Account).ToArray())
        ' 10.1 plus 5.2 from the two merged lines.
        Assert.Equal(15.3, summary(0).CreditAmount)
        Assert.Equal(0, summary(0).DebitAmount)
        ' The merged line keeps the earlier apply date of its two lines.
        Assert.Equal(#3/1/2024#, summary(0).ApplyDate)
        Assert.Equal(10.1, summary(1).DebitAmount)
        Assert.Equal("Dues", summary(2).ClassType)
        ' Merging neither loses nor adds credit: 16.3 on both sides, compared to two decimals.
        Assert.Equal(lines.Sum(Function(t) t.CreditAmount), summary.Sum(Function(t) t.CreditAmount), 2)
    End Sub

End Class

''' <summary>
''' Posting to an Intacct package with Create Journal Entries on, against the SQL Server and Intacct
''' gateway stand-ins: two adjustments of one day, in departments D100 and D300.
''' </summary>
Public Class PostTransactionsViewModelIntacctTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mstr_ConnectionString As String
    ''' <summary>
    ''' The gateway's sign-in details match the package row inserted in the constructor; one test
    ''' changes the password so that sign-in fails.
    ''' </summary>
    Private ReadOnly gateway As New GatewayStandIn With {.CompanyId = "ACME", .UserId = "xml_user", .Password = "secret"}
    Private ReadOnly vm As WC_PostTransactionsViewModel

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        ' Emptying the tables first gives each test the same single package and two unposted
        ' adjustments.
        Execute("Delete From AccountingPackages", "Delete From Adjustments", "Delete From Transactions",
                "Insert Into AccountingPackages (Name, PackageType, Intacct_CustomerID, Intacct_UserID, Intacct_Password, AcquiredDate) Values ('Intacct Books', 3, 'ACME', 'xml_user', 'secret', '2026-01-01')",
                "Insert Into Adjustments (descr, Posted, AdjustmentAmount) Values ('A1', 0, 100)",
                "Insert Into Adjustments (descr, Posted, AdjustmentAmount) Values ('A2', 0, 50)")
        ' The old connection string is kept so that Dispose can put it back for other tests.
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_ConnectionString

        ' One inactive journal and one active journal; only the active one reaches the screen's
        ' list.
        gateway.Records("journal") = New List(Of Dictionary(Of String, String)) From {
            New Dictionary(Of String, String) From {{"symbol", "OLD"}, {"title", "Closed journal"}, {"status", "inactive"}},
            New Dictionary(Of String, String) From {{"symbol", "GJ"}, {"title", "General Journal"}, {"status", "active"}}}
        ' Only D100 is listed as a department, and there are no locations.
        gateway.Records("department") = New List(Of Dictionary(Of String, String)) From {
            New Dictionary(Of String, String) From {{"departmentid", "D100"}, {"title", "Sales"}, {"status", "active"}}}
        gateway.Records("location") = New List(Of Dictionary(Of String, String))
        ' GatewayURL is a shared setting, so it is set again for each test's gateway.
        TelviTo.WC_Intacct.GatewayURL = gateway.Url

        vm = New WC_PostTransactionsViewModel()
        ' Single fails the setup unless exactly one package is read back.
        vm.SelectedAccountingPackage = New WC_AccountingPackageManager().GetAllAccountingPackages().Single()
        Dim ids = Query("Select AdjustmentID From Adjustments Order By AdjustmentID")
        ' Both details share one apply date and the same debit and credit accounts; they differ
        ' only in amount and department.
        vm.SetTransactionDetails({Detail(CInt(ids(0)), 100, "D100"), Detail(CInt(ids(1)), 50, "D300")})
        vm.PostToJournal = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
        gateway.Dispose()
    End Sub

    Private Shared Function Detail(adjustmentID As Integer, amount As Double, department As String) As WC_TransactionDetail
        Return New WC_TransactionDetail With {.TranType = "Adjustment", .TranID = adjustmentID, .TranAmount = amount, .ApplyDate = #3/5/2026#,
                                              .DebitAccount = "1200", .CreditAccount = "4000", .IntacctDepartmentID = department, .IntacctLocationID = ""}
    End Function

    ' The journals the screen's dropdown offers: the list behind IntacctJournalCollectionView (a WPF
    ' view, which Mono does not have).
    Private Function Journals() As List(Of WC_PostTransactionsViewModel.ListItem)
        ' Reads the private list by reflection; if that field is renamed, GetField returns Nothing
        ' and this line throws.
        Dim list = GetType(WC_PostTransactionsViewModel).GetField("mobj_IntacctJournalCollection", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(vm)
        Return CType(list, IEnumerable).Cast(Of WC_PostTransactionsViewModel.ListItem).ToList()
    End Function

    ''' <summary>
    ''' Runs each statement in order on one connection.
    ''' </summary>
    Private Sub Execute(ParamArray sql As String())
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            For Each s In sql
                Using cmd As New SqlCommand(s, cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Collects the first column of every row.
    ''' </summary>
    Private Function Query(sql As String) As List(Of Object)
        Dim values As New List(Of Object)
        Using cn As New SqlConnection(mstr_ConnectionString), cmd As New SqlCommand(sql, cn)
            cn.Open()
            Using rdr = cmd.ExecuteReader()
                While rdr.Read()
                    values.Add(rdr(0))
                End While
            End Using
        End Using
        Return values
    End Function

    <Fact>
    Public Sub PostingSendsTheDaysJournalEntryToThePickedJournalAndPostsTheAdjustments()
        Assert.False(vm.CanPost) ' no journal picked yet
        ' Assert.Single also shows that the inactive journal was left out.
        vm.SelectedJournal = Assert.Single(Journals())
        Assert.True(vm.CanPost)

        vm.PostCommand.Execute(vm.SelectedAccountingPackage)

        Dim a As XNamespace = "http://tempuri.org/api.v2.1"
        ' Both adjustments fall on the same day, so they go out as a single entry.
        Dim recorded As XElement = Assert.Single(gateway.GLTransactions)
        Assert.Equal("GJ", recorded.Element(a + "journalid").Value)
        Assert.Equal(vm.BatchPostingNumber, recorded.Element(a + "referenceno").Value)
        ' Each detail gives a debit line and then a credit line, in detail order, with amounts to
        ' two decimals and the detail's own department.
        Assert.Equal({"debit 1200 100.00 D100", "credit 4000 100.00 D100", "debit 1200 50.00 D300", "credit 4000 50.00 D300"},
                     recorded.Descendants(a + "glentry").Select(Function(e) String.Join(" ", e.Element(a + "trtype").Value, e.Element(a + "glaccountno").Value,
                                                                                       e.Element(a + "amount").Value, e.Element(a + "departmentid").Value)).ToArray())
        Assert.Empty(vm.FailedToPostTransactionSummaries)
        ' Both adjustments are marked posted with the batch number that was sent as the entry's
        ' reference.
        Assert.Equal({vm.BatchPostingNumber, vm.BatchPostingNumber}, Query("Select Batch_Posting From Adjustments Where Posted = 1").Select(Function(x) CStr(x)).ToArray())
        ' There is one Transactions row for each journal line: two details with two sides each.
        Assert.Equal(4, Query("Select TransactionID From Transactions").Count)
    End Sub

    <Fact>
    Public Sub AnEntryIntacctRefusesIsReportedAndItsTransactionsStayUnposted()
        vm.SelectedJournal = Journals()(0)
        ' The package still holds the old password, so the gateway refuses the sign-in.
        gateway.Password = "changed"

        vm.PostCommand.Execute(vm.SelectedAccountingPackage)

        Assert.Empty(gateway.GLTransactions)
        Assert.Equal(2, vm.FailedToPostTransactions.Count)
        ' 100 plus 50: the credits of both details are reported.
        Assert.Equal(150, vm.FailedToPostTransactionSummaries.Sum(Function(x) x.Transaction.CreditAmount))
        Assert.Contains("Sign-in information is incorrect", vm.FailedToPostTransactionSummaries(0).Message)
        ' Neither adjustment is marked posted, and no Transactions rows are written.
        Assert.Empty(Query("Select AdjustmentID From Adjustments Where Posted = 1"))
        Assert.Empty(Query("Select TransactionID From Transactions"))
    End Sub

End Class
