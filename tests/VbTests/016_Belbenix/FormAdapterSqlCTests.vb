Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' The profile screen's Addresses tab against the SQL Server stand-in, through the form's own
''' data adapter (its insert, update and delete commands read their SQL from
''' frmProfilesMainAddresses.resx): the tab loads a profile's addresses, its save writes an edited
''' row and a new one (which gets its ID back on the reload), and a deleted row leaves the table.
''' </summary>
Public Class FormAdapterSqlCTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As System.ComponentModel.LicenseContext

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        ' WC_WindowsForm reads its session ID from the WPF main window, which does not run here;
        ' in design-time mode it takes 0 instead, as when the designer builds the form.
        mobj_OldLicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        System.ComponentModel.LicenseManager.CurrentContext = mobj_OldLicenseContext
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
    End Sub

    ''' <summary>The form's Friend designer members (the adapter, the data set, the connection).</summary>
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

    ''' <summary>
    ''' The Addresses tab as the profile screen opens it: connection set as its Load does, then GetData.
    ''' Created by name and called late-bound, as this project has no System.Windows.Forms reference.
    ''' </summary>
    Private Function OpenAddressesTab(profileID As Integer) As Object
        Dim form As Object = Activator.CreateInstance(GetType(IG_Invoice).Assembly.GetType("Belbenix.frmProfilesMainAddresses", True))
        form.ProfileID = profileID
        Member(Of SqlConnection)(form, "SqlConnection1").ConnectionString = mstr_ConnectionString
        form.GetData()
        Return form
    End Function

    <Fact>
    Public Sub AddressesAreEditedAddedAndDeletedThroughTheTabsAdapter()
        Dim profileID As Integer = CInt(Scalar("INSERT INTO Profile (OrgName, InheritAddressFrom) VALUES ('Acme', 0); SELECT SCOPE_IDENTITY()", 0))
        Dim firstID As Integer = CInt(Scalar("INSERT INTO ProfileAddress (ProfileID, AddressType, Address1, City) VALUES (@ID, 'Billing', '1 Main St', 'Dover'); SELECT SCOPE_IDENTITY()", profileID))

        Dim form As Object = OpenAddressesTab(profileID)
        Dim table As DataTable = Member(Of DataSet)(form, "DsProfileAddress1").Tables("ProfileAddress")
        Assert.Equal(1, table.Rows.Count)

        table.Rows(0)("City") = "Salem"
        Dim added As DataRow = table.NewRow()
        added("ProfileID") = profileID
        added("AddressType") = "Shipping"
        added("Address1") = "9 Dock Rd"
        added("City") = "Camden"
        added("ProfileDefault") = False
        table.Rows.Add(added)
        ' What the tab's Save menu item runs: daProfileAddress.Update, then GetData to reload.
        Member(Of SqlDataAdapter)(form, "daProfileAddress").Update(Member(Of DataSet)(form, "DsProfileAddress1"), "ProfileAddress")
        form.GetData()

        Assert.Equal("Salem", CStr(Scalar("SELECT City FROM ProfileAddress WHERE ID = @ID", firstID)))
        Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM ProfileAddress WHERE ProfileID = @ID", profileID)))
        Dim shipping As DataRow = table.Select("AddressType = 'Shipping'").Single()
        Dim shippingID As Integer = CInt(shipping("ID"))
        Assert.NotEqual(firstID, shippingID)
        Assert.Equal("Camden", CStr(Scalar("SELECT City FROM ProfileAddress WHERE ID = @ID", shippingID)))

        shipping.Delete()
        Member(Of SqlDataAdapter)(form, "daProfileAddress").Update(table)
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM ProfileAddress WHERE ID = @ID", shippingID)))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM ProfileAddress WHERE ProfileID = @ID", profileID)))
    End Sub
End Class
