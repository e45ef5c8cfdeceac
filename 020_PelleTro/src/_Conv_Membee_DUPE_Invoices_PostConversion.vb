' Converts Membee transaction exports, stored as XML files, into invoices, invoice line items,
' payment headers, per-line payments and line-item adjustments in a SQL Server database. The
' caller sets both connection strings, calls InitializeConversion and SetStatusMessage, then calls
' RunConversion. RunConversion loads organization profiles, a revenue item name map and the keys
' of invoices already in the destination, and only then calls AddTransactions. AddTransactions
' walks each profile's invoice transactions, follows linked line rows to find payments and
' adjustments, spreads them across the invoice's lines, and buffers every result in typed
' DataTables. The buffered tables go to the conversion gateway only after every profile is
' processed, while the class-level counters and key list carry state across the whole run.
Imports System.Data.SqlClient
Public Class _Conv_Membee_DUPE_Invoices_PostConversion

    ''' <summary>
    ''' Maps trimmed revenue item numbers, held as strings, to item names from the destination
    ''' revenueitems table. Fill_mhst_RevenueItems fills it once, and AddTransactions reads it for
    ''' each line item it builds.
    ''' </summary>
    Private mhst_RevItems As New Hashtable
    ''' <summary>
    ''' Item number put on a line item when the source item has no entry, or an empty name, in
    ''' mhst_RevItems.
    ''' </summary>
    Private mint_MiscRevItem = 114
    ''' <summary>
    ''' Appended verbatim after "profileid " in the profile query, so it must be a complete SQL
    ''' comparison like the one it holds.
    ''' </summary>
    Private mstr_ProfileID_Filter = "> 0"

    ''' <summary>
    ''' Keys of invoices already seen, each being the trimmed number followed directly by the
    ''' trimmed profile or org id; for example, number 42 with org 7 gives "427". The list is
    ''' preloaded from the destination and extended as transactions are read, so a repeated key is
    ''' skipped.
    ''' </summary>
    Private marl_Invoices As New ArrayList
    ''' <summary>
    ''' Last invoice number issued; it is incremented before use, so the first new key in a run
    ''' yields 6101. It advances for every unseen key, including transactions that are then dropped
    ''' for a non-positive amount or tra_pk.
    ''' </summary>
    Private mint_InvoiceNumber As Integer = 6100
    ''' <summary>
    ''' Next line item id; it is used first and incremented afterwards, so the first line gets 8700.
    ''' The same value also becomes the PaymentID and AdjustmentID of that line's rows.
    ''' </summary>
    Private mint_LineItemID As Integer = 8700

    ''' <summary>
    ''' Appended after "tra_effective " in a DataView RowFilter, so it must be a full comparison in
    ''' DataColumn expression syntax, with date literals wrapped in # signs.
    ''' </summary>
    Private mstr_TRA_EFFECTIVE_Filter As String = "> #12/31/1900#"

    '*********  Default Variables Start Here *********
    Private mobj_ConversionGateway As Belbenix_Conversion

    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    Private mobj_SourceConnectionObject As System.Data.OleDb.OleDbConnection
    Private mobj_SourceDataAdapter As System.Data.OleDb.OleDbDataAdapter

    ''' <summary>
    ''' Shared destination adapter. Each Fill_ method overwrites its SelectCommand text before
    ''' filling, so those loads must run one after another.
    ''' </summary>
    Private mobj_DestinationConnectionObject As SqlClient.SqlConnection
    Private mobj_DestinationDataAdapter As SqlClient.SqlDataAdapter

    ''' <summary>
    ''' Organization profiles (profileid, reportname) whose transactions are converted.
    ''' AddTransactions loops over these rows and copies reportname into BillToName.
    ''' </summary>
    Private mobj_SourceTable_Profiles As New DataTable

    ''' <summary>
    ''' RunConversion and AddTransactions call this without a null check, so SetStatusMessage must
    ''' be called before RunConversion.
    ''' </summary>
    Private mobj_Message As StatusMessage

    ''' <summary>
    ''' Although named a connection string, this value is used as a folder path: AddTransactions
    ''' appends "\imtra.xml" and the other file names to it.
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

    ''' <summary>
    ''' Builds the destination adapter that every Fill_ method queries through, and the gateway that
    ''' writes the results, so it must run before RunConversion. The connection is not opened here;
    ''' SqlDataAdapter.Fill opens a closed connection and closes it again.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            'open destination database
            mobj_DestinationConnectionObject = New SqlClient.SqlConnection(mstr_DestinationConnectionString)
            mobj_DestinationDataAdapter = New SqlClient.SqlDataAdapter
            mobj_DestinationDataAdapter.SelectCommand = New SqlClient.SqlCommand
            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360

            ' The gateway uses the destination string as well, and its IFNull is used throughout
            ' AddTransactions.
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)


        Catch ex As Exception
            Throw ex

        End Try
    End Sub

    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    ''' <summary>
    ''' The three loads run in the order AddTransactions relies on: profiles drive its outer loop,
    ''' revenue items name the lines, and the existing invoice keys stop duplicates. The process id
    ''' is logged with the start message.
    ''' </summary>
    Public Sub RunConversion()
        mobj_Message.AddMessage("Conversion Started:  " & Date.Now.ToString.Trim() & " PID:  " & System.Diagnostics.Process.GetCurrentProcess.Id, StatusMessage.MessageType.Message)

        Fill_SourceTableProfiles()
        Fill_mhst_RevenueItems()
        Fill_marl_Invoices()

        AddTransactions()

        mobj_Message.AddMessage("Conversion Completed:  " & Date.Now.ToString.Trim(), StatusMessage.MessageType.Message)
    End Sub

    ''' <summary>
    ''' Reads three XML exports with inferred schemas, each used through its first table's
    ''' DefaultView: transactions (TRA), transaction lines (TRALIN) and line descriptions (TRALDS).
    ''' Each new invoice transaction of type 'A' becomes one invoice. Its lines are then scanned
    ''' three times: first to total payments, then to total adjustments, and last to build line
    ''' items that take shares of both totals. Every row stays in memory until the end.
    ''' </summary>
    Private Sub AddTransactions()
        Dim obj_ImportDS_TRA As New DataSet
        Dim obj_ImportDS_TRALIN As New DataSet
        Dim obj_ImportDS_TRALDS As New DataSet

        Dim dt_Invoice As New dsInvoice.InvoiceDataTable
        Dim dt_InvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
        Dim dt_PaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable
        Dim dt_InvoicePayment As New dsInvoicePayments.InvoicePaymentsDataTable
        Dim dt_Adjustment As New dsAdjustments.AdjustmentsDataTable

        Dim intProfileRtlBill As Integer = mobj_SourceTable_Profiles.Rows.Count

        Try
            ' Column types come from inference over the file contents rather than from a fixed
            ' schema.
            obj_ImportDS_TRA.ReadXml(mstr_SourceConnectionString & "\imtra.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("TRA " & Date.Now.ToString().Trim(), StatusMessage.MessageType.Message)
            Dim dr_TRA As DataView = obj_ImportDS_TRA.Tables(0).DefaultView

            obj_ImportDS_TRALIN.ReadXml(mstr_SourceConnectionString & "\imtralin.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("TRALIN " & Date.Now.ToString().Trim(), StatusMessage.MessageType.Message)
            Dim dr_TRALIN As DataView = obj_ImportDS_TRALIN.Tables(0).DefaultView

            obj_ImportDS_TRALDS.ReadXml(mstr_SourceConnectionString & "\imtralds.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("TRALDS " & Date.Now.ToString().Trim(), StatusMessage.MessageType.Message)
            Dim dr_TRALDS As DataView = obj_ImportDS_TRALDS.Tables(0).DefaultView



            For Each dr_ProfilesRtlBill As DataRow In mobj_SourceTable_Profiles.Rows
                ' Selects one profile's invoice transactions: type 'A', an org matching the
                ' profile id, a positive number, and an effective date that passes
                ' mstr_TRA_EFFECTIVE_Filter. The profile id is concatenated without quotes, so it
                ' must be numeric.
                dr_TRA.RowFilter = " tra_trttypefk = 'A' and tra_orgfk = " & dr_ProfilesRtlBill("profileid") & _
                                    " and tra_number > 0 and tra_effective " & mstr_TRA_EFFECTIVE_Filter

                ' Sorting by tra_number means invoice numbers within a profile are assigned in
                ' source number order.
                dr_TRA.Sort = "tra_number"

                For Each drTRA As DataRowView In dr_TRA

                    Dim blnNewInvoice As Boolean = True


                    ' The key has the same form Fill_marl_Invoices builds, so a transaction whose
                    ' number and org equal an existing invoice number and profile id is treated as
                    ' already converted.
                    If marl_Invoices.Contains((drTRA("tra_number").ToString.Trim & drTRA("tra_orgfk").ToString.Trim)) Then

                        blnNewInvoice = False

                    Else

                        mint_InvoiceNumber = mint_InvoiceNumber + 1
                        marl_Invoices.Add((drTRA("tra_number").ToString.Trim & drTRA("tra_orgfk").ToString.Trim))

                    End If

                    ' Only new transactions with a positive amount and a tra_pk above zero become
                    ' invoices; the others only use up an invoice number.
                    If blnNewInvoice = True AndAlso (drTRA("tra_amount") > 0 And mobj_ConversionGateway.IFNull(drTRA("tra_pk"), 0) > 0) Then

                        mobj_Message.AddMessage("INV orgfk " & drTRA("tra_orgfk") & " tra_pk " & drTRA("tra_pk") & " tra_number " & drTRA("tra_number") & " " & Date.Now.ToString().Trim(), StatusMessage.MessageType.Message)

                        Dim drInvoice As dsInvoice.InvoiceRow = dt_Invoice.NewInvoiceRow

                        ' XML dates can carry a time part after "T"; keeping only the text before
                        ' it lets CDate parse the date alone, so a value in yyyy-MM-ddThh:mm:ss
                        ' form keeps its first ten characters. The same trim is repeated for every
                        ' date below.
                        Dim dtmInvoiceDate As String = drTRA("tra_effective").ToString.Trim
                        If dtmInvoiceDate.ToString.ToUpper.Contains("T") Then
                            dtmInvoiceDate = Left(dtmInvoiceDate, dtmInvoiceDate.ToString.ToUpper.IndexOf("T"))
                        End If


                        Dim dtmDateDue As String = drTRA("tra_due").ToString.Trim
                        If dtmDateDue.ToString.ToUpper.Contains("T") Then
                            dtmDateDue = Left(dtmDateDue, dtmDateDue.ToString.ToUpper.IndexOf("T"))
                        End If

                        ' These are per-invoice accumulators. dblInvoiceOrigDolPaid is the payment
                        ' total, drawn down line by line later. dblInvoiceAmtPaid collects what
                        ' was actually applied to lines. The date strings gather every payment and
                        ' adjustment date for the notes and reference fields.
                        Dim dblInvoiceAmtPaid As Double = 0

                        Dim dblInvoiceOrigDolPaid As Double = 0

                        ' Payment date kept if no payment transaction is found for the invoice.
                        Dim dtmPayEffective As Date = "1/1/1900"
                        Dim strPayDates As String = ""
                        Dim strPayRef As String = ""
                        Dim intPayType As Integer = 0


                        Dim dblInvoiceAmtAdj As Double = 0

                        Dim dtmAdjEffective As Date = "1/1/1900"
                        Dim strAdjDates As String = ""

                        drInvoice.InvoiceNum = mint_InvoiceNumber
                        ' The reference keeps the source number and primary key so a converted
                        ' invoice can be traced to its Membee row.
                        drInvoice.ReferenceNum = "Membee tra_number " & mobj_ConversionGateway.IFNull(drTRA("tra_number"), 0) & " tra_pk " & drTRA("tra_pk")
                        drInvoice.InvoiceDate = CDate(dtmInvoiceDate)
                        drInvoice.ProfileID = dr_ProfilesRtlBill("profileid")
                        ' The trimmed text is assigned directly and relies on implicit conversion
                        ' to the column's type.
                        drInvoice.DateDue = dtmDateDue
                        drInvoice.TotalCost = CDbl(drTRA("tra_amount"))
                        drInvoice.Memo = ""
                        drInvoice.Attention = ""

                        drInvoice.BillToName = dr_ProfilesRtlBill("reportname")
                        drInvoice.Batch_Creation = "Conversion"
                        drInvoice.Batch_Posting = "Conversion"

                        drInvoice.DiscountAmount = 0

                        drInvoice.DateCreated = Date.Now
                        drInvoice.DateChanged = Date.Now
                        drInvoice.ChangedBy = "wc conversion"

                        ' The row is added before AmountPaid is known; AmountPaid is set on this
                        ' same row object once its lines are processed.
                        dt_Invoice.Rows.Add(drInvoice)

                        'get payments
                        dr_TRALIN.RowFilter = " trl_trafk = " & drTRA("tra_pk")

                        ' Payment pass: for each positive line of this invoice, it finds the type
                        ' 'P' lines whose trl_trctrlfk1 points back to that line, then the payment
                        ' transaction each one belongs to.
                        For Each drTRL_PAY As DataRowView In dr_TRALIN
                            If drTRL_PAY("trl_amount") > 0 And mobj_ConversionGateway.IFNull(drTRL_PAY("trl_pk"), 0) > 0 Then

                                ' This replaces the view's filter, so its rows now come from the
                                ' payment lookup; the invoice filter is set again before the next
                                ' pass.
                                dr_TRALIN.RowFilter = " trl_trttypefk = 'P' and trl_trctrlfk1 = " & drTRL_PAY("trl_pk")
                                For Each drTRALDS_PAY As DataRowView In dr_TRALIN

                                    ' The filter on dr_TRA is replaced to fetch the payment
                                    ' transaction by primary key; the profile loop sets the
                                    ' invoice filter again at its top.
                                    dr_TRA.RowFilter = " tra_trttypefk = 'P' and tra_pk = " & drTRALDS_PAY("trl_trafk")
                                    For Each drTRA_PAY As DataRowView In dr_TRA

                                        mobj_Message.AddMessage("tra_due " & drTRA_PAY("tra_effective").ToString & " converted " & dtmDateDue, StatusMessage.MessageType.Message)
                                        Dim dtmPayDate As String = IIf(drTRA_PAY("tra_effective").ToString <> "", drTRA_PAY("tra_effective").ToString, "1/1/1900")
                                        If dtmPayDate.ToString.ToUpper.Contains("T") Then
                                            dtmPayDate = Left(dtmPayDate, dtmPayDate.ToString.ToUpper.IndexOf("T"))
                                        End If

                                        ' dtmPayEffective and strPayRef are overwritten for each
                                        ' payment transaction, so the last one wins, while
                                        ' strPayDates appends every date, separated by spaces.
                                        dtmPayEffective = CDate(dtmPayDate)

                                        mobj_Message.AddMessage("PAY tra_effective " & drTRA_PAY("tra_effective") & " converted " & dtmPayDate, StatusMessage.MessageType.Message)

                                        strPayDates = (strPayDates & " " & dtmPayEffective.ToShortDateString).Trim
                                        strPayRef = mobj_ConversionGateway.IFNull(drTRA_PAY("tra_reference"), "").ToString.Trim

                                    Next
                                    ' This subtracts rather than adds, so the total turns positive
                                    ' only when the linked payment lines carry negative amounts;
                                    ' for example, lines of -60 and -40 give 100.
                                    dblInvoiceOrigDolPaid = dblInvoiceOrigDolPaid - drTRALDS_PAY("trl_amount")
                                Next
                            End If
                        Next

                        ' A header is written only for a positive total. Its id is the invoice
                        ' number, which the per-line payments also use as PaymentHeaderID. Its
                        ' Amount is the full total before allocation across lines.
                        If dblInvoiceOrigDolPaid > 0 Then
                            'insert $ paid into payment header table

                            Dim drPaymentHeader As dsPaymentHeader.PaymentHeaderRow = dt_PaymentHeader.NewPaymentHeaderRow
                            drPaymentHeader.PaymentHeaderID = drInvoice.InvoiceNum
                            drPaymentHeader.PaymentDate = dtmPayEffective
                            drPaymentHeader.ApplyDate = drPaymentHeader.PaymentDate
                            drPaymentHeader.ProfileID = drInvoice.ProfileID
                            drPaymentHeader.Amount = dblInvoiceOrigDolPaid
                            drPaymentHeader.CheckNum = strPayRef

                            ' The text is cut to the typed column's MaxLength so a long list of
                            ' dates fits the column.
                            drPaymentHeader.Notes = Left("Membee Dates:  " & strPayDates, dt_PaymentHeader.NotesColumn.MaxLength)
                            ' The payment type comes from the reference text: card words give 3,
                            ' "TRADE" gives 5, and anything else gives 2. Card words are tested
                            ' first, so a reference containing both is typed 3. "MC" and "CC"
                            ' match anywhere in the text.
                            If drPaymentHeader.CheckNum.ToUpper.Contains("AMEX") Or _
                                drPaymentHeader.CheckNum.ToUpper.Contains("MC") Or _
                                drPaymentHeader.CheckNum.ToUpper.Contains("VISA") Or _
                                drPaymentHeader.CheckNum.ToUpper.Contains("CC") Or _
                                drPaymentHeader.CheckNum.ToUpper.Contains("DISC") Or _
                                drPaymentHeader.CheckNum.ToUpper.Contains("MAST") Or _
                                drPaymentHeader.CheckNum.ToUpper.Contains("CREDIT CARD") Then
                                intPayType = 3
                            ElseIf drPaymentHeader.CheckNum.ToUpper.Contains("TRADE") Then
                                intPayType = 5
                            Else
                                intPayType = 2
                            End If
                            drPaymentHeader.PaymentTypeID = intPayType
                            drPaymentHeader.Batch_Creation = "Conversion"
                            drPaymentHeader.Batch_Posting = "Conversion"
                            drPaymentHeader.DateCreated = Date.Now
                            drPaymentHeader.DateChanged = Date.Now
                            drPaymentHeader.ChangedBy = "wc conversion"

                            dt_PaymentHeader.Rows.Add(drPaymentHeader)
                        End If
                        'get adjustments
                        dr_TRALIN.RowFilter = " trl_trafk = " & drTRA("tra_pk")

                        ' The adjustment pass mirrors the payment pass but uses line types C, R
                        ' and W. It sums trl_amount with its sign kept, so the total is negative
                        ' when the linked lines are credits.
                        For Each drTRL_ADJ As DataRowView In dr_TRALIN
                            If drTRL_ADJ("trl_amount") > 0 And mobj_ConversionGateway.IFNull(drTRL_ADJ("trl_pk"), 0) > 0 Then

                                dr_TRALIN.RowFilter = " trl_trttypefk in ('C','R','W') and trl_trctrlfk1 = " & drTRL_ADJ("trl_pk")
                                For Each drTRALDS_ADJ As DataRowView In dr_TRALIN

                                    dr_TRA.RowFilter = " tra_trttypefk in ('C','R','W') and tra_pk = " & drTRALDS_ADJ("trl_trafk")
                                    For Each drTRA_ADJ As DataRowView In dr_TRA

                                        Dim dtmAdjDate As String = drTRA_ADJ("tra_effective").ToString

                                        If dtmAdjDate.ToString.ToUpper.Contains("T") Then
                                            dtmAdjDate = Left(dtmAdjDate, dtmAdjDate.ToString.ToUpper.IndexOf("T"))
                                        End If

                                        ' As with payments, the last adjustment date wins for
                                        ' dtmAdjEffective, while strAdjDates keeps every date.
                                        dtmAdjEffective = CDate(dtmAdjDate)

                                        mobj_Message.AddMessage("ADJ tra_effective " & drTRA_ADJ("tra_effective") & " converted " & dtmAdjDate, StatusMessage.MessageType.Message)

                                        strAdjDates = (strAdjDates & " " & dtmAdjEffective.ToShortDateString).Trim
                                    Next
                                    dblInvoiceAmtAdj = dblInvoiceAmtAdj + drTRALDS_ADJ("trl_amount")
                                Next
                            End If
                        Next

                        ' The third pass over the same invoice lines builds the line items. The
                        ' filter is reset because the adjustment pass left it on adjustment lines.
                        dr_TRALIN.RowFilter = " trl_trafk = " & drTRA("tra_pk")
                        Dim dblAmtToAdjust As Double = 0


                        For Each drTRL_INV As DataRowView In dr_TRALIN
                            ' This uses the same positive amount and key test as the two earlier
                            ' passes, so line items are built from the lines whose payments and
                            ' adjustments were totalled.
                            If drTRL_INV("trl_amount") > 0 And mobj_ConversionGateway.IFNull(drTRL_INV("trl_pk"), 0) > 0 Then

                                Dim drInvoiceLineItem As dsInvoiceLineItem.InvoiceLineItemRow = dt_InvoiceLineItem.NewInvoiceLineItemRow

                                drInvoiceLineItem.LineItemID = mint_LineItemID
                                drInvoiceLineItem.InvoiceNum = drInvoice.InvoiceNum

                                drInvoiceLineItem.ItemNum = mobj_ConversionGateway.IFNull(drTRL_INV("trl_itmfk"), 0)
                                mobj_Message.AddMessage("itmfk " & drTRL_INV("trl_itmfk").ToString & " mhst item " & mhst_RevItems((drInvoiceLineItem.ItemNum).ToString.Trim), StatusMessage.MessageType.Message)

                                ' A Hashtable returns Nothing for a missing key, so an unknown
                                ' item number becomes an empty name. The line then falls back to
                                ' mint_MiscRevItem, with a name that keeps the source item number.
                                If mhst_RevItems((drInvoiceLineItem.ItemNum).ToString.Trim) Is Nothing Then
                                    drInvoiceLineItem.Item = ""
                                Else
                                    drInvoiceLineItem.Item = mhst_RevItems((drInvoiceLineItem.ItemNum).ToString.Trim)
                                End If

                                If drInvoiceLineItem.Item = "" Then
                                    drInvoiceLineItem.ItemNum = mint_MiscRevItem
                                    drInvoiceLineItem.Item = "Converted From Membee Item " & drTRL_INV("trl_itmfk").ToString
                                End If

                                drInvoiceLineItem.UnitPrice = CDbl(drTRL_INV("trl_rate"))
                                drInvoiceLineItem.Quantity = CDbl(drTRL_INV("trl_quantity"))

                                Dim intDescr As String = ""
                                ' The description comes from the TRALDS row whose trd_pk equals
                                ' the line's trl_trdfk. If several rows match, the last one wins;
                                ' if none match, the description stays empty.
                                dr_TRALDS.RowFilter = " trd_pk = " & mobj_ConversionGateway.IFNull(drTRL_INV("trl_trdfk"), 0)

                                For Each drTRALDS_INV As DataRowView In dr_TRALDS

                                    intDescr = drTRALDS_INV("trd_description")
                                Next

                                drInvoiceLineItem.Descr = intDescr
                                drInvoiceLineItem.Amount = CDbl(drTRL_INV("trl_amount"))
                                ' dblAmtToAdjust holds the line's open amount, reduced first by
                                ' its share of payment and then by its adjustment.
                                dblAmtToAdjust = drInvoiceLineItem.Amount
                                drInvoiceLineItem.ApplyDate = drInvoice.InvoiceDate


                                ' The invoice date, as text, is passed as IFNull's fallback for a
                                ' missing begin date; the end date below works the same way.
                                Dim strFromDate As String = mobj_ConversionGateway.IFNull(drTRL_INV("trl_begin"), drInvoice.InvoiceDate.ToString())
                                If strFromDate.ToString.ToUpper.Contains("T") Then
                                    strFromDate = Left(strFromDate, strFromDate.ToString.ToUpper.IndexOf("T"))
                                Else
                                    strFromDate = strFromDate
                                End If
                                drInvoiceLineItem.ServicePeriod_StartPeriod = CDate(strFromDate)

                                Dim strToDate As String = mobj_ConversionGateway.IFNull(drTRL_INV("trl_end"), drInvoice.InvoiceDate.ToString)
                                If strToDate.ToString.ToUpper.Contains("T") Then
                                    strToDate = Left(strToDate, strToDate.ToString.ToUpper.IndexOf("T"))
                                Else
                                    strToDate = strToDate
                                End If
                                drInvoiceLineItem.ServicePeriod_EndPeriod = CDate(strToDate)

                                drInvoiceLineItem.DateCreated = Date.Now
                                drInvoiceLineItem.DateChanged = Date.Now
                                drInvoiceLineItem.ChangedBy = "wc conversion"
                                dt_InvoiceLineItem.Rows.Add(drInvoiceLineItem)

                                If dblInvoiceOrigDolPaid > 0 And dblAmtToAdjust > 0 Then
                                    'invoice line item payment table
                                    Dim drInvoicePayment As dsInvoicePayments.InvoicePaymentsRow = dt_InvoicePayment.NewInvoicePaymentsRow
                                    ' The line item id serves as both PaymentID and
                                    ' InvoiceLineItemID, so each line gets at most one payment
                                    ' row.
                                    drInvoicePayment.PaymentID = drInvoiceLineItem.LineItemID
                                    drInvoicePayment.PaymentDate = dtmPayEffective
                                    drInvoicePayment.ApplyDate = drInvoicePayment.PaymentDate
                                    drInvoicePayment.ProfileID = drInvoice.ProfileID
                                    drInvoicePayment.PaymentHeaderID = drInvoice.InvoiceNum
                                    drInvoicePayment.PaymentTypeID = intPayType
                                    drInvoicePayment.CheckNum = strPayRef

                                    drInvoicePayment.Notes = Left(strPayDates, dt_InvoicePayment.NotesColumn.MaxLength)

                                    If dblInvoiceOrigDolPaid > drInvoiceLineItem.Amount Then
                                        drInvoicePayment.Amount = drInvoiceLineItem.Amount
                                    Else
                                        drInvoicePayment.Amount = dblInvoiceOrigDolPaid
                                    End If
                                    dblInvoiceOrigDolPaid = dblInvoiceOrigDolPaid - drInvoicePayment.Amount
                                    dblInvoiceAmtPaid = dblInvoiceAmtPaid + drInvoicePayment.Amount
                                    dblAmtToAdjust = dblAmtToAdjust - drInvoicePayment.Amount

                                    ' The label follows the type id from the reference test; type
                                    ' 2 falls to Case Else and is labelled Check.
                                    Select Case drInvoicePayment.PaymentTypeID
                                        Case 1
                                            drInvoicePayment.PaymentType = "Cash"
                                        Case 3
                                            drInvoicePayment.PaymentType = "Credit Card"
                                        Case 5
                                            drInvoicePayment.PaymentType = "Trade-Out"
                                        Case Else
                                            drInvoicePayment.PaymentType = "Check"
                                    End Select

                                    drInvoicePayment.InvoiceLineItemID = drInvoiceLineItem.LineItemID
                                    drInvoicePayment.InvoiceNumber = drInvoice.InvoiceNum

                                    drInvoicePayment.Batch_Creation = "Conversion"
                                    drInvoicePayment.Batch_Posting = "Conversion"
                                    drInvoicePayment.ChangedBy = "wc conversion"
                                    drInvoicePayment.DateCreated = Date.Now
                                    drInvoicePayment.DateChanged = Date.Now
                                    dt_InvoicePayment.Rows.Add(drInvoicePayment)

                                End If

                                ' An adjustment is made only when the adjustment total is negative
                                ' and the line still has an open amount, and it is capped at that
                                ' open amount. For example, with 70 open, a total of -90 gives -70
                                ' and closes the line, while a total of -20 gives -20 and leaves
                                ' 50.
                                If dblInvoiceAmtAdj < 0 And dblAmtToAdjust > 0 Then
                                    'invoice line item adjustment
                                    Dim drAdjustment As dsAdjustments.AdjustmentsRow = dt_Adjustment.NewAdjustmentsRow

                                    drAdjustment.ProfileID = drInvoice.ProfileID

                                    drAdjustment.InvoiceLineItemID = drInvoiceLineItem.LineItemID
                                    drAdjustment.InvoiceNum = drInvoice.InvoiceNum

                                    drAdjustment.AdjustmentID = drInvoiceLineItem.LineItemID
                                    drAdjustment.AdjustmentDate = dtmAdjEffective
                                    drAdjustment.ApplyDate = drAdjustment.AdjustmentDate

                                    If -dblInvoiceAmtAdj > dblAmtToAdjust Then
                                        drAdjustment.AdjustmentAmount = -dblAmtToAdjust
                                    Else
                                        drAdjustment.AdjustmentAmount = dblInvoiceAmtAdj
                                    End If

                                    dblAmtToAdjust = dblAmtToAdjust + drAdjustment.AdjustmentAmount

                                    drAdjustment.AdjustmentTypeID = 4 'invoice line item adjustment
                                    drAdjustment.AdjustmentType = "Invoice Line Item Adjustment"

                                    ' ReferenceNum carries the adjustment dates, cut to the
                                    ' column's MaxLength.
                                    drAdjustment.ReferenceNum = Left("Membee Dates:  " & strAdjDates, dt_Adjustment.ReferenceNumColumn.MaxLength)

                                    drAdjustment.Descr = ""

                                    drAdjustment.DateCreated = Date.Now
                                    drAdjustment.DateChanged = Date.Now
                                    drAdjustment.ChangedBy = "wc conversion"
                                    drAdjustment.Batch_Creation = "Conversion"
                                    drAdjustment.Batch_Posting = "Conversion"

                                    If drAdjustment.InvoiceLineItemID > 0 Then
                                        dt_Adjustment.Rows.Add(drAdjustment)
                                    End If

                                End If

                                ' The id advances only for lines that became line items, keeping
                                ' ids consecutive across all invoices in the run.
                                mint_LineItemID = mint_LineItemID + 1

                            End If
                        Next
                        ' AmountPaid is the sum actually applied to lines, which can be less than
                        ' the header's Amount when the lines total less than the payments.
                        drInvoice.AmountPaid = dblInvoiceAmtPaid
                    End If
                Next
            Next

            ' Writes happen only here, after every profile, in this order: invoices, line items,
            ' per-line payments, payment headers, then adjustments; empty tables are skipped. An
            ' exception earlier in the method means nothing reaches the gateway.
            If dt_Invoice.Rows.Count > 0 Then
                mobj_ConversionGateway.PopulateInvoiceTable(dt_Invoice, False, True, Nothing)
            End If

            If dt_InvoiceLineItem.Rows.Count > 0 Then
                mobj_ConversionGateway.PopulateInvoiceLineItemTable(dt_InvoiceLineItem, False, True, Nothing)
            End If

            If dt_InvoicePayment.Rows.Count > 0 Then
                mobj_ConversionGateway.PopulateInvoicePaymentsTable(dt_InvoicePayment, False, True, Nothing)
            End If

            If dt_PaymentHeader.Rows.Count > 0 Then
                mobj_ConversionGateway.PopulatePaymentHeaderTable(dt_PaymentHeader, False, True, Nothing)
            End If

            If dt_Adjustment.Rows.Count > 0 Then
                mobj_ConversionGateway.PopulateAdjustmentsTable(dt_Adjustment, False, True, Nothing)
            End If

        Catch ex As Exception
            ' Rethrows with the innermost exception's full text, including its stack trace, as the
            ' new message.
            Throw New Exception(ex.GetBaseException().ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Loads organization profiles (orgind = 1, with profileid passing mstr_ProfileID_Filter)
    ''' through the shared destination adapter created by InitializeConversion. Fill adds to
    ''' whatever rows the table already holds.
    ''' </summary>
    Private Sub Fill_SourceTableProfiles()
        Dim l_objSourceConnectionObject As New SqlClient.SqlConnection(mstr_DestinationConnectionString)
        l_objSourceConnectionObject.Open()
        Dim l_objSourceDataAdapter As New SqlClient.SqlDataAdapter
        l_objSourceDataAdapter.SelectCommand = New SqlClient.SqlCommand
        l_objSourceDataAdapter.SelectCommand.Connection = l_objSourceConnectionObject
        mobj_DestinationDataAdapter.SelectCommand.CommandText = "select profileid, reportname from profile where orgind = 1 and profileid " & mstr_ProfileID_Filter
        mobj_DestinationDataAdapter.Fill(mobj_SourceTable_Profiles)
    End Sub

    ''' <summary>
    ''' Preloads marl_Invoices with an invoicenum-then-profileid key for every existing invoice,
    ''' skipping keys already present. This uses the same key form that AddTransactions builds from
    ''' tra_number and tra_orgfk.
    ''' </summary>
    Private Sub Fill_marl_Invoices()
        Dim l_objDataTable As New DataTable
        Dim l_objSourceConnectionObject As New SqlClient.SqlConnection(mstr_DestinationConnectionString)
        l_objSourceConnectionObject.Open()
        Dim l_objSourceDataAdapter As New SqlClient.SqlDataAdapter
        l_objSourceDataAdapter.SelectCommand = New SqlClient.SqlCommand
        l_objSourceDataAdapter.SelectCommand.Connection = l_objSourceConnectionObject
        mobj_DestinationDataAdapter.SelectCommand.CommandText = "select profileid, invoicenum from invoice"
        mobj_DestinationDataAdapter.Fill(l_objDataTable)

        For Each l_objDataRow As DataRow In l_objDataTable.Rows
            If Not marl_Invoices.Contains((l_objDataRow("invoicenum").ToString.Trim & l_objDataRow("profileid").ToString.Trim)) Then
                marl_Invoices.Add((l_objDataRow("invoicenum").ToString.Trim & l_objDataRow("profileid").ToString.Trim))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Loads revenue item names keyed by trimmed item number. Hashtable.Add throws an
    ''' ArgumentException on a duplicate itemnum, which stops the run before any transaction is
    ''' read.
    ''' </summary>
    Private Sub Fill_mhst_RevenueItems()
        Dim l_objDataTable As New DataTable
        Dim l_objSourceConnectionObject As New SqlClient.SqlConnection(mstr_DestinationConnectionString)
        l_objSourceConnectionObject.Open()
        Dim l_objSourceDataAdapter As New SqlClient.SqlDataAdapter
        l_objSourceDataAdapter.SelectCommand = New SqlClient.SqlCommand
        l_objSourceDataAdapter.SelectCommand.Connection = l_objSourceConnectionObject
        mobj_DestinationDataAdapter.SelectCommand.CommandText = "select itemnum, itemname from revenueitems"
        mobj_DestinationDataAdapter.Fill(l_objDataTable)

        For Each l_objDataRow As DataRow In l_objDataTable.Rows
            mhst_RevItems.Add(l_objDataRow("itemnum").ToString.Trim, l_objDataRow("itemname").ToString.Trim)
        Next
    End Sub

End Class
