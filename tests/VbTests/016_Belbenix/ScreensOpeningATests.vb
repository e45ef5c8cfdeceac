' Opens four Belbenix screens against the fixture's SQL Server database. Each form is created by
' name, and the private steps its Load would run are called directly; the test then checks that
' the lists they fill hold the seeded rows. Helpers use reflection: Screen creates forms, Member
' reads a property or field, and Invoke calls a method and rethrows the real exception, while
' Scalar seeds rows. Tests whose steps may show a message box collect the box texts through
' MessageBoxes.Watch and expect none.
Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' Screens (a-l) whose opening stopped against the SQL Server stand-in, opened through their Load's steps less
''' FormSetUp.ApplyDefaults (it reaches the WPF host, which does not run here): each step that failed now fills its list.
''' </summary>
Public Class ScreensOpeningATests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As System.ComponentModel.LicenseContext

    ''' <summary>
    ''' xUnit creates a new instance for each test, so this swap and the restore in Dispose bracket
    ''' every test.
    ''' </summary>
    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        ' WC_WindowsForm reads its session ID from the WPF main window; in design-time mode it takes 0 instead.
        mobj_OldLicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        System.ComponentModel.LicenseManager.CurrentContext = mobj_OldLicenseContext
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
    End Sub

    ''' <summary>
    ''' GetType is called with throwOnError True, so a misspelled screen name fails at once instead
    ''' of handing Nothing to CreateInstance.
    ''' </summary>
    Private Shared Function Screen(name As String) As Object
        Return Activator.CreateInstance(GetType(IG_Invoice).Assembly.GetType("Belbenix." & name, True))
    End Function

    ''' <summary>
    ''' Designer controls appear as properties, but other members may be plain fields, so the field
    ''' lookup runs when no property has the name.
    ''' </summary>
    Private Shared Function Member(form As Object, name As String) As Object
        Dim prop As PropertyInfo = form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
        If prop IsNot Nothing Then Return prop.GetValue(form, Nothing)
        Return form.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form)
    End Function

    ''' <summary>
    ''' Reflection wraps anything the method throws in TargetInvocationException. Rethrowing the
    ''' inner exception through ExceptionDispatchInfo keeps its original stack, so a failing step
    ''' reports the screen's own error.
    ''' </summary>
    Private Shared Sub Invoke(form As Object, name As String, ParamArray args() As Object)
        Try
            form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(form, args)
        Catch ex As TargetInvocationException
            System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    Private Function Scalar(sql As String) As Object
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub TheAdCampaignScreenListsACampaignsAdHocOrderLine()
        Dim campaignID As Integer = CInt(Scalar("INSERT INTO AdCampaign (Descr, ProfileID) VALUES ('Spring', 0); SELECT SCOPE_IDENTITY()"))
        Dim orderID As Integer = CInt(Scalar("INSERT INTO AdCampaignOrder (AdCampaignID, OrgName, OrderDate) VALUES (" & campaignID & ", 'Acme', GETDATE()); SELECT SCOPE_IDENTITY()"))
        ' The order's Amount is expected to be Quantity × Rate of this one detail line: 4 × 25 =
        ' 100.
        Scalar("INSERT INTO AdCampaignOrderDetails (OrderID, Descr, AdCampaignItemID, Quantity, Rate) VALUES (" & orderID & ", 'Banner', 0, 4, 25)")
        Dim messages As New List(Of String)
        ' The watcher thread records the text of any message box shown meanwhile, which catches a
        ' step that reports its failure only through a box.
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages)
        Using form As IDisposable = CType(Screen("frmAdCampaign"), IDisposable)
            Invoke(form, "GetAdCampaignOrders", campaignID)
            ' The pause gives the watcher time to see a box raised by the step. The list is then
            ' read under SyncLock because the other thread adds to it.
            System.Threading.Thread.Sleep(1200)
            Dim orders As DataTable = CType(Member(form, "DsCampaignOrders"), DataSet).Tables("AdCampaignOrder")
            SyncLock messages
                Assert.Empty(messages)
            End SyncLock
            Dim row As DataRow = Assert.Single(orders.Rows.Cast(Of DataRow)())
            Assert.Equal(100.0, CDbl(row("Amount")))
        End Using
    End Sub

    <Fact>
    Public Sub TheCreditCardPaymentsScreenLoadsAGatewaysPayments()
        Scalar("INSERT INTO CCGateways (Name) VALUES ('Main gateway')")
        Dim messages As New List(Of String)
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages)
        Using form As IDisposable = CType(Screen("frmCreditCardPayments"), IDisposable)
            ' Load's steps less ApplyDefaults: the connection, the gateway list, then the payments of the first gateway.
            Member(form, "SqlConnection1").ConnectionString = mstr_ConnectionString
            Dim gateways As Object = Member(form, "ddCCGateway")
            ' With one gateway seeded, the first entry of the bound list is that gateway, whose
            ' payments GetCreditCardPayments loads.
            gateways.DataSource = New IG_CCGateway().GetCCGateways(True)
            gateways.ValueMember = "CCGatewayID"
            gateways.DisplayMember = "Name"
            Invoke(form, "GetCreditCardPayments")
            System.Threading.Thread.Sleep(1200)
            SyncLock messages
                Assert.Empty(messages)
            End SyncLock
            ' This checks the table's shape: the loaded payments table must have an ARB column
            ' even though no payments were seeded.
            Assert.NotNull(CType(Member(form, "DsCCPayments21"), DataSet).Tables(0).Columns("ARB"))
        End Using
    End Sub

    <Fact>
    Public Sub ANewBillingStartsWithAZeroAmountPerCycle()
        Using form As IDisposable = CType(Screen("frmBillingInsert"), IDisposable)
            ' The Load's billing cycle selection computes the amounts from the boxes the designer gives.
            Dim cycle As Object = Member(form, "ddBillingCycle")
            ' Items are added only when the designer supplied none, so index 0 exists either way.
            If cycle.Items.Count = 0 Then cycle.Items.AddRange(New Object() {"Every 12 Months", "Every 6 Months", "Every 3 Months", "Every Month"})
            ' Setting SelectedIndex raises the selection change without the form being shown. With
            ' the amount boxes still empty, both totals come out as 0.00.
            cycle.SelectedIndex = 0
            Assert.Equal("0.00", CStr(Member(form, "txtAmountPerCycle").Text))
            Assert.Equal("0.00", CStr(Member(form, "txtYearlyAmount").Text))
        End Using
    End Sub

    <Fact>
    Public Sub TheAutoGeneratePaymentScreenTakesThePaymentTypes()
        Scalar("INSERT INTO PaymentTypes (PaymentType, CreditCardType) VALUES ('Check', 0)")
        Scalar("INSERT INTO PaymentTypes (PaymentType, CreditCardType) VALUES ('Cash', 0)")
        Using form As IDisposable = CType(Screen("frmInvoiceAutoGeneratePayment"), IDisposable)
            ' GetSetUp less ApplyDefaults.
            Invoke(form, "GetPaymentSources")
            Invoke(form, "GetAllPaymentTypes")
            Dim types As DataTable = CType(Member(form, "mdt_PaymentTypes"), DataTable)
            ' Two payment types were seeded, so both must be listed, each starting with Selected
            ' set to 0.
            Assert.Equal(2, types.Rows.Count)
            Assert.All(types.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal(0, CInt(r("Selected"))))
        End Using
    End Sub
End Class
