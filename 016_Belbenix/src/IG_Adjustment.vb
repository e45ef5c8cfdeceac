' Reads and writes rows of the Adjustments table through one shared SqlCommand. Each public method
' first passes its SQL through SetCommand. SetCommand either takes the caller's connection and
' transaction or opens SqlConnection1. Each method then ends in a Finally that calls
' CloseOwnConnection, which closes SqlConnection1 if it is open. Single-row methods take their key
' and values from the properties: InsertAdjustment fills AdjustmentID, and PostAdjustment and
' DeleteAdjustment read it. UpdateAdjustments applies a whole changed DataTable in a transaction
' of its own and reuses DeleteAdjustment for deleted rows.
Option Explicit On

Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' Data component for one Adjustments row: an amount added to an invoice (or one of its line
''' items) or, with a PaymentID, to a payment against it. Set the properties, then insert or delete
''' within the caller's transaction; the sums use the component's own connection. Values go to SQL
''' as parameters.
''' </summary>
Public Class IG_Adjustment
    Inherits System.ComponentModel.Component

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every method shares this command, and SetCommand resets its text, parameters, connection and
    ''' transaction before each statement, so one instance can run only one statement at a time.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Used when a method is given no caller connection, and by UpdateAdjustments as the connection
    ''' that carries its own transaction.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    ''' <summary>The Adjustments columns that UpdateAdjustments writes back from a table's rows.</summary>
    Private Shared ReadOnly mary_Columns As String() = {"AdjustmentAmount", "AdjustmentDate", "ApplyDate", "Descr", "AdjustmentTypeID", "AdjustmentType", "ProfileID", _
        "ReferenceNum", "InvoiceNum", "PaymentID", "UnappliedPaymentID", "InvoiceLineItemID", "DateCreated", "DateChanged", "ChangedBy", "Batch_Creation", "Batch_Posting"}

#Region "Properties"
    ''' <summary>
    ''' PostAdjustment and DeleteAdjustment use this as the key; InsertAdjustment overwrites it with
    ''' the new identity, and UpdateAdjustments sets it for each deleted row.
    ''' </summary>
    Public Property AdjustmentID As Integer = 0
    Public Property AdjustmentAmount As Decimal = 0
    ''' <summary>
    ''' The date properties are held as text. Empty text is stored as NULL; any other text must
    ''' convert with CDate, or the insert throws before any SQL runs.
    ''' </summary>
    Public Property AdjustmentDate As String = ""
    Public Property ApplyDate As String = ""
    Public Property AdjustmentTypeID As Integer = 0
    Public Property AdjustmentType As String = ""
    Public Property Descr As String = ""
    Public Property ProfileID As Integer = 0
    Public Property InvoiceNum As Integer = 0
    Public Property InvoiceLineItemID As Integer = 0
    ''' <summary>
    ''' Zero marks an adjustment to the invoice itself. The invoice sum counts only rows whose
    ''' PaymentID is 0 or NULL, and the payment sum counts only rows with a PaymentID above 0.
    ''' </summary>
    Public Property PaymentID As Integer = 0
    Public Property UnappliedPaymentID As Integer = 0
    ''' <summary>The reference number (column ReferenceNum).</summary>
    Public Property Refno As String = ""
    Public Property DateCreated As String = ""
    Public Property DateChanged As String = ""
    Public Property ChangedBy As String = ""
    Public Property BatchCreation As String = ""
    Public Property BatchPosting As String = ""
#End Region

    ''' <summary>
    ''' Lets a designer container own the component and dispose it along with the container; the
    ''' parameterless constructor runs first, so the command and connection already exist when it is
    ''' added.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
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
        ' The Nothing test comes before Trim so a missing value gives NULL instead of a null
        ' reference. Example: "" or "   " gives DBNull.Value, while text that CDate cannot parse
        ' under the current culture throws InvalidCastException.
        If Value Is Nothing OrElse Value.Trim = "" Then Return DBNull.Value
        Return CDate(Value)
    End Function

    Private Sub SetCommand(ByVal CommandText As String, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        ' Clearing first keeps the previous statement's values from reaching the next one, because
        ' the same command object is reused for every statement.
        SqlCommand1.Parameters.Clear()
        SqlCommand1.CommandText = CommandText
        ' With no caller connection, the statement runs on SqlConnection1 outside any transaction,
        ' which is opened only if not already open. Otherwise the caller's connection and
        ' transaction are used as given, and this method never opens them.
        If TransactionConnection Is Nothing Then
            SqlCommand1.Connection = SqlConnection1
            SqlCommand1.Transaction = Nothing
            If SqlConnection1.State <> ConnectionState.Open Then SqlConnection1.Open()
        Else
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = TransactionObject
        End If
    End Sub

    Private Sub CloseOwnConnection()
        ' The state test makes this do nothing when SqlConnection1 was never opened, which is the
        ' case when the statement ran on another connection.
        If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
    End Sub

    ''' <summary>Inserts the adjustment within the caller's transaction and sets AdjustmentID to the new row's ID.</summary>
    Public Function InsertAdjustment(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String
        ' There is no Catch, so errors reach the caller unchanged, and the caller decides whether
        ' to roll back its transaction.
        Try
            ' ProfileID defaults to 0, so it must be set to 1 or more; this check runs before any
            ' SQL is sent.
            If ProfileID < 1 Then Throw New Exception("Please have a valid ProfileID to insert")
            ' The batch ends with SELECT CAST(SCOPE_IDENTITY() AS int), so ExecuteScalar returns
            ' the identity made by this INSERT. Posted is written as the literal 0, so every new
            ' adjustment starts unposted.
            SetCommand("INSERT INTO Adjustments(AdjustmentAmount, AdjustmentDate, ApplyDate, Descr, AdjustmentTypeID, AdjustmentType, ProfileID, ReferenceNum, InvoiceNum, PaymentID, UnappliedPaymentID, InvoiceLineItemID, DateCreated, DateChanged, ChangedBy, Posted, Batch_Creation, Batch_Posting) " & _
                       "VALUES(@AdjustmentAmount, @AdjustmentDate, @ApplyDate, @Descr, @AdjustmentTypeID, @AdjustmentType, @ProfileID, @ReferenceNum, @InvoiceNum, @PaymentID, @UnappliedPaymentID, @InvoiceLineItemID, @DateCreated, @DateChanged, @ChangedBy, 0, @Batch_Creation, @Batch_Posting); SELECT CAST(SCOPE_IDENTITY() AS int)", TransactionConnection, TransactionObject)
            With SqlCommand1.Parameters
                .AddWithValue("@AdjustmentAmount", AdjustmentAmount)
                .AddWithValue("@AdjustmentDate", DateValue(AdjustmentDate))
                .AddWithValue("@ApplyDate", DateValue(ApplyDate))
                ' Appending "" turns a Nothing string into empty text, so the column gets a value
                ' instead of a parameter with no value.
                .AddWithValue("@Descr", Descr & "")
                .AddWithValue("@AdjustmentTypeID", AdjustmentTypeID)
                .AddWithValue("@AdjustmentType", AdjustmentType & "")
                .AddWithValue("@ProfileID", ProfileID)
                .AddWithValue("@ReferenceNum", Refno & "")
                .AddWithValue("@InvoiceNum", InvoiceNum)
                .AddWithValue("@PaymentID", PaymentID)
                .AddWithValue("@UnappliedPaymentID", UnappliedPaymentID)
                .AddWithValue("@InvoiceLineItemID", InvoiceLineItemID)
                .AddWithValue("@DateCreated", DateValue(DateCreated))
                .AddWithValue("@DateChanged", DateValue(DateChanged))
                .AddWithValue("@ChangedBy", ChangedBy & "")
                .AddWithValue("@Batch_Creation", BatchCreation & "")
                .AddWithValue("@Batch_Posting", BatchPosting & "")
            End With
            ' The new identity replaces AdjustmentID, so the same instance can then be posted or
            ' deleted without being reloaded.
            AdjustmentID = CInt(SqlCommand1.ExecuteScalar)
            Return "Adjustment Saved"
        Finally
            CloseOwnConnection()
        End Try
    End Function

    ''' <summary>Posts the adjustment AdjustmentID (Posted, DatePosted, PostedBy, Batch_Posting), within the caller's transaction when one is given.</summary>
    Public Function PostAdjustment(ByVal DatePosted As Date, ByVal PostedBy As String, ByVal BatchPosting As String, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As String
        Try
            ' Posting writes the given batch over Batch_Posting, replacing any value stored at
            ' insert.
            SetCommand("UPDATE Adjustments SET Posted = 1, DatePosted = @DatePosted, PostedBy = @PostedBy, Batch_Posting = @Batch_Posting WHERE AdjustmentID = @AdjustmentID", TransactionConnection, TransactionObject)
            SqlCommand1.Parameters.AddWithValue("@DatePosted", DatePosted)
            SqlCommand1.Parameters.AddWithValue("@PostedBy", PostedBy & "")
            SqlCommand1.Parameters.AddWithValue("@Batch_Posting", BatchPosting & "")
            SqlCommand1.Parameters.AddWithValue("@AdjustmentID", AdjustmentID)
            SqlCommand1.ExecuteNonQuery()
            Return "Adjustment " & AdjustmentID.ToString & " Posted"
        Finally
            CloseOwnConnection()
        End Try
    End Function

    ''' <summary>Deletes the adjustment AdjustmentID within the caller's transaction. A posted adjustment is refused.</summary>
    Public Function DeleteAdjustment(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String
        Try
            ' The posted check runs on the same connection and transaction as the delete, so both
            ' see the same data. A count above 0 throws, and nothing is deleted.
            SetCommand("SELECT COUNT(*) FROM Adjustments WHERE AdjustmentID = @AdjustmentID AND Posted = 1", TransactionConnection, TransactionObject)
            SqlCommand1.Parameters.AddWithValue("@AdjustmentID", AdjustmentID)
            If CInt(SqlCommand1.ExecuteScalar) > 0 Then Throw New Exception("Adjustment " & AdjustmentID.ToString & " has been posted and cannot be deleted")

            ' SetCommand clears the parameter used by the check, so @AdjustmentID is added again
            ' for the delete.
            SetCommand("DELETE FROM Adjustments WHERE AdjustmentID = @AdjustmentID", TransactionConnection, TransactionObject)
            SqlCommand1.Parameters.AddWithValue("@AdjustmentID", AdjustmentID)
            SqlCommand1.ExecuteNonQuery()
            Return "Adjustment Deleted"
        Finally
            CloseOwnConnection()
        End Try
    End Function

    ''' <summary>Deletes the unposted adjustments of a creation batch within the caller's transaction.</summary>
    Public Function DeleteAdjustmentByCreationBatchNumber(ByVal sBatchNumber As String, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String
        Try
            ' Both sides are trimmed, so a stored " B1 " matches the argument "B1 ". ISNULL makes
            ' a NULL Posted count as unposted, and posted rows of the batch are kept.
            SetCommand("DELETE FROM Adjustments WHERE ISNULL(Posted, 0) = 0 AND LTRIM(RTRIM(Batch_Creation)) = @Batch", TransactionConnection, TransactionObject)
            SqlCommand1.Parameters.AddWithValue("@Batch", Trim(sBatchNumber))
            ' When no row is deleted, the method throws instead of returning the success text.
            If SqlCommand1.ExecuteNonQuery() = 0 Then
                Throw New Exception("There are no unposted adjustments with the creation batch number " & sBatchNumber)
            End If
            Return "Unposted adjustment entries for batch " & sBatchNumber & " have been Deleted"
        Finally
            CloseOwnConnection()
        End Try
    End Function

    ''' <summary>The sum of the adjustments made to the invoice InvoiceNum itself (not to its payments).</summary>
    Public Function GetInvoiceAdjustmentsAgainstAnInvoice() As Decimal
        Try
            ' ISNULL around SUM turns the no-rows case into 0, so CDec never gets DBNull. Example:
            ' adjustments of 50 and -20 with PaymentID 0, plus one of 10 with PaymentID 7, give
            ' 30.
            SetCommand("SELECT ISNULL(SUM(AdjustmentAmount), 0) FROM Adjustments WHERE InvoiceNum = @InvoiceNum AND ISNULL(PaymentID, 0) = 0", Nothing, Nothing)
            SqlCommand1.Parameters.AddWithValue("@InvoiceNum", InvoiceNum)
            Return CDec(SqlCommand1.ExecuteScalar)
        Finally
            CloseOwnConnection()
        End Try
    End Function

    ''' <summary>The sum of the adjustments made to the payments against the invoice InvoiceNum.</summary>
    Public Function GetPaymentAdjustmentsAgainstAnInvoice() As Decimal
        Try
            ' Payments are matched through InvoicePayments.InvoiceNumber, not through the
            ' adjustment's own InvoiceNum, so an adjustment counts whenever its payment belongs to
            ' the invoice.
            SetCommand("SELECT ISNULL(SUM(Adjustments.AdjustmentAmount), 0) FROM Adjustments INNER JOIN InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID WHERE InvoicePayments.InvoiceNumber = @InvoiceNum AND Adjustments.PaymentID > 0", Nothing, Nothing)
            SqlCommand1.Parameters.AddWithValue("@InvoiceNum", InvoiceNum)
            Return CDec(SqlCommand1.ExecuteScalar)
        Finally
            CloseOwnConnection()
        End Try
    End Function

    ''' <summary>Writes back the changed rows of an Adjustments table (added, changed and deleted), keyed by AdjustmentID, in one transaction.</summary>
    Public Sub UpdateAdjustments(ByVal ChangedRows As DataTable)
        ' A null or empty table returns before any connection or transaction is opened.
        If ChangedRows Is Nothing OrElse ChangedRows.Rows.Count = 0 Then Exit Sub
        ' Only the listed columns that the table actually has are written, in mary_Columns order.
        ' Example: a table with only AdjustmentAmount and Descr gives "UPDATE Adjustments SET
        ' AdjustmentAmount = @AdjustmentAmount, Descr = @Descr WHERE AdjustmentID =
        ' @AdjustmentID".
        Dim aryColumns As New List(Of String)
        For Each sColumn As String In mary_Columns
            If ChangedRows.Columns.Contains(sColumn) Then aryColumns.Add(sColumn)
        Next
        ' Open is called without a state check, so SqlConnection1 must be closed on entry; Open on
        ' an open connection throws.
        SqlConnection1.Open()
        Dim tran As SqlTransaction = SqlConnection1.BeginTransaction
        Try
            ' Rows in the Unchanged state match no Case and are skipped.
            For Each row As DataRow In ChangedRows.Rows
                Select Case row.RowState
                    Case DataRowState.Deleted
                        ' The values of a deleted row can only be read from its Original version,
                        ' so the key is taken from there.
                        AdjustmentID = CInt(row("AdjustmentID", DataRowVersion.Original))
                        DeleteAdjustment(SqlConnection1, tran)
                    Case DataRowState.Modified
                        ' AdjustmentID is not in mary_Columns, so the key column is never
                        ' rewritten. The WHERE clause uses the row's current AdjustmentID.
                        SetCommand("UPDATE Adjustments SET " & String.Join(", ", aryColumns.Select(Function(c) c & " = @" & c)) & " WHERE AdjustmentID = @AdjustmentID", SqlConnection1, tran)
                        For Each sColumn As String In aryColumns
                            ' DBNull cells are passed through as they are, so empty cells are
                            ' written as NULL.
                            SqlCommand1.Parameters.AddWithValue("@" & sColumn, row(sColumn))
                        Next
                        SqlCommand1.Parameters.AddWithValue("@AdjustmentID", row("AdjustmentID"))
                        SqlCommand1.ExecuteNonQuery()
                    Case DataRowState.Added
                        ' Added rows are written with Posted 0, and the new identity is not read
                        ' back into the row.
                        SetCommand("INSERT INTO Adjustments(" & String.Join(", ", aryColumns) & ", Posted) VALUES(" & String.Join(", ", aryColumns.Select(Function(c) "@" & c)) & ", 0)", SqlConnection1, tran)
                        For Each sColumn As String In aryColumns
                            SqlCommand1.Parameters.AddWithValue("@" & sColumn, row(sColumn))
                        Next
                        SqlCommand1.ExecuteNonQuery()
                End Select
            Next
            ' The commit happens only after every row has gone through. Any exception rolls back
            ' all rows, and the bare Throw rethrows it with its original stack.
            tran.Commit()
        Catch ex As Exception
            tran.Rollback()
            Throw
        Finally
            CloseOwnConnection()
        End Try
    End Sub

    ''' <summary>Moves every adjustment of an invoice to the invoice row's ProfileID (columns InvoiceNum and ProfileID).</summary>
    Public Sub UpdateAdjustmentsProfileID(ByVal InvoiceRow As DataRow)
        Try
            ' This runs on SqlConnection1 without a transaction. It changes every adjustment that
            ' carries the invoice's InvoiceNum, posted or not, because Posted is not filtered.
            SetCommand("UPDATE Adjustments SET ProfileID = @ProfileID WHERE InvoiceNum = @InvoiceNum", Nothing, Nothing)
            ' CInt throws on a DBNull cell before the UPDATE runs; the Finally still closes the
            ' connection that SetCommand opened.
            SqlCommand1.Parameters.AddWithValue("@ProfileID", CInt(InvoiceRow("ProfileID")))
            SqlCommand1.Parameters.AddWithValue("@InvoiceNum", CInt(InvoiceRow("InvoiceNum")))
            SqlCommand1.ExecuteNonQuery()
        Finally
            CloseOwnConnection()
        End Try
    End Sub

End Class
