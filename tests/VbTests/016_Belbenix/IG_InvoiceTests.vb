' Tests IG_Invoice's database work against the fixture's SQL Server. Each test object swaps the
' application-wide connection string on WC_ApplicationManager.ApplicationInstance for the
' fixture's and restores the old one in Dispose, so IG_Invoice calls that take no connection reach
' the same database. Invoices are created through SaveInvoiceInBatch, posted through Post, and
' read back with raw queries through Scalar. Scalar opens its own connection, so every test that
' hands IG_Invoice a connection and transaction commits or rolls back before it reads results.
Imports System.Data.SqlClient
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' The invoice screens' jobs against the SQL Server stand-in, through IG_Invoice as the screens
''' call it: an invoice and its line items saved in one transaction, the amount due and paid
''' worked out from payments and adjustments, and deleting an invoice (refused once posted).
''' </summary>
Public Class IG_InvoiceTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    ''' <summary>
    ''' Fixture database used directly by SaveInvoiceInBatch and Scalar, which open their own
    ''' connections with it rather than reading the application setting.
    ''' </summary>
    Private ReadOnly mstr_ConnectionString As String
    ''' <summary>
    ''' Connection string in effect before this test object was built, kept so Dispose can restore
    ''' it and later test classes start from the value they expect.
    ''' </summary>
    Private ReadOnly mstr_OldConnectionString As String

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        ' Set before any test body runs, because several IG_Invoice calls below take no connection
        ' of their own.
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
    End Sub

    ''' <summary>Saves an invoice with one line item per amount, in one transaction as frmInvoicesMain does; returns the invoice number.</summary>
    Private Function SaveInvoice(ParamArray amounts As Decimal()) As Integer
        ' With an empty batch name, invoices from the other tests never match the named batches
        ' that the batch-delete tests select by.
        Return SaveInvoiceInBatch("", amounts)
    End Function

    Private Function SaveInvoiceInBatch(batch As String, ParamArray amounts As Decimal()) As Integer
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            ' The header and every line item go through this one transaction, so an exception
            ' before Commit disposes the connection with the transaction open and none of the rows
            ' are kept.
            Dim tran As SqlTransaction = cn.BeginTransaction(IsolationLevel.ReadUncommitted)
            Dim invoice As New IG_Invoice
            invoice.BatchCreation = batch
            invoice.ProfileID = 7
            ' The first test reads this apostrophe back unchanged, so InsertInvoice has to carry
            ' it into SQL without breaking the statement.
            invoice.BillToName = "O'Neil"
            invoice.DateCreated = Date.Now.ToString
            ' InsertInvoice fills InvoiceNumber, which each line item then takes as its
            ' InvoiceNum, so the header must be inserted before the loop.
            invoice.InsertInvoice(cn, tran)
            For Each amount As Decimal In amounts
                Dim item As New IG_InvoiceLineItem
                item.InvoiceNum = invoice.InvoiceNumber
                item.ItemName = "Dues"
                item.Quantity = 1
                item.UnitPrice = amount
                item.Amount = amount
                item.DateCreated = Date.Now.ToString
                ' The third argument is True for every line; afterwards the header's TotalCost is
                ' expected to equal the sum of the lines, for example 100 + 50.25 = 150.25.
                item.InsertInvoiceLineItem(cn, tran, True)
            Next
            tran.Commit()
            Return invoice.InvoiceNumber
        End Using
    End Function

    ''' <summary>
    ''' Returns the first column of the first row, or Nothing when the query returns no rows; it
    ''' sees only committed data because its connection is separate.
    ''' </summary>
    Private Function Scalar(sql As String) As Object
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' PostInvoice is given the invoice's smallest LineItemID; the delete test then expects that
    ''' single line item to carry Posted = 1.
    ''' </summary>
    Private Sub Post(invoiceNum As Integer)
        Dim poster As New IG_Invoice
        poster.InvoiceNumber = invoiceNum
        poster.Posted = 1
        poster.DatePosted = Date.Today.ToString
        poster.PostedBy = "tester"
        poster.PostInvoice(FirstLineItem(invoiceNum))
    End Sub

    Private Function FirstLineItem(invoiceNum As Integer) As Integer
        ' Min picks one ID when an invoice has several lines; every caller passes an invoice saved
        ' with at least one amount, so the result is never NULL.
        Return CInt(Scalar("Select Min(LineItemID) From InvoiceLineItem Where InvoiceNum = " & invoiceNum))
    End Function

    <Fact>
    Public Sub Saving_line_items_sets_the_invoice_total()
        ' Amounts of 100 and 50.25 make the expected total 150.25, which shows that the cents
        ' survive the summing.
        Dim invoiceNum As Integer = SaveInvoice(100D, 50.25D)

        Assert.Equal("O'Neil", Scalar("Select BillToName From Invoice Where InvoiceNum = " & invoiceNum))
        Assert.Equal(150.25D, CDec(Scalar("Select TotalCost From Invoice Where InvoiceNum = " & invoiceNum)))
        Assert.Equal(150.25D, New IG_Invoice().GetInvoiceLineItemTotalForAnInvoice(invoiceNum, False))
    End Sub

    <Fact>
    Public Sub Amount_due_takes_off_payments_and_adds_adjustments()
        Dim invoiceNum As Integer = SaveInvoice(200D)
        Dim lineItemID As Integer = FirstLineItem(invoiceNum)
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Dim tran As SqlTransaction = cn.BeginTransaction()
            ' The payment is inserted first because its PaymentID is read afterwards to link the
            ' second adjustment.
            Dim payment As New IG_InvoicePayment With {.ProfileID = 7, .InvoiceNum = invoiceNum, .InvoiceLineItemID = lineItemID, .Amount = 150D, .PaymentDate = Date.Today.ToString}
            payment.InsertInvoicePayment(cn, tran)
            ' A negative adjustment on the line item lowers what is owed by 20.
            Dim lineItemAdjustment As New IG_Adjustment With {.ProfileID = 7, .InvoiceNum = invoiceNum, .InvoiceLineItemID = lineItemID, .AdjustmentAmount = -20D, .AdjustmentDate = Date.Today.ToString, .ApplyDate = Date.Today.ToString}
            lineItemAdjustment.InsertAdjustment(cn, tran)
            ' This adjustment hangs off the payment rather than the line item, so it counts toward
            ' the amount paid: 150 + 5 = 175.
            Dim paymentAdjustment As New IG_Adjustment With {.ProfileID = 7, .InvoiceNum = invoiceNum, .PaymentID = payment.PaymentID, .AdjustmentAmount = 5D, .AdjustmentDate = Date.Today.ToString, .ApplyDate = Date.Today.ToString}
            paymentAdjustment.InsertAdjustment(cn, tran)
            Dim invoice As New IG_Invoice
            ' Runs inside the same transaction so it sees the uncommitted payment. The stored
            ' AmountPaid is then 150, the payment alone, while GetAdjustedAmountPaid's 175 also
            ' counts the payment adjustment.
            invoice.UpdateAmountPaidField(invoiceNum, cn, tran)
            tran.Commit()
        End Using

        ' 200 + (-20) - (150 + 5)
        Assert.Equal(25D, New IG_Invoice().GetAdjustedAmountDue(invoiceNum))
        Assert.Equal(175D, New IG_Invoice().GetAdjustedAmountPaid(invoiceNum))
        Assert.Equal(150D, CDec(Scalar("Select AmountPaid From Invoice Where InvoiceNum = " & invoiceNum)))
    End Sub

    <Fact>
    Public Sub Amount_paid_is_capped_at_the_invoice_total()
        ' The total is 120 + 80 = 200 against a single payment of 250, so the expected AmountPaid
        ' of 200 shows that UpdateAmountPaidField limits it to the total.
        Dim invoiceNum As Integer = SaveInvoice(120D, 80D)
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Dim tran As SqlTransaction = cn.BeginTransaction()
            Dim payment As New IG_InvoicePayment With {.ProfileID = 7, .InvoiceNum = invoiceNum, .InvoiceLineItemID = FirstLineItem(invoiceNum), .Amount = 250D}
            payment.InsertInvoicePayment(cn, tran)
            Dim invoice As New IG_Invoice
            invoice.UpdateAmountPaidField(invoiceNum, cn, tran)
            tran.Commit()
        End Using

        Assert.Equal(200D, CDec(Scalar("Select AmountPaid From Invoice Where InvoiceNum = " & invoiceNum)))
    End Sub

    <Fact>
    Public Sub Deleting_an_invoice_removes_all_its_line_items()
        Dim invoiceNum As Integer = SaveInvoice(10D, 20D, 30D)
        ' This second, one-line invoice must keep its line, proving the delete touches only the
        ' named invoice.
        Dim otherInvoice As Integer = SaveInvoice(40D)
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Dim tran As SqlTransaction = cn.BeginTransaction(IsolationLevel.ReadUncommitted)
            Dim invoice As New IG_Invoice
            invoice.InvoiceNumber = invoiceNum
            ' DeleteInvoice reports success through its returned text; the rows go only when the
            ' transaction below commits.
            Assert.Equal("Invoice Deleted", invoice.DeleteInvoice(cn, tran))
            tran.Commit()
        End Using

        Assert.Equal(0, CInt(Scalar("Select Count(*) From Invoice Where InvoiceNum = " & invoiceNum)))
        Assert.Equal(0, CInt(Scalar("Select Count(*) From InvoiceLineItem Where InvoiceNum = " & invoiceNum)))
        Assert.Equal(1, CInt(Scalar("Select Count(*) From InvoiceLineItem Where InvoiceNum = " & otherInvoice)))
    End Sub

    <Fact>
    Public Sub A_posted_invoice_cannot_be_deleted()
        Dim invoiceNum As Integer = SaveInvoice(60D)
        ' Posting happens before the delete connection is opened.
        Post(invoiceNum)

        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Dim tran As SqlTransaction = cn.BeginTransaction(IsolationLevel.ReadUncommitted)
            Dim invoice As New IG_Invoice
            invoice.InvoiceNumber = invoiceNum
            ' The call is wrapped in a lambda so ThrowsAny can catch its exception; any exception
            ' type passes, so only the message is pinned.
            Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Function() invoice.DeleteInvoice(cn, tran))
            Assert.Equal("You cannot delete an invoice that has been posted", ex.Message)
            ' Nothing is kept from the refused delete; the counts below confirm that the invoice
            ' and its posted line are untouched.
            tran.Rollback()
        End Using

        Assert.Equal(1, CInt(Scalar("Select Count(*) From Invoice Where InvoiceNum = " & invoiceNum)))
        Assert.Equal(1, CInt(Scalar("Select Count(*) From InvoiceLineItem Where InvoiceNum = " & invoiceNum & " And Posted = 1")))
    End Sub

    <Fact>
    Public Sub Deleting_a_creation_batch_removes_its_unposted_invoices()
        Dim first As Integer = SaveInvoiceInBatch("B-17", 10D)
        Dim second As Integer = SaveInvoiceInBatch("B-17", 20D, 5D)
        ' Posted invoice in the same batch, which must survive the batch delete.
        Dim posted As Integer = SaveInvoiceInBatch("B-17", 30D)
        Post(posted)
        ' Different batch, which must not be touched.
        Dim otherBatch As Integer = SaveInvoiceInBatch("B-18", 40D)
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Dim tran As SqlTransaction = cn.BeginTransaction(IsolationLevel.ReadUncommitted)
            ' The batch number is passed with spaces on both sides, yet the two unposted B-17
            ' invoices are expected to go, so the padded value still has to match.
            Call New IG_Invoice().DeleteInvoiceByCreationBatchNumber(" B-17 ", cn, tran)
            tran.Commit()
        End Using

        Assert.Equal(0, CInt(Scalar("Select Count(*) From Invoice Where InvoiceNum In (" & first & ", " & second & ")")))
        Assert.Equal(0, CInt(Scalar("Select Count(*) From InvoiceLineItem Where InvoiceNum In (" & first & ", " & second & ")")))
        ' Two rows: the posted B-17 invoice plus the B-18 one.
        Assert.Equal(2, CInt(Scalar("Select Count(*) From Invoice Where InvoiceNum In (" & posted & ", " & otherBatch & ")")))
    End Sub

    <Fact>
    Public Sub A_batch_without_unposted_invoices_is_refused()
        ' The batch's only invoice is posted, so there is no unposted invoice to delete.
        Post(SaveInvoiceInBatch("B-19", 15D))
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Dim tran As SqlTransaction = cn.BeginTransaction(IsolationLevel.ReadUncommitted)
            Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Function() New IG_Invoice().DeleteInvoiceByCreationBatchNumber("B-19", cn, tran))
            ' The message ends with the batch number exactly as it was passed.
            Assert.Equal("There are no unposted invoices with the creation batch number B-19", ex.Message)
            tran.Rollback()
        End Using
    End Sub
End Class
