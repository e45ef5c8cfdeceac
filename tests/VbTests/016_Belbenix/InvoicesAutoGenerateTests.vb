' Runs the auto-generate invoices form through reflection. Billings and profiles are inserted
' directly, the form's preview loads them into its dataset, and the generate step hands them to
' the internal web service, whose completion arrives later. The tests poll the database for the
' written invoices and pump the WinForms queue with DoEvents until the completion handler has run.
' mobj_Service lives as long as the test object, and the constructor and Dispose swap and restore
' the connection string and license context.
Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' Auto-generating invoices on frmInvoicesAutoGenerate: the preview (GetReacurringInvoices) lists the billings due in the
''' run month from the SQL Server stand-in, and the generate step (SendOffBillingRecords) sends them to the internal web
''' service, whose stand-in writes the invoices into the database that the call names.
''' </summary>
Public Class InvoicesAutoGenerateTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As System.ComponentModel.LicenseContext
    ''' <summary>
    ''' Created with the test object, before any form is built, and disposed first in Dispose.
    ''' </summary>
    Private ReadOnly mobj_Service As New WCInternalServiceStandIn()

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        ' Design time: WC_WindowsForm's constructor then does not ask the WPF main window (none under Mono) for the session ID.
        mobj_OldLicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mobj_Service.Dispose()
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
        System.ComponentModel.LicenseManager.CurrentContext = mobj_OldLicenseContext
    End Sub

    Private Shared Function Member(frm As Object, name As String) As Object
        Return frm.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(frm, Nothing)
    End Function

    Private Shared Sub Run(frm As Object, name As String, ParamArray args() As Object)
        Try
            frm.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(frm, args)
        Catch ex As TargetInvocationException
            System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    ''' <summary>The call's completion is posted to this thread's WinForms queue: it runs when the thread pumps.</summary>
    Private Shared Sub DoEvents()
        ' Loads Application by its assembly-qualified name and calls DoEvents through reflection,
        ' so this file needs no compile-time reference to WinForms.
        Type.GetType("System.Windows.Forms.Application, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089").GetMethod("DoEvents").Invoke(Nothing, Nothing)
    End Sub

    Private Function Scalar(sql As String, Optional id As Integer = 0) As Object
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                ' @ID is always added, with 0 when the caller passes none; statements that never
                ' mention it leave it unused.
                cmd.Parameters.AddWithValue("@ID", id)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Private Function AddBilling(profileName As String, itemNum As Integer, amount As Integer) As Integer
        ' Runs in the same batch as SCOPE_IDENTITY so the new ProfileID comes back; the name is
        ' spliced into the SQL text, so callers pass names without apostrophes.
        Dim profileID As Integer = CInt(Scalar("Insert Into Profile (OrgInd, OrgName, ReportName, ASF, Address1, City, State, Zip, Inactive, BillManually) Values (1, '" & profileName & "', '" & profileName & "', '" & profileName & "', '1 Main St', 'Dover', 'DE', '19901', 0, 0); Select SCOPE_IDENTITY()"))
        ' Anchor month 3, day 15, billed every 12 months. A run for month 3 is expected to give a
        ' due date on day 15 and a service period ending the day before the same day a year later.
        ' AmountPerCycle, YearlyAmount and PreTaxAmount all equal the amount.
        Return CInt(Scalar("Insert Into Billing (ProfileID, AnchorMonth, AnchorDay, StartingYear, RevenueItem, ItemNum, Quantity, UnitPrice, BasePrice, FlatFee, BillingCycle, AmountPerCycle, YearlyAmount, " &
                           "SoldBy, Descr, Options, Attention, Taxable, InvoiceSeparately, BillManually, ServicePeriod_StartPeriodDay, ServicePeriod_EndPeriodDay, ApplyDateDay, Inactive, BillingExpires, " &
                           "PledgeID, CommunicateWithProfileID, IsARB, ARBID, PreTaxAmount, TaxAmount) " &
                           "Values (@ID, 3, 15, 2025, 'Annual dues', " & itemNum & ", 1, " & amount & ", 0, 0, 'Every 12 Months', " & amount & ", " & amount & ", 0, 'Dues', '', '', 0, 0, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, " & amount & ", 0); Select SCOPE_IDENTITY()", profileID))
    End Function

    <Fact>
    Public Sub Generating_the_invoices_of_two_billings_writes_two_invoices()
        Dim messages As New List(Of String)
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages)
        Dim itemNum As Integer = 7201
        Scalar("Insert Into RevenueItems (ItemNum, ItemName, Inactive, DuesType) Values (@ID, 'Annual dues', 0, 1)", itemNum)
        Dim billings As Integer() = {AddBilling("Acme Supply", itemNum, 120), AddBilling("Bay Traders", itemNum, 80)}

        Dim form As Object = Activator.CreateInstance(GetType(IG_Invoice).Assembly.GetType("Belbenix.frmInvoicesAutoGenerate", True))
        ' The screen's opening (GetSetUp) less FormSetUp.ApplyDefaults, which needs WPF (not on Mono); then March 2026.
        Run(form, "GetRevenueItems")
        ' Zero-based index 2 picks the third entry, which has to match the billings' AnchorMonth
        ' of 3 for the preview to list them.
        Member(form, "ddAnchorMonth").SelectedIndex = 2
        Member(form, "txtApplyYear").Text = "2026"
        Member(form, "txtEmail").Text = "billing@example.org"
        ' The batch number goes on the form and later selects the invoices this run wrote, keeping
        ' other rows out of the count.
        Dim batch As String = New IG_Batch().GetBatchNumber(2026)
        Member(form, "txtCreationBatchNum").Text = batch
        Member(form, "dteInvoiceDatePicker").Value = New Date(2026, 3, 1)
        Member(form, "txtMemo").Text = "Dues for 2026"
        ' Preview, then generate for all the billings listed.
        Run(form, "GetReacurringInvoices")
        Dim preview As DataSet = CType(Member(form, "DsBillingsAndProfiles1"), DataSet)
        ' Both sides are sorted so that row order does not matter; the preview must list exactly
        ' the two billings.
        Assert.Equal(billings.OrderBy(Function(b) b), preview.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("BillingID"))).OrderBy(Function(b) b))
        ' The preview dataset itself is passed, so every listed billing is generated.
        Run(form, "SendOffBillingRecords", preview)

        Dim count As Integer = 0
        ' The invoices are written after the call returns, so the database is polled up to 60
        ' times at 500 ms, about 30 seconds; count keeps the last value for the assertion.
        For i As Integer = 1 To 60
            count = CInt(Scalar("Select Count(*) From Invoice Where Batch_Creation = '" & batch & "'"))
            If count = 2 Then Exit For
            System.Threading.Thread.Sleep(500)
        Next
        ' The screen's completion step (it takes its handler off the service client) runs before the next run starts.
        Dim client As Object = WC_ApplicationManager.ApplicationInstance.WCInternalService()
        For i As Integer = 1 To 100
            DoEvents()
            ' In VB an event's backing field is named after the event plus Event, and it becomes
            ' Nothing once every handler is removed. This loop therefore pumps messages for up to
            ' 20 seconds until the form's handler has run.
            If client.GetType().GetField("AutoGenerateInvoicesCompletedEvent", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(client) Is Nothing Then Exit For
            System.Threading.Thread.Sleep(200)
        Next
        ' Stopped only after the completion handler has had its chance to show a message.
        watcher.Abort()

        Assert.Equal(2, count)
        For Each billingID As Integer In billings
            Dim invoiceNum As Integer = CInt(Scalar("Select InvoiceNum From InvoiceLineItem Where BillingID = @ID", billingID))
            Assert.Equal(Scalar("Select ProfileID From Billing Where BillingID = @ID", billingID), Scalar("Select ProfileID From Invoice Where InvoiceNum = @ID", invoiceNum))
            ' Both sides are converted to Double so the comparison does not depend on the column
            ' types.
            Assert.Equal(CDbl(Scalar("Select AmountPerCycle From Billing Where BillingID = @ID", billingID)), CDbl(Scalar("Select TotalCost From Invoice Where InvoiceNum = @ID", invoiceNum)))
            Assert.Equal(New Date(2026, 3, 15), CDate(Scalar("Select DateDue From Invoice Where InvoiceNum = @ID", invoiceNum)))
            ' The end of the service period is the due day plus 12 months less one day.
            Assert.Equal(New Date(2027, 3, 14), CDate(Scalar("Select ServicePeriod_EndPeriod From InvoiceLineItem Where BillingID = @ID", billingID)))
            Assert.Equal("Dues for 2026", CStr(Scalar("Select Memo From Invoice Where InvoiceNum = @ID", invoiceNum)))
        Next
        ' Matched by prefix because more text follows this sentence in the message.
        Assert.Contains(messages, Function(m) m.StartsWith("The Billing Items you selected are being processed."))
    End Sub

    <Fact>
    Public Sub A_run_the_service_cannot_take_is_reported_when_the_call_completes()
        ' The screen's completion handler shows the service's error; the service here is a port that nothing answers.
        Dim messages As New List(Of String)
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages)
        ' Port 0 lets the operating system pick a free port; stopping the listener right away
        ' leaves nothing answering on it, so the service call fails.
        Dim probe As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0)
        probe.Start()
        WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL = "http://127.0.0.1:" & CType(probe.LocalEndpoint, System.Net.IPEndPoint).Port
        probe.Stop()
        ' Called after SSL_HTTPS_URL changes so the service URLs are set from the new address.
        Call New WC_WebserviceLocator().SetWebServiceURLs()

        Dim form As Object = Activator.CreateInstance(GetType(IG_Invoice).Assembly.GetType("Belbenix.frmInvoicesAutoGenerate", True))
        Member(form, "ddAnchorMonth").SelectedIndex = 2
        Member(form, "txtApplyYear").Text = "2026"
        Member(form, "txtEmail").Text = "billing@example.org"
        ' No preview runs first, so the dataset passed has not been filled by
        ' GetReacurringInvoices.
        Run(form, "SendOffBillingRecords", CType(Member(form, "DsBillingsAndProfiles1"), DataSet))
        Dim reported As Boolean = False
        For i As Integer = 1 To 100
            DoEvents()
            ' Locked because the watcher thread adds to the list while this loop reads it.
            SyncLock messages
                ' Any message other than the processing notice counts as the reported error.
                reported = messages.Any(Function(m) Not m.StartsWith("The Billing Items you selected are being processed."))
            End SyncLock
            If reported Then Exit For
            System.Threading.Thread.Sleep(200)
        Next
        watcher.Abort()

        ' On failure the collected messages are joined into the assertion text to show what did
        ' appear.
        Assert.True(reported, String.Join(" | ", messages))
    End Sub

End Class
