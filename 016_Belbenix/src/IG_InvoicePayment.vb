' Stores, removes and reads InvoicePayments rows through one SqlCommand that every method reloads
' via SetCommand. Inserts and deletes run on a connection and transaction that the caller
' supplies. Reads run on SqlConnection1, which SetCommand opens when needed and each method's
' Finally closes again. The properties make up the row for InsertInvoicePayment, and PaymentID
' picks the row for DeleteInvoicePayment; the batch delete and UpdateInvoicePayments set PaymentID
' before each call they make to it. UpdateInvoicePayments opens its own transaction to write back
' a DataTable's pending changes, and new rows are always written with Posted = 0.
Option Explicit On

Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' Data component for one InvoicePayments row: a payment applied to one line item of an invoice,
''' under a PaymentHeader. Set the properties, then insert or delete within the caller's
''' transaction; the read methods use the component's own connection. Values go to SQL as parameters.
''' </summary>
Public Class IG_InvoicePayment
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Released by Dispose when it is set; InitializeComponent does not assign it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' One command serves every method. SetCommand clears its parameters and replaces its text
    ''' before each statement, so a method must be done with one statement's results before it, or
    ''' any method it calls, sets up the next one.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Takes the application's connection string when the component is built. The read methods and
    ''' UpdateInvoicePayments run on this connection.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    ''' <summary>The InvoicePayments columns that UpdateInvoicePayments writes back from a table's rows.</summary>
    Private Shared ReadOnly mary_Columns As String() = {"PaymentHeaderID", "InvoiceNumber", "InvoiceLineItemID", "AppliedFromUnappliedPaymentID", "ProfileID", _
        "PaymentDate", "ApplyDate", "PaymentTypeID", "PaymentType", "Amount", "Refno", "CheckNum", "Notes", "DateCreated", "DateChanged", "ChangedBy", _
        "Batch_Creation", "Batch_Posting", "PaymentSource", "CC_CreditCardNum", "CC_ValidThrough", "CC_NameOnCard", "CC_BillingAddress1", "CC_BillingAddress2", _
        "CC_BillingCity", "CC_BillingState", "CC_BillingZip", "CC_BillingZipExt", "CC_PIN", "CC_PhoneNum"}

#Region "Properties"
    ''' <summary>
    ''' Output of InsertInvoicePayment (the new identity) and the input key of DeleteInvoicePayment;
    ''' the batch and table methods overwrite it for each row they delete.
    ''' </summary>
    Public Property PaymentID As Integer = 0
    Public Property PaymentHeaderID As Integer = 0
    ''' <summary>
    ''' Written to the InvoiceNumber column, and used as the filter of GetPaymentsAgainstAnInvoice.
    ''' </summary>
    Public Property InvoiceNum As Integer = 0
    Public Property InvoiceLineItemID As Integer = 0
    Public Property AppliedFromUnappliedPaymentID As Integer = 0
    Public Property ProfileID As Integer = 0
    Public Property PaymentTypeID As Integer = 0
    Public Property PaymentType As String = ""
    Public Property Amount As Decimal = 0
    ''' <summary>
    ''' Dates are kept as text and are turned into dates only on insert, by DateValue.
    ''' </summary>
    Public Property PaymentDate As String = ""
    Public Property ApplyDate As String = ""
    Public Property Refno As String = ""
    Public Property CheckNum As String = ""
    Public Property Notes As String = ""
    Public Property DateCreated As String = ""
    Public Property DateChanged As String = ""
    Public Property ChangedBy As String = ""
    Public Property BatchCreation As String = ""
    Public Property BatchPosting As String = ""
    Public Property PaymentSource As String = ""
    ''' <summary>
    ''' Card fields are stored as given; an unset (Nothing) value is written as an empty string, not
    ''' NULL.
    ''' </summary>
    Public Property CreditCardNumber As String = ""
    Public Property ValidThrough As String = ""
    Public Property NameOnCard As String = ""
    Public Property BillingAddress1 As String = ""
    Public Property BillingAddress2 As String = ""
    Public Property BillingCity As String = ""
    Public Property BillingState As String = ""
    Public Property BillingZip As String = ""
    Public Property BillingZipExt As String = ""
    Public Property PIN As String = ""
    Public Property PhoneNum As String = ""
#End Region

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' MyClass.New runs this class's parameterless constructor, so InitializeComponent runs
        ' once before the container takes the component and later disposes it with the rest.
        MyClass.New()
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlCommand1.Connection = Me.SqlConnection1
    End Sub

    ''' <summary>A date given as text goes in as a date; an empty one as NULL.</summary>
    Private Shared Function DateValue(ByVal Value As String) As Object
        ' Nothing, "" and whitespace-only text all become NULL; for example, "  " is stored as
        ' NULL. Any other text goes through CDate under the current culture, and text that is not
        ' a date throws InvalidCastException before the command runs.
        If Value Is Nothing OrElse Value.Trim = "" Then Return DBNull.Value
        Return CDate(Value)
    End Function

    Private Sub SetCommand(ByVal CommandText As String, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        ' Parameters are cleared first so that a name from the previous statement, such as
        ' @PaymentID, is not added twice or carried into the next one.
        SqlCommand1.Parameters.Clear()
        SqlCommand1.CommandText = CommandText
        ' Nothing means the statement runs outside any transaction, on the component's own
        ' connection, which is opened here only if it is not open yet.
        If TransactionConnection Is Nothing Then
            SqlCommand1.Connection = SqlConnection1
            SqlCommand1.Transaction = Nothing
            If SqlConnection1.State <> ConnectionState.Open Then SqlConnection1.Open()
        Else
            ' The caller's connection is used as passed: SetCommand neither opens nor closes it,
            ' so it must already be open, with TransactionObject begun on it.
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = TransactionObject
        End If
    End Sub

    Private Sub CloseOwnConnection()
        ' Only SqlConnection1 is closed; a separate caller connection stays open for the rest of
        ' its transaction.
        If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
    End Sub

    ''' <summary>Inserts the payment within the caller's transaction and sets PaymentID to the new row's ID.</summary>
    Public Function InsertInvoicePayment(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String
        Try
            ' The ProfileID check runs before any SQL, so a missing profile throws without
            ' touching the database.
            If ProfileID < 1 Then Throw New Exception("Please have a valid ProfileID to insert")
            ' The batch returns SCOPE_IDENTITY() of this INSERT, the new PaymentID, as a single
            ' scalar. Posted is fixed at 0, so a new payment always starts unposted.
            SetCommand("INSERT INTO InvoicePayments(PaymentHeaderID, InvoiceNumber, InvoiceLineItemID, AppliedFromUnappliedPaymentID, ProfileID, PaymentDate, ApplyDate, PaymentTypeID, PaymentType, Amount, Refno, CheckNum, Notes, DateCreated, DateChanged, ChangedBy, Posted, Batch_Creation, Batch_Posting, PaymentSource, CC_CreditCardNum, CC_ValidThrough, CC_NameOnCard, CC_BillingAddress1, CC_BillingAddress2, CC_BillingCity, CC_BillingState, CC_BillingZip, CC_BillingZipExt, CC_PIN, CC_PhoneNum) " & _
                       "VALUES(@PaymentHeaderID, @InvoiceNumber, @InvoiceLineItemID, @AppliedFromUnappliedPaymentID, @ProfileID, @PaymentDate, @ApplyDate, @PaymentTypeID, @PaymentType, @Amount, @Refno, @CheckNum, @Notes, @DateCreated, @DateChanged, @ChangedBy, 0, @Batch_Creation, @Batch_Posting, @PaymentSource, @CC_CreditCardNum, @CC_ValidThrough, @CC_NameOnCard, @CC_BillingAddress1, @CC_BillingAddress2, @CC_BillingCity, @CC_BillingState, @CC_BillingZip, @CC_BillingZipExt, @CC_PIN, @CC_PhoneNum); SELECT CAST(SCOPE_IDENTITY() AS int)", TransactionConnection, TransactionObject)
            With SqlCommand1.Parameters
                .AddWithValue("@PaymentHeaderID", PaymentHeaderID)
                .AddWithValue("@InvoiceNumber", InvoiceNum)
                .AddWithValue("@InvoiceLineItemID", InvoiceLineItemID)
                .AddWithValue("@AppliedFromUnappliedPaymentID", AppliedFromUnappliedPaymentID)
                .AddWithValue("@ProfileID", ProfileID)
                ' Dates go through DateValue, so a blank one is stored as NULL instead of failing
                ' the conversion.
                .AddWithValue("@PaymentDate", DateValue(PaymentDate))
                .AddWithValue("@ApplyDate", DateValue(ApplyDate))
                .AddWithValue("@PaymentTypeID", PaymentTypeID)
                ' Appending "" turns a Nothing property into "", so every text column receives a
                ' value.
                .AddWithValue("@PaymentType", PaymentType & "")
                .AddWithValue("@Amount", Amount)
                .AddWithValue("@Refno", Refno & "")
                .AddWithValue("@CheckNum", CheckNum & "")
                .AddWithValue("@Notes", Notes & "")
                .AddWithValue("@DateCreated", DateValue(DateCreated))
                .AddWithValue("@DateChanged", DateValue(DateChanged))
                .AddWithValue("@ChangedBy", ChangedBy & "")
                .AddWithValue("@Batch_Creation", BatchCreation & "")
                .AddWithValue("@Batch_Posting", BatchPosting & "")
                .AddWithValue("@PaymentSource", PaymentSource & "")
                .AddWithValue("@CC_CreditCardNum", CreditCardNumber & "")
                .AddWithValue("@CC_ValidThrough", ValidThrough & "")
                .AddWithValue("@CC_NameOnCard", NameOnCard & "")
                .AddWithValue("@CC_BillingAddress1", BillingAddress1 & "")
                .AddWithValue("@CC_BillingAddress2", BillingAddress2 & "")
                .AddWithValue("@CC_BillingCity", BillingCity & "")
                .AddWithValue("@CC_BillingState", BillingState & "")
                .AddWithValue("@CC_BillingZip", BillingZip & "")
                .AddWithValue("@CC_BillingZipExt", BillingZipExt & "")
                .AddWithValue("@CC_PIN", PIN & "")
                .AddWithValue("@CC_PhoneNum", PhoneNum & "")
            End With
            ' PaymentID changes only after the insert succeeds; when ExecuteScalar throws,
            ' PaymentID keeps its earlier value.
            PaymentID = CInt(SqlCommand1.ExecuteScalar)
            Return "Invoice Payment Saved"
        Finally
            CloseOwnConnection()
        End Try
    End Function

    ''' <summary>Deletes the payment PaymentID within the caller's transaction, with the adjustments made against it. A posted payment is refused.</summary>
    Public Function DeleteInvoicePayment(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String
        Try
            ' Only Posted = 1 blocks the delete. A row with Posted 0 or NULL passes, and so does a
            ' PaymentID that has no row.
            SetCommand("SELECT COUNT(*) FROM InvoicePayments WHERE PaymentID = @PaymentID AND Posted = 1", TransactionConnection, TransactionObject)
            SqlCommand1.Parameters.AddWithValue("@PaymentID", PaymentID)
            ' The refusal comes before any DELETE, so nothing belonging to a posted payment is
            ' removed.
            If CInt(SqlCommand1.ExecuteScalar) > 0 Then Throw New Exception("Payment " & PaymentID.ToString & " has been posted and cannot be deleted")

            ' Adjustments against the payment are deleted first, in the same batch, so none is
            ' left pointing to a PaymentID that no longer exists. A PaymentID without rows deletes
            ' nothing and still returns the success text.
            SetCommand("DELETE FROM Adjustments WHERE PaymentID = @PaymentID; DELETE FROM InvoicePayments WHERE PaymentID = @PaymentID", TransactionConnection, TransactionObject)
            SqlCommand1.Parameters.AddWithValue("@PaymentID", PaymentID)
            SqlCommand1.ExecuteNonQuery()
            Return "Invoice Payment Deleted"
        Finally
            CloseOwnConnection()
        End Try
    End Function

    ''' <summary>Deletes the unposted payments of a creation batch, and their payment headers, within the caller's transaction.</summary>
    Public Function DeletePaymentByCreationBatchNumber(ByVal sBatchNumber As String, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String
        Try
            ' Both sides are trimmed, so a stored " B7 " matches a batch number of "B7 ". Posted
            ' payments of the batch are left out.
            SetCommand("SELECT PaymentID FROM InvoicePayments WHERE ISNULL(Posted, 0) = 0 AND LTRIM(RTRIM(Batch_Creation)) = @Batch", TransactionConnection, TransactionObject)
            SqlCommand1.Parameters.AddWithValue("@Batch", Trim(sBatchNumber))
            ' The IDs are read in full and the reader is closed before any delete. The deletes
            ' reuse SqlCommand1 and its connection, which can't run another command while a reader
            ' is open on it.
            Dim aryPaymentIDs As New ArrayList
            Using dr As SqlDataReader = SqlCommand1.ExecuteReader
                While dr.Read
                    aryPaymentIDs.Add(CInt(dr("PaymentID")))
                End While
            End Using
            ' An empty batch is treated as an error, not a no-op, and nothing is deleted.
            If aryPaymentIDs.Count = 0 Then
                Throw New Exception("There are no unposted payments with the creation batch number " & sBatchNumber)
            End If
            For Each iPaymentID As Integer In aryPaymentIDs
                ' Each ID goes through DeleteInvoicePayment, which checks Posted again and removes
                ' the payment's adjustments. PaymentID ends as the last ID deleted.
                PaymentID = iPaymentID
                DeleteInvoicePayment(TransactionConnection, TransactionObject)
            Next
            ' Headers left without any payment are removed with the batch.
            SetCommand("DELETE FROM PaymentHeader WHERE ISNULL(Posted, 0) = 0 AND LTRIM(RTRIM(Batch_Creation)) = @Batch AND NOT EXISTS (SELECT 1 FROM InvoicePayments WHERE InvoicePayments.PaymentHeaderID = PaymentHeader.PaymentHeaderID)", TransactionConnection, TransactionObject)
            ' SetCommand cleared the parameters, so @Batch is added again. A header is removed
            ' only when it is unposted, belongs to this batch, and no InvoicePayments row of any
            ' batch still refers to it.
            SqlCommand1.Parameters.AddWithValue("@Batch", Trim(sBatchNumber))
            SqlCommand1.ExecuteNonQuery()
            Return "Unposted payment entries for batch " & sBatchNumber & " have been Deleted"
        Finally
            CloseOwnConnection()
        End Try
    End Function

    ''' <summary>Every payment row of an invoice; LineItemID repeats InvoiceLineItemID.</summary>
    Public Function GetInvoicePaymentDataForAnInvoice(ByVal InvoiceNumber As Integer) As DataTable
        Try
            ' Runs on the component's own connection, outside any caller transaction. LineItemID
            ' is an extra copy of InvoiceLineItemID for callers that read that name.
            SetCommand("SELECT InvoicePayments.*, InvoicePayments.InvoiceLineItemID AS LineItemID FROM InvoicePayments WHERE InvoiceNumber = @InvoiceNumber", Nothing, Nothing)
            SqlCommand1.Parameters.AddWithValue("@InvoiceNumber", InvoiceNumber)
            Dim dt As New DataTable("InvoicePayments")
            ' The connection is already open from SetCommand, so Fill leaves it open and the
            ' Finally closes it.
            Using da As New SqlDataAdapter(SqlCommand1)
                da.Fill(dt)
            End Using
            Return dt
        Finally
            CloseOwnConnection()
        End Try
    End Function

    ''' <summary>The first payment made against a line item, or 0.</summary>
    Public Function GetInvoicePaymentIDForLineItem(ByVal LineItemID As Integer) As Integer
        Try
            ' "First" means the lowest PaymentID: with payments 14 and 9 on a line item the result
            ' is 9, and with none, ISNULL gives 0.
            SetCommand("SELECT ISNULL(MIN(PaymentID), 0) FROM InvoicePayments WHERE InvoiceLineItemID = @LineItemID", Nothing, Nothing)
            SqlCommand1.Parameters.AddWithValue("@LineItemID", LineItemID)
            Return CInt(SqlCommand1.ExecuteScalar)
        Finally
            CloseOwnConnection()
        End Try
    End Function

    ''' <summary>The sum of the payments against the invoice InvoiceNum.</summary>
    Public Function GetPaymentsAgainstAnInvoice() As Decimal
        Try
            ' Reads the InvoiceNum property, so that must be set first. An invoice without
            ' payments sums to 0 rather than NULL.
            SetCommand("SELECT ISNULL(SUM(Amount), 0) FROM InvoicePayments WHERE InvoiceNumber = @InvoiceNumber", Nothing, Nothing)
            SqlCommand1.Parameters.AddWithValue("@InvoiceNumber", InvoiceNum)
            Return CDec(SqlCommand1.ExecuteScalar)
        Finally
            CloseOwnConnection()
        End Try
    End Function

    ''' <summary>Writes back the changed rows of an InvoicePayments table (added, changed and deleted), keyed by PaymentID, in one transaction.</summary>
    Public Sub UpdateInvoicePayments(ByVal ChangedRows As DataTable)
        ' Nothing or an empty table returns before any connection is opened.
        If ChangedRows Is Nothing OrElse ChangedRows.Rows.Count = 0 Then Exit Sub
        Dim aryColumns As New List(Of String)
        ' Only columns that are both listed and present in the table are written. For example, a
        ' table with PaymentID, Notes and Amount gives {Amount, Notes}, in the list's order.
        For Each sColumn As String In mary_Columns
            If ChangedRows.Columns.Contains(sColumn) Then aryColumns.Add(sColumn)
        Next
        SqlConnection1.Open()
        ' Every row's statement shares this one transaction, so the write-back is all or nothing.
        Dim tran As SqlTransaction = SqlConnection1.BeginTransaction
        Try
            ' Rows that are Unchanged or Detached match no case and send no SQL.
            For Each row As DataRow In ChangedRows.Rows
                Select Case row.RowState
                    Case DataRowState.Deleted
                        ' A deleted row's current values can't be read, so its key comes from the
                        ' Original version.
                        PaymentID = CInt(row("PaymentID", DataRowVersion.Original))
                        DeleteInvoicePayment(SqlConnection1, tran)
                    Case DataRowState.Modified
                        ' With {Amount, Notes} the text becomes "UPDATE InvoicePayments SET Amount
                        ' = @Amount, Notes = @Notes WHERE PaymentID = @PaymentID".
                        SetCommand("UPDATE InvoicePayments SET " & String.Join(", ", aryColumns.Select(Function(c) c & " = @" & c)) & " WHERE PaymentID = @PaymentID", SqlConnection1, tran)
                        For Each sColumn As String In aryColumns
                            ' Row values go in as they are, so a DBNull in the table is written as
                            ' NULL.
                            SqlCommand1.Parameters.AddWithValue("@" & sColumn, row(sColumn))
                        Next
                        SqlCommand1.Parameters.AddWithValue("@PaymentID", row("PaymentID"))
                        SqlCommand1.ExecuteNonQuery()
                    Case DataRowState.Added
                        ' With {Amount, Notes} this becomes "INSERT INTO InvoicePayments(Amount,
                        ' Notes, Posted) VALUES(@Amount, @Notes, 0)". The new identity is not read
                        ' back into the row.
                        SetCommand("INSERT INTO InvoicePayments(" & String.Join(", ", aryColumns) & ", Posted) VALUES(" & String.Join(", ", aryColumns.Select(Function(c) "@" & c)) & ", 0)", SqlConnection1, tran)
                        For Each sColumn As String In aryColumns
                            SqlCommand1.Parameters.AddWithValue("@" & sColumn, row(sColumn))
                        Next
                        SqlCommand1.ExecuteNonQuery()
                End Select
            Next
            ' The commit comes after all rows. Row states are not accepted here, so the caller
            ' decides when to call AcceptChanges.
            tran.Commit()
        Catch ex As Exception
            ' Any failure undoes every row written so far, and Throw rethrows the original
            ' exception with its stack.
            tran.Rollback()
            Throw
        Finally
            CloseOwnConnection()
        End Try
    End Sub

    ''' <summary>Moves every payment of an invoice to the invoice row's ProfileID (columns InvoiceNum and ProfileID).</summary>
    Public Sub UpdateInvoicePaymentsProfileID(ByVal InvoiceRow As DataRow)
        Try
            ' Runs on the own connection, outside any transaction, and changes every payment of
            ' the invoice, posted ones included.
            SetCommand("UPDATE InvoicePayments SET ProfileID = @ProfileID WHERE InvoiceNumber = @InvoiceNumber", Nothing, Nothing)
            ' A DBNull ProfileID or InvoiceNum makes CInt throw InvalidCastException before the
            ' UPDATE runs.
            SqlCommand1.Parameters.AddWithValue("@ProfileID", CInt(InvoiceRow("ProfileID")))
            SqlCommand1.Parameters.AddWithValue("@InvoiceNumber", CInt(InvoiceRow("InvoiceNum")))
            SqlCommand1.ExecuteNonQuery()
        Finally
            CloseOwnConnection()
        End Try
    End Sub

End Class
