Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' The pledge campaign screen's save job against the SQL Server stand-in, through the form's own
''' data adapter (its insert, update and delete commands read their SQL from frmPledgeCampaignMain.resx):
''' a new campaign is inserted and gets its ID back, an edit is saved and read back by the form's
''' load, and a deleted row leaves the table.
''' </summary>
Public Class FormAdapterSqlBTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As System.ComponentModel.LicenseContext

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        ' WC_WindowsForm asks the WPF main window for the session ID, and there is no WPF here; the
        ' design-time context is the form's own way of skipping that call (the session ID is then 0).
        mobj_OldLicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
        System.ComponentModel.LicenseManager.CurrentContext = mobj_OldLicenseContext
    End Sub

    ''' <summary>The form's Friend designer members (the adapter and the data set). The forms are held as Object
    ''' and reached late-bound, as the test project has no System.Windows.Forms reference.</summary>
    Private Shared Function Member(Of T)(form As Object, name As String) As T
        Return CType(form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form, Nothing), T)
    End Function

    Private Function Scalar(sql As String, id As Integer) As Object
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@ID", id)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub PledgeCampaignIsInsertedEditedAndDeletedThroughTheFormsAdapter()
        Dim form As Object = New frmPledgeCampaignMain
        Dim da As SqlDataAdapter = Member(Of SqlDataAdapter)(form, "daPledgeCampaign")
        Dim ds As DataSet = Member(Of DataSet)(form, "DsPledgeCampaign1")

        Dim row As DataRow = ds.Tables("PledgeCampaign").NewRow()
        row("CampaignName") = "Building Fund"
        row("CampaignYear") = 2026
        row("Goal") = 5000.0
        row("StartDate") = New Date(2026, 1, 1)
        row("EndDate") = New Date(2026, 12, 31)
        ds.Tables("PledgeCampaign").Rows.Add(row)
        da.Update(ds, "PledgeCampaign")
        Dim id As Integer = CInt(row("PledgeCampaignID"))
        Assert.True(id > 0)
        Assert.Equal("Building Fund", CStr(Scalar("SELECT CampaignName FROM PledgeCampaign WHERE PledgeCampaignID = @ID", id)))

        row("CampaignName") = "Roof Fund"
        row("Goal") = 7500.0
        da.Update(ds, "PledgeCampaign")

        Dim reopened As Object = New frmPledgeCampaignMain
        reopened.AddPledgeCampaignID(id)
        reopened.GetPledgeCampaigns()
        Dim table As DataTable = Member(Of DataSet)(reopened, "DsPledgeCampaign1").Tables("PledgeCampaign")
        Assert.Equal(1, table.Rows.Count)
        Assert.Equal("Roof Fund", CStr(table.Rows(0)("CampaignName")))
        Assert.Equal(7500.0, CDbl(table.Rows(0)("Goal")))

        table.Rows(0).Delete()
        Member(Of SqlDataAdapter)(reopened, "daPledgeCampaign").Update(table)
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM PledgeCampaign WHERE PledgeCampaignID = @ID", id)))
    End Sub
End Class
