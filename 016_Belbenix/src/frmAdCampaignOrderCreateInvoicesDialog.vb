' The caller queues order IDs with AddOrderID, and the load event fills the payment type and tax
' item lists and proposes a batch name. Create asks for confirmation, then opens one connection
' and transaction through IG_Data. It hands that connection and transaction to
' CreateInvoicesAndPayments for each queued order and commits only after the loop. A failure rolls
' back and goes to RecordError, which logs it and leaves the dialog open. Answering No closes the
' dialog without invoicing.
Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' Creates the invoice (and the payments from each order's initial payment) of every queued order,
''' with IG_AdCampaignOrder.CreateInvoicesAndPayments. The caller adds order IDs with AddOrderID
''' before showing the dialog.
''' </summary>
Public Class frmAdCampaignOrderCreateInvoicesDialog
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Keeps the order in which IDs were added, and does not remove duplicates, so an ID added
    ''' twice is processed twice.
    ''' </summary>
    Private mlist_OrderIDs As New List(Of Integer)

    Public Sub AddOrderID(ByVal OrderID As Integer)
        mlist_OrderIDs.Add(OrderID)
    End Sub

    Private Sub frmAdCampaignOrderCreateInvoicesDialog_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ' PaymentTypeID 0 ("None") creates the invoices without payments.
            Me.ddPaymentType.DataSource = New IG_PaymentType().GetPaymentTypes(True)
            Me.ddPaymentType.DisplayMember = "PaymentType"
            Me.ddPaymentType.ValueMember = "PaymentTypeID"

            Me.ddTaxItem.DataSource = New IG_RevenueItem().GetActiveTaxRevenueItems(True)
            Me.ddTaxItem.DisplayMember = "ItemName"
            Me.ddTaxItem.ValueMember = "ItemNum"

            ' The name is "AdOrders " followed by 12 digits: year, month, day, hour and minute.
            ' Two dialogs opened in the same minute propose the same name, and the user can edit
            ' it.
            Me.txtInvoiceBatchNum.Text = "AdOrders " & DateTime.Now.ToString("yyyyMMddHHmm")
        Catch ex As Exception
            RecordError(ex)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Every queued order is invoiced in one transaction, so either all invoices are created or none.
    ''' </summary>
    Private Sub cmdCreateInvoices_Click(sender As System.Object, e As System.EventArgs) Handles cmdCreateInvoices.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If MessageBox.Show("Are you sure you want to generate Invoices for the selected orders?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Declared outside the inner Try so that the Catch can pass it to
                ' RollBackTransaction.
                Dim lobj_Transaction As SqlTransaction = Nothing
                Try
                    Dim lobj_AdCampaignOrder As New IG_AdCampaignOrder()
                    Dim lobj_Data As New IG_Data("")
                    lobj_Data.Connection.Open()
                    lobj_Transaction = lobj_Data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

                    ' Read once, so every order uses the same payment type and tax item.
                    Dim lint_PaymentTypeID As Integer = CInt(Me.ddPaymentType.SelectedValue)
                    Dim lint_TaxItemNum As Integer = CInt(Me.ddTaxItem.SelectedValue)
                    For Each lint_OrderID As Integer In mlist_OrderIDs
                        ' Every order shares the batch number, the connection and the transaction.
                        lobj_AdCampaignOrder.CreateInvoicesAndPayments(lint_OrderID, Me.txtInvoiceBatchNum.Text.Trim, lint_PaymentTypeID, lint_TaxItemNum, lobj_Data.Connection, lobj_Transaction)
                    Next

                    ' Reached only after every order succeeded.
                    lobj_Transaction.Commit()
                    lobj_Data.Connection.Close()
                    lobj_Data.Dispose()
                Catch ex As Exception
                    IG_Data.RollBackTransaction(lobj_Transaction, ex)
                    ' Rethrows to the outer Catch, which records the error and skips Me.Close.
                    Throw ex
                End Try
            End If
            ' Reached after a commit or after the user answered No.
            Me.Close()
        Catch ex As Exception
            RecordError(ex)
        End Try
        ' Reached on both paths, because the outer Catch does not rethrow.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Logs the time, user, database, stack trace, message, inner exception and form name through
    ''' IG_Error, then shows the message.
    ''' </summary>
    Private Sub RecordError(ByVal ex As Exception)
        Dim lobj_Error As New IG_Error
        lobj_Error.ErrorDate = DateTime.Now.ToString
        lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
        lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
        lobj_Error.StackTrace = ex.StackTrace
        lobj_Error.ErrorMessage = ex.Message
        If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()
        lobj_Error.FormName = Me.Name
        lobj_Error.RecordError()
        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

End Class
