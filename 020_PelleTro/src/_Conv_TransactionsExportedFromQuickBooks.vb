' Converts QuickBooks invoice rows read from an Excel-style worksheet into the destination's
' invoice, line item, payment header and invoice payment tables. Callers set both connection
' strings, call SetStatusMessage and InitializeConversion, and only then call RunConversion.
' RunConversion loads the revenue items and matches each sheet name to a profile by upper-cased
' organization name. For every matched row it builds one invoice and one line item, plus a payment
' header and payment line when the row is marked paid, and passes all four tables to the
' conversion gateway. InsertBilling stands apart: it writes one billing row directly, using only
' the destination connection string.
Imports BraraLin
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Public Class _Conv_TransactionsExportedFromQuickBooks
    Inherits System.ComponentModel.Component
    ''' <summary>
    ''' Created by InitializeConversion from the destination connection string; it receives the four
    ''' finished tables at the end of RunConversion.
    ''' </summary>
    Dim mobj_ConversionGateway As Belbenix_Conversion
    Dim mstr_SourceConnectionString As String = ""
    Dim mstr_DestinationConnectionString As String = ""
    ''' <summary>
    ''' Never opened explicitly; DataAdapter.Fill opens a closed connection for the query and closes
    ''' it again.
    ''' </summary>
    Dim mobj_DestinationConnectionObject As SqlClient.SqlConnection
    Dim mobj_DestinationDataAdapter As SqlClient.SqlDataAdapter
    Dim mobj_SourceConnectionObject As OleDb.OleDbConnection
    Dim mobj_SourceDataAdapter As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Must be supplied through SetStatusMessage before RunConversion, which calls AddMessage on it
    ''' without a null check.
    ''' </summary>
    Dim mobj_Message As StatusMessage
    ''' <summary>
    ''' Next invoice number, also reused as the payment header ID; it is not reset, so a second
    ''' RunConversion on the same instance continues the numbering.
    ''' </summary>
    Dim mint_InvoiceNum As Integer = 100
    ''' <summary>
    ''' Advances in step with mint_InvoiceNum, so with both starting at 100 a line item's ID equals
    ''' its invoice number.
    ''' </summary>
    Dim mint_LineItemID As Integer = 100
    ''' <summary>
    ''' Only rows dated strictly after this date are converted; a row dated 1/5/1901 passes, one
    ''' dated 12/31/1900 does not.
    ''' </summary>
    Dim mdte_InvoiceCutoff As Date = CDate("12/31/1900")
    ''' <summary>
    ''' ItemNum used when a line's item description has no match in mhst_RevenueItems.
    ''' </summary>
    Dim mint_MiscItemNum As Integer = 1231
    ''' <summary>
    ''' Passed as the second argument to every Populate call in RunConversion.
    ''' </summary>
    Dim mbol_DeleteRecords As Boolean = False
    ''' <summary>
    ''' Maps trimmed revenue item names, in their stored case, to item numbers; the default
    ''' Hashtable comparer is case-sensitive, so lookups must match case exactly.
    ''' </summary>
    Dim mhst_RevenueItems As New Hashtable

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
    ''' Must be set before InitializeConversion, because the OleDb connection takes its copy of the
    ''' string when it is constructed.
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
    ''' Each adapter keeps a single SelectCommand whose CommandText is swapped for every query, with
    ''' a 360-second timeout for long reads.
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

    Public Sub RunConversion()


        ' Must run before the loop, because each line item's ItemNum is looked up in the table
        ' this fills.
        Fill_mhst_RevenueItems()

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

        Try


            ' Invoices are stored as negative amounts in the sheet, so only negative rows with a
            ' name are read, and TotalCost is negated later.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [sheet1$] where name <> '' and amount < 0 and type = 'Invoice'"
            mobj_SourceDataAdapter.Fill(dt_InvoiceTable)


            Dim int_TotalInvoices As Integer = dt_InvoiceTable.Rows.Count

            Dim dr As DataRow

            ' Holds trimmed, upper-cased names so that a missing profile is reported once, even
            ' when it appears in different letter case.
            Dim arrProfilesNotFound As New ArrayList
            Dim arrProfilesNotFound_Printed As New ArrayList
            Dim sbProfilesNotFound As New System.Text.StringBuilder("")

            For Each dr In dt_InvoiceTable.Rows

                If dr.Item("date") > mdte_InvoiceCutoff Then

                    Dim dt_TempProfileID As New DataTable
                    Dim int_ProfileID As Integer = 0

                    mobj_DestinationDataAdapter.SelectCommand.CommandText = "select profileid from profile where upper(orgname) = @orgname"
                    ' The command object is reused, so the previous @orgname must be removed
                    ' before it is added again.
                    mobj_DestinationDataAdapter.SelectCommand.Parameters.Clear()
                    ' The name is upper-cased but not trimmed here, so leading or trailing spaces
                    ' in the sheet must also appear in the stored orgname.
                    mobj_DestinationDataAdapter.SelectCommand.Parameters.AddWithValue("@orgname", dr.Item("name").ToString.ToUpper)
                    dt_TempProfileID.Clear()
                    mobj_DestinationDataAdapter.Fill(dt_TempProfileID)

                    ' If several profiles share the name, the loop leaves the last returned
                    ' profileid in place.
                    If dt_TempProfileID.Rows.Count > 0 Then
                        For Each dr_TempProfileID As DataRow In dt_TempProfileID.Rows
                            int_ProfileID = dr_TempProfileID.Item("profileid")
                        Next
                    Else
                        If arrProfilesNotFound.Contains(dr.Item("name").ToString.Trim.ToUpper) = False Then
                            mobj_Message.AddMessage("Profile not found:  " & dr.Item("name").ToString.Trim, StatusMessage.MessageType.Message)
                            If arrProfilesNotFound_Printed.Contains(dr.Item("name").ToString.Trim) = False Then
                                sbProfilesNotFound.Append(vbNewLine & dr.Item("name").ToString.Trim)
                                arrProfilesNotFound_Printed.Add(dr.Item("name").ToString.Trim)
                            End If
                            arrProfilesNotFound.Add(dr.Item("name").ToString.Trim.ToUpper)
                        End If
                    End If

                    ' Rows without a profile keep ID 0 and are skipped entirely, so they consume
                    ' no invoice or line item number.
                    If int_ProfileID > 0 Then
                        dr_Invoice = ds_Invoice.NewInvoiceRow
                        dr_LineItem = ds_LineItem.NewInvoiceLineItemRow
                        dr_PaymentLine = ds_PaymentLine.NewInvoicePaymentsRow
                        dr_PaymentHeader = ds_PaymentHeader.NewPaymentHeaderRow

                        Dim dbl_InvFaceValue As Double = 0
                        Dim dbl_Payment As Double = 0

                        mobj_Message.AddMessage(dr.Item("name").ToString.Trim & " " & dr.Item("num").ToString.Trim & " " & dr.Item("amount") & " " & dr.Item("open balance"), StatusMessage.MessageType.Message)

                        dr_Invoice.InvoiceNum = mint_InvoiceNum
                        ' Keeps the QuickBooks number and transaction number so a converted
                        ' invoice can be traced back to its sheet row.
                        dr_Invoice.ReferenceNum = "QB Num " & dr.Item("num").ToString.Trim & " Trans # " & dr.Item("trans #").ToString.Trim
                        dr_Invoice.InvoiceDate = dr.Item("date")
                        dr_Invoice.ProfileID = int_ProfileID
                        ' A blank due date makes CDate throw, which aborts the whole run through
                        ' the outer Catch.
                        dr_Invoice.DateDue = CDate(dr.Item("due date"))
                        ' Rounds, then flips the sign: an amount of -125.456 becomes -125.46 and
                        ' is stored as 125.46.
                        dr_Invoice.TotalCost = -Math.Round(dr.Item("amount"), 2)
                        dr_Invoice.Memo = dr.Item("memo").ToString.Trim
                        dr_Invoice.Attention = ""
                        dr_Invoice.BillToName = dr.Item("name").ToString.Trim
                        dr_Invoice.Batch_Creation = "wc conversion"
                        dr_Invoice.DiscountAmount = 0
                        dr_Invoice.DateCreated = Date.Now
                        dr_Invoice.DateChanged = Date.Now

                        dr_LineItem.LineItemID = mint_LineItemID
                        dr_LineItem.InvoiceNum = dr_Invoice.InvoiceNum
                        Dim intItemNum As Integer = 0
                        dr_LineItem.Item = dr.Item("item description").ToString.Trim
                        ' A missing key returns Nothing, which becomes 0 in the Integer, so the
                        ' ItemNum falls back to mint_MiscItemNum.
                        intItemNum = mhst_RevenueItems(dr.Item("item description").ToString.Trim)
                        If intItemNum > 0 Then
                            dr_LineItem.ItemNum = intItemNum
                        Else
                            dr_LineItem.ItemNum = mint_MiscItemNum
                        End If

                        ' Each invoice gets one line item carrying its whole amount at quantity 1.
                        dr_LineItem.Amount = dr_Invoice.TotalCost
                        dr_LineItem.UnitPrice = dr_LineItem.Amount
                        dr_LineItem.Quantity = 1
                        dr_LineItem.Descr = dr_Invoice.Memo
                        dr_LineItem.DateCreated = Date.Now
                        dr_LineItem.DateChanged = Date.Now
                        dr_LineItem.ApplyDate = dr_Invoice.InvoiceDate
                        dr_LineItem.ServicePeriod_StartPeriod = dr_LineItem.ApplyDate
                        dr_LineItem.ServicePeriod_EndPeriod = dr_LineItem.ApplyDate

                        ds_LineItem.Rows.Add(dr_LineItem)
                        ' Only a Paid column equal to PAID (trimmed, in any case) creates a
                        ' payment; the open balance is logged but not used, so other rows keep
                        ' AmountPaid 0.
                        If dr.Item("paid").ToString.Trim.ToUpper = "PAID" Then
                            dbl_Payment = dr_LineItem.Amount
                        End If

                        If dbl_Payment > 0 Then
                            ' Header IDs reuse the invoice number, giving one header per paid
                            ' invoice.
                            dr_PaymentHeader.PaymentHeaderID = dr_Invoice.InvoiceNum
                            dr_PaymentHeader.PaymentDate = dr_Invoice.InvoiceDate
                            dr_PaymentHeader.ProfileID = dr_Invoice.ProfileID
                            ' dbl_Payment is always the line amount here, so the header amount
                            ' equals the line amount.
                            If dbl_Payment > dr_LineItem.Amount Then
                                dr_PaymentHeader.Amount = dr_LineItem.Amount
                            Else
                                dr_PaymentHeader.Amount = dbl_Payment
                            End If

                            dr_PaymentHeader.PaymentTypeID = 2
                            dr_PaymentHeader.Refno = ""
                            dr_PaymentHeader.Batch_Creation = "Conversion"
                            dr_PaymentHeader.DateCreated = Date.Now
                            dr_PaymentHeader.DateChanged = Date.Now

                            ds_PaymentHeader.Rows.Add(dr_PaymentHeader)

                            dr_PaymentLine.PaymentHeaderID = dr_PaymentHeader.PaymentHeaderID

                            ' PaymentID, PaymentHeaderID and InvoiceNumber all carry the same
                            ' number for a converted invoice.
                            dr_PaymentLine.PaymentID = dr_PaymentHeader.PaymentHeaderID
                            dr_PaymentLine.PaymentDate = dr_PaymentHeader.PaymentDate
                            dr_PaymentLine.ProfileID = dr_PaymentHeader.ProfileID
                            dr_PaymentLine.Amount = dr_PaymentHeader.Amount
                            dr_PaymentLine.PaymentTypeID = dr_PaymentHeader.PaymentTypeID
                            dr_PaymentLine.InvoiceNumber = dr_Invoice.InvoiceNum
                            dr_PaymentLine.InvoiceLineItemID = dr_LineItem.LineItemID
                            dr_PaymentLine.Refno = ""
                            dr_PaymentLine.Batch_Creation = "Conversion"
                            dr_PaymentLine.DateCreated = Date.Now
                            dr_PaymentLine.DateChanged = Date.Now

                            ' Sums the applied payments into the invoice's AmountPaid, so a paid
                            ' 125.46 invoice shows 125.46 and an unpaid one shows 0.
                            dbl_InvFaceValue += dr_PaymentLine.Amount
                            ds_PaymentLine.Rows.Add(dr_PaymentLine)

                        End If
                        ' Counters advance only for converted rows, keeping invoice and line item
                        ' numbers contiguous.
                        mint_InvoiceNum = mint_InvoiceNum + 1
                        mint_LineItemID = mint_LineItemID + 1

                        dr_Invoice.AmountPaid = dbl_InvFaceValue
                        ' The invoice row is added last, once AmountPaid is known.
                        ds_Invoice.Rows.Add(dr_Invoice)
                    End If
                End If
            Next

            '-- Write out list of profiles not found
            My.Computer.FileSystem.WriteAllText("D:\_MT\ProfilesNotFound.txt", sbProfilesNotFound.ToString, False)

            ' Tables are handed over in the order invoice, line items, payments, headers, even
            ' when they are empty.
            mobj_ConversionGateway.PopulateInvoiceTable(ds_Invoice, mbol_DeleteRecords, True, Nothing)

            mobj_ConversionGateway.PopulateInvoiceLineItemTable(ds_LineItem, mbol_DeleteRecords, True, Nothing)

            mobj_ConversionGateway.PopulateInvoicePaymentsTable(ds_PaymentLine, mbol_DeleteRecords, True, Nothing)

            mobj_ConversionGateway.PopulatePaymentHeaderTable(ds_PaymentHeader, mbol_DeleteRecords, True, Nothing)

        Catch ex As Exception
            ' Wraps the innermost exception's full text, including its stack, into the new
            ' message; the completion message below is reached only when nothing failed.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

        mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)
    End Sub

    ''' <summary>
    ''' Opens its own connection rather than using the conversion adapters. Numeric values are
    ''' concatenated into the SQL, while text values go in as parameters. Anchor day 1, base price
    ''' 0, the Every 12 Months cycle and starting year 2010 are fixed values.
    ''' </summary>
    Public Function InsertBilling(ByVal intProfileID As Integer, ByVal intAnchorMonth As Integer, ByVal intItemNum As Integer, _
                                  ByVal dblAmt As Double, ByVal strRevItem As String, ByVal strDescr As String, _
                                  ByVal intQuantity As Integer, ByVal strCycle As String)
        Try

            Dim dsConnection As New SqlClient.SqlConnection(mstr_DestinationConnectionString)
            Dim dsCommand As SqlClient.SqlCommand
            dsConnection.Open()
            dsCommand = New SqlClient.SqlCommand
            dsCommand.Connection = dsConnection
            dsCommand.CommandText = "insert into billing(profileid, anchormonth, anchorday, itemnum, revenueitem, descr, quantity, unitprice, baseprice, " & _
                                        "amountpercycle, yearlyamount, billingcycle, datecreated, datechanged, changedby, startingyear) " & _
                                        "values(" & intProfileID & "," & intAnchorMonth & "," & 1 & "," & intItemNum & ",@revenueitem, @descr," & _
                                        intQuantity & "," & dblAmt & "," & 0 & "," & dblAmt & "," & dblAmt & ",'Every 12 Months','" & Date.Now.ToString & _
                                        "','" & Date.Now.ToString & "', 'wcadmin insert', '" & 2010 & "')"
            ' If() replaces a Nothing argument with an empty string, so the parameter always
            ' carries a value and the command does not fail for an unsupplied parameter.
            dsCommand.Parameters.AddWithValue("@revenueitem", If(strRevItem, ""))
            dsCommand.Parameters.AddWithValue("@descr", If(strDescr, ""))
            dsCommand.CommandTimeout = 30
            dsCommand.ExecuteNonQuery()
            dsConnection.Close()
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Reads every revenue item through the shared destination adapter. arr holds trimmed,
    ''' upper-cased names, so among names that differ only in case or surrounding spaces, only the
    ''' first row returned is kept.
    ''' </summary>
    Private Sub Fill_mhst_RevenueItems()
        Try


            Dim arr As New ArrayList
            Dim dt_Temp As New DataTable

            Dim dr As DataRow

            mobj_DestinationDataAdapter.SelectCommand.CommandText = "select itemnum, itemname from revenueitems"
            mobj_DestinationDataAdapter.Fill(dt_Temp)

            For Each dr In dt_Temp.Rows
                If arr.Contains(dr.Item("itemname").ToString.Trim.ToUpper) = False Then
                    ' Keys are stored trimmed in their original case, which the line item lookup
                    ' must match exactly.
                    mhst_RevenueItems.Add(dr.Item("itemname").ToString.Trim, dr.Item("itemnum"))
                    arr.Add(dr.Item("itemname").ToString.Trim.ToUpper)
                End If
            Next

            dt_Temp.Dispose()
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

#End Region

End Class
