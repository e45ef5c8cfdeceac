' Migrates financial data from XML export files into a SQL Server database, staging rows in typed
' DataTables and handing them to a Belbenix_Conversion gateway for writing. The caller sets both
' connection strings, then calls InitializeConversion and SetStatusMessage, and only then
' RunConversion, because the gateway, the shared destination adapter and the message sink are all
' created or assigned in those calls. RunConversion first builds the revenue item table that later
' name lookups read, then reads profiles flagged orgind = 1 from the destination. It then
' optionally builds billing schedules, deletes billings whose profile is missing and activates the
' latest billing per profile and item. Last, it rebuilds invoices, line items, payments, payment
' headers and adjustments from the transaction files. The private configuration fields steer each
' phase and have no setters in this class.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Data.OleDb

Public Class _Conv_Membee_Financials_TRCTRLFK
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' Chains to the parameterless constructor so InitializeComponent runs before the component
        ' registers itself with the supplied container.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose call releases the designer container; a finalizer-driven call
        ' skips straight to the base class.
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
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region

#Region "Configuration Variables"

    ''' <summary>
    ''' Configuration switches and filter fragments. The string fragments are pasted verbatim after
    ''' a column name in DataView RowFilter or SQL text, so each must begin with a comparison
    ''' operator and a valid operand.
    ''' </summary>
    Private mbol_ConvertBillings As Boolean = True
    Private mbol_ConvertTransactions As Boolean = True
    Private mbol_UseAll_IMITM As Boolean = False
    ''' <summary>
    ''' Set by AddRevenueItem to the item number of the added miscellaneous item; AddTransactions
    ''' assigns it to line items whose source item has no name in the revenue item table.
    ''' </summary>
    Private mint_MiscRevItem = 0
    ''' <summary>
    ''' Appended to the profile query after "profileid", so the default keeps only profiles with a
    ''' positive id.
    ''' </summary>
    Private mstr_ProfileID_Filter = "> 0"
    ''' <summary>
    ''' When True, AddBilling takes the billing anchor month from the member's join activity instead
    ''' of the next-bill date, and RunConversion loads the join dates first.
    ''' </summary>
    Private mbol_UseJoinDate As Boolean = False
    Private mbol_UseMembeeInvoiceNumber As Boolean = False
    ''' <summary>
    ''' Comma-separated source item keys inserted into an "in (...)" RowFilter; only billing lines
    ''' whose bil_itmfk appears here become billing rows.
    ''' </summary>
    Private mstr_BillingItemNums As String = "771,772,773,774,775,776,777,778,779,1065,1302,1616,2568,2658,2805"
    ''' <summary>
    ''' DataView expression fragment with a #date# literal, applied to bin_nextbill so only
    ''' next-bill rows after that cutoff are converted.
    ''' </summary>
    Private mstr_BIN_NEXTBILL_Filter As String = "> #12/31/2004#"
    ''' <summary>
    ''' Same kind of date fragment, applied to tra_effective when choosing which invoice
    ''' transactions to convert.
    ''' </summary>
    Private mstr_TRA_EFFECTIVE_Filter As String = "> #12/31/1999#"

#End Region

#Region "Class Variables"

    ''' <summary>
    ''' Writer for the destination tables; it is created in InitializeConversion from the
    ''' destination connection string.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""
    ''' <summary>
    ''' The OleDb source connection and adapter are declared but the source is read as XML files,
    ''' not through these objects.
    ''' </summary>
    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter
    ''' <summary>
    ''' Shared destination adapter: the profile, join date and billing queries all overwrite its
    ''' SelectCommand.CommandText before each Fill, so those calls must not overlap.
    ''' </summary>
    Private mobj_DestinationConnectionObject As SqlConnection
    Private mobj_DestinationDataAdapter As SqlDataAdapter
    ''' <summary>
    ''' Filled once by FillSourceTableProfiles; each row's profileid drives one pass of the invoice
    ''' loop in AddTransactions.
    ''' </summary>
    Private mobj_SourceTable_Profiles As New DataTable
    ''' <summary>
    ''' Rows of profileid and activitydate, searched linearly by GetJoinDate.
    ''' </summary>
    Private mobj_SourceTable_JoinDates As New DataTable
    ''' <summary>
    ''' Holds every revenue item written by AddRevenueItem, and stays in memory as the lookup source
    ''' for GetRevenueItem, so it must be filled before billings or transactions are converted.
    ''' </summary>
    Private mobj_DestTable_RevenueItems As New DsRevenueItems.RevenueItemsDataTable
    ''' <summary>
    ''' Receives every progress line; it is null until SetStatusMessage is called, and RunConversion
    ''' uses it on its first line.
    ''' </summary>
    Private mobj_Message As StatusMessage

#End Region

#Region "Class Properties"

    ''' <summary>
    ''' Used as a folder path rather than a database connection: each reader appends a backslash and
    ''' an XML file name to it.
    ''' </summary>
    Public Property SourceConnectionString() As String
        Set(ByVal Value As String)
            ' No validation here; an empty or wrong value only surfaces when ReadXml fails during
            ' conversion.
            mstr_SourceConnectionString = Value
        End Set
        Get
            Return mstr_SourceConnectionString
        End Get
    End Property

    ''' <summary>
    ''' Connection string for the SQL Server target, used by the gateway, the shared adapter and
    ''' every ad hoc connection in the update and delete steps.
    ''' </summary>
    Public Property DestinationConnectionString() As String
        Set(ByVal Value As String)
            mstr_DestinationConnectionString = Value
        End Set
        Get
            Return mstr_DestinationConnectionString
        End Get
    End Property

#End Region

#Region "Class Methods"

    ''' <summary>
    ''' Must run after DestinationConnectionString is set and before RunConversion; it builds the
    ''' shared adapter with no command text, which later methods fill in.
    ''' </summary>
    Public Sub InitializeConversion()

        Try

            mobj_DestinationConnectionObject = New SqlConnection(mstr_DestinationConnectionString)
            mobj_DestinationDataAdapter = New SqlDataAdapter
            mobj_DestinationDataAdapter.SelectCommand = New SqlCommand
            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
            ' A 360-second timeout, since the billing activation query runs a correlated subquery
            ' per row.
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360
            ' The gateway is bound to the connection string value current at this moment; changing
            ' the property later does not rebind it.
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch ex As Exception

            ' Rethrows the caught exception unchanged in type, so a bad connection string reaches
            ' the caller directly.
            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Must be called before RunConversion, since every phase writes progress through this object.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)

        mobj_Message = StatusMessage

    End Sub

    ''' <summary>
    ''' The order of steps matters: revenue items come first because GetRevenueItem and
    ''' mint_MiscRevItem depend on them, and profiles must be loaded before AddTransactions iterates
    ''' them. Each failing phase throws, so later phases do not run.
    ''' </summary>
    Public Sub RunConversion()

        Dim strCaption As String

        'Set Conversion Caption for Message To Caller
        strCaption = "Conversion Started:  " & DateTime.Now.ToString.Trim & " PID:  " & Process.GetCurrentProcess.Id
        ' The process id in the start message lets a log reader match a run to its process.
        mobj_Message.AddMessage(strCaption, StatusMessage.MessageType.Message)

        'Add Revenue Items
        AddRevenueItem()

        'Get Prelimimary Data
        FillSourceTableProfiles()

        'Add Billing Records
        If mbol_ConvertBillings Then

            ' Join dates must be loaded before AddBilling, because GetJoinDate only searches the
            ' in-memory table and returns the default date when it is empty.
            If mbol_UseJoinDate Then FillSourceTableJoinDates()

            ' DeleteBillingsWithoutProfile and SetActiveBillingRecords then work on the database,
            ' so they act on whatever AddBilling's gateway call has written.
            AddBilling()

            'Delete Billings with No Profile Record   
            DeleteBillingsWithoutProfile()

            'Update Active Billing Records    
            SetActiveBillingRecords()

            'Set Conversion Caption for Message To Caller
            mobj_Message.AddMessage("Revenue Items and Billing Records Completed:  " & DateTime.Now.ToString.Trim, StatusMessage.MessageType.Message)

        End If

        'Add Transactions
        If mbol_ConvertTransactions Then AddTransactions()

        'Set Conversion Caption for Message To Caller
        strCaption = "Conversion Completed:  " & DateTime.Now.ToString.Trim
        mobj_Message.AddMessage(strCaption, StatusMessage.MessageType.Message)

    End Sub

    ''' <summary>
    ''' Builds invoices from type 'A' transactions for each loaded profile, one invoice line per
    ''' positive source line. For each line it then collects payment lines ('P') that point back at
    ''' it through trl_trctrlfk1, and negative lines whose parent transaction is type C, W or R as
    ''' adjustments. Every row is staged in memory and written in five gateway calls at the end.
    ''' </summary>
    Private Sub AddTransactions()

        Dim objTraTable As New DataSet
        Dim objTraLinTable As New DataSet
        Dim objTraLdsTable As New DataSet
        Dim objInvoiceTable As New dsInvoice.InvoiceDataTable
        Dim objILITable As New dsInvoiceLineItem.InvoiceLineItemDataTable
        Dim objPHTable As New dsPaymentHeader.PaymentHeaderDataTable
        Dim objIPTable As New dsInvoicePayments.InvoicePaymentsDataTable
        Dim objAdjTable As New dsAdjustments.AdjustmentsDataTable
        ' Invoice numbers and payment header ids are generated here, starting at 1 and counting up
        ' for each row created in this run, not taken from the source.
        Dim intInvoiceNum As Integer = 1
        Dim intPaymentHeaderID As Integer = 1
        Dim intProfilesInNewOrder As Integer = mobj_SourceTable_Profiles.Rows.Count

        Dim objTraTableView, objTraLinTableView, objTraLdsTableView As DataView

        Dim objProfileTables As DataTable
        Dim objInvoiceRow As dsInvoice.InvoiceRow
        Dim objDestRow As DataRow
        Dim dtePaymentDate, dteServiceDate, dteCurrentDate, dteLineItemDate, dteDueDate As DateTime
        Dim sngAmountPaid As Double
        Dim strTraMemoLine, strLIDescr As String
        Dim rowILIView, rowTraView, rowItemView, rowTRLView, rowTraLdsView, rowPHTraView, rowAdjTraView As DataRowView
        Dim objITILine As dsInvoiceLineItem.InvoiceLineItemRow
        Dim strLIServicePeriodStart, strLIServicePeriodEnd, strLINote, strLIDate, strDueDate As String

        Dim strPayDate As String
        Dim dblAmount As Double
        Dim objPH As dsPaymentHeader.PaymentHeaderRow
        Dim strCheckNum As String
        Dim intCR_TRTPK As Object
        Dim rowIPView As DataRowView
        Dim objIPLine As dsInvoicePayments.InvoicePaymentsRow

        Dim strAdjDate As String
        Dim objAdj As dsAdjustments.AdjustmentsRow
        Dim rowADJView As DataRowView
        Dim strADJect As String

        Try

            'IMTRA    
            objTraTable.ReadXml(mstr_SourceConnectionString & "\imtra.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("TRA", StatusMessage.MessageType.Message)
            objTraTableView = objTraTable.Tables(0).DefaultView

            'IMTRALIN
            objTraLinTable.ReadXml(mstr_SourceConnectionString & "\imtralin.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("TRALIN", StatusMessage.MessageType.Message)
            objTraLinTableView = objTraLinTable.Tables(0).DefaultView

            'IMTRALDS
            objTraLdsTable.ReadXml(mstr_SourceConnectionString & "\imtralds.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("TRALDS", StatusMessage.MessageType.Message)
            objTraLdsTableView = objTraLdsTable.Tables(0).DefaultView

            For Each rowProfile As DataRow In mobj_SourceTable_Profiles.Rows
                ' Per profile, selects posted charge transactions (type 'A', positive tra_number)
                ' whose effective date passes the configured cutoff.
                objTraTableView.RowFilter = " tra_trttypefk = 'A' and tra_orgfk = " & rowProfile("profileid") & " and tra_number > 0 and tra_effective " & mstr_TRA_EFFECTIVE_Filter
                For Each rowTraView In objTraTableView
                    ' Only positive-amount transactions with a positive tra_pk become invoices;
                    ' others are skipped with no message.
                    If rowTraView("tra_amount") > 0 And mobj_ConversionGateway.IFNull(rowTraView("tra_pk"), 0) > 0 Then

                        mobj_Message.AddMessage("INV orgfk " & rowTraView("tra_orgfk") & " tra_pk " & rowTraView("tra_pk"), StatusMessage.MessageType.Message)

                        objInvoiceRow = objInvoiceTable.NewInvoiceRow
                        sngAmountPaid = 0
                        objInvoiceRow.InvoiceNum = intInvoiceNum
                        ' Keeps the source transaction number and key in the reference so a
                        ' converted invoice can be traced back to its source row.
                        objInvoiceRow.ReferenceNum = "Membee tra_number " & mobj_ConversionGateway.IFNull(rowTraView("tra_number"), 0) & " tra_pk " & rowTraView("tra_pk")


                        ' Strips any time part from an ISO-style timestamp before CDate: a value
                        ' of the form yyyy-MM-ddThh:mm:ss keeps only the text before the first T.
                        strLIDate = rowTraView("tra_effective").ToString.Trim
                        If strLIDate.ToString.ToUpper.Contains("T") Then
                            strLIDate = Microsoft.VisualBasic.Left(strLIDate, strLIDate.ToString.ToUpper.IndexOf("T"))
                        End If

                        strDueDate = rowTraView("tra_due").ToString.Trim
                        If strDueDate.ToString.ToUpper.Contains("T") Then
                            strDueDate = Microsoft.VisualBasic.Left(strDueDate, strDueDate.ToString.ToUpper.IndexOf("T"))
                        End If

                        ' CDate throws on an empty or unparsable string; the exception is wrapped
                        ' at the method's end and stops the whole transaction phase.
                        objInvoiceRow.InvoiceDate = CDate(strLIDate)
                        objInvoiceRow.ProfileID = rowProfile("profileid")
                        objInvoiceRow.DateDue = CDate(strDueDate)
                        objInvoiceRow.TotalCost = rowTraView("tra_amount")
                        objInvoiceRow.Memo = ""
                        objInvoiceRow.Attention = ""
                        objInvoiceRow.BillToName = ""
                        objInvoiceRow.Batch_Creation = "Conversion"
                        objInvoiceRow.Batch_Posting = "Conversion"

                        'Add Default Fields For New Record
                        objInvoiceRow.DiscountAmount = 0
                        ' Each row stamps its own DateTime.Now, so creation times differ slightly
                        ' across the rows of one run.
                        objInvoiceRow.DateCreated = DateTime.Now
                        objInvoiceRow.DateChanged = DateTime.Now
                        objInvoiceRow.ChangedBy = "wc conversion"

                        'Add Row
                        objInvoiceTable.Rows.Add(objInvoiceRow)
                        ' Source lines belong to the invoice when trl_trafk equals the
                        ' transaction's tra_pk.
                        objTraLinTableView.RowFilter = " trl_trafk = " & rowTraView("tra_pk")

                        For Each rowILIView In objTraLinTableView

                            ' Only positive lines with a positive key become invoice line items;
                            ' negative lines are handled as payments or adjustments below.
                            If rowILIView("trl_amount") > 0 And mobj_ConversionGateway.IFNull(rowILIView("trl_pk"), 0) > 0 Then
                                mobj_Message.AddMessage("LI trl_pk " & rowILIView("trl_pk"), StatusMessage.MessageType.Message)
                                objITILine = objILITable.NewInvoiceLineItemRow
                                ' The source line key is reused as LineItemID, which lets the
                                ' later filters on trl_trctrlfk1 find the payments and adjustments
                                ' applied to this line.
                                objITILine.LineItemID = rowILIView("trl_pk")
                                objITILine.InvoiceNum = objInvoiceRow.InvoiceNum
                                objITILine.ItemNum = mobj_ConversionGateway.IFNull(rowILIView("trl_itmfk"), 0)
                                ' GetRevenueItem returns an empty string when the item number is
                                ' not in the revenue item table, which triggers the fallback
                                ' below.
                                objITILine.Item = GetRevenueItem(objITILine.ItemNum)

                                'In case this item is no longer in use in Membee it may not have an active short description
                                '  If this is the case set the Line Item to the New Conversion Item
                                If objITILine.Item = "" Then
                                    ' Falls back to the miscellaneous item that AddRevenueItem
                                    ' appended, keeping the source item key in the item text.
                                    objITILine.ItemNum = mint_MiscRevItem
                                    objITILine.Item = "Converted From Membee Item " & rowILIView("trl_itmfk").ToString
                                End If

                                objITILine.UnitPrice = rowILIView("trl_rate")
                                objITILine.Quantity = rowILIView("trl_quantity")

                                '****** Membee Detail Code Line Description Conversion ******
                                strLINote = ""
                                ' Looks up the line's detail description row; if several rows
                                ' match, the last one read wins, and with none the description
                                ' stays empty.
                                objTraLdsTableView.RowFilter = " trd_pk = " & mobj_ConversionGateway.IFNull(rowILIView("trl_trdfk"), 0)
                                For Each objTraLdsRowView As DataRowView In objTraLdsTableView
                                    strLINote = objTraLdsRowView("trd_description")
                                Next
                                objITILine.Descr = strLINote
                                objITILine.Amount = rowILIView("trl_amount")
                                objITILine.ApplyDate = objInvoiceRow.InvoiceDate

                                ' With no trl_begin value, the invoice date is used as the service
                                ' start; the T-stripping below handles the timestamp form of the
                                ' source value.
                                strLIServicePeriodStart = mobj_ConversionGateway.IFNull(rowILIView("trl_begin"), objInvoiceRow.InvoiceDate.ToString)
                                If strLIServicePeriodStart.ToString.ToUpper.Contains("T") Then
                                    strLIServicePeriodStart = Microsoft.VisualBasic.Left(strLIServicePeriodStart, strLIServicePeriodStart.ToString.ToUpper.IndexOf("T"))
                                Else
                                    strLIServicePeriodStart = strLIServicePeriodStart
                                End If
                                objITILine.ServicePeriod_StartPeriod = CDate(strLIServicePeriodStart)
                                ' The service end follows the same rule, defaulting to the invoice
                                ' date when trl_end is null.
                                strLIServicePeriodEnd = mobj_ConversionGateway.IFNull(rowILIView("trl_end"), objInvoiceRow.InvoiceDate.ToString)

                                If strLIServicePeriodEnd.ToString.ToUpper.Contains("T") Then
                                    strLIServicePeriodEnd = Microsoft.VisualBasic.Left(strLIServicePeriodEnd, strLIServicePeriodEnd.ToString.ToUpper.IndexOf("T"))
                                Else
                                    strLIServicePeriodEnd = strLIServicePeriodEnd
                                End If
                                objITILine.ServicePeriod_EndPeriod = CDate(strLIServicePeriodEnd)
                                objITILine.DateCreated = DateTime.Now
                                objITILine.DateChanged = DateTime.Now
                                objITILine.ChangedBy = "wc conversion"
                                objILITable.Rows.Add(objITILine)

                                'Add Payments Applied To This Line Item
                                objTraLinTableView.RowFilter = " trl_trttypefk = 'P' and trl_trctrlfk1 = " & objITILine.LineItemID
                                For Each rowIPView In objTraLinTableView
                                    ' Payments are stored as negative amounts in the source, so
                                    ' only negative lines with a positive key are taken.
                                    If rowIPView("trl_amount") < 0 And mobj_ConversionGateway.IFNull(rowIPView("trl_pk"), 0) > 0 Then
                                        mobj_Message.AddMessage("InvPay trl_pk " & rowIPView("trl_pk"), StatusMessage.MessageType.Message)
                                        objIPLine = objIPTable.NewInvoicePaymentsRow
                                        ' Finds the parent payment transaction of the payment
                                        ' line; a header row is created for each match, so one
                                        ' source payment applied to two line items yields two
                                        ' headers.
                                        objTraTableView.RowFilter = " tra_trttypefk = 'P' and tra_pk = " & rowIPView("trl_trafk")
                                        For Each rowPHTraView In objTraTableView
                                            mobj_Message.AddMessage("PH orgfk " & rowPHTraView("tra_orgfk") & " tra_pk " & rowPHTraView("tra_pk"), StatusMessage.MessageType.Message)
                                            objPH = objPHTable.NewPaymentHeaderRow
                                            ' An empty effective date becomes the fixed default
                                            ' date so CDate does not fail.
                                            strPayDate = IIf(rowPHTraView("tra_effective").ToString <> "", rowPHTraView("tra_effective").ToString, "1/1/1900")
                                            If strPayDate.ToString.ToUpper.Contains("T") Then
                                                strPayDate = Left(strPayDate, strPayDate.ToString.ToUpper.IndexOf("T"))
                                            End If
                                            objPH.PaymentHeaderID = intPaymentHeaderID
                                            objPH.PaymentDate = CDate(strPayDate)
                                            objPH.ApplyDate = objPH.PaymentDate
                                            objPH.ProfileID = mobj_ConversionGateway.IFNull(rowPHTraView("tra_orgfk"), 0)
                                            ' The source amount is negative, so it is negated to
                                            ' give a positive header amount.
                                            objPH.Amount = -rowPHTraView("tra_amount")
                                            intCR_TRTPK = mobj_ConversionGateway.IFNull(rowPHTraView("tra_trtitmfk"), 0)
                                            ' Maps the source tra_trtitmfk value onto the
                                            ' destination payment type id: 3 gives 1, 1174 gives
                                            ' 3, 2233 gives 5, and every other value gives 2. The
                                            ' Select Case further down labels 1 as Cash, 3 as
                                            ' Credit Card, 5 as On-Line Payment and anything else
                                            ' as Check.
                                            If intCR_TRTPK = 3 Then
                                                objPH.PaymentTypeID = 1
                                            ElseIf intCR_TRTPK = 1174 Then
                                                objPH.PaymentTypeID = 3
                                            ElseIf intCR_TRTPK = 2233 Then
                                                objPH.PaymentTypeID = 5
                                            Else
                                                objPH.PaymentTypeID = 2
                                            End If
                                            objPH.Refno = "Membee Pay Ref:  " & mobj_ConversionGateway.IFNull(rowPHTraView("tra_reference"), "")
                                            objPH.Batch_Creation = "Conversion"
                                            objPH.Batch_Posting = "Conversion"

                                            'Add Default Fields for New Record
                                            objPH.DateCreated = DateTime.Now
                                            objPH.DateChanged = DateTime.Now
                                            objPH.ChangedBy = "wc conversion"
                                            objPHTable.Rows.Add(objPH)
                                            ' Advances the counter only after the header is added,
                                            ' so ids stay consecutive.
                                            intPaymentHeaderID += 1

                                            ' The invoice payment copies the header's id, date,
                                            ' type and reference; when no parent transaction
                                            ' matched, these fields stay unset on the row.
                                            objIPLine.PaymentHeaderID = objPH.PaymentHeaderID
                                            objIPLine.PaymentDate = objPH.PaymentDate
                                            objIPLine.PaymentTypeID = objPH.PaymentTypeID
                                            objIPLine.Refno = objPH.Refno
                                        Next 'Payment Transactions
                                        objIPLine.PaymentID = rowIPView("trl_pk")
                                        objIPLine.ApplyDate = objIPLine.PaymentDate
                                        objIPLine.ProfileID = objInvoiceRow.ProfileID
                                        ' Caps the applied amount at the line item amount. For a
                                        ' line of 50, a payment line of -80 applies 50, while a
                                        ' payment line of -30 applies 30.
                                        If -rowIPView("trl_amount") > objITILine.Amount Then
                                            objIPLine.Amount = objITILine.Amount
                                        Else
                                            objIPLine.Amount = -rowIPView("trl_amount")
                                        End If

                                        ' Builds the invoice's AmountPaid from the applied amounts
                                        ' of every payment line on every line item.
                                        sngAmountPaid += objIPLine.Amount

                                        Select Case objIPLine.PaymentTypeID
                                            Case 1 'Cash
                                                objIPLine.PaymentType = "Cash"
                                            Case 3 'CR
                                                objIPLine.PaymentType = "Credit Card"
                                            Case 5 'On-Line Payment
                                                objIPLine.PaymentType = "On-Line Payment"
                                            Case Else
                                                objIPLine.PaymentType = "Check"
                                        End Select
                                        objIPLine.InvoiceLineItemID = mobj_ConversionGateway.IFNull(rowIPView("trl_trctrlfk1"), 0)
                                        objIPLine.InvoiceNumber = objInvoiceRow.InvoiceNum
                                        objIPLine.Batch_Creation = "Conversion"
                                        objIPLine.Batch_Posting = "Conversion"

                                        'Add Default Fields for New Record
                                        objIPLine.ChangedBy = "wc conversion"
                                        objIPLine.DateCreated = DateTime.Now
                                        objIPLine.DateChanged = DateTime.Now
                                        ' The row is added only when it references a line item,
                                        ' which the trl_trctrlfk1 filter above makes positive.
                                        If objIPLine.InvoiceLineItemID > 0 Then objIPTable.Rows.Add(objIPLine)

                                    End If
                                Next 'Payment Lines

                                ' Scans every source line pointing at this line item; negative
                                ' lines whose parent transaction is type C, W or R become
                                ' adjustments.
                                objTraLinTableView.RowFilter = " trl_trctrlfk1 = " & objITILine.LineItemID
                                For Each rowTRLView In objTraLinTableView
                                    If rowTRLView("trl_amount") < 0 Then
                                        objTraTableView.RowFilter = " tra_trttypefk in ('C','W','R') and tra_pk = " & rowTRLView("trl_trafk")
                                        For Each rowAdjTraView In objTraTableView
                                            If rowAdjTraView("tra_amount") < 0 And mobj_ConversionGateway.IFNull(rowAdjTraView("tra_pk"), objTraTable) > 0 Then
                                                mobj_Message.AddMessage("ADJ orgfk " & rowAdjTraView("tra_orgfk") & " tra_pk " & rowAdjTraView("tra_pk"), StatusMessage.MessageType.Message)
                                                objAdj = objAdjTable.NewAdjustmentsRow
                                                strAdjDate = rowAdjTraView("tra_effective").ToString
                                                If strAdjDate.ToString.ToUpper.Contains("T") Then
                                                    strAdjDate = Microsoft.VisualBasic.Left(strAdjDate, strAdjDate.ToString.ToUpper.IndexOf("T"))
                                                End If
                                                objAdj.ProfileID = rowAdjTraView("tra_orgfk")
                                                objAdj.InvoiceLineItemID = mobj_ConversionGateway.IFNull(rowTRLView("trl_trctrlfk1"), 0)
                                                objAdj.InvoiceNum = objInvoiceRow.InvoiceNum
                                                objAdj.AdjustmentID = rowTRLView("trl_pk")
                                                objAdj.AdjustmentDate = CDate(strAdjDate)
                                                objAdj.ApplyDate = objAdj.AdjustmentDate
                                                ' Unlike payments, the adjustment keeps the source
                                                ' sign, so adjustment amounts are negative.
                                                objAdj.AdjustmentAmount = rowTRLView("trl_amount")
                                                ' The adjustment type is fixed to id 4 with its
                                                ' matching label for every converted adjustment.
                                                objAdj.AdjustmentTypeID = 4
                                                objAdj.AdjustmentType = "Invoice Line Item Adjustment"
                                                objAdj.ReferenceNum = "Membee Ref:  " & rowAdjTraView("tra_reference")
                                                objTraLdsTableView.RowFilter = " trd_pk = " & mobj_ConversionGateway.IFNull(rowTRLView("trl_trdfk"), 0)
                                                For Each objTraLdsRowView As DataRowView In objTraLdsTableView
                                                    ' strLINote is not reset before this loop, so
                                                    ' without a matching detail row the adjustment takes
                                                    ' the text left over from the line item description.
                                                    strLINote = "Write off " & objTraLdsRowView("trd_description")
                                                Next
                                                objAdj.Descr = strLINote
                                                objAdj.DateCreated = DateTime.Now
                                                objAdj.DateChanged = DateTime.Now
                                                objAdj.ChangedBy = "wc conversion"
                                                objAdj.Batch_Creation = "Conversion"
                                                objAdj.Batch_Posting = "Conversion"
                                                If objAdj.InvoiceLineItemID > 0 Then objAdjTable.Rows.Add(objAdj)
                                            End If

                                        Next 'Adjustment Transactions
                                    End If

                                Next ' Lines against base line item (adj/reversal)

                            End If

                        Next 'Invoice Lines

                        ' The counter advances only for transactions that became invoices, so
                        ' invoice numbers have no gaps.
                        intInvoiceNum += 1
                        objInvoiceRow.AmountPaid = sngAmountPaid

                    End If

                Next 'Invoice Transactions

            Next 'RowProfile of Members

            ' The five tables are written in this order, and an empty table is not passed to the
            ' gateway at all.
            If objInvoiceTable.Rows.Count > 0 Then mobj_ConversionGateway.PopulateInvoiceTable(objInvoiceTable, True, True, Nothing)
            If objILITable.Rows.Count > 0 Then mobj_ConversionGateway.PopulateInvoiceLineItemTable(objILITable, True, True, Nothing)
            If objIPTable.Rows.Count > 0 Then mobj_ConversionGateway.PopulateInvoicePaymentsTable(objIPTable, True, True, Nothing)
            If objPHTable.Rows.Count > 0 Then mobj_ConversionGateway.PopulatePaymentHeaderTable(objPHTable, True, True, Nothing)
            If objAdjTable.Rows.Count > 0 Then mobj_ConversionGateway.PopulateAdjustmentsTable(objAdjTable, True, True, Nothing)


        Catch ex As Exception
            ' Rewraps the innermost exception's full text, including its stack trace, as the
            ' message of a new exception, so callers see the root cause rather than the wrapper.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Builds billing schedule rows from the billing groups (BIG), next-bill entries (BIN), billing
    ''' headers (BIH) and billing lines (BIL). For each active group under 'MMORG' and each active
    ''' next-bill entry past the cutoff, every billing line with a listed item key becomes one
    ''' inactive billing row. SetActiveBillingRecords later activates the latest row per profile and
    ''' item.
    ''' </summary>
    Private Sub AddBilling()

        Try
            ' All four names share the New DataSet initializer, so each gets its own instance.
            Dim dtsBIG, objBINNextBillTable, objBILLineItemTable, objBIHHeaderTable As New DataSet

            dtsBIG.ReadXml(mstr_SourceConnectionString & "\imbilgrp.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("BIG", StatusMessage.MessageType.Message)

            objBINNextBillTable.ReadXml(mstr_SourceConnectionString & "\imbilnxt.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("BIN", StatusMessage.MessageType.Message)

            objBILLineItemTable.ReadXml(mstr_SourceConnectionString & "\imbillin.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("BIL", StatusMessage.MessageType.Message)

            objBIHHeaderTable.ReadXml(mstr_SourceConnectionString & "\imbilhed.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("BIH", StatusMessage.MessageType.Message)

            Dim objBillingTable As New dsBilling.BillingDataTable
            Dim objBIGTableView As DataView

            'Index for Base Keys
            objBIGTableView = dtsBIG.Tables(0).DefaultView
            ' Only active groups whose big_parid is 'MMORG' are converted; big_orgfk on each group
            ' supplies the profile id.
            objBIGTableView.RowFilter = " big_active = 'Y' and big_parid = 'MMORG'"

            'BIG
            For Each objBIGTableViewRow As DataRowView In objBIGTableView
                'BIN 
                Dim dteBinBillThrough As DateTime = CDate("1/1/1900")
                ' Declared per group, not per next-bill entry, so a bih_end value found for one
                ' entry carries over to the group's next entry when that entry's header gives
                ' none.
                Dim dteBinMaxThrough As DateTime = CDate("1/1/1900")
                Dim intBIHHeaderId As Integer = 0
                Dim intProfileID As Integer = CInt(objBIGTableViewRow("big_orgfk"))
                Dim dteJoinDate As DateTime = CDate("1/1/1900")

                ' GetJoinDate returns the default date when no join activity exists, which gives
                ' an anchor month of 1.
                If mbol_UseJoinDate Then dteJoinDate = GetJoinDate(CInt(intProfileID))
                Dim objBINTableView As DataView
                objBINTableView = objBINNextBillTable.Tables(0).DefaultView
                ' Next-bill rows for this group that are active and whose bin_nextbill passes the
                ' configured cutoff.
                objBINTableView.RowFilter = " bin_active = 'Y' and bin_bigfk = " & objBIGTableViewRow("big_pk") & " and bin_nextbill " & mstr_BIN_NEXTBILL_Filter

                For Each objBINTableViewRow As DataRowView In objBINTableView

                    Dim intBIHCycleID As Integer
                    intBIHCycleID = 0
                    dteBinBillThrough = objBINTableViewRow("bin_nextbill")
                    intBIHHeaderId = CInt(objBINTableViewRow("bin_bihfk"))

                    'BIH
                    Dim objBIHTableView As DataView
                    objBIHTableView = objBIHHeaderTable.Tables(0).DefaultView
                    ' The header supplies the billing cycle id and end date; if several header
                    ' rows match, the last one read wins.
                    objBIHTableView.RowFilter = " bih_pk = " & intBIHHeaderId

                    For Each objBIHTableViewRow As DataRowView In objBIHTableView
                        intBIHCycleID = objBIHTableViewRow("bih_bicfk")
                        ' A null bih_end keeps the previous value, which starts as the default
                        ' date.
                        dteBinMaxThrough = mobj_ConversionGateway.IFNull(objBIHTableViewRow("bih_end"), dteBinMaxThrough)
                    Next

                    'BIL
                    Dim objBILTableView As DataView
                    objBILTableView = objBILLineItemTable.Tables(0).DefaultView
                    ' Only billing lines for listed item keys under this header are converted.
                    objBILTableView.RowFilter = " bil_itmfk in (" & mstr_BillingItemNums & ") and bil_bihfk = " & intBIHHeaderId

                    For Each objBILtableviewRow As DataRowView In objBILTableView

                        mobj_Message.AddMessage("ID = " & intProfileID.ToString.Trim & " bihfk " & intBIHHeaderId.ToString.Trim & " itmfk = " & objBILtableviewRow("bil_itmfk").ToString.Trim, StatusMessage.MessageType.Message)

                        Dim objBillingRow As dsBilling.BillingRow
                        objBillingRow = objBillingTable.NewBillingRow
                        objBillingRow.ProfileID = intProfileID
                        If mbol_UseJoinDate Then
                            objBillingRow.AnchorMonth = dteJoinDate.Month
                        Else
                            ' Without join dates, the anchor month comes from the next-bill date;
                            ' the anchor day is always 1.
                            objBillingRow.AnchorMonth = dteBinBillThrough.Month
                        End If
                        objBillingRow.AnchorDay = 1
                        ' The starting year is the year the conversion runs, not a year taken from
                        ' the source data.
                        objBillingRow.StartingYear = DateTime.Now.Year
                        objBillingRow.ItemNum = CInt(objBILtableviewRow("bil_itmfk"))
                        objBillingRow.RevenueItem = GetRevenueItem(objBillingRow.ItemNum)
                        objBillingRow.Quantity = 1
                        ' bil_rate is treated as the yearly amount and divided by the cycle below.
                        objBillingRow.YearlyAmount = objBILtableviewRow("bil_rate")
                        ' Cycle ids 3, 4 and 5 map to 6-month, 3-month and monthly billing, and
                        ' any other id is annual. A yearly amount of 100 gives 50 every 6 months,
                        ' 25 quarterly and 8.33 monthly (100 / 12 rounded to 2 places).
                        Select Case intBIHCycleID
                            Case 3 'semi annually
                                objBillingRow.BillingCycle = "Every 6 Months"
                                objBillingRow.AmountPerCycle = Math.Round((objBillingRow.YearlyAmount / 2), 2)
                            Case 4 'quaeterly
                                objBillingRow.BillingCycle = "Every 3 Months"
                                objBillingRow.AmountPerCycle = Math.Round((objBillingRow.YearlyAmount / 4), 2)
                            Case 5 'monthly 
                                objBillingRow.BillingCycle = "Every Month"
                                objBillingRow.AmountPerCycle = Math.Round((objBillingRow.YearlyAmount / 12), 2)
                            Case Else 'Annual
                                objBillingRow.BillingCycle = "Every 12 Months"
                                objBillingRow.AmountPerCycle = objBillingRow.YearlyAmount
                        End Select
                        ' Every row is written inactive; SetActiveBillingRecords turns on only the
                        ' latest row per profile and item afterwards.
                        objBillingRow.Inactive = True
                        objBillingRow.UnitPrice = objBillingRow.AmountPerCycle

                        ' The expiry is the header end date when one was found, otherwise the
                        ' next-bill date.
                        objBillingRow.BillingExpireDate = IIf(dteBinMaxThrough <> CDate("1/1/1900"), dteBinMaxThrough, dteBinBillThrough)

                        'Add Default Fields for New Record
                        objBillingRow.DateCreated = DateTime.Now
                        objBillingRow.DateChanged = DateTime.Now
                        objBillingRow.ChangedBy = "wc conversion"

                        'Add Row
                        objBillingTable.Rows.Add(objBillingRow)
                    Next  'DictBil

                Next  'DictBin

            Next  'DictBig

            'Update Table
            mobj_ConversionGateway.PopulateBillingTable(objBillingTable, True, False, Nothing)

        Catch ex As Exception

            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Converts active source items into revenue items, truncating names and flagging dues items,
    ''' then appends a miscellaneous item numbered one above the last item added. The table stays in
    ''' memory for name lookups after it is written.
    ''' </summary>
    Private Sub AddRevenueItem()

        Dim objITMTable, objTable As DataSet
        Dim objTableView As DataView
        Dim objNewRow, objMiscRevItemRow As DsRevenueItems.RevenueItemsRow
        Dim strDestShortDescr As String = ""
        Dim intMaxID As Integer = 0

        Try

            objTable = New DataSet
            objTable.ReadXml(mstr_SourceConnectionString & "\imitm.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("ITM", StatusMessage.MessageType.Message)

            objTableView = objTable.Tables(0).DefaultView
            ' With mbol_UseAll_IMITM off, only active items under the 'MMORGBIL' parent are
            ' converted.
            If mbol_UseAll_IMITM Then
                objTableView.RowFilter = " itm_active = 'Y'"
            Else
                objTableView.RowFilter = " itm_active = 'Y' and itm_parid = 'MMORGBIL'"
            End If

            ' Sorting by itm_pk makes the last row visited the one whose number becomes intMaxID.
            objTableView.Sort = " itm_pk"

            'Cycle through Source Table and add Revenue Item Records
            For Each objRow As DataRowView In objTableView

                'Validate & Truncate DestinationItemName to Universal ItemName Length
                strDestShortDescr = ""

                'Add New Row for Destination Table
                objNewRow = mobj_DestTable_RevenueItems.NewRevenueItemsRow
                objNewRow.ItemNum = objRow("itm_pk")
                ' Names are trimmed and cut to 100 characters, and the same text is used for both
                ' ItemName and Descr.
                If objRow("itm_name").ToString.Trim.Length > 100 Then
                    strDestShortDescr = Microsoft.VisualBasic.Left(objRow("itm_name").ToString.Trim, 100)
                Else
                    strDestShortDescr = objRow("itm_name").ToString.Trim
                End If
                objNewRow.ItemName = strDestShortDescr
                objNewRow.Descr = strDestShortDescr
                ' The check is case-sensitive: a name containing "Dues" is flagged, but one
                ' containing only "dues" is not.
                If objRow("itm_name").ToString.Trim.IndexOf("Dues") >= 0 Then
                    objNewRow.DuesType = True
                Else
                    objNewRow.DuesType = False
                End If

                'Add Default Fields for New Record
                objNewRow.DateCreated = DateTime.Now
                objNewRow.DateChanged = DateTime.Now

                mobj_DestTable_RevenueItems.Rows.Add(objNewRow)

                ' Overwritten on each row, so after the loop it holds the number of the last row
                ' in sort order, or 0 if no items matched.
                intMaxID = objNewRow.ItemNum

            Next

            'Add Miscellaneous Conversion Item
            objMiscRevItemRow = mobj_DestTable_RevenueItems.NewRevenueItemsRow

            ' The miscellaneous item follows the last converted item: if the last row visited has
            ' ItemNum 12, it gets 13, and with no items it gets 1.
            objMiscRevItemRow.ItemNum = intMaxID + 1
            objMiscRevItemRow.ItemName = "Miscellaneous Converted Transactions"
            objMiscRevItemRow.Descr = objMiscRevItemRow.ItemName
            ' Stored for AddTransactions, which assigns this number to line items whose source
            ' item has no revenue item name.
            mint_MiscRevItem = objMiscRevItemRow.ItemNum

            'Add Default Fields for New Record       
            objMiscRevItemRow.DateCreated = DateTime.Now
            objMiscRevItemRow.DateChanged = DateTime.Now

            'Add Misc Record to Table Object
            mobj_DestTable_RevenueItems.Rows.Add(objMiscRevItemRow)

            'Update Table
            mobj_ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItems, True, True, Nothing)

        Catch ex As Exception

            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Loads profiles with orgind = 1 that pass the profile id filter into the shared profile
    ''' table. DataAdapter.Fill appends rows, so a second call in the same instance would duplicate
    ''' them.
    ''' </summary>
    Private Sub FillSourceTableProfiles()

        Dim objConnectionObject As SqlConnection
        Dim objDataAdapter As SqlDataAdapter

        'Create Connection Object
        objConnectionObject = New SqlConnection(mstr_DestinationConnectionString)
        objConnectionObject.Open()

        'Create Data Adapter
        objDataAdapter = New SqlDataAdapter
        objDataAdapter.SelectCommand = New SqlCommand
        objDataAdapter.SelectCommand.Connection = objConnectionObject

        ' The query runs through the shared destination adapter; Fill opens and closes its
        ' connection when that connection is closed.
        mobj_DestinationDataAdapter.SelectCommand.CommandText = "select profileid from profile where orgind = 1 and profileid " & mstr_ProfileID_Filter
        mobj_DestinationDataAdapter.Fill(mobj_SourceTable_Profiles)

    End Sub

    ''' <summary>
    ''' Loads every join activity (activitytypeid = 1) with its profile and date into the join date
    ''' table used by GetJoinDate.
    ''' </summary>
    Private Sub FillSourceTableJoinDates()

        Dim objConnectionObject As SqlConnection
        Dim objDataAdapter As SqlDataAdapter

        'Create Connection Object
        objConnectionObject = New SqlConnection(mstr_DestinationConnectionString)
        objConnectionObject.Open()

        'Create Data Adapter
        objDataAdapter = New SqlDataAdapter
        objDataAdapter.SelectCommand = New SqlCommand
        objDataAdapter.SelectCommand.Connection = objConnectionObject

        mobj_DestinationDataAdapter.SelectCommand.CommandText = "select profileid, activitydate from memberactivity where activitytypeid = 1"
        mobj_DestinationDataAdapter.Fill(mobj_SourceTable_JoinDates)

    End Sub

    ''' <summary>
    ''' Returns the activity date of the first row for the profile, or the fixed default date when
    ''' none exists or the table is empty.
    ''' </summary>
    Private Function GetJoinDate(ByVal intProfileID As Integer) As DateTime

        Try

            Dim intIndex As Integer

            Dim dteDate As DateTime = CDate("1/1/1900")
            For intIndex = 0 To mobj_SourceTable_JoinDates.Rows.Count - 1
                If intProfileID = mobj_SourceTable_JoinDates.Rows(intIndex)("profileid") Then
                    dteDate = mobj_SourceTable_JoinDates.Rows(intIndex)("activitydate")
                    Exit For
                End If
            Next

            Return dteDate

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Linear search of the in-memory revenue item table, returning the item name or an empty
    ''' string when the number is absent; callers use the empty result to choose a fallback item.
    ''' </summary>
    Private Function GetRevenueItem(ByVal intItemNum As Integer) As String

        Try

            Dim strItemName As String = ""
            Dim intIndex As Integer

            For intIndex = 0 To mobj_DestTable_RevenueItems.Rows.Count - 1
                If intItemNum = mobj_DestTable_RevenueItems.Rows(intIndex)("itemnum") Then
                    strItemName = mobj_DestTable_RevenueItems.Rows(intIndex)("itemname")
                    Exit For
                End If
            Next

            Return strItemName

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Function

    ''' <summary>
    ''' For each distinct billing item, finds each member profile's latest billingexpiredate for
    ''' that item, then sets inactive = 0 on the rows with exactly that date. A profile with two
    ''' rows for one item at different expiry dates gets only the later row activated, and rows tied
    ''' on that date are all activated.
    ''' </summary>
    Private Sub SetActiveBillingRecords()

        Dim objItemNumsTable, objProfilesTable As DataTable
        Dim objConnectionObject As SqlConnection
        Dim objSQLCommand As SqlCommand

        Try

            objItemNumsTable = New DataTable
            mobj_DestinationDataAdapter.SelectCommand.CommandText = "select distinct itemnum from billing"
            ' Reads from the database, so it sees the rows written by AddBilling's gateway call
            ' and left after DeleteBillingsWithoutProfile.
            mobj_DestinationDataAdapter.Fill(objItemNumsTable)
            For Each itemrow As DataRow In objItemNumsTable.Rows
                objProfilesTable = New DataTable
                ' Only profiles with member = 1 are included, so billings of non-member profiles
                ' all stay inactive.
                mobj_DestinationDataAdapter.SelectCommand.CommandText = "select distinct profileid, itemnum, isnull((select top 1 billingexpiredate from billing billdate where billdate.profileid = billing.profileid and billdate.itemnum = billing.itemnum order by billingexpiredate desc),'1/1/1900') as billdate from billing where profileid in(select profileid from profile where member= 1) and itemnum = @itemnum"
                ' Parameters are cleared before and after because the shared adapter's command is
                ' reused by other queries that take no parameters.
                mobj_DestinationDataAdapter.SelectCommand.Parameters.Clear()
                mobj_DestinationDataAdapter.SelectCommand.Parameters.AddWithValue("@itemnum", itemrow("itemnum"))
                mobj_DestinationDataAdapter.Fill(objProfilesTable)
                mobj_DestinationDataAdapter.SelectCommand.Parameters.Clear()
                For intIndex As Integer = 0 To objProfilesTable.Rows.Count - 1
                    ' A separate connection is opened for each update and closed after it.
                    objConnectionObject = New SqlConnection(mstr_DestinationConnectionString)
                    objConnectionObject.Open()
                    objSQLCommand = New SqlCommand
                    objSQLCommand.Connection = objConnectionObject
                    objSQLCommand.CommandText = "update billing set inactive = 0 where profileid = @profileid and itemnum = @itemnum and billingexpiredate = @billdate"
                    objSQLCommand.Parameters.AddWithValue("@profileid", objProfilesTable.Rows(intIndex)("profileid"))
                    objSQLCommand.Parameters.AddWithValue("@itemnum", objProfilesTable.Rows(intIndex)("itemnum"))
                    ' The latest date is passed as its string form and matched exactly against
                    ' billingexpiredate, so only rows equal to the maximum are updated.
                    objSQLCommand.Parameters.AddWithValue("@billdate", objProfilesTable.Rows(intIndex)("billdate").ToString)
                    objSQLCommand.ExecuteNonQuery()
                    objConnectionObject.Close()
                Next

            Next
            mobj_Message.AddMessage("Active Billings Set", StatusMessage.MessageType.Message)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes billing rows whose profile id has no row in profile. It runs before
    ''' SetActiveBillingRecords, because AddBilling takes profile ids straight from the source group
    ''' rows.
    ''' </summary>
    Private Sub DeleteBillingsWithoutProfile()

        Dim objConnectionObject As SqlConnection
        Dim objSQLCommand As SqlCommand

        Try

            'Delete Billings where the ProfileID is not Assigned to a Valid Profile
            objConnectionObject = New SqlConnection(mstr_DestinationConnectionString)
            objConnectionObject.Open()
            objSQLCommand = New SqlCommand
            objSQLCommand.Connection = objConnectionObject
            ' Acts on the whole billing table, not just rows added in this run.
            objSQLCommand.CommandText = "delete from billing where profileid not in (select profileid from profile)"
            objSQLCommand.ExecuteNonQuery()

            mobj_Message.AddMessage("Unwanted Billing Records Deleted", StatusMessage.MessageType.Message)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

#End Region

End Class
