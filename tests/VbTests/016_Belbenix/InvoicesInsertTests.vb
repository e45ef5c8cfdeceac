' Drives the one-time invoice form through reflection. Two profiles are inserted and fed in
' through the hidden profile list, a header and one line are filled into the form's dataset, and
' the save handler sends the job to the internal web service. The test then polls for the invoices
' written under the form's batch number and checks each one against its profile. The constructor
' and Dispose swap and restore the connection string and license context, and the service object
' is disposed along with the test object.
Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' One-time invoices on frmInvoicesInsert: the profiles that the profile browser hands the screen, its header and line,
''' and its save (cmdSave), which sends them to the internal web service; the service stand-in writes one invoice per
''' profile into the database that the call names.
''' </summary>
Public Class InvoicesInsertTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As System.ComponentModel.LicenseContext
    Private ReadOnly mobj_Service As New WCInternalServiceStandIn()

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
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

    Private Function Scalar(sql As String, Optional id As Integer = 0) As Object
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@ID", id)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub Saving_a_one_time_invoice_for_two_profiles_writes_an_invoice_for_each()
        Dim messages As New List(Of String)
        ' Here Watch gets a second argument, True; the save asks a confirmation question, which is
        ' expected among the messages.
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages, True)
        Dim itemNum As Integer = 7301
        Scalar("Insert Into RevenueItems (ItemNum, ItemName, Inactive) Values (@ID, 'Conference booth', 0)", itemNum)
        Dim profiles As New List(Of Integer)
        For Each name As String In {"Cedar Mills", "Delta Freight"}
            ' Names are spliced into the SQL text and contain no apostrophes; SCOPE_IDENTITY in
            ' the same batch returns each new ProfileID.
            profiles.Add(CInt(Scalar("Insert Into Profile (OrgInd, OrgName, ReportName, ASF, Address1, City, State, Zip, Inactive) Values (1, '" & name & "', '" & name & "', '" & name & "', '2 Dock Rd', 'Lewes', 'DE', '19958', 0); Select SCOPE_IDENTITY()")))
        Next

        Dim form As Object = Activator.CreateInstance(GetType(IG_Invoice).Assembly.GetType("Belbenix.frmInvoicesInsert", True))
        ' The screen's opening (GetSetUp) less FormSetUp.ApplyDefaults, which needs WPF (not on Mono).
        Dim batch As String = New IG_Batch().GetBatchNumber(2026)
        Member(form, "txtBatchNumber").Text = batch
        Member(form, "txtEmail").Text = "billing@example.org"
        ' Row 0 of the Invoice and InvoiceLineItem tables is used below, so these run first.
        Run(form, "GetNewInvoiceRow")
        Run(form, "GetNewLineItemRow")
        ' What the profile browser does: the profile IDs go into the hidden list, which loads the Profile table.
        Dim lst As Object = Member(form, "lstProfileIDs")
        For Each id As Integer In profiles
            lst.Items.Add(id.ToString())
        Next
        ' Set only after every ID is in the list.
        lst.SelectedIndex = 0
        ' The header and the line as typed into the screen.
        Dim ds As DataSet = CType(Member(form, "DsOneTimeInvoice1"), DataSet)
        ds.Tables("Invoice").Rows(0)("Memo") = "Booth at the spring show"
        ds.Tables("Invoice").Rows(0)("DateDue") = Date.Today.AddDays(30)
        Dim line As DataRow = ds.Tables("InvoiceLineItem").Rows(0)
        line("ItemNum") = itemNum
        line("Item") = "Conference booth"
        line("UnitPrice") = 450
        ' UnitPrice and Amount are both 450 for one unit, so each profile's invoice is expected to
        ' total 450.
        line("Amount") = 450
        ' The form itself is passed as the sender.
        Run(form, "cmdSave_Click", form, EventArgs.Empty)

        Dim count As Integer = 0
        ' The invoices are written after the call returns, so the database is polled up to 60
        ' times at 500 ms.
        For i As Integer = 1 To 60
            count = CInt(Scalar("Select Count(*) From Invoice Where Batch_Creation = '" & batch & "'"))
            If count = 2 Then Exit For
            System.Threading.Thread.Sleep(500)
        Next
        ' Stopped before the assertions so a failure does not leave the watcher running.
        watcher.Abort()

        Assert.Equal(2, count)
        For Each id As Integer In profiles
            ' Each profile is new, so exactly one invoice carries its ProfileID.
            Dim invoiceNum As Integer = CInt(Scalar("Select InvoiceNum From Invoice Where ProfileID = @ID", id))
            ' BillToName is expected to be copied from the profile's ReportName.
            Assert.Equal(Scalar("Select ReportName From Profile Where ProfileID = @ID", id), Scalar("Select BillToName From Invoice Where InvoiceNum = @ID", invoiceNum))
            Assert.Equal("Booth at the spring show", CStr(Scalar("Select Memo From Invoice Where InvoiceNum = @ID", invoiceNum)))
            Assert.Equal(450.0, CDbl(Scalar("Select TotalCost From Invoice Where InvoiceNum = @ID", invoiceNum)))
            Assert.Equal(itemNum, CInt(Scalar("Select ItemNum From InvoiceLineItem Where InvoiceNum = @ID", invoiceNum)))
        Next
        Assert.Contains("Are you sure you want to create these Invoices?", messages)
    End Sub

End Class
