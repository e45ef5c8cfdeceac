' Loads credit card payment records into a dataset, combining gateway transaction rows and stored
' card payment rows into one list, and then flags which transactions were refunded or voided. On
' load, the form sets the connection string and fills the gateway dropdown. It then checks the
' user's access level, and only at level 2 does it run the query and mark the rows. The SQL batch
' is built from five string builders in a fixed order: the temp table fill, the transaction half
' of a CTE, the payment half joined by UNION ALL, the final select, and the temp table drop.
' Caller-supplied WHERE text, set through SQLWhereStatement before load, replaces the date and
' gateway filters and locks those controls.
Imports BelreNo
Imports System.Data.SqlClient

Partial Public Class frmCreditCardPayments
    Inherits WC_WindowsForm


#Region "Properties"

    ''' <summary>
    ''' Property to pass in the where statement from calling form.
    ''' </summary>
    Public Property SQLWhereStatement() As String
        Get
            ' Returns the caller's WHERE text. When it is empty, the date pickers and the gateway
            ' dropdown decide which rows are loaded.
            Return mstr_WhereStatement
        End Get
        Set(ByVal value As String)
            ' Must be set before the form loads, because the load handler builds and runs the
            ' query from it.
            mstr_WhereStatement = value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Replaces the refunded-ID list with the caller's list. The old list object is emptied first,
    ''' so any other reference to that old list also sees it cleared.
    ''' </summary>
    Public Sub SetRefundedIDsToArrayList(ByVal ary As ArrayList)
        Me.mary_RefundedIDs.Clear()
        Me.mary_RefundedIDs = ary
    End Sub

    ''' <summary>
    ''' Same pattern as SetRefundedIDsToArrayList: the old list is emptied, then the caller's list
    ''' becomes the field.
    ''' </summary>
    Public Sub SetNotRefundedIDsToArrayList(ByVal ary As ArrayList)
        Me.mary_NotRefundedIDs.Clear()
        Me.mary_NotRefundedIDs = ary
    End Sub

#End Region

#Region "Form Event Handlers"

    ''' <summary>
    ''' Load form
    ''' </summary>
    Private Sub frmCreditCardPayments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The connection string is assigned before any data work. GetCreditCardPayments closes
            ' SqlConnection1 when it finishes.
            SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

            ' Must run before the query is built. GetSelectStatementPart1 and Part2 read the
            ' selected gateway from ddCCGateway when no WHERE text was supplied.
            GetSetUp()

            ' figure out security access
            Dim objSec As New IG_UserSecurity
            ' The security element name is passed exactly as written, including its leading
            ' spaces.
            Dim int_Security As Integer = objSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Credit Card Processing")

            ' Only access level 2 allows processing. Any other value disables preview, the link,
            ' the grid menu and the date pickers, and no payment data is loaded.
            If int_Security <> 2 Then
                MessageBox.Show("You user role does not have access to credit card payment processing.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                cmdPreview.Enabled = False
                lnkTPN.Enabled = False
                dgCCPayments.ContextMenu = Nothing
                dteStartDate.Enabled = False
                dteEndDate.Enabled = False

            Else
                ' Order matters. The refund and void passes walk the rows that
                ' GetCreditCardPayments has just filled, so running them first would find an empty
                ' table.
                GetCreditCardPayments()
                AddRefundDataToDataTable()
                AddVoidDataToDataTable()

            End If

        Catch ex As Exception
            'Error Handling
            Dim obError As New IG_Error
            ' Any failure during load is recorded through IG_Error with user, database, stack and
            ' form name. The message is then shown, and the form stays open.
            obError.ErrorDate = Date.Now.ToString
            obError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            obError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            obError.StackTrace = ex.StackTrace
            obError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then obError.InnerException = ex.InnerException.ToString
            obError.FormName = Me.Name
            obError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub
    Private Sub frmCreditCardPayments_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Dim frm As Form
        ' Every open form named frmEventsMain reloads its child records, so the events screen
        ' reflects what was done here.
        For Each frm In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If frm.Name = "frmEventsMain" Then DirectCast(frm, frmEventsMain).GetEventChildRecords()
        Next
        MyBase.Dispose()

    End Sub

#End Region

#Region "Private Methods"

    Private Sub GetSetUp()

        Dim objSetUp As New FormSetUp
        objSetUp.ApplyDefaults(Me)

        Dim objCCGateway As New IG_CCGateway
        ' The dropdown is bound to the gateway list. Later code reads CCGatewayID back from
        ' SelectedItem as a DataRowView, so this binding shape must stay.
        ddCCGateway.DataSource = objCCGateway.GetCCGateways(True)
        ddCCGateway.ValueMember = "CCGatewayID"
        ddCCGateway.DisplayMember = "Name"
        objCCGateway = Nothing

    End Sub

    ''' <summary>
    ''' Set refunded column data to 1 when there was a refunded
    ''' </summary>
    Private Sub AddRefundDataToDataTable()

        Try
            ' An empty result table skips the pass entirely.
            If DsCCPayments21.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In DsCCPayments21.Tables(0).Rows
                    ' Method 1 marks rows that come from CC_Transaction. Method 2 rows come from
                    ' CC_Payment and are set to 0 without a query.
                    If CInt(dr("Method")) = 1 Then
                        Dim obData As New IG_Data("")

                        Dim int_RefundCount = 0

                        ' Counts transactions that point back to this one through
                        ' PaymentTransactionID, succeeded or were manually processed, and are not
                        ' void. For example, transaction 500 with one successful non-void row
                        ' whose PaymentTransactionID is 500 gives a count of 1, so Refunded
                        ' becomes 1. One query runs per Method 1 row.
                        int_RefundCount = CInt(obData.ExecuteScalarCommand("Select Count(*) From CC_Transaction Where PaymentTransactionID = " + dr("CC_TransactionID").ToString + " And (Succeeded = 1 Or ManuallyProcessed = 1) And Void = 0", IG_Data.ExpectedType.NumberType, Nothing, Nothing))

                        ' A new IG_Data is created and disposed for each row rather than shared
                        ' across the loop.
                        obData.Dispose()

                        If int_RefundCount > 0 Then
                            dr("Refunded") = 1
                        Else
                            dr("Refunded") = 0
                        End If

                    Else
                        dr("Refunded") = 0

                    End If


                Next
            End If

        Catch ex As Exception
            ' Errors go back to the load handler, which records and shows them.
            Throw ex
        End Try


    End Sub

    ''' <summary>
    ''' Set voided column data to 1 when there was a void
    ''' </summary>
    Private Sub AddVoidDataToDataTable()

        Try
            ' Mirrors AddRefundDataToDataTable except for the Void = 1 test. A row can end up with
            ' both flags set when it has separate linked refund and void transactions.
            If DsCCPayments21.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In DsCCPayments21.Tables(0).Rows
                    If CInt(dr("Method")) = 1 Then
                        Dim obData As New IG_Data("")

                        Dim int_RefundCount = 0

                        ' Same count as the refund pass, but only linked rows with Void = 1 are
                        ' counted. The variable name is reused from the refund pass.
                        int_RefundCount = CInt(obData.ExecuteScalarCommand("Select Count(*) From CC_Transaction Where PaymentTransactionID = " + dr("CC_TransactionID").ToString + " And (Succeeded = 1 Or ManuallyProcessed = 1) And Void = 1", IG_Data.ExpectedType.NumberType, Nothing, Nothing))

                        obData.Dispose()

                        If int_RefundCount > 0 Then
                            dr("Voided") = 1
                        Else
                            dr("Voided") = 0
                        End If

                    Else
                        ' Non-transaction rows (Method 2) are never marked voided.
                        dr("Voided") = 0

                    End If


                Next
            End If

        Catch ex As Exception
            Throw ex
        End Try


    End Sub


    Private Sub GetCreditCardPayments()
        Me.Cursor = Cursors.WaitCursor

        Try

            ' get data from CC_Payments and CC_Transactions table
            Dim str_SQLStatement As String = Me.GetTempTableStatement() + Me.GetSelectStatementPart1() + Me.GetSelectStatementPart2() + Me.GetSelectStatementPart3() + GetDropTempTableStatement()
            ' With caller WHERE text, the date and gateway controls are locked, because the query
            ' builders ignore them in that case.
            If Me.mstr_WhereStatement <> "" Then
                dteStartDate.Enabled = False
                dteEndDate.Enabled = False
                ddCCGateway.Enabled = False
            End If

            ' fill data adapter
            Me.DsCCPayments21.Clear()
            ' The batch runs many correlated subqueries per row, so the timeout is raised to 240
            ' seconds.
            daCCPayment.SelectCommand.CommandTimeout = 240
            daCCPayment.SelectCommand.CommandText = str_SQLStatement

            ' The batch's only result set is the final select from tmp_Data, which lands in
            ' Tables(0).
            daCCPayment.Fill(DsCCPayments21)

            DecryptCreditCardNumbers()

            'Now let's check for WebInput_ID
            If DsCCPayments21.Tables(0).Columns("PendingWebInputAcceptance") Is Nothing Then
                Dim dc As DataColumn = New DataColumn("PendingWebInputAcceptance", GetType(Integer))
                DsCCPayments21.Tables(0).Columns.Add(dc)
            End If

            Dim obData As New IG_Data("")
            For Each dr As DataRow In DsCCPayments21.Tables(0).Rows
                ' Looks for a WebInput row not yet tied to an invoice (WC_InvoiceNum = 0) whose
                ' card number is 'ccid_' plus this row's transaction ID. Method 2 rows carry
                ' CC_TransactionID 0, so they look for 'ccid_0'.
                Dim str_sql As String = "Select top 1 ISNULL(ID, 0) From WebInput Where WebInput.WC_InvoiceNum = 0 AND WebInput.CreditCardNumber = 'ccid_" & dr("CC_TransactionID").ToString & "'"
                Dim str_WebInputID As String = obData.ExecuteScalarCommand(str_sql, IG_Data.ExpectedType.NumberType, Nothing, Nothing).ToString
                ' ISNULL only covers a null ID on a found row. An empty string result is turned
                ' into 0 here so CInt does not fail.
                If str_WebInputID = "" Then str_WebInputID = "0"

                dr("PendingWebInputAcceptance") = CInt(str_WebInputID)
            Next

            ' Grid rows for gateway transactions (Method 1) are made read-only and shaded with the
            ' control colour. Method 2 rows stay editable.
            For Each r As Xceed.Grid.DataRow In dgCCPayments.DataRows
                If CInt(r.Cells("Method").Value) = 1 Then

                    r.ReadOnly = True
                    r.BackColor = SystemColors.Control

                End If
            Next

        Catch ex As Exception
            Throw ex

        Finally
            ' The connection is closed whether the fill succeeded or failed.
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds a SELECT INTO that creates #tmp_CC_Transaction_Data, one row per CC_Transaction ID.
    ''' Each row holds a held event signup ID, an event ID and a CC_Payment ID, each linked through
    ''' the text 'ccid_' plus the transaction ID. The event ID falls back from EventSignUpsHT to
    ''' EventSignUps, then to the invoice path, then to 0. The payment ID defaults to ''.
    ''' </summary>
    Private Function GetTempTableStatement() As String

        Dim str_SQL As String = ""

        Try
            Dim xml_SQL As XElement =
            <xml><![CDATA[
                                                       Select 
tmp_PendingEventSignUpAcceptance = ISNULL((Select top 1 EventSignUpID From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20)) ), 0) 
, tmp_EventID = ISNULL((Select Top 1 EventSignUpsHT.EventID From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 EventSignUps.EventID From EventSignUps Where EventSignUps.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 EventSignUps.EventID From EventSignUps Inner Join InvoiceLineItem On InvoiceLineItem.EventSignUpID = EventSignUps.EventSignUpID Inner Join InvoicePayments On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Where InvoicePayments.CC_CreditCardNum = 'ccid_' + cast(ID as nvarchar(20))), 0)))
, tmp_CC_PaymentID = ISNULL((select top 1 CC_Payment.CC_PaymentID From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), '') 
, tmp_CC_TransactionID = ID 
Into #tmp_CC_Transaction_Data
From CC_Transaction 
                                                   ]]></xml>
            str_SQL = xml_SQL.Value

            ' Date Filtering
            If mstr_WhereStatement.Trim = "" Then
                ' With no caller WHERE text, transactions are limited by date. Adding one day and
                ' using strict less-than includes the whole end day: a start of 3/1 and an end of
                ' 3/31 give TranDate >= 3/1 and < 4/1. With caller WHERE text, every transaction
                ' enters the temp table and no semicolon is added.
                str_SQL = str_SQL + " Where TranDate >= '" + dteStartDate.Value.ToShortDateString() + "' And TranDate < '" + dteEndDate.Value.AddDays(1).ToShortDateString() + "';"
            End If


        Catch ex As Exception
            Throw ex
        End Try

        Return str_SQL
    End Function

    Private Function GetSelectStatementPart1() As String

        Dim str_SQL As String = ""

        Try
            ' Opens the CTE tmp_Data with the transaction rows (Method 1). The leading semicolon
            ' ends the SELECT INTO when the date filter did not add one. Amount is negated when
            ' PaymentTransactionID is set, so refunds show as negative. Name and address come from
            ' the held signup first, then the contact or payment record, then the invoice payment.
            Dim xml_SQL As XElement =
            <xml><![CDATA[
;with tmp_Data as 
(
Select
 Method = 1
, Processed = Succeeded
, TransactionResult = Result
, PendingEventSignUpAcceptance = tmp_PendingEventSignUpAcceptance
, EventID = tmp_EventID
, ASF = ISNULL((select Top 1 Profile.ReportName from InvoicePayments Inner Join Profile On InvoicePayments.ProfileID = Profile.ProfileID where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(ID as nvarchar(20))), ISNULL((select Top 1 Profile.ReportName from InvoicePayments Inner Join Profile On InvoicePayments.ProfileID = Profile.ProfileID where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(PaymentTransactionID as nvarchar(20))), ''))
, CardNum = '************' + CardNumLast4Digits 
, InvoiceNum = CASE WHEN ltrim(rtrim(CC_Transaction.SubscriptionKey)) != '' THEN 
    ISNULL((Select Top 1 InvoiceLineItem.InvoiceNum From InvoiceLineItem Inner Join Billing on InvoiceLineItem.BillingID = Billing.BillingID Inner Join ARB On Billing.ARBID = ARB.ARBID Where ARB.SubscriptionKey = CC_Transaction.SubscriptionKey), 0)
ELSE 
    ISNULL((select Top 1 InvoiceLineItem.InvoiceNum from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(ID as nvarchar(20))), ISNULL((select Top 1 InvoiceLineItem.InvoiceNum from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(PaymentTransactionID as nvarchar(20))), ''))
END
, RevenueItem = ISNULL((select Top 1 RevenueItems.ItemName from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Inner Join RevenueItems On InvoiceLineItem.itemNum = RevenueItems.ItemNum where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(ID as nvarchar(20))), ISNULL((select Top 1 RevenueItems.ItemName from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Inner Join RevenueItems On InvoiceLineItem.itemNum = RevenueItems.ItemNum where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(PaymentTransactionID as nvarchar(20))), ''))
, RevenueDescr = ISNULL((select Top 1 RevenueItems.Descr from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Inner Join RevenueItems On InvoiceLineItem.itemNum = RevenueItems.ItemNum where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(ID as nvarchar(20))), ISNULL((select Top 1 RevenueItems.Descr from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Inner Join RevenueItems On InvoiceLineItem.itemNum = RevenueItems.ItemNum where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(PaymentTransactionID as nvarchar(20))), ''))
, CC_GatewayID = CCGatewayID 
, CC_PaymentID = tmp_CC_PaymentID
, ProfileID = ISNULL(InvPayment.ProfileID, '')
, PaymentHeaderID = ISNULL(InvPayment.PaymentHeaderID, '')
, PaymentDate = TranDate 
, Amount = CASE WHEN PaymentTransactionID != '' THEN Amount * -1 ELSE Amount END
, CardType as CardType
, NameOnCard = CASE WHEN tmp_PendingEventSignUpAcceptance != 0 THEN IsNull(EventSUHT.CC_NameOnCard, '') ELSE CASE WHEN tmp_EventID != 0 THEN IsNull(CC_Contact.Name, '') ELSE CASE WHEN tmp_CC_PaymentID != '' THEN ISNULL(CC_Pay.NameOnCard, '') ELSE IsNull(CC_Contact.Name, IsNull(InvPayment.CC_NameOnCard, '')) END END END
, Address1 = CASE WHEN tmp_PendingEventSignUpAcceptance != 0 THEN IsNull(EventSUHT.CC_BillingAddress, '') ELSE CASE WHEN tmp_EventID != 0 THEN IsNull(CC_Pay.Address1, '') ELSE CASE WHEN tmp_CC_PaymentID != '' THEN ISNULL(CC_Pay.Address1, '') ELSE IsNull(CC_Contact.Address1, IsNull(InvPayment.CC_BillingAddress1, '')) END END END
, Address2 = CASE WHEN tmp_CC_PaymentID != '' THEN ISNULL(CC_Pay.Address2, '') ELSE IsNull(CC_Contact.Address2, IsNull(InvPayment.CC_BillingAddress2, '')) END 
, City = CASE WHEN tmp_PendingEventSignUpAcceptance != 0 THEN IsNull(EventSUHT.CC_City, '') ELSE CASE WHEN tmp_EventID != 0 THEN IsNull(CC_Contact.City, '') ELSE CASE WHEN tmp_CC_PaymentID != '' THEN ISNULL(CC_Pay.City, '') ELSE IsNull(CC_Contact.City, IsNull(InvPayment.CC_BillingCity, '')) END END END
, State = CASE WHEN tmp_PendingEventSignUpAcceptance != 0 THEN IsNull(EventSUHT.CC_State, '') ELSE CASE WHEN tmp_EventID != 0 THEN IsNull(CC_Contact.State, '') ELSE CASE WHEN tmp_CC_PaymentID != '' THEN ISNULL(CC_Pay.State, '') ELSE IsNull(CC_Contact.State, IsNull(InvPayment.CC_BillingState, '')) END END END
, Zip = CASE WHEN tmp_PendingEventSignUpAcceptance != 0 THEN IsNull(EventSUHT.CC_Zip, '') ELSE CASE WHEN tmp_EventID != 0 THEN IsNull(CC_Contact.Zip, '') ELSE CASE WHEN tmp_CC_PaymentID != '' THEN ISNULL(CC_Pay.Zip, '') ELSE IsNull(CC_Contact.Zip, IsNull(InvPayment.CC_BillingZip, '')) END END END
, ZipExt = CASE WHEN tmp_CC_PaymentID != '' THEN ISNULL(CC_Pay.ZipExt, '') ELSE IsNull(CC_Contact.ZipExt, IsNull(InvPayment.CC_BillingZipExt, '')) END 
, Country = CASE WHEN tmp_CC_PaymentID != '' THEN ISNULL(CC_Pay.Country, '') ELSE IsNull(CC_Contact.Country, '') END 
, PIN = ISNULL(CC_Pay.PIN, '')
, PhoneNum = CASE WHEN tmp_PendingEventSignUpAcceptance != 0 THEN IsNull(EventSUHT.Phone, '') ELSE CASE WHEN tmp_EventID != 0 THEN IsNull(CC_Pay.PhoneNum, '') ELSE CASE WHEN tmp_CC_PaymentID != '' THEN ISNULL(CC_Pay.PhoneNum, '') ELSE IsNull(CC_Contact.Phone, IsNull(InvPayment.CC_PhoneNum, '')) END END END
, ValidThrough = ISNULL(CC_Pay.ValidThrough, '')
, Notes = PurchaseDescr
, DateCreated = TranDate 
, DateChanged = TranDate 
, ChangedBy = ProcessedBy 
, CC_TransactionID = tmp_CC_TransactionID
, BelbenixTransactionResponse = IsNull((BelbenixTransactionResponse), '')
, ARB = CASE WHEN CC_Transaction.SubscriptionKey != '' THEN 1 ELSE 0 END
From CC_Transaction, #tmp_CC_Transaction_Data
Outer Apply (Select Top 1 CC_ContactInfo.Name, CC_ContactInfo.Address1, CC_ContactInfo.Address2, CC_ContactInfo.City, CC_ContactInfo.State, CC_ContactInfo.Zip, CC_ContactInfo.ZipExt, CC_ContactInfo.Country, CC_ContactInfo.Phone From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = tmp_CC_TransactionID) As CC_Contact 
Outer Apply (Select Top 1 InvoicePayments.ProfileID, InvoicePayments.PaymentHeaderID, InvoicePayments.CC_NameOnCard, InvoicePayments.CC_BillingAddress1, InvoicePayments.CC_BillingAddress2, InvoicePayments.CC_BillingCity, InvoicePayments.CC_BillingState, InvoicePayments.CC_BillingZip, InvoicePayments.CC_BillingZipExt, InvoicePayments.CC_PhoneNum From InvoicePayments Where InvoicePayments.CC_CreditCardNum = 'ccid_' + cast(tmp_CC_TransactionID as nvarchar(20))) As InvPayment
Outer Apply (Select Top 1 CC_Payment.NameOnCard, CC_Payment.Address1, CC_Payment.Address2, CC_Payment.City, CC_Payment.State, CC_Payment.Zip, CC_Payment.ZipExt, CC_Payment.Country, CC_Payment.PhoneNum, CC_Payment.PIN, CC_Payment.ValidThrough From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(tmp_CC_TransactionID as nvarchar(20))) As CC_Pay
Outer Apply (Select Top 1 EventSignUps.CC_NameOnCard, EventSignUps.CC_BillingAddress, EventSignUps.CC_City, EventSignUps.CC_State, EventSignUps.CC_Zip, EventSignUps.Phone From EventSignUps Where EventSignUps.CC_CardNumber = 'ccid_' + cast(tmp_CC_TransactionID as nvarchar(20))) As EventSU
Outer Apply (Select Top 1 EventSignUpsHT.CC_NameOnCard, EventSignUpsHT.CC_BillingAddress, EventSignUpsHT.CC_City, EventSignUpsHT.CC_State, EventSignUpsHT.CC_Zip, EventSignUpsHT.Phone From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(tmp_CC_TransactionID as nvarchar(20))) As EventSUHT

                                                   ]]></xml>

            ' The FROM clause uses a comma join between CC_Transaction and the temp table, so this
            ' condition pairs each transaction with its own temp row. Without it, every row would
            ' be repeated for every other row.
            str_SQL = xml_SQL.Value + " Where ID = tmp_CC_TransactionID "

            If mstr_WhereStatement.Trim = "" Then
                ' With no caller WHERE text, only transactions for the gateway selected in the
                ' dropdown are kept. This needs the dropdown to have a selected item.
                str_SQL = str_SQL + "AND CCGatewayID = " + CInt(DirectCast(Me.ddCCGateway.SelectedItem, DataRowView).Item("CCGatewayID")).ToString
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return str_SQL
    End Function

    Private Function GetSelectStatementPart2() As String

        Dim str_SQL As String = ""

        Try
            ' The second half of the CTE adds CC_Payment rows as Method 2. UNION ALL matches
            ' columns by position, so this select list must keep the same count and order as
            ' GetSelectStatementPart1. The output names come from the first half.
            Dim xml_SQL As XElement =
            <xml><![CDATA[
UNION ALL

Select 
 Method = 2 
, Processed E
, TransactionResult
, PendingEventSignUp = 0
, EventID = Case When CardNum != '' Then ISNULL((Select Top 1 EventSignUpsHT.EventID From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = CardNum), IsNull((Select Top 1 EventSignUps.EventID From EventSignUps Where EventSignUps.CC_CardNumber = CardNum), 0)) Else 0 End
, ASF = Profile.ReportName
, CardNum
, InvoiceNum = ISNULL((Select Top 1 InvoiceNumber From InvoicePayments Inner Join PaymentHeader ON PaymentHeader.PaymentHeaderID = InvoicePayments.PaymentHeaderID Where PaymentHeader.PaymentHeaderID = CC_Payment.PaymentHeaderID), 0) 
, RevenueItem = ISNULL(RevItems.ItemName, '')
, RevenueDescr = ISNULL(RevItems.Descr, '')  
, CC_GatewayID = CCGatewayID
, CC_Payment.CC_PaymentID
, CC_Payment.ProfileID
, CC_Payment.PaymentHeaderID
, CC_Payment.PaymentDate
, CC_Payment.Amount
, CC_Payment.CardType
, CC_Payment.NameOnCard
, CC_Payment.Address1
, CC_Payment.Address2
, CC_Payment.City
, CC_Payment.State
, CC_Payment.Zip
, CC_Payment.ZipExt
, CC_Payment.Country
, CC_Payment.PIN
, CC_Payment.PhoneNum
, CC_Payment.ValidThrough
, CC_Payment.Notes
, CC_Payment.DateCreated
, CC_Payment.DateChanged
, CC_Payment.ChangedBy
, CC_TransactionID = 0
, BelbenixTransactionResponse = ''
, ARB = ISNULL((Select Top 1 Billing.ARBID From Billing Inner Join Payment_View On Billing.BillingID = Payment_View.Billing_BillingID Where Payment_View.InvoicePayments_PaymentHeaderID = CC_Payment.PaymentHeaderID), 0)
From CC_Payment 
Left Outer Join Profile ON CC_Payment.ProfileID =  Profile.ProfileID
Inner Join PaymentTypes On PaymentTypes.PaymentTypeID = (select PaymentTypeID from PaymentHeader Where PaymentHeader.PaymentHeaderID = cc_Payment.PaymentHeaderID)
Outer Apply (Select Top 1 RevenueItems.Descr, RevenueItems.ItemName From InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Inner Join RevenueItems ON InvoiceLineItem.ItemNum = RevenueItems.ItemNum Where InvoicePayments.PaymentHeaderID = CC_Payment.PaymentHeaderID) As RevItems 

                                                   ]]></xml>

            ' Payments whose CardNum starts with 'ccid_' are tied to a CC_Transaction and already
            ' appear through the first half, so they are left out here.
            str_SQL = xml_SQL.Value + " Where not(left(CardNum, 5) = 'ccid_') "

            If mstr_WhereStatement.Trim = "" Then
                ' Applies the same whole-day date range as the temp table, here on PaymentDate,
                ' and the same gateway choice, but only when no caller WHERE text is given.
                str_SQL = str_SQL + "And PaymentDate >= '" + dteStartDate.Value.ToShortDateString + "' AND PaymentDate < '" + dteEndDate.Value.AddDays(1).ToShortDateString() + "' AND CCGatewayID = " + CInt(DirectCast(Me.ddCCGateway.SelectedItem, DataRowView).Item("CCGatewayID")).ToString
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return str_SQL
    End Function

    Private Function GetSelectStatementPart3() As String

        Dim str_SQL As String = ""

        Try
            ' Closes the CTE and selects the combined rows.
            Dim xml_SQL As XElement =
            <xml><![CDATA[

                                                       )

Select * from tmp_Data


                                                   ]]></xml>

            ' Caller WHERE text is appended after the CTE, so it filters the combined rows. It
            ' must include the Where keyword and use tmp_Data column names. Either way, rows are
            ' ordered newest payment first.
            If mstr_WhereStatement <> "" Then
                ' Use WHERE as passed in.
                str_SQL = xml_SQL.Value + " " + mstr_WhereStatement + " Order By PaymentDate DESC;"
            Else
                ' Use Default WHERE.
                str_SQL = xml_SQL.Value + "Order By PaymentDate DESC;"
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return str_SQL
    End Function

    ''' <summary>
    ''' Returns the statement that drops the temp table. It is placed last in the batch so the table
    ''' still exists while the CTE reads it.
    ''' </summary>
    Private Function GetDropTempTableStatement() As String

        Dim str_SQL As String = ""

        Try
            Dim xml_SQL As XElement =
            <xml><![CDATA[

                                                       drop table #tmp_CC_Transaction_Data; 


                                                   ]]></xml>

            str_SQL = xml_SQL.Value


        Catch ex As Exception
            Throw ex
        End Try

        Return str_SQL
    End Function

#End Region

End Class
