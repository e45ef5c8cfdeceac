' Writes off the open balance of old invoice line items by inserting an offsetting adjustment for
' each one. A caller sets the two connection strings, calls InitializeConversion to build the
' connections, adapters and gateway, passes a StatusMessage through SetStatusMessage, and then
' calls RunConversion. RunConversion reads, from the source database, the line items on invoices
' dated before the cutoff whose computed amount due is not zero. For each row with a positive
' invoice number it inserts one adjustment into the destination database and logs the line to the
' status message.
Option Explicit On
Public Class Conv_Invoice_WriteOff
    Inherits System.ComponentModel.Component

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer
    Private mstrInvoiceWriteOffDate As String = "10/27/2014"
    ''' <summary>
    ''' Built once, when the instance is created, from the cutoff above, and stored as the descr of
    ''' every inserted adjustment.
    ''' </summary>
    Private mstr_AdjustmentDescr As String = "Write Off Converted Invoices Prior to " & mstrInvoiceWriteOffDate
    'declare the Belbenix conversion gateway object
    Private mobj_ConversionGateway As Belbenix_Conversion
    ' variables
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""
    'the source connection object
    Private mobj_SourceConnectionObject As System.Data.SqlClient.SqlConnection
    Private mobj_SourceDataAdapter As System.Data.SqlClient.SqlDataAdapter
    'the destination connection object
    Private mobj_DestinationConnectionObject As System.Data.SqlClient.SqlConnection
    Private mobj_DestinationDataAdapter As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Filled by RunConversion; Fill adds to rows already held, so a second RunConversion on the
    ''' same instance would also walk the rows read by the first.
    ''' </summary>
    Private mobj_SourceTable_LineItems As New System.Data.DataTable
    ''' <summary>
    ''' Must be set through SetStatusMessage before RunConversion, which writes a progress line here
    ''' for each processed row.
    ''' </summary>
    Private mobj_Message As StatusMessage

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the component designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the component designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

    ''' <summary>
    ''' Read only when InitializeConversion builds the source connection, so it has to be set before
    ''' that call.
    ''' </summary>
    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal value As String)
            mstr_SourceConnectionString = value
        End Set
    End Property
    ''' <summary>
    ''' Used by InitializeConversion for the destination connection and gateway, and again by
    ''' RunConversion, which opens a new connection from it for each insert.
    ''' </summary>
    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal value As String)
            mstr_DestinationConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Builds both connections and select adapters with a 360-second timeout, without opening them,
    ''' plus the gateway used for the invoice number check; RunConversion dereferences the source
    ''' adapter and gateway, so this must run first.
    ''' </summary>
    Sub InitializeConversion()
        Try

            'instantiate the source connection object
            mobj_SourceConnectionObject = New System.Data.SqlClient.SqlConnection(mstr_SourceConnectionString)
            'instantiate the data adapter object
            mobj_SourceDataAdapter = New System.Data.SqlClient.SqlDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360
            'instantiate the destination connection object
            mobj_DestinationConnectionObject = New System.Data.SqlClient.SqlConnection(mstr_DestinationConnectionString)
            'instantiate the data adapter object
            mobj_DestinationDataAdapter = New System.Data.SqlClient.SqlDataAdapter
            mobj_DestinationDataAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand
            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    Sub RunConversion()
        Try
            ' Amount due per line is the line amount plus all adjustments on that line, minus the
            ' sum of its payments plus adjustments tied to those payments (PaymentID > 0), rounded
            ' to two places; the same expression repeats in WHERE so only nonzero balances return.
            ' Example: amount 100, adjustments 10, payments 60, payment adjustments 5 gives 100 +
            ' 10 - (60 + 5) = 45.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select invoice.invoicenum, profileid, lineitemid, amount, applydate, " &
                "Round((InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments " &
                "Where(InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID)), 0)) - (ISNULL((Select Sum(InvoicePayments.Amount) " &
                "From InvoicePayments Where(InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID)), 0) + " &
                "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Inner Join InvoicePayments " &
                "ON Adjustments.PaymentID = InvoicePayments.PaymentID Where(InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID) " &
                "AND Adjustments.PaymentID > 0), 0)),2) as amountdue from invoice inner join invoicelineitem on " &
                "invoice.invoicenum = invoicelineitem.invoicenum where invoicedate < @writeoffdate" &
                " and Round((InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments " &
                "Where(InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID)), 0)) - (ISNULL((Select Sum(InvoicePayments.Amount) " &
                "From InvoicePayments Where(InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID)), 0) + " &
                "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Inner Join InvoicePayments " &
                "ON Adjustments.PaymentID = InvoicePayments.PaymentID Where(InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID) " &
                "AND Adjustments.PaymentID > 0), 0)),2) <> 0"
            ' Clearing first keeps a repeated run from adding a second @writeoffdate to the same
            ' command.
            mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
            ' The cutoff goes in as a string parameter, so SQL Server converts it to a date when
            ' comparing it with invoicedate.
            mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@writeoffdate", mstrInvoiceWriteOffDate)
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_LineItems)
            ' Raised only for rows that pass the invoice number check, so the logged numbers run
            ' 1, 2, 3 without gaps.
            Dim i As Integer = 1
            For Each rowi As DataRow In mobj_SourceTable_LineItems.Rows
                ' A row is processed only when the gateway's IFNull on invoicenum, with 0 as the
                ' fallback, yields a value above zero.
                If mobj_ConversionGateway.IFNull(rowi.Item("invoicenum"), 0) > 0 Then
                    mobj_Message.AddMessage("# " & i.ToString & " InvoiceNum " & rowi.Item("invoicenum").ToString & " LineItem " & rowi.Item("lineitemid").ToString & " AmountDue " & rowi.Item("amountdue").ToString, StatusMessage.MessageType.Message)
                    ' Negating the due amount gives the offsetting adjustment: a line owing 45
                    ' gets -45, and a line with a credit of -12.5 gets +12.5.
                    Dim adjAmount As Double = CDbl(-rowi.Item("amountdue"))
                    ' Each line gets its own connection opened and closed around a single insert;
                    ' an exception ends the loop, and inserts already made stay in place.
                    Dim connDest As New System.Data.SqlClient.SqlConnection(Me.mstr_DestinationConnectionString)
                    connDest.Open()
                    Dim commDest As New System.Data.SqlClient.SqlCommand
                    commDest.Connection = connDest
                    ' Both adjustmentdate and applydate take the line's applydate; the type, type
                    ' name, timestamps and changedby are fixed in the SQL.
                    commDest.CommandText = "insert into adjustments (adjustmentamount, adjustmentdate, applydate, descr, profileid, invoicenum, invoicelineitemid, adjustmenttypeid, adjustmenttype, datecreated, datechanged, changedby) " &
                    "values (@adjustmentamount, @applydate, @applydate, @descr, @profileid, @invoicenum, @invoicelineitemid, 1, 'General Adjustment', getdate(), getdate(), 'wc admin update')"
                    commDest.Parameters.AddWithValue("@adjustmentamount", adjAmount)
                    commDest.Parameters.AddWithValue("@applydate", rowi.Item("applydate").ToString)
                    commDest.Parameters.AddWithValue("@descr", Me.mstr_AdjustmentDescr)
                    commDest.Parameters.AddWithValue("@profileid", rowi.Item("profileid"))
                    commDest.Parameters.AddWithValue("@invoicenum", rowi.Item("invoicenum"))
                    commDest.Parameters.AddWithValue("@invoicelineitemid", rowi.Item("lineitemid"))
                    commDest.CommandTimeout = 30
                    commDest.ExecuteNonQuery()
                    connDest.Close()
                    i += 1
                End If
            Next
            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)
        Catch ex As Exception
            ' Rethrows with the innermost exception's full text (type, message and stack trace) as
            ' the message, so callers see the root cause.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
End Class
