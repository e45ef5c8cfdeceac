Imports System.Data.SqlClient
Imports BelreNo
Imports ElsaRo
Imports Xunit

''' <summary>
''' The data export tool's job against the SQL Server stand-in: a query built in the wizard is
''' saved, listed among the user's saved queries, and run again from that list (the dashboard's
''' "open results in the profile selector").
''' </summary>
Public Class DataQueryViewModelDbTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mint_OldUserNum As Integer

    Public Sub New(fixture As SqlServerFixture)
        Using cn As New SqlConnection(fixture.ConnectionString)
            cn.Open()
            For Each sql As String In New String() {
                "Create Table QueryMembers (ProfileID int, MemberName nvarchar(100))",
                "Insert Into QueryMembers (ProfileID, MemberName) Values (3, 'Avery')",
                "Insert Into QueryMembers (ProfileID, MemberName) Values (4, 'Blake')",
                "Insert Into QueryMembers (ProfileID, MemberName) Values (8, 'Alden')"}
                Using cmd As New SqlCommand(sql, cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        mint_OldUserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        WC_ApplicationManager.ApplicationInstance.WC_UserNum = 5
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
        WC_ApplicationManager.ApplicationInstance.WC_UserNum = mint_OldUserNum
    End Sub

    <Fact>
    Public Sub A_saved_query_is_listed_and_runs_again_from_the_list()
        ' A raw-SQL query: the SQL built from fields goes through 021's WC_DataModelBridge, which
        ' cannot reflect over WelviNo's WPF collection type under Mono.
        Dim vm As New WC_DataQueryViewModel(0, False)
        vm.DataQuery.IsRawSQL = True
        vm.DataQuery.SQL = "Select ProfileID As [Profile ID], MemberName From QueryMembers Where MemberName Like 'A%'"
        vm.DataQuery.Name = "Members A"

        vm.PreviewDataCommand.Execute(Nothing)
        Assert.Equal(2, vm.PreviewDataTable.Rows.Count)

        vm.SaveCommandMethod()
        Assert.True(vm.DataQuery.ID > 0)
        Assert.True(vm.HasSavedQueries)
        Dim listed As TeltaTia.WC_DataQuery = vm.UsersDataQueryCollection.Single()
        Assert.Equal("Members A", listed.Name)
        Assert.Equal(5, listed.UserNum)

        ' The list is read without the definitions; running one reads its stored definition.
        Dim runner As New WC_DataQueryViewModel(-1, False)
        Assert.Equal(New List(Of Integer) From {3, 8}, runner.GetProfileIdsFromQuery(listed).OrderBy(Function(i) i).ToList())

        runner.UseSavedQueryCommand.Execute(listed)
        Assert.True(runner.DataQuery.IsRawSQL)
        Assert.Equal(vm.DataQuery.SQL, runner.DataQuery.SQL)
        Assert.Equal(listed.ID, runner.DataQuery.ID)
    End Sub

End Class
