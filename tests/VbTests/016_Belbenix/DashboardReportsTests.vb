' Saves two dashboard tabs for a new user, then builds the dashboard screen by reflection. It
' fills the screen's user pick list by hand and calls its listing method to check the tab order
' and the boxes bound to the first tab. The fixture's connection string is installed for each test
' and put back in Dispose.
Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' Dashboard tabs against the SQL Server stand-in: two reports saved for a user through IG_DashboardReports
''' (a new tab at a taken position moves the other one to the end), then listed by frmDashboardReports'
''' GetDashboardReports, which shows the tab in the first position.
''' </summary>
Public Class DashboardReportsTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As System.ComponentModel.LicenseContext

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test sets the shared connection string
    ''' and license context here. Dispose then restores the previous ones.
    ''' </summary>
    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        mobj_OldLicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        ' Forms created afterwards are built as the designer builds them.
        System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        System.ComponentModel.LicenseManager.CurrentContext = mobj_OldLicenseContext
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
    End Sub

    ''' <summary>
    ''' Reads a property by name, public or not. An unknown name gives Nothing from GetProperty, so
    ''' the call throws a NullReferenceException.
    ''' </summary>
    Private Shared Function Member(Of T)(form As Object, name As String) As T
        Return CType(form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form, Nothing), T)
    End Function

    Private Function Scalar(sql As String, id As Integer) As Object
        Using cn As New SqlConnection(mstr_ConnectionString), cmd As New SqlCommand(sql, cn)
            cmd.Parameters.AddWithValue("@ID", id)
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function SaveTab(userNum As Integer, name As String, position As Integer) As Integer
        Dim report As New IG_DashboardReports
        report.UserNum = userNum
        report.TabName = name
        report.TabPosition = position
        report.ReportPath = "http://reports.example/" & name
        report.IsWebPage = 1
        ' The test relies on InsertDashboardReports setting ID on the object, which is returned
        ' here.
        report.InsertDashboardReports()
        Return report.ID
    End Function

    <Fact>
    Public Sub SavedTabsAreListedInTheirPositions()
        Dim userNum As Integer = CInt(Scalar("INSERT INTO Users (UserName, Inactive) VALUES ('dana', 0); SELECT SCOPE_IDENTITY()", 0))
        Dim salesID As Integer = SaveTab(userNum, "Sales", 0)
        ' Both tabs ask for position 0. After the second save, Sales is found at 1 and Members
        ' holds 0.
        Dim membersID As Integer = SaveTab(userNum, "Members", 0)
        Assert.True(salesID > 0)
        Assert.NotEqual(salesID, membersID)
        Assert.Equal(1, CInt(Scalar("SELECT TabPosition FROM DashboardReports WHERE ID = @ID", salesID)))

        Using form As IDisposable = CType(Activator.CreateInstance(GetType(IG_DashboardReports).Assembly.GetType("Belbenix.frmDashboardReports", True)), IDisposable)
            ' The user pick list: under Mono a list given as a DataSet with "Users.UserNum" members lists nothing,
            ' so it gets the same users as a table (what GetUsers fills).
            Dim users As DataSet = Member(Of DataSet)(form, "DsUsers1")
            ' The adapter is pointed at the fixture's database and given the active-users query
            ' before it fills the set's first table.
            Member(Of Object)(form, "daUsers").SelectCommand.Connection.ConnectionString = mstr_ConnectionString
            Member(Of Object)(form, "daUsers").SelectCommand.CommandText = "Select Username, Usernum from Users Where Inactive = 0 Order By Username ASC"
            Member(Of Object)(form, "daUsers").Fill(users.Tables(0))
            Dim pickList As Object = Member(Of Object)(form, "ddUser")
            pickList.DisplayMember = "UserName"
            pickList.ValueMember = "UserNum"
            pickList.DataSource = users.Tables(0)
            ' The listing that follows is expected to show this selected user's tabs.
            pickList.SelectedValue = userNum

            ' GetMethod is asked for non-public members only. A failure inside the method arrives
            ' wrapped in TargetInvocationException.
            form.GetType().GetMethod("GetDashboardReports", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, Nothing)

            Dim tabs As DataTable = Member(Of DataSet)(form, "DsDashboardReports1").Tables(0)
            ' Rows come in position order: Members at 0, then Sales at 1.
            Assert.Equal({"Members", "Sales"}, tabs.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("TabName"))).ToArray())
            Assert.Equal(membersID.ToString(), CStr(Member(Of Object)(form, "txtReportID").Text))
            Assert.Equal("Members", CStr(Member(Of Object)(form, "txtTabName").Text))
            Assert.Equal("0", CStr(Member(Of Object)(form, "txtTabPosition").Text))
        End Using
    End Sub

End Class
