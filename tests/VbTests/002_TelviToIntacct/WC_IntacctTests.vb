Imports IntacctGateway
Imports Xunit

Namespace TelviToIntacct
    Public Class WC_IntacctTests
        Implements IDisposable

        Private ReadOnly gateway As New GatewayStandIn With {.CompanyId = "ACME", .UserId = "xml_user", .Password = "secret"}

        Public Sub New()
            gateway.Records("department") = New List(Of Dictionary(Of String, String)) From {
                New Dictionary(Of String, String) From {{"departmentid", "D100"}, {"title", "Sales"}, {"status", "active"}},
                New Dictionary(Of String, String) From {{"departmentid", "D200"}, {"title", "Old Projects"}, {"status", "inactive"}},
                New Dictionary(Of String, String) From {{"departmentid", "D300"}, {"title", "Finance"}, {"status", "active"}}}
            gateway.Records("location") = New List(Of Dictionary(Of String, String))
            gateway.Records("glaccount") = New List(Of Dictionary(Of String, String)) From {
                New Dictionary(Of String, String) From {{"accountno", "4000"}, {"title", "Dues Revenue"}}}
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

            Dim departments = intacct.GetIntacctDepartments(False)

            Assert.Equal({"D100", "D300"}, departments.Select(Function(d) d.departmentid).ToArray())
            Assert.Equal("Finance", departments(1).title)
        End Sub

        <Fact>
        Public Sub GetIntacctDepartments_RefusedLoginThrowsWithTheGatewayError()
            Dim intacct As New TelviTo.WC_Intacct("ACME", "xml_user", "wrong")

            Dim ex = Assert.Throws(Of Exception)(Sub() intacct.GetIntacctDepartments(False))
            Assert.Contains("Sign-in information is incorrect", ex.Message)
        End Sub

        <Fact>
        Public Sub GetIntacctAccountsNotInSyvaTix_ListsNumberAndDescription()
            Dim intacct As New TelviTo.WC_Intacct("ACME", "xml_user", "secret")

            Dim dt As DataTable = intacct.GetIntacctAccountsNotInSyvaTix()

            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal("4000", dt.Rows(0)(0))
            Assert.Equal("Dues Revenue", dt.Rows(0)(1))
        End Sub
    End Class
End Namespace
