Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' Saving auto revenue calculation (ARC) records on frmARCMain against the SQL Server stand-in: the form
''' loads its rows as it does on opening (GetARCs), and its own adapter daArc writes a new, a changed and a
''' deleted row with the insert, update and delete commands that the form's designer reads from frmARCMain.resx.
''' </summary>
Public Class FormAdapterSqlATests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As System.ComponentModel.LicenseContext

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        ' WC_WindowsForm asks the WPF main window for the session ID unless it is in design mode (no WPF here).
        mobj_OldLicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
        System.ComponentModel.LicenseManager.CurrentContext = mobj_OldLicenseContext
    End Sub

    ''' <summary>A Friend designer member of the form (the form is held as Object: the test project has no
    ''' System.Windows.Forms reference).</summary>
    Private Shared Function Member(Of T)(form As Object, name As String) As T
        Return CType(form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form, Nothing), T)
    End Function

    Private Function Scalar(sql As String, id As Integer) As Object
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@ArcID", id)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub ArcRecordIsInsertedEditedAndDeletedThroughTheFormsAdapter()
        Dim form As Object = New frmARCMain
        form.GetType().GetMethod("GetARCs", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, Nothing)
        Dim ds As DataSet = Member(Of DataSet)(form, "DsARC1")
        Dim da As SqlDataAdapter = Member(Of SqlDataAdapter)(form, "daArc")
        Dim table As DataTable = ds.Tables("AutoRevCalc")

        Dim row As DataRow = table.NewRow()
        row("Descr") = "Dues by employees"
        row("ProfileWhere") = "Profile_Member = 1"
        row("Formula") = "Profile_EmployeesFT * 10"
        row("ItemNum") = 3
        row("Inactive") = False
        row("DateCreated") = New Date(2026, 3, 4)
        table.Rows.Add(row)
        da.Update(ds, "AutoRevCalc")

        ' The insert's refresh select hands the new key back to the row.
        Dim id As Integer = CInt(row("ArcID"))
        Assert.True(id > 0)
        Assert.Equal("Profile_EmployeesFT * 10", CStr(Scalar("Select Formula From AutoRevCalc Where ArcID = @ArcID", id)))

        row("Descr") = "Dues by staff"
        row("Inactive") = True
        da.Update(ds, "AutoRevCalc")
        Assert.Equal("Dues by staff", CStr(Scalar("Select Descr From AutoRevCalc Where ArcID = @ArcID", id)))
        Assert.True(CBool(Scalar("Select Inactive From AutoRevCalc Where ArcID = @ArcID", id)))

        row.Delete()
        da.Update(ds, "AutoRevCalc")
        Assert.Equal(0, CInt(Scalar("Select Count(*) From AutoRevCalc Where ArcID = @ArcID", id)))
        form.Dispose()
    End Sub
End Class
