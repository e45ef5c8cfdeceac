' Checks WC_Intacct's calls against a GatewayStandIn object. The constructor seeds department,
' location and account records and points WC_Intacct's shared GatewayURL at the gateway. Each test
' then builds a WC_Intacct with accepted or refused credentials and asserts on the returned values
' and on what the gateway recorded. xUnit creates a new instance of the class for each test, so
' every test starts from freshly seeded records, and Dispose releases the gateway afterwards.
Imports IntacctGateway
Imports Xunit

Namespace TelviToIntacct
    Public Class WC_IntacctTests
        Implements IDisposable

        ''' <summary>
        ''' These credentials are the ones the gateway accepts. Tests that change only the password
        ''' get a refused login.
        ''' </summary>
        Private ReadOnly gateway As New GatewayStandIn With {.CompanyId = "ACME", .UserId = "xml_user", .Password = "secret"}

        Public Sub New()
            ' Two of the three departments are active, so an active-only listing should give D100
            ' and D300 in seeded order.
            gateway.Records("department") = New List(Of Dictionary(Of String, String)) From {
                New Dictionary(Of String, String) From {{"departmentid", "D100"}, {"title", "Sales"}, {"status", "active"}},
                New Dictionary(Of String, String) From {{"departmentid", "D200"}, {"title", "Old Projects"}, {"status", "inactive"}},
                New Dictionary(Of String, String) From {{"departmentid", "D300"}, {"title", "Finance"}, {"status", "active"}}}
            gateway.Records("location") = New List(Of Dictionary(Of String, String))
            gateway.Records("glaccount") = New List(Of Dictionary(Of String, String)) From {
                New Dictionary(Of String, String) From {{"accountno", "4000"}, {"title", "Dues Revenue"}}}
            ' GatewayURL is set through the type, so it applies to every WC_Intacct created
            ' afterwards in the run.
            TelviTo.WC_Intacct.GatewayURL = gateway.Url
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            gateway.Dispose()
        End Sub

        <Fact>
        Public Sub TestConnectToIntacct_AcceptedLoginGivesTrue()
            Dim intacct As New TelviTo.WC_Intacct("ACME", "xml_user", "secret")
            Assert.True(intacct.TestConnectToIntacct())
        End Sub

        <Fact>
        Public Sub TestConnectToIntacct_RefusedLoginGivesFalse()
            Dim intacct As New TelviTo.WC_Intacct("ACME", "xml_user", "wrong")
            Assert.False(intacct.TestConnectToIntacct())
        End Sub

        <Fact>
        Public Sub GetIntacctDepartments_ListsTheActiveDepartments()
            Dim intacct As New TelviTo.WC_Intacct("ACME", "xml_user", "secret")

            ' With False, the result is expected to leave out the inactive D200 and keep the
            ' seeded order, so index 1 is the Finance department.
            Dim departments = intacct.GetIntacctDepartments(False)

            Assert.Equal({"D100", "D300"}, departments.Select(Function(d) d.departmentid).ToArray())
            Assert.Equal("Finance", departments(1).title)
        End Sub

        <Fact>
        Public Sub GetIntacctDepartments_RefusedLoginThrowsWithTheGatewayError()
            Dim intacct As New TelviTo.WC_Intacct("ACME", "xml_user", "wrong")

            ' Assert.Throws matches the exact type, so the sign-in failure must surface as a plain
            ' Exception, not a subclass, and its message must carry the gateway's text.
            Dim ex = Assert.Throws(Of Exception)(Sub() intacct.GetIntacctDepartments(False))
            Assert.Contains("Sign-in information is incorrect", ex.Message)
        End Sub

        <Fact>
        Public Sub GetIntacctAccountsNotInSyvaTix_ListsNumberAndDescription()
            Dim intacct As New TelviTo.WC_Intacct("ACME", "xml_user", "secret")

            ' Only one account is seeded, so one row is expected, with the account number in
            ' column 0 and its title in column 1.
            Dim dt As DataTable = intacct.GetIntacctAccountsNotInSyvaTix()

            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal("4000", dt.Rows(0)(0))
            Assert.Equal("Dues Revenue", dt.Rows(0)(1))
        End Sub

        <Fact>
        Public Sub CreateGLTransaction_BalancedEntryIsRecorded()
            Dim intacct As New TelviTo.WC_Intacct("ACME", "xml_user", "secret")

            Dim result As String = intacct.CreateGLTransaction("GJ", New Date(2026, 3, 5), "Export Batch B1", "B1", New List(Of TelviTo.Intacct.API21.glentry) From {
                New TelviTo.Intacct.API21.glentry With {.trtype = "debit", .amount = "150.25", .glaccountno = "1000"},
                New TelviTo.Intacct.API21.glentry With {.trtype = "credit", .amount = "150.25", .glaccountno = "4000"}})

            ' An empty string means success. Errors come back as returned text rather than
            ' exceptions, as the next test shows.
            Assert.Equal("", result)
            Dim a As XNamespace = "http://tempuri.org/api.v2.1"
            Dim recorded As XElement = Assert.Single(gateway.GLTransactions)
            Assert.Equal("GJ", recorded.Element(a + "journalid").Value)
            ' The recorded date is a set of child elements. Joining their values checks year,
            ' month and day in that order, without leading zeros.
            Assert.Equal("2026-3-5", String.Join("-", recorded.Element(a + "datecreated").Elements().Select(Function(x) x.Value)))
            Assert.Equal("B1", recorded.Element(a + "referenceno").Value)
            ' Both entries must arrive in the given order, each with its type, account and amount
            ' unchanged.
            Assert.Equal({"debit 1000 150.25", "credit 4000 150.25"},
                         recorded.Descendants(a + "glentry").Select(Function(x) x.Element(a + "trtype").Value & " " & x.Element(a + "glaccountno").Value & " " & x.Element(a + "amount").Value).ToArray())
        End Sub

        <Fact>
        Public Sub CreateGLTransaction_UnbalancedEntryGivesTheGatewayError()
            Dim intacct As New TelviTo.WC_Intacct("ACME", "xml_user", "secret")

            ' The debit and credit differ by 0.25, which makes the entry unbalanced.
            Dim result As String = intacct.CreateGLTransaction("GJ", New Date(2026, 3, 5), "Export Batch B1", "B1", New List(Of TelviTo.Intacct.API21.glentry) From {
                New TelviTo.Intacct.API21.glentry With {.trtype = "debit", .amount = "150.25", .glaccountno = "1000"},
                New TelviTo.Intacct.API21.glentry With {.trtype = "credit", .amount = "150.00", .glaccountno = "4000"}})

            Assert.Contains("not balanced", result)
            ' A refused entry must leave nothing recorded on the gateway.
            Assert.Empty(gateway.GLTransactions)
        End Sub
    End Class
End Namespace
