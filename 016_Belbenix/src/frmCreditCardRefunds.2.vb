' Loads and displays the records behind a credit card refund, working from one of five sources
' chosen by refund mode. A caller sets CreditCardRefundMode and passes in seed rows or IDs through
' the Add methods before the form loads. The Load handler then runs GetSetUp once: it fills the
' batch number and adjustment types, queries extra data for the chosen mode and leaves only that
' mode's tab visible. In CCPayments mode the seed rows only supply transaction IDs; they are
' cleared and replaced by one SQL batch that builds a temp table, selects through a common table
' expression and drops the temp table, with its text held in XML literals.
Imports BelreNo.BasicExtensionsAndFunctions

Partial Public Class frmCreditCardRefunds
    Inherits Belbenix.WC_WindowsForm

#Region "Properties"
    ''' <summary>
    ''' Selects the data source and the visible tab in GetSetUp, so it has to be set before the form
    ''' loads; changing it afterwards has no effect on the layout.
    ''' </summary>
    Public Property CreditCardRefundMode() As CreditCardRefundModeEnum
        Get
            Return mobj_CreditCardRefundMode
        End Get
        Set(ByVal Value As CreditCardRefundModeEnum)
            mobj_CreditCardRefundMode = Value
        End Set
    End Property

    Public Property ReturnIDs() As ArrayList
        Get
            Return mary_ReturnIDs
        End Get
        Set(ByVal Value As ArrayList)
            mary_ReturnIDs = Value
        End Set
    End Property

    Public Property ReturnNotRefundedIDs() As ArrayList
        Get
            Return mary_ReturnNotRefundedIDs
        End Get
        Set(ByVal Value As ArrayList)
            mary_ReturnNotRefundedIDs = Value
        End Set
    End Property

#End Region

#Region "User Sub Procedures"
    ''' <summary>
    ''' ImportRow copies the row, so the row may still belong to another table, such as the caller's
    ''' own dataset. Only its CC_TransactionID matters once CheckForMoreInvoicesToRefund runs in
    ''' CCPayments mode.
    ''' </summary>
    Public Sub AddCCPaymentsRow(ByVal row As dsCCPayments2.CC_PaymentRow)
        DsCCPayments21.Tables(0).ImportRow(row)
    End Sub
    ''' <summary>
    ''' Rows.Add attaches the row object itself, so it must not already belong to a table and must
    ''' have this table's schema. A row from InitializeCC_PaymentRow meets both conditions.
    ''' </summary>
    Public Sub AddCCPaymentsRowNoImport(ByVal row As dsCCPayments2.CC_PaymentRow)
        DsCCPayments21.Tables(0).Rows.Add(row)
    End Sub
    ''' <summary>
    ''' Like AddCCPaymentsRow, each of these copies a caller's row into the matching tab's table
    ''' through ImportRow, leaving the source row where it was.
    ''' </summary>
    Public Sub AddEventSignUpsRow(ByVal row As dsEventSignUps.EventSignUpsRow)
        DsEventSignUps1.Tables(0).ImportRow(row)
    End Sub
    Public Sub AddEventSignUpsHTRow(ByVal row As dsEventSignUpsHT.EventSignUpsHTRow)
        DsEventSignUpsHT1.Tables(0).ImportRow(row)
    End Sub
    Public Sub AddOnlinePaymentsHTRow(ByVal row As dsPaymentsHT.PaymentsHTRow)
        DsPaymentsHT1.Tables(0).ImportRow(row)
    End Sub

    ''' <summary>
    ''' IDs gathered here are queried one at a time by FillWebInputDataTable, and only in WebInput
    ''' mode.
    ''' </summary>
    Public Sub AddWebInputResponseIDToWebInputArrayList(ByVal WebInputID As Integer)
        mary_WebInputResponseIDs.Add(WebInputID)
    End Sub

    ''' <summary>
    ''' A non-empty list makes GetSetUp load the matching EventSignUpsHT rows whatever the refund
    ''' mode is.
    ''' </summary>
    Public Sub AddEventSignUpHTIDToArrayList(ByVal EventSignUpHTID As Integer)
        mary_EventSignUpHTIDs.Add(EventSignUpHTID)
    End Sub
#End Region

#Region "User Function Procedures"
    ''' <summary>
    ''' Creates a detached row with the CC_Payment schema for the caller to fill and hand to
    ''' AddCCPaymentsRowNoImport. Until that call it is not part of the table.
    ''' </summary>
    Public Function InitializeCC_PaymentRow() As dsCCPayments2.CC_PaymentRow
        Return CType(DsCCPayments21.Tables(0).NewRow(), dsCCPayments2.CC_PaymentRow)
    End Function
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' All data loading happens here, once, so the refund mode, rows and ID lists must already be
    ''' supplied by then. The wait cursor covers the database queries GetSetUp makes.
    ''' </summary>
    Private Sub frmCreditCardRefunds_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        GetSetUp()
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Private Sub Procedures"
    ''' <summary>
    ''' Order matters. Form defaults and the batch number come first, then event sign-up data, then
    ''' the mode-specific reload, and the tab switch comes last so the remaining tab shows tables
    ''' that are already filled.
    ''' </summary>
    Private Sub GetSetUp()
        Dim objFormSetUp As New FormSetUp
        objFormSetUp.ApplyDefaults(Me)

        Dim objIG_Batch As New IG_Batch
        ' The batch number is requested for the current calendar year, taken from the local clock.
        txtBatchNum.Text = objIG_Batch.GetBatchNumber(CInt(Date.Now.Year))
        objIG_Batch = Nothing

        GetAdjustmentTypes()

        ' Skipped on an empty list, which also keeps an empty value list out of the IN clause.
        If mary_EventSignUpHTIDs.Count > 0 Then
            GetEventSignUpHTData(mary_EventSignUpHTIDs)
        End If

        ' Only the CCPayments branch does any work. It replaces the seeded CC_Payment rows with a
        ' full reload.
        CheckForMoreInvoicesToRefund(mobj_CreditCardRefundMode)

        ' Each mode keeps exactly one of the five tab pages. EventSignUpsHT and WebInput also turn
        ' off adjustment type selection, and WebInput is the only mode whose table is filled here
        ' rather than by the caller.
        Select Case mobj_CreditCardRefundMode
            Case CreditCardRefundModeEnum.CCPayments
                ShowOneTabControlTab(TabPage1)
            Case CreditCardRefundModeEnum.EventSignUps
                ShowOneTabControlTab(TabPage2)
            Case CreditCardRefundModeEnum.EventSignUpsHT
                ShowOneTabControlTab(TabPage3)
                DisableAdjustmentTypes()
            Case CreditCardRefundModeEnum.OnlinePayments
                ShowOneTabControlTab(TabPage4)
            Case CreditCardRefundModeEnum.WebInput
                ShowOneTabControlTab(TabPage5)
                DisableAdjustmentTypes()
                FillWebInputDataTable()
        End Select

    End Sub

    ''' <summary>
    ''' Reads the requested EventSignUpsHT rows together with their EventPrice description and price
    ''' fields through an inner join. A sign-up without a matching EventPriceID is therefore left
    ''' out.
    ''' </summary>
    Private Sub GetEventSignUpHTData(ByVal ary As ArrayList)
        Dim objData As New IG_Data("")
        Dim sqlStr As String = "Select EventSignUpsHT.*, EventPrice.Descr, EventPrice.UnitPrice, EventPrice.BasePrice, EventPrice.FlatFee" & _
                " From EventSignUpsHT Inner Join EventPrice On EventSignUpsHT.EventPriceID = EventPrice.EventPriceID Where EventSignUpsHT.EventSignUpID in (" & objData.ConvertArraylistToCommaSeperatedString(ary) & ")"

        ' Fill appends to the table, so these rows are added after any rows already supplied
        ' through AddEventSignUpsHTRow.
        objData.GetDataAdapter(sqlStr, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsEventSignUpsHT1.Tables(0))
        objData.Dispose()
    End Sub

    ''' <summary>
    ''' In CCPayments mode the rows handed in by the caller only serve as a source of distinct
    ''' transaction IDs. The table is then emptied and refilled from the database. For example, seed
    ''' rows with transaction IDs 7, 7 and 9 produce the list 7, 9 and a reload covering those two
    ''' transactions.
    ''' </summary>
    Private Sub CheckForMoreInvoicesToRefund(ByVal RefundMode As CreditCardRefundModeEnum)
        Dim objData As New IG_Data("")
        Dim sqlStrTotal As String = ""
        If RefundMode = CreditCardRefundModeEnum.CCPayments Then
            Dim aryCCTranID As ArrayList = New ArrayList
            For Each ccRow As dsCCPayments2.CC_PaymentRow In DsCCPayments21.Tables(0).Rows
                ' Duplicates are skipped so that each transaction appears only once in the temp
                ' table's IN list.
                If Not aryCCTranID.Contains(ccRow.CC_TransactionID) Then
                    aryCCTranID.Add(ccRow.CC_TransactionID)
                End If
            Next
            ' Clearing before the refill keeps the reloaded rows from sitting alongside the seed
            ' rows they replace.
            DsCCPayments21.Clear()

            ' The four parts must run as one batch in this order. The temp table has to exist
            ' before the CTE reads it, Part2 closes the CTE opened in Part1, and the drop comes
            ' last.
            sqlStrTotal = GetTempTableStatement(aryCCTranID) & GetSelectStatementPart1() & GetSelectStatementPart2() & GetDropTempTableStatement()
            ' Turned off only for this multi-statement batch; the other queries in this form keep
            ' the data object's default setting.
            objData.ValidateSQLExpression = False
            objData.GetDataAdapter(sqlStrTotal, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsCCPayments21.Tables(0))
        ElseIf RefundMode = CreditCardRefundModeEnum.EventSignUps Then

        ElseIf RefundMode = CreditCardRefundModeEnum.EventSignUpsHT Then

        ElseIf RefundMode = CreditCardRefundModeEnum.OnlinePayments Then

        ElseIf RefundMode = CreditCardRefundModeEnum.WebInput Then

        End If
        objData.Dispose()
    End Sub
    ''' <summary>
    ''' Builds a SELECT INTO that fills #tmp_CC_Transaction_Data with one row for each requested
    ''' CC_Transaction. That row caches three lookups keyed on the text 'ccid_' followed by the
    ''' transaction ID. The first is the first matching EventSignUpsHT ID, or 0. The second is an
    ''' event ID from EventSignUpsHT, then from EventSignUps, or 0. The third is a CC_Payment ID, or
    ''' an empty string.
    ''' </summary>
    Private Function GetTempTableStatement(ByVal aryCCTranID As ArrayList) As String
        Dim objData As New IG_Data("")
        Dim resultsSql As String = ""
        Try
            ' XElement.Value returns the literal's inner text, so the XML literal works as a
            ' multi-line SQL string.
            Dim templateXml As XElement =
            <xml>
                                                       Select 
tmp_PendingEventSignUpAcceptance = ISNULL((Select top 1 EventSignUpID From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20)) ), 0) 
, tmp_EventID = ISNULL((Select Top 1 EventSignUpsHT.EventID From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 EventSignUps.EventID From EventSignUps Where EventSignUps.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), 0))
, tmp_CC_PaymentID = ISNULL((select top 1 CC_Payment.CC_PaymentID From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), '') 
, tmp_CC_TransactionID = ID 
Into #tmp_CC_Transaction_Data
From CC_Transaction 
                                                   </xml>

            ' The trailing semicolon ends the SELECT INTO, which T-SQL requires before the WITH
            ' that opens the next part.
            resultsSql = templateXml.Value & " Where ID In (" & objData.ConvertArraylistToCommaSeperatedString(aryCCTranID) & ");"
        Catch ex As Exception
            Throw ex
        End Try

        Return resultsSql
    End Function

    ''' <summary>
    ''' Opens the tmp_Data CTE. For each transaction it chooses contact fields by priority, using
    ''' the cached values. The first source is EventSignUpsHT when a pending sign-up exists. Next
    ''' comes EventSignUps when an event ID was found, then CC_Payment when a payment ID was found.
    ''' Otherwise it uses CC_ContactInfo, then InvoicePayments. Address2 and ZipExt skip the two
    ''' event tables, and Country uses only CC_Payment and CC_ContactInfo.
    ''' </summary>
    Private Function GetSelectStatementPart1() As String
        Dim resultsSql As String = ""
        Try
            ' The invoice, profile-name and revenue columns look up InvoicePayments by the
            ' transaction's own ID and fall back to its PaymentTransactionID. The Amount column is
            ' negated when PaymentTransactionID is not empty, so an Amount of 25 becomes -25.
            Dim templateXml As XElement =
            <xml>

                                                       with tmp_Data as 
(
Select
 Method = 1
, Processed = Succeeded
, TransactionResult = Result
, PendingEventSignUpAcceptance = tmp_PendingEventSignUpAcceptance
, EventID = tmp_EventID
, ASF = ISNULL((select Top 1 Profile.ReportName from InvoicePayments Inner Join Profile On InvoicePayments.ProfileID = Profile.ProfileID where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(ID as nvarchar(20))), ISNULL((select Top 1 Profile.ReportName from InvoicePayments Inner Join Profile On InvoicePayments.ProfileID = Profile.ProfileID where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(PaymentTransactionID as nvarchar(20))), ''))
, CardNum = '************' + CardNumLast4Digits 
, InvoiceNum = ISNULL((select Top 1 InvoiceLineItem.InvoiceNum from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(ID as nvarchar(20))), ISNULL((select Top 1 InvoiceLineItem.InvoiceNum from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(PaymentTransactionID as nvarchar(20))), ''))
, RevenueItem = ISNULL((select Top 1 RevenueItems.ItemName from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Inner Join RevenueItems On InvoiceLineItem.itemNum = RevenueItems.ItemNum where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(ID as nvarchar(20))), ISNULL((select Top 1 RevenueItems.ItemName from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Inner Join RevenueItems On InvoiceLineItem.itemNum = RevenueItems.ItemNum where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(PaymentTransactionID as nvarchar(20))), ''))
, RevenueDescr = ISNULL((select Top 1 RevenueItems.Descr from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Inner Join RevenueItems On InvoiceLineItem.itemNum = RevenueItems.ItemNum where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(ID as nvarchar(20))), ISNULL((select Top 1 RevenueItems.Descr from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Inner Join RevenueItems On InvoiceLineItem.itemNum = RevenueItems.ItemNum where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(PaymentTransactionID as nvarchar(20))), ''))
, CC_GatewayID = CCGatewayID 
, CC_PaymentID = tmp_CC_PaymentID
, ProfileID = ISNULL((select Top 1 InvoicePayments.ProfileID from InvoicePayments where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(ID as nvarchar(20))), '')
, PaymentHeaderID = ISNULL((select Top 1 InvoicePayments.PaymentHeaderID from InvoicePayments where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(ID as nvarchar(20))), '')
, PaymentDate = TranDate 
, Amount = Case When PaymentTransactionID != '' Then Amount * -1 Else Amount End
, CardType as CardType
, NameOnCard = CASE WHEN tmp_PendingEventSignUpAcceptance != 0 THEN 
IsNull((Select Top 1 EventSignUpsHT.CC_NameOnCard From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
CASE WHEN tmp_EventID != 0 THEN 
IsNull((Select Top 1 EventSignUps.CC_NameOnCard From EventSignUps Where EventSignUps.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
CASE WHEN tmp_CC_PaymentID != '' THEN 
ISNULL((select top 1 CC_Payment.NameOnCard From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
IsNull((Select Top 1 CC_ContactInfo.Name From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = CC_Transaction.ID), IsNull((Select InvoicePayments.CC_NameOnCard From Invoicepayments Where InvoicePayments.CC_CreditCardNum = 'ccid_' + cast(ID as nvarchar(20))), '')) 
END 
END 
END
, Address1 = CASE WHEN tmp_PendingEventSignUpAcceptance != 0 THEN 
IsNull((Select Top 1 EventSignUpsHT.CC_BillingAddress From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
CASE WHEN tmp_EventID != 0 THEN 
IsNull((Select Top 1 EventSignUps.CC_BillingAddress From EventSignUps Where EventSignUps.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
CASE WHEN tmp_CC_PaymentID != '' THEN 
ISNULL((select top 1 CC_Payment.Address1 From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
IsNull((Select Top 1 CC_ContactInfo.Address1 From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = CC_Transaction.ID), IsNull((Select InvoicePayments.CC_BillingAddress1 From Invoicepayments Where InvoicePayments.CC_CreditCardNum = 'ccid_' + cast(ID as nvarchar(20))), '')) 
END 
END 
END
, Address2 = CASE WHEN tmp_CC_PaymentID != '' THEN 
ISNULL((select top 1 CC_Payment.Address2 From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
IsNull((Select Top 1 CC_ContactInfo.Address2 From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = CC_Transaction.ID), IsNull((Select InvoicePayments.CC_BillingAddress2 From Invoicepayments Where InvoicePayments.CC_CreditCardNum = 'ccid_' + cast(ID as nvarchar(20))), '')) 
END 
, City = CASE WHEN tmp_PendingEventSignUpAcceptance != 0 THEN 
IsNull((Select Top 1 EventSignUpsHT.CC_City From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
CASE WHEN tmp_EventID != 0 THEN 
IsNull((Select Top 1 EventSignUps.CC_City From EventSignUps Where EventSignUps.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
CASE WHEN tmp_CC_PaymentID != '' THEN 
ISNULL((select top 1 CC_Payment.City From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
IsNull((Select Top 1 CC_ContactInfo.City From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = CC_Transaction.ID), IsNull((Select InvoicePayments.CC_BillingCity From Invoicepayments Where InvoicePayments.CC_CreditCardNum = 'ccid_' + cast(ID as nvarchar(20))), '')) 
END 
END 
END
, State = CASE WHEN tmp_PendingEventSignUpAcceptance != 0 THEN 
IsNull((Select Top 1 EventSignUpsHT.CC_State From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
CASE WHEN tmp_EventID != 0 THEN 
IsNull((Select Top 1 EventSignUps.CC_State From EventSignUps Where EventSignUps.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
CASE WHEN tmp_CC_PaymentID != '' THEN 
ISNULL((select top 1 CC_Payment.State From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
IsNull((Select Top 1 CC_ContactInfo.State From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = CC_Transaction.ID), IsNull((Select InvoicePayments.CC_BillingState From Invoicepayments Where InvoicePayments.CC_CreditCardNum = 'ccid_' + cast(ID as nvarchar(20))), '')) 
END 
END 
END
, Zip = CASE WHEN tmp_PendingEventSignUpAcceptance != 0 THEN 
IsNull((Select Top 1 EventSignUpsHT.CC_Zip From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
CASE WHEN tmp_EventID != 0 THEN 
IsNull((Select Top 1 EventSignUps.CC_Zip From EventSignUps Where EventSignUps.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
CASE WHEN tmp_CC_PaymentID != '' THEN 
ISNULL((select top 1 CC_Payment.Zip From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
IsNull((Select Top 1 CC_ContactInfo.Zip From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = CC_Transaction.ID), IsNull((Select InvoicePayments.CC_BillingZip From Invoicepayments Where InvoicePayments.CC_CreditCardNum = 'ccid_' + cast(ID as nvarchar(20))), '')) 
END 
END 
END
, ZipExt = CASE WHEN tmp_CC_PaymentID != '' THEN 
ISNULL((select top 1 CC_Payment.ZipExt From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
IsNull((Select Top 1 CC_ContactInfo.ZipExt From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = CC_Transaction.ID), IsNull((Select InvoicePayments.CC_BillingZipExt From Invoicepayments Where InvoicePayments.CC_CreditCardNum = 'ccid_' + cast(ID as nvarchar(20))), '')) 
END 
, Country = CASE WHEN tmp_CC_PaymentID != '' THEN 
ISNULL((select top 1 CC_Payment.Country From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
IsNull((Select Top 1 CC_ContactInfo.Country From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = CC_Transaction.ID), '') 
END 
, PIN = ISNULL((select top 1 CC_Payment.PIN From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), '')
, PhoneNum = CASE WHEN tmp_PendingEventSignUpAcceptance != 0 THEN 
IsNull((Select Top 1 EventSignUpsHT.Phone From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
CASE WHEN tmp_EventID != 0 THEN 
IsNull((Select Top 1 EventSignUps.Phone From EventSignUps Where EventSignUps.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
CASE WHEN tmp_CC_PaymentID != '' THEN 
ISNULL((select top 1 CC_Payment.PhoneNum From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), '') 
ELSE 
IsNull((Select Top 1 CC_ContactInfo.Phone From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = CC_Transaction.ID), IsNull((Select InvoicePayments.CC_PhoneNum From Invoicepayments Where InvoicePayments.CC_CreditCardNum = 'ccid_' + cast(ID as nvarchar(20))), '')) 
END 
END 
END
, ValidThrough = ISNULL((select top 1 CC_Payment.ValidThrough From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), '')
, Notes = PurchaseDescr
, DateCreated = TranDate 
, DateChanged = TranDate 
, ChangedBy = ProcessedBy 
, CC_TransactionID = tmp_CC_TransactionID
, BelbenixTransactionResponse = IsNull((BelbenixTransactionResponse), '')
From CC_Transaction, #tmp_CC_Transaction_Data

                                                   </xml>

            ' The comma join of CC_Transaction with the temp table is narrowed by this condition
            ' to one row per cached transaction. The condition ends up inside the CTE because
            ' Part2 starts with the closing parenthesis.
            resultsSql = templateXml.Value & " Where ID = tmp_CC_TransactionID "
        Catch ex As Exception
            Throw ex
        End Try

        Return resultsSql
    End Function

    ''' <summary>
    ''' Closes the tmp_Data CTE and returns all of its columns. This result set is what fills the
    ''' CC_Payment table.
    ''' </summary>
    Private Function GetSelectStatementPart2() As String
        Dim resultsSql As String = ""
        Try
            Dim templateXml As XElement =
            <xml>
                                                       
                                                       )

Select * from tmp_Data


                                                   </xml>

            resultsSql = templateXml.Value
        Catch ex As Exception
            Throw ex
        End Try

        Return resultsSql
    End Function

    ''' <summary>
    ''' Removes the temp table at the end of the batch, so a later reload in the same connection can
    ''' create it again.
    ''' </summary>
    Private Function GetDropTempTableStatement() As String
        Dim resultsSql As String = ""
        Try
            Dim templateXml As XElement =
            <xml>
                                                         
                                                       drop table #tmp_CC_Transaction_Data; 


                                                   </xml>

            resultsSql = templateXml.Value

        Catch ex As Exception
            Throw ex
        End Try

        Return resultsSql
    End Function

    ''' <summary>
    ''' All five pages are removed and only the requested one is put back at index 0, which leaves a
    ''' single visible tab.
    ''' </summary>
    Private Sub ShowOneTabControlTab(ByVal TabPage As TabPage)
        TabControl1.TabPages.Remove(TabPage1)
        TabControl1.TabPages.Remove(TabPage2)
        TabControl1.TabPages.Remove(TabPage3)
        TabControl1.TabPages.Remove(TabPage4)
        TabControl1.TabPages.Remove(TabPage5)

        TabControl1.TabPages.Insert(0, TabPage)
    End Sub
    ''' <summary>
    ''' Runs the WC_WebInput2 procedure once per collected ID, opening a new data object on each
    ''' pass. Every result is appended to the same table, so rows accumulate in the order the IDs
    ''' were added.
    ''' </summary>
    Private Sub FillWebInputDataTable()
        For Each WebInputResponseID As Integer In mary_WebInputResponseIDs
            Dim objData As New IG_Data("")
            ' The filter is passed to the procedure as one quoted text argument. An ID of 42 gives
            ' EXECUTE WC_WebInput2 'ResponseID IN (42)'.
            Dim strSQL As String = "EXECUTE WC_WebInput2 'ResponseID IN (" & WebInputResponseID.ToString & ")'"
            objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dsWebInput.Tables(0))
            objData.Dispose()
        Next
    End Sub
#End Region


End Class
