' Deletes all entries of one creation batch (invoices, payments or adjustments, chosen by the
' checked radio option) after a Yes/No confirmation. The click handler first calls the count
' helper to report how many rows in that batch are already posted. It then opens SqlConnection1,
' starts a transaction and passes it to the matching delete call, committing on success. Both
' methods open and close the shared SqlConnection1, so the helper must close it before the handler
' reopens it. On failure the error is recorded and the transaction rolled back, and in every case
' the form then closes.
Option Explicit On
Imports System.Data.SqlClient
Imports BelreNo

Public Class frmDeleteBatch
    Inherits WC_WindowsForm

    Private Sub cmdDeleteBatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteBatch.Click
        Me.Cursor = Cursors.WaitCursor

        ' MessageBox.Show returns a DialogResult, and ToString turns it into "Yes" or "No", which
        ' is compared as text.
        Dim result As String = MessageBox.Show("Are you sure you want to delete all entries in this batch?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
        If result = "Yes" Then
            Try
                Dim Count As Integer = 0
                ' The warning is only informational. With Payment checked and 3 posted rows, the
                ' user sees "3 items have been posted..." and the delete still runs after OK.
                If rdoInvoice.Checked = True Then
                    Count = GetCountOFPostedTransactionsForBatch(PostedTranType.Invoice, Me.txtBatchNum.Text)
                    If Count > 0 Then
                        MessageBox.Show(Count.ToString + " items have been posted in this batch.  Posted items will not be deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If

                If rdoPayment.Checked = True Then
                    Count = GetCountOFPostedTransactionsForBatch(PostedTranType.Payment, Me.txtBatchNum.Text)
                    If Count > 0 Then
                        MessageBox.Show(Count.ToString + " items have been posted in this batch.  Posted items will not be deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If

                If rdoAdjustment.Checked = True Then
                    Count = GetCountOFPostedTransactionsForBatch(PostedTranType.Adjustment, Me.txtBatchNum.Text)
                    If Count > 0 Then
                        MessageBox.Show(Count.ToString + " items have been posted in this batch.  Posted items will not be deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If

                ' Opened only after the count helper has closed the same connection, since opening
                ' an already open connection would throw.
                SqlConnection1.Open()
                ' The same transaction is passed to the delete call, so Commit or rollback covers
                ' every row that call touches.
                Dim Trans As SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
                Dim retValue As String = ""
                Try
                    If rdoInvoice.Checked = True Then
                        Dim Inv As New IG_Invoice
                        retValue = Inv.DeleteInvoiceByCreationBatchNumber(Me.txtBatchNum.Text, SqlConnection1, Trans)
                        Inv = Nothing
                    End If

                    If rdoPayment.Checked = True Then
                        Dim Inv As New IG_InvoicePayment
                        retValue = Inv.DeletePaymentByCreationBatchNumber(Me.txtBatchNum.Text, SqlConnection1, Trans)
                        Inv = Nothing
                    End If

                    If rdoAdjustment.Checked = True Then
                        Dim Inv As New IG_Adjustment
                        retValue = Inv.DeleteAdjustmentByCreationBatchNumber(Me.txtBatchNum.Text, SqlConnection1, Trans)
                        Inv = Nothing
                    End If

                    ' Reached only if the delete call raised no exception. retValue is then shown
                    ' as the result text, or an empty message if no option was checked.
                    Trans.Commit()
                    MessageBox.Show(retValue, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    ' Builds an error record from the exception, the current user and the database
                    ' name, and saves it before rolling back.
                    Dim Err As New IG_Error
                    Err.ErrorDate = Date.Now.ToString
                    Err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                    Err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                    Err.StackTrace = ex.StackTrace
                    Err.ErrorMessage = ex.Message
                    If Not ex.InnerException Is Nothing Then Err.InnerException = ex.InnerException.ToString
                    Err.FormName = Me.Name
                    Err.RecordError()
                    'have to explicitly rollback the SQLTransaction here
                    IG_SQLTransaction.RollBackTransaction(Trans, ex)
                Finally
                    If SqlConnection1.State = ConnectionState.Open Then
                        SqlConnection1.Close()
                    End If
                End Try
            Catch ex As Exception
                Throw ex
            Finally
                ' Runs whether the delete succeeded or failed, so the form closes after any
                ' confirmed attempt.
                Me.Close()
            End Try
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns the number of rows of the given type whose Posted flag is 1 and whose Batch_Creation
    ''' equals BatchNum, read by ExecuteScalar.
    ''' </summary>
    Private Function GetCountOFPostedTransactionsForBatch(ByVal PostedTranType As PostedTranType, ByVal BatchNum As String) As Integer
        Try
            Dim Count As Integer = 0
            Dim sSQL As String

            If PostedTranType = PostedTranType.Invoice Then
                sSQL = "Select Count(InvoiceNum) From Invoice Where Posted = 1 AND Batch_Creation = @BatchNum"
            End If
            If PostedTranType = PostedTranType.Payment Then
                sSQL = "Select Count(PaymentID) From InvoicePayments Where Posted = 1 AND Batch_Creation = @BatchNum"
            End If
            If PostedTranType = PostedTranType.Adjustment Then
                sSQL = "Select Count(PaymentID) From Adjustments Where Posted = 1 AND Batch_Creation = @BatchNum"
            End If

            SqlCommand1.CommandText = sSQL
            ' Clearing the parameters lets SqlCommand1 be reused on each call without adding a
            ' second @BatchNum.
            SqlCommand1.Parameters.Clear()
            ' A Nothing batch number is sent as an empty string, so the parameter always carries a
            ' value.
            SqlCommand1.Parameters.AddWithValue("@BatchNum", If(BatchNum, ""))
            SqlConnection1.Open()
            Count = CInt(SqlCommand1.ExecuteScalar)
            SqlConnection1.Close()

            Return Count
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Chooses which table and key column the count query reads.
    ''' </summary>
    Private Enum PostedTranType
        Invoice
        Payment
        Adjustment
    End Enum

    ''' <summary>
    ''' Hides the form as it closes. e.Cancel is not set, so the close itself still proceeds.
    ''' </summary>
    Private Sub frmDeleteBatch_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Hide()
    End Sub
End Class
