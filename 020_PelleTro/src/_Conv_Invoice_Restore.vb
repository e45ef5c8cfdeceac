' Copies a fixed set of invoices and their line items from the source database into new invoice
' and line item rows, and sends them to the destination through the conversion gateway. The
' connection strings must be set, then InitializeConversion and SetStatusMessage called, before
' RunConversion. RunConversion reads the listed invoices that have a positive total and builds a
' typed invoice row for each with a fresh invoice number. It then pulls that invoice's line items
' into typed rows pointing at the new number. Only after both loops does it hand the two tables to
' the gateway, logging each count.
Option Explicit On
Public Class _Conv_Invoice_Restore
    Inherits System.ComponentModel.Component

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer
    'declare the Belbenix conversion gateway object
    Private mobj_ConversionGateway As Belbenix_Conversion
    ' variables
    Private mstr_SourceConnectionString As String = ""
    ''' <summary>
    ''' Given to the gateway in InitializeConversion; RunConversion writes to the destination only
    ''' through that gateway.
    ''' </summary>
    Private mstr_DestinationConnectionString As String = ""
    'the source connection object
    Private mobj_SourceConnectionObject As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Reused for both the invoice query and each per-invoice line item query in RunConversion.
    ''' </summary>
    Private mobj_SourceDataAdapter As System.Data.SqlClient.SqlDataAdapter
    'the destination connection object
    Private mobj_DestinationConnectionObject As System.Data.SqlClient.SqlConnection
    Private mobj_DestinationDataAdapter As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Set by SetStatusMessage; RunConversion logs counts and completion here, so it must be set
    ''' first.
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
    ''' Read when InitializeConversion creates the source connection; setting it afterwards does not
    ''' change the adapter already built.
    ''' </summary>
    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal value As String)
            mstr_SourceConnectionString = value
        End Set
    End Property
    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal value As String)
            mstr_DestinationConnectionString = value
        End Set
    End Property
    ''' <summary>
    ''' Creates the destination connection and adapter, the source connection and adapter with a
    ''' 360-second command timeout, and the gateway on the destination string; nothing is opened
    ''' here, and RunConversion relies on the source adapter and gateway.
    ''' </summary>
    Sub InitializeConversion()
        Try


            'instantiate the connection objects
            'instantiate the  connection object
            mobj_DestinationConnectionObject = New System.Data.SqlClient.SqlConnection(mstr_DestinationConnectionString)
            'instantiate the data adapter objects
            mobj_DestinationDataAdapter = New System.Data.SqlClient.SqlDataAdapter()
            mobj_DestinationDataAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand
            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360


            'instantiate the source connection object
            mobj_SourceConnectionObject = New System.Data.SqlClient.SqlConnection(mstr_SourceConnectionString)
            'instantiate the source adaptor
            mobj_SourceDataAdapter = New System.Data.SqlClient.SqlDataAdapter()
            mobj_SourceDataAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand()
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360
            'set the destination connenction string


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
            ' Starting values for the new keys; each rises by one per row created, so three
            ' invoices get tid, tid + 1 and tid + 2.
            Dim tid As Integer = 132814
            ' Not reset per invoice: if the first invoice has two line items they take tlineitem
            ' and tlineitem + 1, and the next invoice's first item continues at tlineitem + 2.
            Dim tlineitem As Integer = 85736
            Dim dtinvoice As New dsInvoice.InvoiceDataTable
            Dim dtlineitem As New dsInvoiceLineItem.InvoiceLineItemDataTable
            Dim _table As New DataTable
            ' Only the listed invoice numbers with a positive totalcost are read; listed invoices
            ' with zero or negative totals are skipped.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from invoice where totalcost > 0 and invoicenum in(132511,132512,132509,132508,132298,132302,132303)"
            mobj_SourceDataAdapter.Fill(_table)
            For Each r As DataRow In _table.Rows
                Dim dr As dsInvoice.InvoiceRow
                dr = CType(dtinvoice.NewInvoiceRow, dsInvoice.InvoiceRow)
                ' The new row gets the generated number, while ReferenceNum keeps the source
                ' invoice number, trimmed, as text.
                dr.InvoiceNum = tid
                dr.ReferenceNum = r("invoicenum").ToString.Trim
                ' CDate, CInt, CDbl and CStr throw on DBNull, so a null in any copied column ends
                ' the run; since writing happens only after both loops, nothing reaches the
                ' gateway in that case.
                dr.InvoiceDate = CDate(r("invoicedate"))
                dr.ProfileID = CInt(r("profileid"))
                dr.DateDue = CDate(r("datedue"))
                dr.TotalCost = CDbl(r("totalcost"))
                dr.AmountPaid = CDbl(r("amountpaid"))
                dr.Memo = CStr(r("profileid"))
                dr.Attention = CStr(r("attention"))
                dr.BillToName = CStr(r("billtoname"))
                dr.BillToAddress1 = CStr(r("billtoaddress1"))
                dr.BillToAddress2 = CStr(r("billtoaddress2"))
                dr.BillToCity = CStr(r("billtocity"))
                dr.BillToState = CStr(r("billtostate"))
                dr.BillToZip = CStr(r("billtozip"))
                dr.BillToZipExt = CStr(r("billtozipext"))
                dr.ShipToName = CStr(r("shiptoname"))
                dr.ShipToAddress1 = CStr(r("shiptoaddress1"))
                dr.ShipToAddress2 = CStr(r("shiptoaddress2"))
                dr.ShipToCity = CStr(r("shiptocity"))
                dr.ShipToState = CStr(r("shiptostate"))
                dr.ShipToZip = CStr(r("shiptozip"))
                dr.ShipToZipExt = CStr(r("shiptozipext"))
                dr.Batch_Creation = CStr(r("batch_creation"))
                dr.Batch_Posting = CStr(r("batch_posting"))
                ' Discount is set to zero rather than copied from the source row.
                dr.DiscountAmount = 0
                dr.DateCreated = CDate(r("datecreated"))
                dr.DateChanged = CDate(r("datechanged"))
                dr.Posted = CBool(r("posted"))
                dr.ChangedBy = CStr(r("changedby"))
                dr.CommunicateWithProfileID = CInt(r("communicatewithprofileid"))
                dr.DatePosted = CDate(r("dateposted"))
                dr.DateSent = CDate(r("datesent"))
                dr.EstimatedCollectionDate = CDate(r("estimatedcollectiondate"))
                ' Terms holds the marker "wc restore" in place of the source value, as does
                ' Batch_Creation on each line item.
                dr.Terms = "wc restore"


                ' A fresh table per invoice keeps one invoice's line items from being carried into
                ' the next.
                Dim ds As New DataTable
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from invoicelineitem where invoicenum = @invoicenum"
                ' Clearing drops the previous invoice's @invoicenum; without it the next
                ' AddWithValue would put a second parameter of that name on the command.
                mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
                mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@invoicenum", r("invoicenum"))
                mobj_SourceDataAdapter.Fill(ds)
                For Each s As DataRow In ds.Rows
                    Dim ds1 As dsInvoiceLineItem.InvoiceLineItemRow
                    ds1 = CType(dtlineitem.NewInvoiceLineItemRow, dsInvoiceLineItem.InvoiceLineItemRow)
                    ds1.LineItemID = tlineitem
                    ' Line items point at the new invoice number, not the source one, so they
                    ' match the invoice rows built here.
                    ds1.InvoiceNum = dr.InvoiceNum
                    ds1.Item = CStr(s("item"))
                    ds1.ItemNum = CInt(s("itemnum"))
                    ds1.UnitPrice = CDbl(s("unitprice"))
                    ds1.Quantity = CDbl(s("quantity"))
                    ds1.BasePrice = CDbl(s("baseprice"))
                    ds1.FlatFee = CDbl(s("flatfee"))
                    ds1.Descr = CStr(s("descr"))
                    ds1.Options = CStr(s("options"))
                    ds1.SoldBy = CInt(s("soldby"))
                    ds1.Amount = CDbl(s("amount"))
                    ds1.DateCreated = CDate(s("datecreated"))
                    ds1.DateChanged = CDate(s("datechanged"))
                    ds1.ApplyDate = CDate(s("applydate"))
                    ds1.ServicePeriod_StartPeriod = CDate(s("serviceperiod_startperiod"))
                    ds1.ServicePeriod_EndPeriod = CDate(s("serviceperiod_endperiod"))
                    ds1.ChangedBy = CStr(s("changedby"))
                    ds1.EventSignUpID = CInt(s("eventsignupid"))
                    ds1.BillingID = CInt(s("billingid"))
                    ds1.DatePosted = CDate(s("dateposted"))
                    ds1.Batch_Creation = "wc restore"
                    dtlineitem.Rows.Add(ds1)
                    tlineitem = tlineitem + 1
                Next
                ' The invoice row is added after its line items; both stay only in memory until
                ' the gateway calls below.
                dtinvoice.Rows.Add(dr)
                tid = tid + 1
            Next
            Dim row As Integer
            row = dtinvoice.Rows.Count
            If row > 0 Then
                mobj_Message.AddMessage("invoice count " & row.ToString, StatusMessage.MessageType.Message)
                ' Invoices are sent before line items, and each call is skipped when its table is
                ' empty.
                mobj_ConversionGateway.PopulateInvoiceTable(dtinvoice, False, True, Nothing)
            End If
            row = dtlineitem.Rows.Count
            If row > 0 Then
                mobj_Message.AddMessage("lineitem count " & row.ToString, StatusMessage.MessageType.Message)
                mobj_ConversionGateway.PopulateInvoiceLineItemTable(dtlineitem, False, True, Nothing)
            End If
        Catch ex As Exception
            ' Rethrows with the innermost exception's full text as the message, so callers see the
            ' root cause.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
        ' Outside the Try, so it is logged only when no exception was thrown above.
        mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)
    End Sub
End Class
