Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' The billing screen (frmBillingMain) against the SQL Server stand-in: with the SQL a caller hands it, its opening
''' steps fill the pick lists and the billing records, its boxes show the record through their bindings to bsBilling,
''' and its save, UpdateBillingTable, writes an edit typed into a box through WC_BillingManager.Update.
''' </summary>
Public Class BillingMainTests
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

    ''' <summary>The form's Friend designer members (controls, data sets).</summary>
    Private Shared Function Member(Of T)(form As Object, name As String) As T
        Return CType(form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form, Nothing), T)
    End Function

    ''' <summary>The form's Friend methods (UpdateBillingTable).</summary>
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
    Public Sub ABillingRecordIsShownInItsBoxesAndAnEditTypedIntoOneIsSaved()
        Dim messages As New List(Of String)
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages)
        Dim itemNum As Integer = 7101
        Scalar("INSERT INTO RevenueItems (ItemNum, ItemName, Inactive) VALUES (@ID, 'Annual dues', 0)", itemNum)
        Dim profileID As Integer = CInt(Scalar("INSERT INTO Profile (OrgInd, OrgName, ASF) VALUES (1, 'Acme', 'Acme'); SELECT SCOPE_IDENTITY()", 0))
        ' The save converts every column of the record (a NULL one throws), so the record has them all.
        Dim billingID As Integer = CInt(Scalar("INSERT INTO Billing (ProfileID, AnchorMonth, AnchorDay, StartingYear, RevenueItem, ItemNum, Quantity, UnitPrice, BasePrice, FlatFee, " &
                                               "BillingCycle, AmountPerCycle, YearlyAmount, Notes, DateCreated, SoldBy, Descr, Options, Attention, Taxable, InvoiceSeparately, BillManually, " &
                                               "ServicePeriod_StartPeriodDay, ServicePeriod_EndPeriodDay, ApplyDateDay, Inactive, DateInactive, BillingExpires, BillingExpireDate, Contract, FairShare, PledgeID, " &
                                               "BTName, BTAddress1, BTAddress2, BTCity, BTState, BTZip, BTZipExt, STName, STAddress1, STAddress2, STCity, STState, STZip, STZipExt, " &
                                               "CommunicateWithProfileID, IsARB, ARBID, PreTaxAmount, TaxAmount) " &
                                               "VALUES (@ID, 1, 1, 2026, 'Annual dues', " & itemNum & ", 1, 120, 0, 0, 'Every 12 Months', 120, 120, 'Renews in January', '2026-01-05', 0, 'Dues', '', '', 0, 0, 0, " &
                                               "1, 31, 1, 0, '2026-01-05', 0, '2027-01-05', '', '0', 0, 'Acme', '1 Main St', '', 'Dover', 'DE', '19901', '', 'Acme', '1 Main St', '', 'Dover', 'DE', '19901', '', " &
                                               "0, 0, 0, 120, 0); SELECT SCOPE_IDENTITY()", profileID))

        Dim form As Object = Activator.CreateInstance(GetType(IG_Invoice).Assembly.GetType("Belbenix.frmBillingMain", True))
        Dim boxWindow As IntPtr = Member(Of Object)(form, "txtNotes").Handle ' (Mono binds a box once its window exists, as on screen)
        ' What the billing browser hands the screen before showing it: the SQL of the records to show.
        Member(Of Object)(form, "txtSQLText").Text = "Select * From Billing Where BillingID = " & billingID
        ' The screen's opening (its Load handler's GetSetUp) less FormSetUp.ApplyDefaults, which needs WPF (not on Mono):
        ' the pick lists, the billing records of the SQL, the profile's related profiles.
        Invoke(form, "GetRevenueItems")
        Invoke(form, "GetUsers")
        Invoke(form, "GetAddressTypes")
        Invoke(form, "GetBillings", CStr(Member(Of Object)(form, "txtSQLText").Text))
        Invoke(form, "GetRelatedProfiles", CInt(Member(Of Object)(form, "txtProfileID").Text))

        Dim billing As DataTable = Member(Of DataSet)(form, "DsBilling21").Tables("Billing")
        Assert.Equal(1, billing.Rows.Count)
        ' The boxes show the record through their bindings; the profile's name is looked up from the bound profile ID.
        Assert.Equal(billingID.ToString(), Member(Of Object)(form, "txtBillingID").Text)
        Assert.Equal(profileID.ToString(), Member(Of Object)(form, "txtProfileID").Text)
        Assert.Equal("Acme", Member(Of Object)(form, "txtProfileName").Text)
        Assert.Equal("Renews in January", Member(Of Object)(form, "txtNotes").Text)
        Assert.Equal("Dover", Member(Of Object)(form, "txtBTCity").Text)
        Assert.Equal("1", Member(Of Object)(form, "txtStartPeriod").Text) ' the service period's days
        Assert.Equal("31", Member(Of Object)(form, "txtEndPeriod").Text)
        Assert.Equal(itemNum, CInt(Member(Of Object)(form, "ddRevenueItem").SelectedValue))

        ' An edit typed into the notes box is what the Save button's work (UpdateBillingTable) writes.
        Dim notesBox As Object = Member(Of Object)(form, "txtNotes")
        notesBox.Text = "Renews in January; invoice by mail"
        notesBox.DataBindings("Text").WriteValue() ' what leaving the box (its validation) does
        Invoke(form, "UpdateBillingTable")
        watcher.Abort()

        Assert.Equal("Renews in January; invoice by mail", CStr(Scalar("SELECT Notes FROM Billing WHERE BillingID = @ID", billingID)))
        Assert.Equal(120.0, CDbl(Scalar("SELECT AmountPerCycle FROM Billing WHERE BillingID = @ID", billingID)))
        Assert.Equal("Dover", CStr(Scalar("SELECT BTCity FROM Billing WHERE BillingID = @ID", billingID)))
        Assert.Equal(itemNum, CInt(Scalar("SELECT ItemNum FROM Billing WHERE BillingID = @ID", billingID)))
        Assert.Equal({"Billing Record(s) Saved"}, messages.Distinct().ToArray())
    End Sub
End Class
