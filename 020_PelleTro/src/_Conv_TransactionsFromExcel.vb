' Reads invoices with an outstanding dues balance from the first worksheet of an Excel workbook
' through OleDb, turns each into an invoice row and one matching line-item row, and hands the line
' items to the conversion gateway for the SQL Server destination. The caller sets both connection
' strings, calls InitializeConversion to build the connections, adapters and gateway, supplies a
' StatusMessage through SetStatusMessage, and only then calls RunConversion. RunConversion first
' loads the invoice numbers already in the destination into marl_Invoice, appends each workbook
' invoice number to the same list, and reports counts and completion through the shared
' StatusMessage.
Imports WelviNo
Imports BraraLin
Imports System.ComponentModel

Public Class _Conv_TransactionsFromExcel
    Inherits Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal Container As IContainer)
        '
        ' Required for Windows.Forms Class Composition Designer support
        '
        MyClass.New()
        ' Adding the instance to the container lets the container dispose it along with its other
        ' components.
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region

    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""
    Private mobj_DestinationConnectionObject As SqlClient.SqlConnection
    Private mobj_DestinationDataAdapter As SqlClient.SqlDataAdapter
    Private mobj_SourceConnectionObject As OleDb.OleDbConnection
    Private mobj_SourceDataAdapter As OleDb.OleDbDataAdapter
    Private mobj_Message As StatusMessage

    Private mbol_DeleteRecords As Boolean = False
    ''' <summary>
    ''' Holds trimmed invoice numbers as strings, first those already in the destination and then
    ''' those read from the workbook; nothing clears it, so a second RunConversion on the same
    ''' instance keeps adding to it.
    ''' </summary>
    Private marl_Invoice As New ArrayList
#Region "Properties"
    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_SourceConnectionString = Value
        End Set
    End Property
    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_DestinationConnectionString = Value
        End Set
    End Property
#End Region

    Public Sub InitializeConversion()
        'Hook up database and initialize the source and destination data adapters and connection objects
        Try
            ' The connections are only constructed here, not opened; each adapter Fill opens and
            ' closes its connection itself, so the connection strings must already be set, and
            ' they are not checked until the first query runs.
            mobj_SourceConnectionObject = New OleDb.OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OleDb.OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New OleDb.OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' CommandTimeout is in seconds, so each query may run for up to six minutes.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_DestinationConnectionObject = New SqlClient.SqlConnection(mstr_DestinationConnectionString)
            mobj_DestinationDataAdapter = New SqlClient.SqlDataAdapter
            mobj_DestinationDataAdapter.SelectCommand = New SqlClient.SqlCommand
            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    Public Sub RunConversion()
        Try

            ' Queries the destination before the workbook, so InitializeConversion must already
            ' have created the destination adapter.
            Me.Fill_marl_Invoice()

            ' Line-item IDs are assigned here in code: the first workbook row gets this value and
            ' each later row one more, so the third invoice read gets 118042.
            Dim invKey As Int32 = 118040
            Dim dt_invs As New DataTable
            Dim ds_invs As New dsInvoice.InvoiceDataTable
            Dim ds_lis As New dsInvoiceLineItem.InvoiceLineItemDataTable
            Dim ds_ph As New dsPaymentHeader.PaymentHeaderDataTable
            Dim ds_ip As New dsInvoicePayments.InvoicePaymentsDataTable
            Dim ds_adj As New dsAdjustments.AdjustmentsDataTable


            ' [sheet1$] addresses the whole worksheet named Sheet1 through the Excel OleDb
            ' provider; only rows with a positive dues_balance are converted.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [sheet1$] where dues_balance > 0"
            mobj_SourceDataAdapter.Fill(dt_invs)
            Dim total_invs As Integer = dt_invs.Rows.Count

            For Each dr_inv As DataRow In dt_invs.Rows
                marl_Invoice.Add(dr_inv("invoice_number").ToString.Trim())

                Dim dr As dsInvoice.InvoiceRow = ds_invs.NewInvoiceRow
                Dim lir As dsInvoiceLineItem.InvoiceLineItemRow = ds_lis.NewInvoiceLineItemRow

                dr.InvoiceNum = dr_inv("invoice_number")
                ' Joins the two category columns with a single space, so categories "X" and "Y"
                ' give "X Y".
                dr.ReferenceNum = dr_inv("dues_category").ToString.Trim() & " " & dr_inv("dues_sub_category").ToString.Trim()
                dr.InvoiceDate = dr_inv("invoice_date")
                dr.ProfileID = dr_inv("status_id")
                ' The due date equals the invoice date and the amount paid equals the full
                ' balance, with no discount.
                dr.DateDue = dr.InvoiceDate
                dr.TotalCost = dr_inv("dues_balance")
                dr.AmountPaid = dr.TotalCost
                dr.Memo = ""
                dr.Attention = ""
                dr.BillToName = dr_inv("status_name_key").ToString.Trim()
                dr.Batch_Creation = "wc conversion"
                dr.Batch_Posting = "wc conversion"
                dr.DiscountAmount = 0.0
                dr.DateCreated = DateTime.Now
                dr.DateChanged = DateTime.Now
                dr.Posted = False
                dr.DatePosted = DateTime.Now
                ds_invs.Rows.Add(dr)

                lir.LineItemID = invKey
                lir.InvoiceNum = dr.InvoiceNum
                lir.Item = "Sustaining Dues"
                lir.ItemNum = 2
                ' Each invoice becomes exactly one line of quantity one, so the unit price, the
                ' line amount and the invoice total all carry the same dues balance.
                lir.UnitPrice = dr.TotalCost
                lir.Quantity = 1.0
                lir.Descr = "Sustaining Dues Balance"
                lir.Amount = dr.TotalCost
                lir.DateCreated = DateTime.Now
                lir.DateChanged = DateTime.Now
                lir.ApplyDate = dr.InvoiceDate
                ' The service period starts and ends on the invoice date.
                lir.ServicePeriod_StartPeriod = lir.ApplyDate
                lir.ServicePeriod_EndPeriod = lir.ApplyDate
                ds_lis.Rows.Add(lir)

                invKey += 1
            Next

            Dim inv_rows As Integer = ds_invs.Rows.Count
            If inv_rows > 0 Then
                ' The invoice rows are built and counted for this message; only the line-item
                ' table is passed to the gateway.
                mobj_Message.AddMessage("invoice count " & inv_rows, StatusMessage.MessageType.Message)
            End If

            Dim lir_rows As Integer = ds_lis.Rows.Count
            If lir_rows > 0 Then
                mobj_Message.AddMessage("lineitem count " & lir_rows, StatusMessage.MessageType.Message)
                ' Passes the line items along with mbol_DeleteRecords, which is fixed at False in
                ' this class.
                mobj_ConversionGateway.PopulateInvoiceLineItemTable(ds_lis, mbol_DeleteRecords, True, Nothing)
            End If

            Dim ip_rows As Integer = ds_ip.Rows.Count

            Dim ph_rows As Integer = ds_ph.Rows.Count

            Dim adj_rows As Integer = ds_adj.Rows.Count

        Catch ex As Exception
            ' Any failure is rethrown as a plain Exception whose message is the full text of the
            ' innermost exception, including its stack trace; the completion message below is then
            ' skipped.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

        ' Reached only when no exception occurred; it needs SetStatusMessage to have supplied a
        ' StatusMessage.
        mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

    End Sub

    Public Function Fill_marl_Invoice()
        'Read the primary key from the invoice table.
        Dim dt As New DataTable
        ' Loads every existing invoice number from the destination invoice table, trimmed, before
        ' any workbook rows are added to the list.
        mobj_DestinationDataAdapter.SelectCommand.CommandText = "select invoicenum from invoice"
        mobj_DestinationDataAdapter.Fill(dt)
        Dim dr As DataRow
        For Each dr In dt.Rows
            marl_Invoice.Add(dr("invoicenum").ToString.Trim())
        Next
    End Function
End Class
