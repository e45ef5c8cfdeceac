Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' The sales opportunity screen (frmSalesOpportunityMain) against the SQL Server stand-in: it loads the
''' opportunities its SQL names as on opening (GetSetUp's steps), shows the current one in its bound boxes, and its
''' save (SaveChanges) writes an edit typed into a box through daSalesOpportunity and copies the values from
''' before the save to SalesOpportunityHistory.
''' </summary>
Public Class SalesOpportunityMainTests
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

    ''' <summary>The form's Friend designer members (data sets, adapters).</summary>
    Private Shared Function Member(Of T)(form As Object, name As String) As T
        Return CType(form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form, Nothing), T)
    End Function

    ''' <summary>The form's Friend methods (GetUsers, FillSalesOpportunityDataset, SaveChanges).</summary>
    Private Shared Sub Invoke(form As Object, name As String, ParamArray args() As Object)
        Try
            form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(form, args)
        Catch ex As TargetInvocationException
            System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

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
    Public Sub AnOpportunityIsLoadedAndAnEditTypedIntoItsBoxIsSaved()
        Dim messages As New List(Of String)
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages)
        Dim profileID As Integer = CInt(Scalar("INSERT INTO Profile (OrgInd, OrgName, ASF, Email, DateCreated) VALUES (1, 'Acme', 'Acme', '', GETDATE()); SELECT SCOPE_IDENTITY()", 0))
        Dim itemNum As Integer = 7201
        Scalar("INSERT INTO RevenueItems (ItemNum, ItemName, Inactive) VALUES (@ID, 'Consulting', 0)", itemNum)
        ' The history copy writes the numbers as SQL text, so the opportunity has them all (a NULL one gives no copy).
        Dim salesID As Integer = CInt(Scalar("INSERT INTO SalesOpportunity (ProfileID, WorkingWithProfileID, ReferredByProfileID, ItemNum, Probability, EstimatedAmount, Descr, AssignedTo, Closed, Expired, ActualAmount, Source, Lost, Started, DateCreated, InitialPayment, RenewalAmount, ProjectID, ActualRenewalAmount, EsitmatedClose) " &
                                             "VALUES (@ID, 0, 0, " & itemNum & ", '50', 1200, 'Website redesign', 0, 0, 0, 0, 'Referral', 0, 0, GETDATE(), 0, 0, 0, 0, '2026-03-31'); SELECT SCOPE_IDENTITY()", profileID))
        Scalar("UPDATE Settings SET Sales_ProspectProtection = 0", 0)

        Dim form As Object = Activator.CreateInstance(GetType(IG_Invoice).Assembly.GetType("Belbenix.frmSalesOpportunityMain", True))
        ' What the browser and the insert screen hand the screen: the SQL of the opportunities to show.
        form.SQL = "Select * From SalesOpportunity Where SalesID = " & salesID
        ' The screen's opening (its Load handler's GetSetUp) less FormSetUp.ApplyDefaults, whose grid menus need WPF
        ' (not on Mono): the pick lists, the opportunities and their display names.
        Invoke(form, "GetUsers")
        Invoke(form, "GetRevenueItems")
        Invoke(form, "FillSalesOpportunityDataset")
        Invoke(form, "GetDisplayName")
        ' GetSetUp's last step: the snapshot the save copies to history.
        form.GetType().GetField("copy_DsSalesOpportunity", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(form, Member(Of DataSet)(form, "DsSalesOpportunity1").Copy())
        Dim opportunities As DataTable = Member(Of DataSet)(form, "DsSalesOpportunity1").Tables("SalesOpportunity")
        Assert.Equal(1, opportunities.Rows.Count)
        Assert.Equal("Acme - Consulting", CStr(opportunities.Rows(0)("DisplayName")))

        ' The description box shows the loaded row through its binding (live once the box's window exists, as on
        ' screen); an edit typed into it is what the save writes.
        Dim descrBox As Object = Member(Of Object)(form, "txtDescr")
        Dim boxWindow As IntPtr = descrBox.Handle
        Assert.Equal("Website redesign", CStr(descrBox.Text))
        Assert.Equal(New Date(2026, 3, 31), CDate(Member(Of Object)(form, "dteEstimatedClose").Value).Date) ' and its date picker
        descrBox.Text = "Website redesign and hosting"
        descrBox.DataBindings("Text").WriteValue() ' what leaving the box (its validation) does
        ' The Save button's work once its question is answered Yes.
        Invoke(form, "SaveChanges")
        watcher.Abort()
        Assert.Equal({"Sales Opportunity(s) Saved"}, messages.Distinct().ToArray())

        Assert.Equal("Website redesign and hosting", CStr(Scalar("SELECT Descr FROM SalesOpportunity WHERE SalesID = @ID", salesID)))
        Assert.Equal("Referral", CStr(Scalar("SELECT Source FROM SalesOpportunity WHERE SalesID = @ID", salesID)))
        ' The history keeps the values from before the save.
        Assert.Equal("Website redesign", CStr(Scalar("SELECT Descr FROM SalesOpportunityHistory WHERE SalesID = @ID", salesID)))
        Assert.Null(opportunities.GetChanges())
    End Sub
End Class
