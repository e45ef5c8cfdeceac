' Turns each dues row of a CSV file into a fully paid invoice. Each row becomes one invoice, one
' line item, one payment header and one payment line, all numbered with the same sequential value.
' As with the QuickBooks conversion, callers set the connection strings, call SetStatusMessage and
' InitializeConversion, and then call RunConversion. The member ID in the file is used directly as
' the profile ID, with no lookup. Each non-empty table is then passed to the conversion gateway
' with mbol_DeleteAll set.
Imports BraraLin
Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Office.Interop

Public Class _Conv_TransactionsFromCSV
    Inherits System.ComponentModel.Component
    Dim mobj_ConversionGateway As Belbenix_Conversion
    Dim mstr_SourceConnectionString As String = ""
    Dim mstr_DestinationConnectionString As String = ""
    Dim mobj_DestinationConnectionObject As SqlClient.SqlConnection
    Dim mobj_DestinationDataAdapter As SqlClient.SqlDataAdapter
    Dim mobj_SourceConnectionObject As OleDb.OleDbConnection
    Dim mobj_SourceDataAdapter As OleDb.OleDbDataAdapter
    Dim mobj_Message As StatusMessage
    ''' <summary>
    ''' Incremented before use, so the first invoice is 1; it is not reset between runs on the same
    ''' instance.
    ''' </summary>
    Dim mint_InvoiceNum As Integer = 0
    ''' <summary>
    ''' Passed as the second argument to every Populate call.
    ''' </summary>
    Dim mbol_DeleteAll As Boolean = True

#Region " Component Designer generated code "

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub
    
#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Must be set before InitializeConversion, because the connection copies the string when it is
    ''' constructed.
    ''' </summary>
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

#Region "Public Methods"
    ''' <summary>
    ''' Builds reusable select commands with 360-second timeouts on both connections, then creates
    ''' the gateway that RunConversion uses both for IFNull and for writing.
    ''' </summary>
    Public Sub InitializeConversion()
        Try

            mobj_SourceConnectionObject = New OleDb.OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OleDb.OleDbDataAdapter

            mobj_SourceDataAdapter.SelectCommand = New OleDb.OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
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

    ''' <summary>
    ''' Each source row becomes one invoice, one line item, one payment header and one payment line,
    ''' so all four tables end up with equal row counts.
    ''' </summary>
    Public Sub RunConversion()

        Dim dt_InvoiceTable As New DataTable
        Dim ds_Invoice As New dsInvoice.InvoiceDataTable
        Dim dr_Invoice As dsInvoice.InvoiceRow
        Dim ds_LineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
        Dim dr_LineItem As dsInvoiceLineItem.InvoiceLineItemRow
        Dim ds_PaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable
        Dim dr_PaymentHeader As dsPaymentHeader.PaymentHeaderRow
        Dim ds_PaymentLine As New dsInvoicePayments.InvoicePaymentsDataTable
        Dim dr_PaymentLine As dsInvoicePayments.InvoicePaymentsRow
        Dim ds_AdjustmentsTable As New dsAdjustments.AdjustmentsDataTable
        Dim dr As DataRow

        Try
            ' Rows without a positive member ID or a positive amount are never read, so every
            ' converted invoice has a non-zero cost.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from dues.csv where [member id] > 0 and amount > 0"
            mobj_SourceDataAdapter.Fill(dt_InvoiceTable)
            Dim int_TotalInvoices As Integer = dt_InvoiceTable.Rows.Count

            For Each dr In dt_InvoiceTable.Rows
                mint_InvoiceNum = mint_InvoiceNum + 1
                dr_Invoice = ds_Invoice.NewInvoiceRow
                dr_LineItem = ds_LineItem.NewInvoiceLineItemRow

                dr_Invoice.InvoiceNum = mint_InvoiceNum
                dr_Invoice.ReferenceNum = "Converted from CSV File"
                dr_Invoice.InvoiceDate = mobj_ConversionGateway.IFNull(dr.Item("date of transaction"), CDate("1/1/1900"))
                ' No check is made that a profile with this ID exists in the destination.
                dr_Invoice.ProfileID = dr.Item("member id")
                ' The due date, apply dates and service start all reuse the transaction date, so
                ' one row's dates stay consistent.
                dr_Invoice.DateDue = dr_Invoice.InvoiceDate
                dr_Invoice.TotalCost = dr.Item("Amount")
                ' Setting AmountPaid to the full cost marks every converted invoice as paid by the
                ' matching payment built below.
                dr_Invoice.AmountPaid = dr_Invoice.TotalCost
                dr_Invoice.Memo = ""
                dr_Invoice.Attention = ""
                dr_Invoice.BillToName = ""
                dr_Invoice.Batch_Creation = "Conversion"
                dr_Invoice.Batch_Posting = "Conversion"
                dr_Invoice.DiscountAmount = 0
                dr_Invoice.DateCreated = Date.Now
                dr_Invoice.DateChanged = Date.Now
                dr_Invoice.ChangedBy = "wc conversion"

                ds_Invoice.Rows.Add(dr_Invoice)

                ' With one line per invoice, reusing the invoice number keeps line item IDs
                ' unique: the third row gives invoice 3, line item 3 and payment header 3.
                dr_LineItem.LineItemID = dr_Invoice.InvoiceNum
                dr_LineItem.InvoiceNum = dr_Invoice.InvoiceNum
                dr_LineItem.Item = "Membership Investment"
                dr_LineItem.ItemNum = 1
                dr_LineItem.UnitPrice = dr_Invoice.TotalCost
                dr_LineItem.Quantity = 1
                dr_LineItem.Descr = ""
                dr_LineItem.Amount = dr_Invoice.TotalCost
                dr_LineItem.ServicePeriod_StartPeriod = dr_Invoice.InvoiceDate
                ' The service period runs from the transaction date to the row's pay-thru date.
                dr_LineItem.ServicePeriod_EndPeriod = mobj_ConversionGateway.IFNull(dr.Item("pay thru date"), CDate("1/1/1900"))
                dr_LineItem.DateCreated = Date.Now
                dr_LineItem.DateChanged = Date.Now
                dr_LineItem.ChangedBy = dr_Invoice.ChangedBy
                dr_LineItem.ApplyDate = dr_Invoice.InvoiceDate

                ds_LineItem.Rows.Add(dr_LineItem)

                dr_PaymentHeader = ds_PaymentHeader.NewPaymentHeaderRow
                dr_PaymentLine = ds_PaymentLine.NewInvoicePaymentsRow

                dr_PaymentHeader.PaymentHeaderID = dr_Invoice.InvoiceNum
                dr_PaymentHeader.PaymentDate = dr_Invoice.InvoiceDate
                dr_PaymentHeader.ApplyDate = dr_PaymentHeader.PaymentDate

                dr_PaymentHeader.ProfileID = dr_Invoice.ProfileID
                dr_PaymentHeader.Amount = dr_Invoice.TotalCost
                ' Every CSV payment gets type 1, while the QuickBooks conversion uses 2.
                dr_PaymentHeader.PaymentTypeID = 1
                dr_PaymentHeader.Refno = ""
                dr_PaymentHeader.Batch_Creation = "Conversion"
                dr_PaymentHeader.Batch_Posting = "Conversion"
                dr_PaymentHeader.DateCreated = Date.Now
                dr_PaymentHeader.DateChanged = Date.Now
                dr_PaymentHeader.ChangedBy = dr_Invoice.ChangedBy

                ds_PaymentHeader.Rows.Add(dr_PaymentHeader)

                dr_PaymentLine.PaymentHeaderID = dr_PaymentHeader.PaymentHeaderID

                dr_PaymentLine.PaymentID = dr_PaymentHeader.PaymentHeaderID
                dr_PaymentLine.PaymentDate = dr_PaymentHeader.PaymentDate
                dr_PaymentLine.ApplyDate = dr_PaymentLine.PaymentDate
                dr_PaymentLine.ProfileID = dr_PaymentHeader.ProfileID
                dr_PaymentLine.Amount = dr_PaymentHeader.Amount
                dr_PaymentLine.PaymentTypeID = dr_PaymentHeader.PaymentTypeID
                dr_PaymentLine.InvoiceNumber = dr_Invoice.InvoiceNum
                ' Correct only because LineItemID was set equal to InvoiceNum above.
                dr_PaymentLine.InvoiceLineItemID = dr_PaymentLine.InvoiceNumber
                dr_PaymentLine.Refno = ""
                dr_PaymentLine.CheckNum = ""
                dr_PaymentLine.Batch_Creation = "Conversion"
                dr_PaymentLine.Batch_Posting = "Conversion"
                dr_PaymentLine.DateCreated = Date.Now
                dr_PaymentLine.DateChanged = Date.Now
                dr_PaymentLine.ChangedBy = dr_Invoice.ChangedBy

                ds_PaymentLine.Rows.Add(dr_PaymentLine)

            Next

            ' Each table is passed only when it has rows, so an empty file leaves the gateway
            ' uncalled.
            If ds_Invoice.Rows.Count > 0 Then
                mobj_ConversionGateway.PopulateInvoiceTable(ds_Invoice, mbol_DeleteAll, True, Nothing)
            End If

            If ds_LineItem.Rows.Count > 0 Then
                mobj_ConversionGateway.PopulateInvoiceLineItemTable(ds_LineItem, mbol_DeleteAll, True, Nothing)
            End If

            If ds_PaymentLine.Rows.Count > 0 Then
                mobj_ConversionGateway.PopulateInvoicePaymentsTable(ds_PaymentLine, mbol_DeleteAll, True, Nothing)
            End If

            If ds_PaymentHeader.Rows.Count > 0 Then
                mobj_ConversionGateway.PopulatePaymentHeaderTable(ds_PaymentHeader, mbol_DeleteAll, True, Nothing)
            End If

        Catch ex As Exception
            ' Wraps the innermost exception's full text; the completion message below is reached
            ' only when nothing failed.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

        mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)
    End Sub


#End Region


End Class
