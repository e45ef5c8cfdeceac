' Reads and writes rows of the InvoiceLineItem table through one shared SqlCommand. SetCommand
' binds each statement either to the caller's connection and transaction or to SqlConnection1,
' which it opens when needed. Each method's Finally then calls CloseOwnConnection, which closes
' SqlConnection1 if it is open. After an insert or delete, UpdateInvoiceTotals can pass the
' invoice number, connection and transaction to IG_Invoice so the invoice totals are recomputed
' with the change. UpdateInvoiceLineItems applies a whole changed table in its own transaction: it
' checks each row's invoice for Posted, reuses DeleteInvoiceLineItem for deletions and
' recalculates each invoice it touched once at the end.
Option Explicit On

Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' Data component for one InvoiceLineItem row. Set the properties, then insert or delete within the
''' caller's transaction; with UpdateInvoiceTotal the invoice's TotalCost and AmountPaid are
''' recalculated in the same transaction. Values go to SQL as parameters.
''' </summary>
Public Class IG_InvoiceLineItem
    Inherits System.ComponentModel.Component

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every method shares this command, and SetCommand resets it before each statement, so an
    ''' instance runs one statement at a time.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    ''' <summary>The InvoiceLineItem columns that UpdateInvoiceLineItems writes back from a table's rows.</summary>
    Private Shared ReadOnly mary_Columns As String() = {"InvoiceNum", "Item", "ItemNum", "UnitPrice", "Quantity", "BasePrice", "FlatFee", "Descr", "Amount", _
        "Taxable", "Options", "DateCreated", "DateChanged", "ChangedBy", "SoldBy", "ApplyDate", "ServicePeriod_StartPeriod", "ServicePeriod_EndPeriod", _
        "CommissionPercent", "CommissionAmount", "EventSignUpID", "BillingID", "ProjectID", "PledgeID", "eCommerceItemID", "Batch_Creation", "SalesID", "TaxAppliedToLineItemID"}

#Region "Properties"
    ''' <summary>The line item's ID (column LineItemID); set by InsertInvoiceLineItem.</summary>
    Public Property LineItemNum As Integer = 0
    ''' <summary>
    ''' InsertInvoiceLineItem requires this to be 1 or more. DeleteInvoiceLineItem overwrites it
    ''' with the stored row's InvoiceNum, so the totals it recalculates are those of the invoice
    ''' that held the item.
    ''' </summary>
    Public Property InvoiceNum As Integer = 0
    Public Property ItemNum As Integer = 0
    ''' <summary>
    ''' Written to the Item column.
    ''' </summary>
    Public Property ItemName As String = ""
    Public Property Descr As String = ""
    Public Property UnitPrice As Decimal = 0
    Public Property Quantity As Decimal = 0
    Public Property BasePrice As Decimal = 0
    Public Property FlatFee As Decimal = 0
    Public Property Amount As Decimal = 0
    ''' <summary>
    ''' Held as an integer but sent as a boolean. Example: 2 or -1 stores True, and 0 stores False.
    ''' </summary>
    Public Property Taxable As Integer = 0
    Public Property Options As String = ""
    Public Property DateCreated As String = ""
    Public Property DateChanged As String = ""
    Public Property ChangedBy As String = ""
    Public Property SoldBy As Integer = 0
    Public Property ApplyDate As String = ""
    ''' <summary>
    ''' Written to ServicePeriod_StartPeriod, and the end date to ServicePeriod_EndPeriod; the
    ''' property names differ from the column names.
    ''' </summary>
    Public Property ServicePeriod_StartDate As String = ""
    Public Property ServicePeriod_EndDate As String = ""
    Public Property CommissionPercent As Decimal = 0
    Public Property CommissionAmount As Decimal = 0
    Public Property EventSignUpID As Integer = 0
    Public Property PledgeID As Integer = 0
    Public Property SalesID As Integer = 0
    Public Property TaxAppliedToLineItemID As Integer = 0
    ''' <summary>The discount revenue item chosen with the line item (0 for none); the row holds no column for it.</summary>
    Public Property Discount_ItemNum As Integer = 0
#End Region

    ''' <summary>
    ''' Lets a designer container own and dispose the component; the parameterless constructor has
    ''' already created the command and connection.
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

    Private Shared Function DateValue(ByVal Value As String) As Object
        ' Empty or whitespace text becomes DBNull.Value, so the column gets NULL. Other text is
        ' converted with CDate under the current culture and throws InvalidCastException if it
        ' cannot be parsed.
        If Value Is Nothing OrElse Value.Trim = "" Then Return DBNull.Value
        Return CDate(Value)
    End Function

    Private Sub SetCommand(ByVal CommandText As String, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        ' Clearing first keeps the parameters of the previous statement off the next one on this
        ' reused command.
        SqlCommand1.Parameters.Clear()
        SqlCommand1.CommandText = CommandText
        ' With no caller connection, the statement runs on SqlConnection1 without a transaction,
        ' opening it only if needed. Otherwise the caller's connection and transaction are used
        ' and never opened here.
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
        ' Does nothing when SqlConnection1 was never opened.
        If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
    End Sub

    ''' <summary>Recalculates TotalCost and AmountPaid of the invoice within the caller's transaction.</summary>
    Private Sub UpdateInvoiceTotals(ByVal iInvoiceNum As Integer, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        ' IG_Invoice gets the caller's connection and transaction, so the recalculated totals
        ' commit or roll back together with the line item change. TotalCost is updated before
        ' AmountPaid.
        Dim objInvoice As New IG_Invoice
        objInvoice.UpdateTotalCostField(iInvoiceNum, TransactionConnection, TransactionObject)
        objInvoice.UpdateAmountPaidField(iInvoiceNum, TransactionConnection, TransactionObject)
        objInvoice.Dispose()
    End Sub

    ''' <summary>Inserts the line item within the caller's transaction and sets LineItemNum to its new ID.</summary>
    Public Function InsertInvoiceLineItem(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction, ByVal UpdateInvoiceTotal As Boolean) As String
        Try
            ' InvoiceNum defaults to 0 and must be 1 or more; this check runs before any SQL.
            If InvoiceNum < 1 Then Throw New Exception("Please have a valid InvoiceNum to insert")
            ' Posted is written as the literal 0, and the trailing SELECT CAST(SCOPE_IDENTITY() AS
            ' int) makes ExecuteScalar return the new LineItemID.
            SetCommand("INSERT INTO InvoiceLineItem(InvoiceNum, Item, ItemNum, UnitPrice, Quantity, BasePrice, FlatFee, Descr, Amount, Taxable, Options, DateCreated, DateChanged, ChangedBy, SoldBy, ApplyDate, ServicePeriod_StartPeriod, ServicePeriod_EndPeriod, CommissionPercent, CommissionAmount, EventSignUpID, PledgeID, SalesID, TaxAppliedToLineItemID, Posted) " & _
                       "VALUES(@InvoiceNum, @Item, @ItemNum, @UnitPrice, @Quantity, @BasePrice, @FlatFee, @Descr, @Amount, @Taxable, @Options, @DateCreated, @DateChanged, @ChangedBy, @SoldBy, @ApplyDate, @ServicePeriod_StartPeriod, @ServicePeriod_EndPeriod, @CommissionPercent, @CommissionAmount, @EventSignUpID, @PledgeID, @SalesID, @TaxAppliedToLineItemID, 0); SELECT CAST(SCOPE_IDENTITY() AS int)", TransactionConnection, TransactionObject)
            With SqlCommand1.Parameters
                .AddWithValue("@InvoiceNum", InvoiceNum)
                .AddWithValue("@Item", ItemName & "")
                .AddWithValue("@ItemNum", ItemNum)
                .AddWithValue("@UnitPrice", UnitPrice)
                .AddWithValue("@Quantity", Quantity)
                .AddWithValue("@BasePrice", BasePrice)
                .AddWithValue("@FlatFee", FlatFee)
                .AddWithValue("@Descr", Descr & "")
                .AddWithValue("@Amount", Amount)
                .AddWithValue("@Taxable", Taxable <> 0)
                .AddWithValue("@Options", Options & "")
                .AddWithValue("@DateCreated", DateValue(DateCreated))
                .AddWithValue("@DateChanged", DateValue(DateChanged))
                .AddWithValue("@ChangedBy", ChangedBy & "")
                .AddWithValue("@SoldBy", SoldBy)
                .AddWithValue("@ApplyDate", DateValue(ApplyDate))
                .AddWithValue("@ServicePeriod_StartPeriod", DateValue(ServicePeriod_StartDate))
                .AddWithValue("@ServicePeriod_EndPeriod", DateValue(ServicePeriod_EndDate))
                .AddWithValue("@CommissionPercent", CommissionPercent)
                .AddWithValue("@CommissionAmount", CommissionAmount)
                .AddWithValue("@EventSignUpID", EventSignUpID)
                .AddWithValue("@PledgeID", PledgeID)
                .AddWithValue("@SalesID", SalesID)
                .AddWithValue("@TaxAppliedToLineItemID", TaxAppliedToLineItemID)
            End With
            ' The new ID is stored before the totals update runs, and that update runs after the
            ' row exists in the same transaction.
            LineItemNum = CInt(SqlCommand1.ExecuteScalar)
            ' When UpdateInvoiceTotal is False, the invoice totals are left as they were, and the
            ' caller must recalculate them, as UpdateInvoiceLineItems does once per invoice.
            If UpdateInvoiceTotal Then UpdateInvoiceTotals(InvoiceNum, TransactionConnection, TransactionObject)
            Return "Invoice Line Item Saved"
        Finally
            CloseOwnConnection()
        End Try
    End Function

    ''' <summary>
    ''' Deletes the line item LineItemNum within the caller's transaction. A posted line item, or one
    ''' with payments against it, is refused; its invoice adjustments go with it.
    ''' </summary>
    Public Function DeleteInvoiceLineItem(ByVal UpdateInvoiceTotal As Boolean, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String
        Try
            ' One read gets both the posted flag and the owning invoice. If no row matches, both
            ' steps are skipped, InvoiceNum keeps its property value and the deletes below remove
            ' nothing.
            SetCommand("SELECT ISNULL(Posted, 0), InvoiceNum FROM InvoiceLineItem WHERE LineItemID = @LineItemID", TransactionConnection, TransactionObject)
            SqlCommand1.Parameters.AddWithValue("@LineItemID", LineItemNum)
            ' Using closes the reader before the next command runs on the same connection, which
            ' cannot run another command while a reader is open unless MARS is enabled.
            Using dr As SqlDataReader = SqlCommand1.ExecuteReader
                If dr.Read Then
                    ' ISNULL in the query turns a NULL Posted into 0, so CBool reads it as False.
                    If CBool(dr(0)) Then Throw New Exception("Line item " & LineItemNum.ToString & " has been posted and cannot be deleted")
                    If Not IsDBNull(dr(1)) Then InvoiceNum = CInt(dr(1))
                End If
            End Using
            ' Any payment linked to the line item blocks the delete, and the line item's
            ' adjustments are then left untouched as well.
            SetCommand("SELECT COUNT(*) FROM InvoicePayments WHERE InvoiceLineItemID = @LineItemID", TransactionConnection, TransactionObject)
            SqlCommand1.Parameters.AddWithValue("@LineItemID", LineItemNum)
            If CInt(SqlCommand1.ExecuteScalar) > 0 Then Throw New Exception("Line item " & LineItemNum.ToString & " has payments against it and cannot be deleted")

            ' The batch first deletes the line item's own adjustments (PaymentID 0 or NULL), then
            ' the line item itself. Adjustments tied to payments are not matched by this DELETE.
            SetCommand("DELETE FROM Adjustments WHERE InvoiceLineItemID = @LineItemID AND ISNULL(PaymentID, 0) = 0; DELETE FROM InvoiceLineItem WHERE LineItemID = @LineItemID", TransactionConnection, TransactionObject)
            SqlCommand1.Parameters.AddWithValue("@LineItemID", LineItemNum)
            SqlCommand1.ExecuteNonQuery()
            ' InvoiceNum now holds the stored invoice number read above, so the totals being
            ' recalculated are those of the invoice that held the item.
            If UpdateInvoiceTotal Then UpdateInvoiceTotals(InvoiceNum, TransactionConnection, TransactionObject)
            Return "Invoice Line Item Deleted"
        Finally
            CloseOwnConnection()
        End Try
    End Function

    ''' <summary>The line item's amount with its invoice adjustments, less its payments and their adjustments.</summary>
    Public Function GetAdjustedAmountDueForLineItem(ByVal LineItemID As Integer, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As Decimal
        Try
            ' Each term is wrapped in ISNULL, so a missing line item or a part with no rows counts
            ' as 0. Example: amount 100, item adjustments -10, payments 60 and payment adjustments
            ' 5 give 100 - 10 - 60 - 5 = 25.
            SetCommand("SELECT ISNULL((SELECT Amount FROM InvoiceLineItem WHERE LineItemID = @LineItemID), 0) " & _
                       "+ ISNULL((SELECT SUM(AdjustmentAmount) FROM Adjustments WHERE InvoiceLineItemID = @LineItemID AND ISNULL(PaymentID, 0) = 0), 0) " & _
                       "- ISNULL((SELECT SUM(Amount) FROM InvoicePayments WHERE InvoiceLineItemID = @LineItemID), 0) " & _
                       "- ISNULL((SELECT SUM(Adjustments.AdjustmentAmount) FROM Adjustments INNER JOIN InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID WHERE InvoicePayments.InvoiceLineItemID = @LineItemID AND Adjustments.PaymentID > 0), 0)", TransactionConnection, TransactionObject)
            ' Uses the LineItemID argument, not the LineItemNum property.
            SqlCommand1.Parameters.AddWithValue("@LineItemID", LineItemID)
            Return CDec(SqlCommand1.ExecuteScalar)
        Finally
            CloseOwnConnection()
        End Try
    End Function

    ''' <summary>Every line item of an invoice.</summary>
    Public Function GetInvoiceLineItemsByInvoice(ByVal InvoiceNumber As Integer) As DataTable
        Try
            ' Runs on SqlConnection1, which the adapter leaves open because it was already open;
            ' the Finally closes it. An invoice with no line items gives a table with the result's
            ' columns and no rows.
            SetCommand("SELECT * FROM InvoiceLineItem WHERE InvoiceNum = @InvoiceNum", Nothing, Nothing)
            SqlCommand1.Parameters.AddWithValue("@InvoiceNum", InvoiceNumber)
            Dim dt As New DataTable("InvoiceLineItem")
            Using da As New SqlDataAdapter(SqlCommand1)
                da.Fill(dt)
            End Using
            Return dt
        Finally
            CloseOwnConnection()
        End Try
    End Function

    ''' <summary>
    ''' Writes back the changed rows of an InvoiceLineItem table in one transaction, then recalculates
    ''' the totals of each invoice touched. Rows of a posted invoice are refused unless
    ''' PostedInvoiceIsEditable. Returns whether any row was saved.
    ''' </summary>
    Public Function UpdateInvoiceLineItems(ByVal ChangedRows As dsInvoiceLineItem.InvoiceLineItemDataTable, ByVal PostedInvoiceIsEditable As Boolean) As Boolean
        ' Returns False before opening a connection when there is nothing to save.
        If ChangedRows Is Nothing OrElse ChangedRows.Rows.Count = 0 Then Return False
        ' Only listed columns that the table has are written. Some of them, such as BillingID,
        ' ProjectID and Batch_Creation, are never set by InsertInvoiceLineItem.
        Dim aryColumns As New List(Of String)
        For Each sColumn As String In mary_Columns
            If ChangedRows.Columns.Contains(sColumn) Then aryColumns.Add(sColumn)
        Next
        ' Collects each distinct invoice that was touched, so totals are recalculated once per
        ' invoice after all rows. Example: three rows of invoice 12 and one of invoice 15 give two
        ' recalculations.
        Dim aryInvoiceNums As New List(Of Integer)
        SqlConnection1.Open()
        Dim tran As SqlTransaction = SqlConnection1.BeginTransaction
        Try
            For Each row As DataRow In ChangedRows.Rows
                ' A deleted row keeps only its Original values, so InvoiceNum is read from that
                ' version. Other rows use Current, so a row moved to another invoice counts only
                ' for its new invoice.
                Dim version As DataRowVersion = If(row.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Current)
                Dim iInvoiceNum As Integer = CInt(row("InvoiceNum", version))
                If Not PostedInvoiceIsEditable Then
                    ' The check runs inside the transaction before each row's change, deletions
                    ' included. One posted invoice aborts the loop, and the whole table is rolled
                    ' back.
                    SetCommand("SELECT COUNT(*) FROM Invoice WHERE InvoiceNum = @InvoiceNum AND Posted = 1", SqlConnection1, tran)
                    SqlCommand1.Parameters.AddWithValue("@InvoiceNum", iInvoiceNum)
                    If CInt(SqlCommand1.ExecuteScalar) > 0 Then Throw New Exception("Invoice " & iInvoiceNum.ToString & " has been posted; its line items cannot be changed")
                End If
                Select Case row.RowState
                    Case DataRowState.Deleted
                        LineItemNum = CInt(row("LineItemID", DataRowVersion.Original))
                        ' False leaves the totals to the loop that runs after all rows.
                        DeleteInvoiceLineItem(False, SqlConnection1, tran)
                    Case DataRowState.Modified
                        ' LineItemID is not among the written columns, so the key is never
                        ' rewritten.
                        SetCommand("UPDATE InvoiceLineItem SET " & String.Join(", ", aryColumns.Select(Function(c) c & " = @" & c)) & " WHERE LineItemID = @LineItemID", SqlConnection1, tran)
                        For Each sColumn As String In aryColumns
                            SqlCommand1.Parameters.AddWithValue("@" & sColumn, row(sColumn))
                        Next
                        SqlCommand1.Parameters.AddWithValue("@LineItemID", row("LineItemID"))
                        SqlCommand1.ExecuteNonQuery()
                    Case DataRowState.Added
                        ' Added rows are written with Posted 0, and their new identity is not read
                        ' back into the row.
                        SetCommand("INSERT INTO InvoiceLineItem(" & String.Join(", ", aryColumns) & ", Posted) VALUES(" & String.Join(", ", aryColumns.Select(Function(c) "@" & c)) & ", 0)", SqlConnection1, tran)
                        For Each sColumn As String In aryColumns
                            SqlCommand1.Parameters.AddWithValue("@" & sColumn, row(sColumn))
                        Next
                        SqlCommand1.ExecuteNonQuery()
                End Select
                If Not aryInvoiceNums.Contains(iInvoiceNum) Then aryInvoiceNums.Add(iInvoiceNum)
            Next
            ' The totals are recalculated inside the same transaction, so a failed recalculation
            ' also rolls back the line item changes.
            For Each iInvoiceNum As Integer In aryInvoiceNums
                UpdateInvoiceTotals(iInvoiceNum, SqlConnection1, tran)
            Next
            ' The commit comes only after every row and every totals update has succeeded.
            tran.Commit()
            Return True
        Catch ex As Exception
            ' A failure anywhere undoes every row, and the exception is rethrown unchanged.
            tran.Rollback()
            Throw
        Finally
            CloseOwnConnection()
        End Try
    End Function

    ''' <summary>Opens the line item insert screen for an invoice, as a dialog or as a child of the main window.</summary>
    Public Sub OpenInvoiceLineItemInsertForm(ByVal MdiParentForm As Form, ByVal InvoiceNumber As Integer, ByVal CallingFormName As String, ByVal PledgeID As Integer, ByVal ShowAsDialog As Boolean)
        Dim frm As New frmInvoiceLineItemInsert
        frm.txtInvoiceNum.Text = InvoiceNumber.ToString
        frm.CallingFormName = CallingFormName
        frm.PledgeID = PledgeID
        frm.InvoiceLineItemEditMode = frmInvoiceLineItemInsert.EnumInvoiceLineItemEditMode.InsertToExistingInvoiceMode
        ' ShowDialog blocks until the form closes and does not use MdiParentForm. Otherwise the
        ' form becomes an MDI child of MdiParentForm, and the call returns at once.
        If ShowAsDialog Then
            frm.ShowDialog()
        Else
            frm.MdiParent = MdiParentForm
            frm.Show()
        End If
    End Sub

End Class
