' Moves financial data from XML exports into a SQL Server database, using Belbenix_Conversion to
' write filled typed tables. Callers set both connection properties, call SetStatusMessage and
' InitializeConversion, and then call RunConversion. RunConversion loads revenue items and
' organisation profiles first because later steps depend on them: the item hashtable and the misc
' item number feed invoice line items, and the profile table drives the per-profile loops. Billing
' rows are then built from four billing exports, orphaned billings are deleted and the newest
' billing per member and item is reactivated. Last, invoices, line items, payments, payment
' headers and adjustments are built from three transaction exports. The steps log progress through
' the StatusMessage, and most wrap failures in a new Exception built from the base exception's
' text.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Belbenix_Conversion
Imports System.ComponentModel

''' <summary>
''' Converts exported XML files into the destination database through Belbenix_Conversion.
''' SourceConnectionString is used as a folder path, since each step appends a file name such as
''' \imtra.xml. DestinationConnectionString is a SQL Server connection string.
''' </summary>
Public Class _Conv_Membee_Financials
    Inherits System.ComponentModel.Component
#Region " Component Designer generated code "

    ''' <summary>
    ''' Chains to the parameterless constructor so InitializeComponent runs, then registers with the
    ''' container so the container's disposal also disposes this component.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New
        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New
        'This call is required by the Component Designer.
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose; the base class is disposed in
        ' both cases.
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
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region

#Region " Module Level "

    'These values are needed for populating the invoice header table
    Private mbol_UseAll_IMITM As Boolean = False
    ''' <summary>
    ''' RunConversion checks this flag and the next one to decide whether the billing stage and the
    ''' transaction stage run; revenue items and profiles load either way.
    ''' </summary>
    Private mbol_ConvertBillings As Boolean = True
    Private mbol_ConvertTransactions As Boolean = True
    ''' <summary>
    ''' When True, RunConversion loads join dates before AddBilling, and each billing's AnchorMonth
    ''' comes from the profile's join date instead of the billing end or next-bill date.
    ''' </summary>
    Private mbol_UseJoinDate As Boolean = False
    ''' <summary>
    ''' Maps a trimmed itm_pk string to the trimmed item name for every revenue item AddRevenueItem
    ''' kept. AddTransactions looks up line-item item numbers here, so string keys must match the
    ''' ToString.Trim form used on both sides.
    ''' </summary>
    Private mhst_RevItems As New Hashtable
    ''' <summary>
    ''' Item number of the catch-all revenue item that AddRevenueItem creates; line items whose
    ''' source item is not in mhst_RevItems are reassigned to it.
    ''' </summary>
    Private mint_MiscRevItem = 0
    ''' <summary>
    ''' Appended directly after "profileid " in the profile query, so it must be a complete SQL
    ''' comparison such as "&gt; 0" or "in (...)".
    ''' </summary>
    Private mstr_ProfileID_Filter = "> 0"
    ''' <summary>
    ''' When True, invoice numbers are taken from tra_number; when False, mint_InvoiceNumber is
    ''' incremented for every candidate transaction, so numbering starts at 1 for a fresh component.
    ''' </summary>
    Private mbol_UseMembeeInvoiceNumber As Boolean = True
    Private mint_InvoiceNumber As Integer = 0
    ''' <summary>
    ''' Pasted inside "bil_itmfk in (...)" in the billing-line filter, so it must stay a
    ''' comma-separated list of numbers with no enclosing parentheses.
    ''' </summary>
    Private mstr_BillingItemNums As String = "7026,7027,7029,7030,7031,7032,7033,7034"
    ''' <summary>
    ''' Appended after "bin_nextbill " in a DataView RowFilter, where date literals are wrapped in #
    ''' signs; only next-bill rows passing this comparison produce billings.
    ''' </summary>
    Private mstr_BIN_NEXTBILL_Filter As String = "> #12/31/2000#"
    ''' <summary>
    ''' Appended after "tra_effective " in the invoice transaction RowFilter, using the same #date#
    ''' literal form as the next-bill filter.
    ''' </summary>
    Private mstr_TRA_EFFECTIVE_Filter As String = "> #12/31/1900#"

    ''' <summary>
    ''' Created by InitializeConversion; every Populate call and every IFNull call goes through it,
    ''' so the conversion steps fail with a null reference if InitializeConversion was skipped.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion
    ''' <summary>
    ''' Used as a folder path: each reader appends a backslash and a file name, so the value must
    ''' not end in a backslash.
    ''' </summary>
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""
    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter
    ''' <summary>
    ''' Shared adapter whose SelectCommand text is overwritten by FillSourceTableProfiles,
    ''' FillSourceTableJoinDates and SetActiveBillingRecords before each Fill.
    ''' </summary>
    Private mobj_DestinationConnectionObject As SqlConnection
    Private mobj_DestinationDataAdapter As SqlDataAdapter

    ''' <summary>
    ''' Rows of profileid and reportname; AddTransactions and AddBilling both iterate this table, so
    ''' every invoice and billing belongs to a profile loaded here.
    ''' </summary>
    Private mobj_SourceTable_Profiles As New DataTable
    ''' <summary>
    ''' Rows of profileid and activitydate, scanned by GetJoinDate; it stays empty unless
    ''' mbol_UseJoinDate caused it to be filled.
    ''' </summary>
    Private mobj_SourceTable_JoinDates As New DataTable
    ''' <summary>
    ''' Filled by AddRevenueItem, then written to the destination and reused by GetRevenueItem to
    ''' name billing rows.
    ''' </summary>
    Private mobj_DestTable_RevenueItems As New DsRevenueItems.RevenueItemsDataTable

    ''' <summary>
    ''' Progress sink for every AddMessage call; RunConversion writes to it before anything else, so
    ''' SetStatusMessage must be called first.
    ''' </summary>
    Private mobj_Message As StatusMessage

#End Region

#Region " Properties "
    ''' <summary>
    ''' Holds the folder that contains the XML exports, not a database connection string.
    ''' </summary>
    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_SourceConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' Read by InitializeConversion and again by each helper that opens its own SqlConnection, so
    ''' changing it after initialization affects only those helpers.
    ''' </summary>
    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_DestinationConnectionString = Value
        End Set
    End Property
#End Region

#Region " Methods "
    ''' <summary>
    ''' Builds the destination SqlConnection, but does not open it, along with the shared adapter
    ''' and the conversion gateway. DestinationConnectionString must already be set, and this must
    ''' run before RunConversion.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            'make sure our connection objects are valid
            'change this as needed when creating the connection object
            mobj_DestinationConnectionObject = New SqlConnection(mstr_DestinationConnectionString)
            mobj_DestinationDataAdapter = New SqlDataAdapter
            mobj_DestinationDataAdapter.SelectCommand = New SqlCommand
            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
            ' A 360-second limit applies to every query run through the shared adapter, including
            ' the per-item activation queries.
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)


        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Must be called before RunConversion, which logs through this object from its first line.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    ''' <summary>
    ''' The order is fixed: AddRevenueItem must run before AddBilling and AddTransactions because
    ''' they read mhst_RevItems, mint_MiscRevItem and the revenue item table, and profiles must be
    ''' loaded before either loop.
    ''' </summary>
    Public Sub RunConversion()

        mobj_Message.AddMessage("Conversion Started:  " & Date.Now.ToString.Trim & " PID:  " & System.Diagnostics.Process.GetCurrentProcess.Id, StatusMessage.MessageType.Message)

        ' Revenue items are written first so that later billings and line items can refer to their
        ' item numbers.
        AddRevenueItem()
        FillSourceTableProfiles()

        If mbol_ConvertBillings Then
            If mbol_UseJoinDate Then
                ' Join dates are loaded only when needed, because GetJoinDate is called only under
                ' the same flag.
                FillSourceTableJoinDates()
            End If
            AddBilling()
            ' Deletion runs before activation so that activation only considers billings that
            ' still have a profile.
            DeleteBillingsWithoutProfile()
            SetActiveBillingRecords()
            mobj_Message.AddMessage("Billing Records Completed:  " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)
        End If

        If mbol_ConvertTransactions Then
            AddTransactions()
        End If

        mobj_Message.AddMessage("Conversion Completed:  " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)

    End Sub

    ''' <summary>
    ''' Builds all invoice-side tables in memory for every profile and writes them at the end in one
    ''' call per table, so a failure part-way writes none of this method's rows. Amounts depend on
    ''' sign conventions in the source: payment and adjustment lines are expected to carry negative
    ''' trl_amount values.
    ''' </summary>
    Private Sub AddTransactions()
        Dim imtra_ds, imtralin_ds, imtralds_ds As New DataSet
        Dim imtra_dv, imtralin_dv, imtralds_dv As DataView
        Dim drSourceTable As DataRow
        Dim tblInvoice As New dsInvoice.InvoiceDataTable
        Dim rowInvoice As dsInvoice.InvoiceRow
        Dim tblInvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
        Dim rowInvoiceLineItem As dsInvoiceLineItem.InvoiceLineItemRow
        Dim strNotes As String
        Dim intPaymentTypeID As Integer
        Dim tblPaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable
        Dim rowPaymentHeader As dsPaymentHeader.PaymentHeaderRow
        Dim dblTotalPaid As Double
        Dim datPaymentDate As DateTime
        Dim strNotesItem As String
        Dim tblInvoicePayments As New dsInvoicePayments.InvoicePaymentsDataTable
        Dim rowInvoicePayments As dsInvoicePayments.InvoicePaymentsRow
        Dim dblTotalAdjusted As Double
        Dim datTralinEffective As DateTime
        Dim tblAdjustments As New dsAdjustments.AdjustmentsDataTable
        Dim rowAdjustments As dsAdjustments.AdjustmentsRow
        ' Runs across all invoices in the call and increases only when a line item is created, so
        ' LineItemID is unique within the run; payments and adjustments reuse it as their own IDs.
        Dim intCurrentLineItemNum As Integer = 1
        ' Holds invoice numbers as strings, so a repeated tra_number is detected across all
        ' profiles, not just within one.
        Dim arrInvoiceNumbers As New ArrayList
        Dim dblPaid As Double
        Dim strCreditPaymentDates, strReference As String
        Dim strLineItemEffective As String

        Try

            ' XmlReadMode.InferSchema types every inferred column as string, which is why dates
            ' are handled as text and trimmed at the "T" further down.
            imtra_ds.ReadXml(mstr_SourceConnectionString & "\imtra.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("TRA " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)
            imtra_dv = imtra_ds.Tables(0).DefaultView

            imtralin_ds.ReadXml(mstr_SourceConnectionString & "\imtralin.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("TRALIN " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)
            imtralin_dv = imtralin_ds.Tables(0).DefaultView

            imtralds_ds.ReadXml(mstr_SourceConnectionString & "\imtralds.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("TRALDS " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)
            imtralds_dv = imtralds_ds.Tables(0).DefaultView

            For Each drSourceTable In mobj_SourceTable_Profiles.Rows
                ' Selects type 'A' transactions with a positive number for this profile; the
                ' profileid value is concatenated into the filter, so it must be numeric.
                imtra_dv.RowFilter = " tra_trttypefk = 'A' and tra_orgfk = " & drSourceTable.Item("profileid") & " and tra_number > 0 and tra_effective " & mstr_TRA_EFFECTIVE_Filter

                For Each dvTra As DataRowView In imtra_dv

                    'makes sure the same transaction is not added more than once
                    Dim inv As Boolean = True
                    ' In counter mode the counter advances even for transactions skipped below, so
                    ' gaps in the numbering are expected.
                    If mbol_UseMembeeInvoiceNumber Then
                        mint_InvoiceNumber = dvTra.Item("tra_number")
                    Else
                        mint_InvoiceNumber += 1
                    End If
                    If arrInvoiceNumbers.Contains(mint_InvoiceNumber.ToString) Then
                        inv = False
                    Else
                        arrInvoiceNumbers.Add(mint_InvoiceNumber.ToString)
                    End If


                    ' Only the first transaction with a given invoice number is converted, and
                    ' only when its amount is positive and tra_pk is non-null and positive; IFNull
                    ' turns a missing key into 0 so the comparison fails instead of throwing.
                    If inv = True AndAlso (dvTra.Item("tra_amount") > 0 And mobj_ConversionGateway.IFNull(dvTra.Item("tra_pk"), 0) > 0) Then

                        mobj_Message.AddMessage("INV orgfk " & dvTra.Item("tra_orgfk") & " tra_pk " & dvTra.Item("tra_pk") & " tra_number " & dvTra.Item("tra_number") & " " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)

                        rowInvoice = tblInvoice.NewInvoiceRow

                        'Invoice Date from tra_effective 2005-06-17T00:00:00-04:00
                        ' changed to date from conversion person 12/6/2010
                        Dim sdate As String = dvTra.Item("tra_effective").ToString.Trim
                        ' Keeps only the part before the first "T" (case-insensitive), so a value
                        ' in the form yyyy-MM-ddThh:mm:ss becomes yyyy-MM-dd; a value without a
                        ' "T" is left unchanged.
                        If sdate.ToString.ToUpper.Contains("T") Then sdate = Left(sdate, sdate.ToString.ToUpper.IndexOf("T"))
                        Dim strDue As String = dvTra.Item("tra_due").ToString.Trim
                        If strDue.ToString.ToUpper.Contains("T") Then strDue = Left(strDue, strDue.ToString.ToUpper.IndexOf("T"))

                        'Amount paid on this invoice
                        dblPaid = 0
                        'Credit available from the linked payments
                        dblTotalPaid = 0
                        'Payment Date
                        datPaymentDate = "1/1/1900"
                        ' These per-invoice accumulators must be reset here because payments,
                        ' adjustments and line items below all add to them.
                        strCreditPaymentDates = ""
                        strReference = ""
                        'lkpPaymentType for creating invoice payment from membee transaction (payment, refund, writeoff)
                        intPaymentTypeID = 0
                        'The Adjustment Amount
                        dblTotalAdjusted = 0
                        'Adjustment Apply Date
                        datTralinEffective = "1/1/1900"
                        strNotes = ""

                        rowInvoice.InvoiceNum = mint_InvoiceNumber
                        ' Keeps the source tra_number and tra_pk as text on the invoice for
                        ' tracing back to the export.
                        rowInvoice.ReferenceNum = "Membee tra_number " & mobj_ConversionGateway.IFNull(dvTra.Item("tra_number"), 0) & " tra_pk " & dvTra.Item("tra_pk")
                        rowInvoice.InvoiceDate = sdate
                        rowInvoice.ProfileID = drSourceTable.Item("profileid")
                        rowInvoice.DateDue = strDue
                        rowInvoice.TotalCost = dvTra.Item("tra_amount")
                        rowInvoice.Memo = ""
                        rowInvoice.Attention = ""
                        rowInvoice.BillToName = drSourceTable.Item("reportname")
                        rowInvoice.Batch_Creation = "Conversion"
                        rowInvoice.Batch_Posting = "Conversion"
                        rowInvoice.DiscountAmount = 0
                        rowInvoice.DateCreated = Date.Now
                        rowInvoice.DateChanged = Date.Now
                        rowInvoice.ChangedBy = "wc conversion"
                        ' The row is added before AmountPaid is known; assigning AmountPaid at the
                        ' end of this block still updates the row already in the table.
                        tblInvoice.Rows.Add(rowInvoice)

                        ' Lists the transaction's own lines; payment lines are then found through
                        ' their trl_trctrlfk1 link to one of these lines.
                        imtralin_dv.RowFilter = " trl_trafk = " & dvTra.Item("tra_pk")
                        'check for credits linked to how the invoice was paid
                        For Each dvTrl As DataRowView In imtralin_dv
                            ' Only positive lines with a real key can have payments attached,
                            ' matching the condition used for creating line items below.
                            If dvTrl.Item("trl_amount") > 0 And mobj_ConversionGateway.IFNull(dvTrl.Item("trl_pk"), 0) > 0 Then
                                imtralin_dv.RowFilter = " trl_trttypefk = 'P' and trl_trctrlfk1 = " & dvTrl.Item("trl_pk")
                                For Each dvTralin As DataRowView In imtralin_dv
                                    imtra_dv.RowFilter = " tra_trttypefk = 'P' and tra_pk = " & dvTralin.Item("trl_trafk")
                                    For Each dvTralds As DataRowView In imtra_dv
                                        ' The logged "converted" value is this invoice's trimmed
                                        ' due date, not the payment date.
                                        mobj_Message.AddMessage("tra_due " & dvTralds.Item("tra_effective").ToString & " converted " & strDue, StatusMessage.MessageType.Message)

                                        strNotesItem = IIf(dvTralds.Item("tra_effective").ToString <> "", dvTralds.Item("tra_effective").ToString, "1/1/1900")
                                        ' converted to date from conversion person 12/6/2010
                                        If strNotesItem.ToString.ToUpper.Contains("T") Then strNotesItem = Left(strNotesItem, strNotesItem.ToString.ToUpper.IndexOf("T"))
                                        ' When several payments are linked, the last one processed
                                        ' sets the payment date, while all dates are collected in
                                        ' strCreditPaymentDates.
                                        datPaymentDate = strNotesItem
                                        mobj_Message.AddMessage("PAY tra_effective " & dvTralds.Item("tra_effective") & " converted " & strNotesItem, StatusMessage.MessageType.Message)
                                        strCreditPaymentDates = (strCreditPaymentDates & " " & datPaymentDate.ToShortDateString).Trim
                                        ' Likewise the reference of the last linked payment header
                                        ' becomes the CheckNum and decides the payment type.
                                        strReference = mobj_ConversionGateway.IFNull(dvTralds.Item("tra_reference"), "").ToString.Trim

                                    Next
                                    ' Subtracting means that negative payment line amounts add up
                                    ' to a positive total paid; for example, payment lines of -60
                                    ' and -40 give 100.
                                    dblTotalPaid -= dvTralin.Item("trl_amount")
                                Next
                            End If
                        Next

                        ' A payment header is created only when the linked payments net to a
                        ' positive amount, and it takes the invoice number as its ID.
                        If dblTotalPaid > 0 Then
                            rowPaymentHeader = tblPaymentHeader.NewPaymentHeaderRow
                            rowPaymentHeader.PaymentHeaderID = rowInvoice.InvoiceNum
                            rowPaymentHeader.PaymentDate = datPaymentDate
                            rowPaymentHeader.ApplyDate = rowPaymentHeader.PaymentDate
                            rowPaymentHeader.ProfileID = rowInvoice.ProfileID
                            rowPaymentHeader.Amount = dblTotalPaid
                            rowPaymentHeader.CheckNum = strReference
                            ' Notes are cut to the column's MaxLength so the typed row does not
                            ' reject a long list of dates.
                            rowPaymentHeader.Notes = Left("Membee Dates:  " & strCreditPaymentDates, tblPaymentHeader.NotesColumn.MaxLength)

                            ' This is a substring test on the upper-cased reference: any reference
                            ' containing one of these fragments is type 3 (for example, "ACCT"
                            ' contains "CC"). Otherwise a reference containing "TRADE" is type 5,
                            ' and everything else is type 2.
                            If rowPaymentHeader.CheckNum.ToUpper.Contains("AMEX") Or rowPaymentHeader.CheckNum.ToUpper.Contains("MC") Or rowPaymentHeader.CheckNum.ToUpper.Contains("VISA") Or rowPaymentHeader.CheckNum.ToUpper.Contains("CC") Or rowPaymentHeader.CheckNum.ToUpper.Contains("DISC") Or rowPaymentHeader.CheckNum.ToUpper.Contains("MAST") Or rowPaymentHeader.CheckNum.ToUpper.Contains("CREDIT CARD") Then
                                intPaymentTypeID = 3
                            ElseIf rowPaymentHeader.CheckNum.ToUpper.Contains("TRADE") Then
                                intPaymentTypeID = 5
                            Else
                                intPaymentTypeID = 2
                            End If
                            rowPaymentHeader.PaymentTypeID = intPaymentTypeID
                            rowPaymentHeader.Batch_Creation = "Conversion"
                            rowPaymentHeader.Batch_Posting = "Conversion"
                            rowPaymentHeader.DateCreated = Date.Now
                            rowPaymentHeader.DateChanged = Date.Now
                            rowPaymentHeader.ChangedBy = "wc conversion"
                            tblPaymentHeader.Rows.Add(rowPaymentHeader)
                        End If
                        '  ************  end of payments header code

                        imtralin_dv.RowFilter = " trl_trafk = " & dvTra.Item("tra_pk")
                        'add adjustments on the transaction first to make sure they fully apply to invoice only (not line item specific)
                        For Each dvTrl As DataRowView In imtralin_dv
                            If dvTrl.Item("trl_amount") > 0 And mobj_ConversionGateway.IFNull(dvTrl.Item("trl_pk"), 0) > 0 Then
                                imtralin_dv.RowFilter = " trl_trttypefk in ('C','R','W') and trl_trctrlfk1 = " & dvTrl.Item("trl_pk")
                                For Each dvTralin As DataRowView In imtralin_dv
                                    imtra_dv.RowFilter = " tra_trttypefk in ('C','R','W') and tra_pk = " & dvTralin.Item("trl_trafk")
                                    For Each dvTralds As DataRowView In imtra_dv
                                        Dim strDate As String = dvTralds.Item("tra_effective").ToString
                                        If strDate.ToString.ToUpper.Contains("T") Then strDate = Left(strDate, strDate.ToString.ToUpper.IndexOf("T"))
                                        ' As with payments, the last adjustment processed sets the
                                        ' date, and strNotes gathers every date.
                                        datTralinEffective = strDate
                                        mobj_Message.AddMessage("ADJ tra_effective " & dvTralds.Item("tra_effective") & " converted " & strDate, StatusMessage.MessageType.Message)
                                        strNotes = (strNotes & " " & datTralinEffective.ToShortDateString).Trim
                                    Next
                                    ' Adding keeps the source sign, so only a negative total leads
                                    ' to adjustment rows further down.
                                    dblTotalAdjusted += dvTralin.Item("trl_amount")
                                Next
                            End If
                        Next

                        ' This third pass over the same lines creates one invoice line item per
                        ' positive, keyed line, in view order.
                        imtralin_dv.RowFilter = " trl_trafk = " & dvTra.Item("tra_pk")
                        Dim dblLineItemQuantity As Double = 0
                        For Each dvTralin As DataRowView In imtralin_dv
                            If dvTralin.Item("trl_amount") > 0 And mobj_ConversionGateway.IFNull(dvTralin.Item("trl_pk"), 0) > 0 Then
                                rowInvoiceLineItem = tblInvoiceLineItem.NewInvoiceLineItemRow
                                rowInvoiceLineItem.LineItemID = intCurrentLineItemNum
                                rowInvoiceLineItem.InvoiceNum = rowInvoice.InvoiceNum
                                ' A null trl_itmfk becomes item 0, which has no entry in
                                ' mhst_RevItems and so falls through to the misc item below.
                                rowInvoiceLineItem.ItemNum = mobj_ConversionGateway.IFNull(dvTralin.Item("trl_itmfk"), 0)
                                mobj_Message.AddMessage("itmfk " & dvTralin.Item("trl_itmfk").ToString & " mhst item " & mhst_RevItems(rowInvoiceLineItem.ItemNum.ToString.Trim), StatusMessage.MessageType.Message)
                                If mhst_RevItems(rowInvoiceLineItem.ItemNum.ToString.Trim) Is Nothing Then
                                    rowInvoiceLineItem.Item = ""
                                Else
                                    rowInvoiceLineItem.Item = mhst_RevItems(rowInvoiceLineItem.ItemNum.ToString.Trim)
                                End If
                                ' Items missing from the hashtable are moved to the misc revenue
                                ' item, and the original source item number is kept in the item
                                ' text.
                                If rowInvoiceLineItem.Item = "" Then
                                    rowInvoiceLineItem.ItemNum = CInt(mint_MiscRevItem)
                                    rowInvoiceLineItem.Item = "Converted From Membee Item " & dvTralin.Item("trl_itmfk").ToString
                                End If
                                rowInvoiceLineItem.UnitPrice = dvTralin.Item("trl_rate")
                                rowInvoiceLineItem.Quantity = dvTralin.Item("trl_quantity")
                                Dim strDescr As String = ""
                                ' The description comes from the imtralds row whose trd_pk
                                ' matches; if several match, the last one wins, and if none match
                                ' the description stays empty.
                                imtralds_dv.RowFilter = " trd_pk = " & mobj_ConversionGateway.IFNull(dvTralin.Item("trl_trdfk"), 0)
                                For Each dvTrd As DataRowView In imtralds_dv
                                    strDescr = dvTrd.Item("trd_description")
                                Next
                                rowInvoiceLineItem.Descr = strDescr
                                rowInvoiceLineItem.Amount = dvTralin.Item("trl_amount")
                                ' Despite its name, this holds the line's remaining open balance,
                                ' which payments and adjustments below reduce.
                                dblLineItemQuantity = rowInvoiceLineItem.Amount

                                rowInvoiceLineItem.ApplyDate = rowInvoice.InvoiceDate
                                ' A missing trl_begin or trl_end falls back to the invoice date
                                ' text, and the value is then trimmed at "T" like the other dates.
                                strLineItemEffective = mobj_ConversionGateway.IFNull(dvTralin.Item("trl_begin"), rowInvoice.InvoiceDate.ToString())
                                ' converted to date from conversion person 12/6/2010
                                If strLineItemEffective.ToString.ToUpper.Contains("T") Then strLineItemEffective = Left(strLineItemEffective, strLineItemEffective.ToString.ToUpper.IndexOf("T")) Else strLineItemEffective = strLineItemEffective
                                rowInvoiceLineItem.ServicePeriod_StartPeriod = strLineItemEffective
                                strLineItemEffective = mobj_ConversionGateway.IFNull(dvTralin.Item("trl_end"), rowInvoice.InvoiceDate.ToString())
                                ' converted to date from conversion person 12/6/2010
                                If strLineItemEffective.ToString.ToUpper.Contains("T") Then strLineItemEffective = Left(strLineItemEffective, strLineItemEffective.ToString.ToUpper.IndexOf("T")) Else strLineItemEffective = strLineItemEffective
                                rowInvoiceLineItem.ServicePeriod_EndPeriod = strLineItemEffective
                                rowInvoiceLineItem.DateCreated = Date.Now
                                rowInvoiceLineItem.DateChanged = Date.Now
                                rowInvoiceLineItem.ChangedBy = "wc conversion"
                                tblInvoiceLineItem.Rows.Add(rowInvoiceLineItem)

                                ' Payment is allocated greedily in line order. For example, 150
                                ' paid against lines of 100 and 80 gives 100 to the first line and
                                ' 50 to the second, leaving a balance of 30 on the second.
                                If dblTotalPaid > 0 And dblLineItemQuantity > 0 Then
                                    rowInvoicePayments = tblInvoicePayments.NewInvoicePaymentsRow
                                    rowInvoicePayments.PaymentID = rowInvoiceLineItem.LineItemID
                                    rowInvoicePayments.PaymentDate = datPaymentDate
                                    rowInvoicePayments.ApplyDate = rowInvoicePayments.PaymentDate
                                    rowInvoicePayments.ProfileID = rowInvoice.ProfileID
                                    rowInvoicePayments.PaymentHeaderID = rowInvoice.InvoiceNum
                                    rowInvoicePayments.PaymentTypeID = intPaymentTypeID
                                    rowInvoicePayments.CheckNum = strReference
                                    rowInvoicePayments.Notes = Left(strCreditPaymentDates, tblInvoicePayments.NotesColumn.MaxLength)
                                    If dblTotalPaid > rowInvoiceLineItem.Amount Then
                                        rowInvoicePayments.Amount = rowInvoiceLineItem.Amount
                                    Else
                                        rowInvoicePayments.Amount = dblTotalPaid
                                    End If
                                    dblTotalPaid -= rowInvoicePayments.Amount
                                    dblPaid += rowInvoicePayments.Amount
                                    dblLineItemQuantity -= rowInvoicePayments.Amount

                                    ' Only types 2, 3 and 5 are assigned above, so type 2 reaches
                                    ' Case Else and is labelled "Check".
                                    Select Case rowInvoicePayments.PaymentTypeID
                                        Case 1 : rowInvoicePayments.PaymentType = "Cash"
                                        Case 3 : rowInvoicePayments.PaymentType = "Credit Card"
                                        Case 5 : rowInvoicePayments.PaymentType = "Trade-Out"
                                        Case Else : rowInvoicePayments.PaymentType = "Check"
                                    End Select

                                    rowInvoicePayments.InvoiceLineItemID = rowInvoiceLineItem.LineItemID
                                    rowInvoicePayments.InvoiceNumber = rowInvoice.InvoiceNum
                                    rowInvoicePayments.Batch_Creation = "Conversion"
                                    rowInvoicePayments.Batch_Posting = "Conversion"
                                    rowInvoicePayments.ChangedBy = "wc conversion"
                                    rowInvoicePayments.DateCreated = Date.Now
                                    rowInvoicePayments.DateChanged = Date.Now
                                    tblInvoicePayments.Rows.Add(rowInvoicePayments)
                                End If

                                ' The adjustment is capped at the line's remaining balance. For
                                ' example, a total adjustment of -40 on a line with 30 still open
                                ' posts -30 and leaves the balance at 0; a total of -20 posts -20.
                                If dblTotalAdjusted < 0 And dblLineItemQuantity > 0 Then
                                    rowAdjustments = tblAdjustments.NewAdjustmentsRow
                                    rowAdjustments.ProfileID = rowInvoice.ProfileID
                                    rowAdjustments.InvoiceLineItemID = rowInvoiceLineItem.LineItemID
                                    rowAdjustments.InvoiceNum = rowInvoice.InvoiceNum
                                    rowAdjustments.AdjustmentID = rowInvoiceLineItem.LineItemID
                                    rowAdjustments.AdjustmentDate = datTralinEffective
                                    rowAdjustments.ApplyDate = rowAdjustments.AdjustmentDate
                                    If -dblTotalAdjusted > dblLineItemQuantity Then
                                        rowAdjustments.AdjustmentAmount = -dblLineItemQuantity
                                    Else
                                        rowAdjustments.AdjustmentAmount = dblTotalAdjusted
                                    End If
                                    dblLineItemQuantity += rowAdjustments.AdjustmentAmount
                                    rowAdjustments.AdjustmentTypeID = 4
                                    rowAdjustments.AdjustmentType = "Invoice Line Item Adjustment"
                                    ' All collected adjustment dates go into ReferenceNum, cut to
                                    ' that column's MaxLength.
                                    rowAdjustments.ReferenceNum = Left("Membee Dates:  " & strNotes, tblAdjustments.ReferenceNumColumn.MaxLength)
                                    rowAdjustments.Descr = ""
                                    rowAdjustments.DateCreated = Date.Now
                                    rowAdjustments.DateChanged = Date.Now
                                    rowAdjustments.ChangedBy = "wc conversion"
                                    rowAdjustments.Batch_Creation = "Conversion"
                                    rowAdjustments.Batch_Posting = "Conversion"
                                    If rowAdjustments.InvoiceLineItemID > 0 Then tblAdjustments.Rows.Add(rowAdjustments)
                                End If
                                ' The counter advances only for lines actually created, which
                                ' keeps line item IDs dense.
                                intCurrentLineItemNum += 1
                            End If
                        Next


                        ' dblPaid is the total applied to this invoice's lines, which can be less
                        ' than the header amount when the lines cannot absorb it all.
                        rowInvoice.AmountPaid = dblPaid
                    End If
                Next

            Next

            ' Each table is handed to the gateway only if it has rows, in the order invoices, line
            ' items, invoice payments, payment headers, adjustments.
            If tblInvoice.Rows.Count > 0 Then mobj_ConversionGateway.PopulateInvoiceTable(tblInvoice, True, True, Nothing)
            If tblInvoiceLineItem.Rows.Count > 0 Then mobj_ConversionGateway.PopulateInvoiceLineItemTable(tblInvoiceLineItem, True, True, Nothing)
            If tblInvoicePayments.Rows.Count > 0 Then mobj_ConversionGateway.PopulateInvoicePaymentsTable(tblInvoicePayments, True, True, Nothing)
            If tblPaymentHeader.Rows.Count > 0 Then mobj_ConversionGateway.PopulatePaymentHeaderTable(tblPaymentHeader, True, True, Nothing)
            If tblAdjustments.Rows.Count > 0 Then mobj_ConversionGateway.PopulateAdjustmentsTable(tblAdjustments, True, True, Nothing)


        Catch ex As Exception
            ' Wraps the innermost exception's full ToString, including its stack trace, as the
            ' message of a new exception.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one billing row per matching billing line, reached through group to next-bill to
    ''' header to line for each profile. All rows are written in one gateway call, and every row
    ''' starts inactive until SetActiveBillingRecords runs.
    ''' </summary>
    Private Sub AddBilling()
        Dim dsBig As New DataSet
        Dim dsBin As New DataSet
        Dim dsBil As New DataSet
        Dim dsBih As New DataSet
        Dim tblBilling As dsBilling.BillingDataTable
        Dim rowBilling As dsBilling.BillingRow
        Dim drSourceTable As DataRow
        Dim datNextBill, datBihEnd As Date
        Dim intBihFK As Integer
        Dim datJoinDate As Date

        Try
            dsBig.ReadXml(mstr_SourceConnectionString & "\imbilgrp.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("BIG " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)
            dsBin.ReadXml(mstr_SourceConnectionString & "\imbilnxt.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("BIN " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)
            dsBil.ReadXml(mstr_SourceConnectionString & "\imbillin.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("BIL " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)
            dsBih.ReadXml(mstr_SourceConnectionString & "\imbilhed.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("BIH " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)
            tblBilling = New dsBilling.BillingDataTable

            For Each drSourceTable In mobj_SourceTable_Profiles.Rows

                Dim intBicFK As Integer
                Dim dvBig As DataView
                dvBig = dsBig.Tables(0).DefaultView()
                ' Only active groups with big_parid 'MMORG' that belong to this profile are used.
                dvBig.RowFilter = " big_active = 'Y' and big_parid = 'MMORG' and big_orgfk = " & drSourceTable.Item("profileid")

                For Each dvBig_Row As DataRowView In dvBig
                    ' The placeholder date marks "no value"; later checks compare against the same
                    ' literal to decide which date to use.
                    datNextBill = "1/1/1900"
                    datBihEnd = "1/1/1900"
                    intBihFK = 0
                    datJoinDate = "1/1/1900"

                    ' Returns the placeholder when the profile has no join activity, which gives
                    ' an AnchorMonth of 1 below.
                    If mbol_UseJoinDate Then datJoinDate = GetJoinDate(drSourceTable.Item("profileid"))

                    ' get billings from table BIN to provide us with nextbill info
                    Dim dvBin As DataView
                    dvBin = dsBin.Tables(0).DefaultView()
                    dvBin.RowFilter = " bin_active = 'Y' and bin_bigfk = " & dvBig_Row.Item("big_pk") & " and bin_nextbill " & mstr_BIN_NEXTBILL_Filter
                    For Each dvBin_Row As DataRowView In dvBin

                        intBicFK = 0
                        ' A null next-bill date falls back to the current value of datBihEnd
                        ' before its text is trimmed at "T" and converted to a Date.
                        Dim vDate = mobj_ConversionGateway.IFNull(dvBin_Row.Item("bin_nextbill"), datBihEnd)
                        Dim strDate As String = vDate.ToString
                        If strDate.ToString.ToUpper.Contains("T") Then strDate = Left(strDate, strDate.ToString.ToUpper.IndexOf("T"))
                        ' converted to date from conversion person 12/6/2010
                        datNextBill = strDate
                        ' The next-bill row's header key links to both the cycle and end date in
                        ' BIH and to the billing lines in BIL.
                        intBihFK = dvBin_Row.Item("bin_bihfk")
                        Dim dvBih As DataView
                        dvBih = dsBih.Tables(0).DefaultView()
                        dvBih.RowFilter = " bih_pk = " & intBihFK
                        ' If several headers share the key, the last one supplies the cycle and
                        ' end date; if none match, intBicFK stays 0 and the cycle falls to Case
                        ' Else.
                        For Each dvBih_Row As DataRowView In dvBih

                            ' get billing cycle from table BIH for future reference
                            intBicFK = dvBih_Row.Item("bih_bicfk")

                            ' get billing end date from table BIH for future reference
                            Dim eDate = mobj_ConversionGateway.IFNull(dvBih_Row.Item("bih_end"), datBihEnd)
                            Dim endDate As String = eDate.ToString
                            If endDate.ToString.ToUpper.Contains("T") Then endDate = Left(endDate, endDate.ToString.ToUpper.IndexOf("T"))
                            ' converted to date from conversion person 12/6/2010
                            datBihEnd = endDate


                        Next

                        'begin adding billings
                        Dim dvBil As DataView
                        dvBil = dsBil.Tables(0).DefaultView()
                        ' Only lines whose item is in mstr_BillingItemNums and that belong to this
                        ' header become billings.
                        dvBil.RowFilter = " bil_itmfk in (" & mstr_BillingItemNums & ") and bil_bihfk = " & intBihFK

                        For Each dvBil_Row As DataRowView In dvBil
                            mobj_Message.AddMessage("ID = " & drSourceTable.Item("profileid") & " bihfk " & intBihFK.ToString.Trim & " dteBIHEndDate = " & datBihEnd & " " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)
                            rowBilling = tblBilling.NewBillingRow
                            rowBilling.ProfileID = drSourceTable.Item("profileid")
                            If mbol_UseJoinDate Then
                                rowBilling.AnchorMonth = datJoinDate.Month
                            Else
                                ' The anchor is the month after the billing end date, so an end on
                                ' the last day of March anchors to April and an end in late
                                ' December anchors to January; without an end date, the next-bill
                                ' month is used.
                                If datBihEnd <> "1/1/1900" Then
                                    rowBilling.AnchorMonth = DateAdd(DateInterval.Day, 1, datBihEnd).Month
                                Else
                                    rowBilling.AnchorMonth = datNextBill.Month
                                End If
                            End If
                            rowBilling.AnchorDay = 1 ' changed per conv
                            rowBilling.StartingYear = Date.Now.Year
                            rowBilling.ItemNum = dvBil_Row.Item("bil_itmfk")
                            ' The name is looked up in the revenue items table filled by
                            ' AddRevenueItem, giving an empty string if the item was not kept.
                            rowBilling.RevenueItem = GetRevenueItem(rowBilling.ItemNum)
                            rowBilling.Quantity = 1
                            rowBilling.YearlyAmount = dvBil_Row.Item("bil_rate")
                            ' bil_rate is treated as the yearly amount and split by cycle; for
                            ' example, 100 with bih_bicfk 5 gives 8.33 per month and with 4 gives
                            ' 25 per quarter. Any other value, including 0, is treated as one
                            ' yearly charge.
                            Select Case intBicFK
                                Case 3
                                    rowBilling.BillingCycle = "Every 6 Months"
                                    rowBilling.AmountPerCycle = Math.Round(rowBilling.YearlyAmount / 2, 2)
                                Case 4
                                    rowBilling.BillingCycle = "Every 3 Months"
                                    rowBilling.AmountPerCycle = Math.Round(rowBilling.YearlyAmount / 4, 2)
                                Case 5
                                    rowBilling.BillingCycle = "Every Month"
                                    rowBilling.AmountPerCycle = Math.Round(rowBilling.YearlyAmount / 12, 2)
                                Case Else
                                    rowBilling.BillingCycle = "Every 12 Months"
                                    rowBilling.AmountPerCycle = rowBilling.YearlyAmount
                            End Select
                            ' Every billing is written inactive; SetActiveBillingRecords later
                            ' reactivates one per member and item.
                            rowBilling.Inactive = True 'set inactive as per front-end logic here
                            rowBilling.UnitPrice = rowBilling.AmountPerCycle
                            ' The expiry date is the header end date when one was found, otherwise
                            ' the next-bill date.
                            rowBilling.BillingExpireDate = IIf(datBihEnd <> "1/1/1900", datBihEnd, datNextBill)
                            rowBilling.DateCreated = Date.Now
                            rowBilling.DateChanged = Date.Now
                            rowBilling.ChangedBy = "wc conversion"
                            tblBilling.Rows.Add(rowBilling)

                        Next
                    Next
                Next
            Next

            ' Called even when tblBilling is empty, unlike the populate calls in AddTransactions.
            mobj_ConversionGateway.PopulateBillingTable(tblBilling, True, False, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads active items from the item export into the revenue item table and mhst_RevItems, then
    ''' adds one misc item for unmatched transaction items, and writes the table. Both later stages
    ''' depend on this having run first.
    ''' </summary>
    Private Sub AddRevenueItem()
        Try
            Dim ds As New DataSet
            ds.ReadXml(mstr_SourceConnectionString & "\imitm.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("ITM " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)

            Dim imitm_dv As DataView
            Dim imitm_dr As DataRowView
            imitm_dv = ds.Tables(0).DefaultView
            imitm_dv.RowFilter = " itm_active = 'Y'"

            'determine and reset misc rev item value
            Dim i = 0
            For Each imitm_dr In imitm_dv
                Dim rowRevenueItems As DsRevenueItems.RevenueItemsRow
                rowRevenueItems = mobj_DestTable_RevenueItems.NewRevenueItemsRow

                rowRevenueItems.ItemNum = CInt(imitm_dr.Item("itm_pk"))
                ' Names are cut to the column's MaxLength, but the hashtable stores the full
                ' trimmed name, so the two can differ for long names.
                rowRevenueItems.ItemName = Left(imitm_dr.Item("itm_name").ToString.Trim, mobj_DestTable_RevenueItems.ItemNameColumn.MaxLength)
                rowRevenueItems.Descr = rowRevenueItems.ItemName
                ' A name containing "DUES" or "INVESTMENT" anywhere, in any case, marks the item
                ' as a dues type.
                If imitm_dr.Item("itm_name").ToString.Trim.ToUpper.Contains("DUES") Or imitm_dr.Item("itm_name").ToString.Trim.ToUpper.Contains("INVESTMENT") Then
                    rowRevenueItems.DuesType = True
                Else
                    rowRevenueItems.DuesType = False
                End If
                rowRevenueItems.DateCreated = Date.Now
                rowRevenueItems.DateChanged = Date.Now
                'added to allow decision if all imitm items are convered or only keep the membee items (standard config)
                If mbol_UseAll_IMITM Or imitm_dr.Item("itm_parid").ToString.Trim.ToUpper = "MMORGBIL" Then
                    mobj_DestTable_RevenueItems.Rows.Add(rowRevenueItems)
                    ' Hashtable.Add throws on a key that is already present, so a repeated itm_pk
                    ' among kept rows stops the conversion through the Catch below.
                    mhst_RevItems.Add(imitm_dr.Item("itm_pk").ToString.Trim, imitm_dr.Item("itm_name").ToString.Trim)
                    ' Tracks the ItemNum of the last kept row in view order, which sets the misc
                    ' item's number.
                    i = rowRevenueItems.ItemNum
                End If
            Next

            Dim rowRevenueMiscItem As DsRevenueItems.RevenueItemsRow
            rowRevenueMiscItem = mobj_DestTable_RevenueItems.NewRevenueItemsRow

            ' The misc item number is one past that last kept ItemNum, for example 41 when the
            ' last kept item is 40, or 1 when no item was kept.
            rowRevenueMiscItem.ItemNum = i + 1
            rowRevenueMiscItem.ItemName = "Miscellaneous Converted Transactions"
            rowRevenueMiscItem.Descr = rowRevenueMiscItem.ItemName
            mint_MiscRevItem = rowRevenueMiscItem.ItemNum
            rowRevenueMiscItem.DateCreated = Date.Now
            rowRevenueMiscItem.DateChanged = Date.Now
            mobj_DestTable_RevenueItems.Rows.Add(rowRevenueMiscItem)

            mobj_ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItems, True, True, Nothing)
            mobj_Message.AddMessage("Revenue Items Created.  mhst_RevItems count = " & mhst_RevItems.Count.ToString, StatusMessage.MessageType.Message)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads organisation profiles from the destination database through the shared adapter, so
    ''' InitializeConversion must have run; the filter text is appended to the query as it stands.
    ''' </summary>
    Private Sub FillSourceTableProfiles()
        Dim sqlcn As New SqlConnection(mstr_DestinationConnectionString)
        sqlcn.Open()
        Dim adp As New SqlDataAdapter
        adp.SelectCommand = New SqlCommand
        adp.SelectCommand.Connection = sqlcn
        mobj_DestinationDataAdapter.SelectCommand.CommandText = "select profileid, reportname from profile where orgind = 1 and profileid " & mstr_ProfileID_Filter
        ' Fill adds rows to the module table, and both conversion stages then iterate over them.
        mobj_DestinationDataAdapter.Fill(mobj_SourceTable_Profiles)
    End Sub

    Private Sub FillSourceTableJoinDates()
        Dim sqlcn As New SqlConnection(mstr_DestinationConnectionString)
        sqlcn.Open()
        Dim adp As New SqlDataAdapter
        adp.SelectCommand = New SqlCommand
        adp.SelectCommand.Connection = sqlcn
        ' Activity type 1 rows supply the join date per profile; GetJoinDate takes the first row
        ' found for a profile.
        mobj_DestinationDataAdapter.SelectCommand.CommandText = "select profileid, activitydate from memberactivity where activitytypeid = 1"
        mobj_DestinationDataAdapter.Fill(mobj_SourceTable_JoinDates)
    End Sub

    ''' <summary>
    ''' Linear scan of the loaded join dates that returns the first matching activitydate, or the
    ''' placeholder date when none matches or the table was never filled.
    ''' </summary>
    Private Function GetJoinDate(ByVal intProfileID As Integer) As Date
        Try
            Dim i As Integer
            Dim datJoinDate As Date

            datJoinDate = "1/1/1900"
            For i = 0 To (mobj_SourceTable_JoinDates.Rows.Count - 1)
                If intProfileID = mobj_SourceTable_JoinDates.Rows(i).Item("profileid") Then
                    datJoinDate = CDate(mobj_SourceTable_JoinDates.Rows(i).Item("activitydate"))
                    Exit For
                End If
            Next

            GetJoinDate = datJoinDate

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Linear scan of the in-memory revenue items by itemnum that returns the trimmed item name of
    ''' the first match, or an empty string when none match.
    ''' </summary>
    Private Function GetRevenueItem(ByVal intItemNum As Integer) As String
        Try
            Dim i As Integer
            Dim strRevenueItem As String = ""

            For i = 0 To (mobj_DestTable_RevenueItems.Rows.Count - 1)
                If intItemNum = mobj_DestTable_RevenueItems.Rows(i).Item("itemnum") Then
                    strRevenueItem = mobj_DestTable_RevenueItems.Rows(i).Item("itemname").ToString.Trim
                    Exit For
                End If
            Next

            GetRevenueItem = strRevenueItem

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' For each item present in billing, finds the billing of each member profile with the latest
    ''' billingexpiredate, using the highest billingid to break ties, and sets it active. For
    ''' example, a member with two billings for the same item expiring a year apart gets only the
    ''' later one activated.
    ''' </summary>
    Private Sub SetActiveBillingRecords()
        Try
            Dim dtBillingItems As New DataTable
            mobj_DestinationDataAdapter.SelectCommand.CommandText = "select distinct itemnum from billing"
            mobj_DestinationDataAdapter.Fill(dtBillingItems)
            For Each drBillingItem As DataRow In dtBillingItems.Rows
                Dim dtActiveBilling As New DataTable
                mobj_DestinationDataAdapter.SelectCommand.CommandText = "select distinct profileid, isnull((select top 1 billingid from billing billingid where billingid.profileid = billing.profileid and billingid.itemnum = billing.itemnum order by billingexpiredate desc, billingid desc),0) as billingid from billing where profileid in(select profileid from profile where member = 1) and itemnum = @itemnum"
                ' The same command is reused for every item, so its parameters are cleared first;
                ' otherwise AddWithValue would add a second @itemnum.
                mobj_DestinationDataAdapter.SelectCommand.Parameters.Clear()
                mobj_DestinationDataAdapter.SelectCommand.Parameters.AddWithValue("@itemnum", drBillingItem.Item("itemnum"))
                mobj_DestinationDataAdapter.Fill(dtActiveBilling)
                For Each drActiveBilling As DataRow In dtActiveBilling.Rows

                    ' Each update opens and closes its own connection, separate from the shared
                    ' adapter's connection.
                    Dim sqlUpdate As New SqlConnection(mstr_DestinationConnectionString)
                    sqlUpdate.Open()
                    Dim sqlCMD As New SqlCommand
                    sqlCMD.Connection = sqlUpdate
                    sqlCMD.CommandText = "update billing set inactive = 0 where billingid = @billingid"
                    ' The isnull in the query returns 0 when no billing is found, so an update for
                    ' billingid 0 changes nothing.
                    sqlCMD.Parameters.AddWithValue("@billingid", drActiveBilling.Item("billingid"))
                    sqlCMD.ExecuteNonQuery()
                    sqlUpdate.Close()

                Next
            Next
            mobj_Message.AddMessage("Active Billings Set " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes billing rows whose profileid has no matching profile.
    ''' </summary>
    Private Sub DeleteBillingsWithoutProfile()
        Try
            Dim sqlUpdate As New SqlConnection(mstr_DestinationConnectionString)
            sqlUpdate.Open()
            Dim sqlCMD As New SqlCommand
            sqlCMD.Connection = sqlUpdate
            sqlCMD.CommandText = "delete from billing where profileid not in (select profileid from profile)"
            sqlCMD.ExecuteNonQuery()
            mobj_Message.AddMessage("Unwanted Billing Records Deleted " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
#End Region

End Class
