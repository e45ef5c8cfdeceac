' Drives a form for credit card payments that still need a refund and have not been handled
' manually. On load the form fills a grid with those transactions and caches their contact rows; a
' left click on a selected row shows its addresses, phone, email, latest attempt result and
' attempt count. Context menu items mark rows as manually processed and reload the grid, or list a
' row's refund attempts on a second tab. A third handler sends refunds through the row's gateway
' and writes each attempt and the updated original row inside one SQL transaction. Every handler
' records failures through IG_Error and shows the message.
Imports System.Data.SqlClient
Imports BelreNo
''' <summary>
''' Grid queries and detail lookups work from the grid's ID column, which is matched against the
''' PaymentTransactionID of the attempt rows.
''' </summary>
Public Class frmCreditCardManualRefunds
    Inherits WC_WindowsForm

#Region "Declarations"

    ''' <summary>
    ''' Contact rows for every transaction loaded into the grid. GetCCRefundContactInfo fills this
    ''' table, and the grid click handler scans it by CC_TransactionID instead of querying per
    ''' click.
    ''' </summary>
    Dim mdt_CCRefundContactInfo As New DataTable

#End Region

#Region "Events"

    ''' <summary>
    ''' The wait cursor is always restored, because GetSetUp catches and reports its own exceptions
    ''' instead of letting them escape this handler.
    ''' </summary>
    Private Sub frmCreditCardRefundResults_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        GetSetUp()

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Only left clicks are handled. Each selected row clears and refills the same text boxes, so
    ''' with several rows selected, the last selected row in grid order is the one shown.
    ''' </summary>
    Private Sub dgManualRefunds_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgManualRefunds.MouseClick

        Try
            If e.Button = MouseButtons.Left Then

                Dim oRow As Xceed.Grid.DataRow
                Dim oCCRefundContactInfoRow As DataRow
                For Each oRow In dgManualRefunds.DataRows

                    If oRow.IsSelected Then

                        txtCCAddress.Clear()
                        txtOtherAddress.Clear()
                        txtPhone.Clear()
                        txtEmail.Clear()
                        txtRefundResults.Clear()
                        txtRefundAttemptsCount.Clear()

                        ' The grid row's ID is passed as the PaymentTransactionID, so the result
                        ' and count describe refund attempts recorded against this payment row.
                        txtRefundResults.Text = GetRefundAttemptResult(CInt(oRow.Cells.Item("ID").Value))

                        txtRefundAttemptsCount.Text = GetRefundAttemptsCountForTransaction(CInt(oRow.Cells.Item("ID").Value)).ToString

                        ' Each cached contact row for this transaction is placed by IsCCAddress.
                        ' True fills txtCCAddress, phone and email, and false fills
                        ' txtOtherAddress, so a later matching row of the same kind overwrites an
                        ' earlier one.
                        For Each oCCRefundContactInfoRow In mdt_CCRefundContactInfo.Rows

                            If CInt(oCCRefundContactInfoRow.Item("CC_TransactionID")) = CInt(oRow.Cells.Item("ID").Value) Then
                                Dim msAddress As String = ""
                                ' Lines are Name, Address1, optional Address2, "City, State", then
                                ' Zip with "-ZipExt" added only when ZipExt is non-empty, then
                                ' optional County and Country.
                                If CBool(oCCRefundContactInfoRow.Item("IsCCAddress")) Then
                                    Dim sPhone As String = ""
                                    msAddress = oCCRefundContactInfoRow.Item("Name").ToString + vbNewLine

                                    msAddress = msAddress + oCCRefundContactInfoRow.Item("Address1").ToString + vbNewLine

                                    If oCCRefundContactInfoRow.Item("Address2").ToString <> "" Then msAddress = msAddress + oCCRefundContactInfoRow.Item("Address2").ToString + vbNewLine

                                    msAddress = msAddress + oCCRefundContactInfoRow.Item("City").ToString + ", " + oCCRefundContactInfoRow.Item("State").ToString + vbNewLine

                                    msAddress = msAddress + oCCRefundContactInfoRow.Item("Zip").ToString()
                                    If oCCRefundContactInfoRow.Item("ZipExt").ToString <> "" Then
                                        msAddress = msAddress + "-" + oCCRefundContactInfoRow.Item("ZipExt").ToString() + vbNewLine
                                    Else
                                        msAddress = msAddress + vbNewLine
                                    End If

                                    If oCCRefundContactInfoRow.Item("County").ToString <> "" Then msAddress = msAddress + oCCRefundContactInfoRow.Item("County").ToString + vbNewLine

                                    If oCCRefundContactInfoRow.Item("Country").ToString <> "" Then msAddress = msAddress + oCCRefundContactInfoRow.Item("Country").ToString + vbNewLine

                                    txtCCAddress.Text = msAddress

                                    'Phone & Email
                                    sPhone = oCCRefundContactInfoRow.Item("Phone").ToString

                                    ' The extension is appended as " ext." plus Ext only when Ext
                                    ' is non-empty; otherwise the phone text is the bare Phone
                                    ' value.
                                    If oCCRefundContactInfoRow.Item("Ext").ToString <> "" Then
                                        sPhone = sPhone + " ext." + oCCRefundContactInfoRow.Item("Ext").ToString
                                    End If

                                    txtPhone.Text = sPhone
                                    txtEmail.Text = oCCRefundContactInfoRow.Item("Email").ToString


                                Else

                                    ' The non-card address uses the same line layout as the card
                                    ' address but carries no phone or email.
                                    msAddress = oCCRefundContactInfoRow.Item("Name").ToString + vbNewLine

                                    msAddress = msAddress + oCCRefundContactInfoRow.Item("Address1").ToString + vbNewLine

                                    If oCCRefundContactInfoRow.Item("Address2").ToString <> "" Then msAddress = msAddress + oCCRefundContactInfoRow.Item("Address2").ToString + vbNewLine

                                    msAddress = msAddress + oCCRefundContactInfoRow.Item("City").ToString + ", " + oCCRefundContactInfoRow.Item("State").ToString + vbNewLine

                                    msAddress = msAddress + oCCRefundContactInfoRow.Item("Zip").ToString()

                                    If oCCRefundContactInfoRow.Item("ZipExt").ToString <> "" Then
                                        msAddress = msAddress + "-" + oCCRefundContactInfoRow.Item("ZipExt").ToString() + vbNewLine
                                    Else
                                        msAddress = msAddress + vbNewLine
                                    End If

                                    If oCCRefundContactInfoRow.Item("County").ToString <> "" Then msAddress = msAddress + oCCRefundContactInfoRow.Item("County").ToString + vbNewLine

                                    If oCCRefundContactInfoRow.Item("Country").ToString <> "" Then msAddress = msAddress + oCCRefundContactInfoRow.Item("Country").ToString + vbNewLine

                                    txtOtherAddress.Text = msAddress
                                End If
                            End If
                        Next

                        GetRefundAttemptResult(CInt(oRow.Cells.Item("ID").Value))

                    End If
                Next

            End If

        Catch ex As Exception

            ' Shared error path: the user name, catalog, stack trace, message, inner exception
            ' text and form name are recorded before the message box is shown.
            Dim oError As New IG_Error

            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If

            oError.FormName = Me.Name
            oError.RecordError()

            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub

    ''' <summary>
    ''' Each selected row is flagged ManuallyProcessed = 1. The grid query only returns rows with
    ''' ManuallyProcessed = 0, so the refresh drops those rows from the grid.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        '****************************************************
        'Date: September 13, 2012
        'Filename: frmCreditCardManualRefunds.vb
        'Called From: The ContextMenu under the main section of the screen.
        '****************************************************


        Try
            Dim oRow As Xceed.Grid.DataRow

            For Each oRow In dgManualRefunds.DataRows

                If oRow.IsSelected Then
                    Dim oCCTransaction As IG_CCTransaction = Nothing

                    ' A fresh object per row holds only the ID and the flag needed by the
                    ' mark-as-manually-processed update.
                    oCCTransaction = New IG_CCTransaction
                    oCCTransaction.ID = CInt(oRow.Cells.Item("ID").Value)
                    oCCTransaction.ManuallyProcessed = 1

                    oCCTransaction.UpdateCC_TransactionMarkAsManuallyProcessed()

                End If

            Next
            ' Reload after all updates so the grid and the contact cache reflect the new flags;
            ' the success box appears only if no row threw.
            GetTransactionData()

            MessageBox.Show("Update successful.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception

            Dim oError As New IG_Error

            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If

            oError.FormName = Me.Name
            oError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub

    ''' <summary>
    ''' DsCCTransactions2 is cleared on every call, so with several rows selected, only the last
    ''' selected row's attempts remain on the tab.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        '****************************************************
        'Date: December 13, 2012
        'Filename: frmCreditCardManualRefunds.vb
        'Purpose: Show the refund attempts for the selected row
        '****************************************************
        Try
            Dim oRow As Xceed.Grid.DataRow
            For Each oRow In dgManualRefunds.DataRows

                If oRow.IsSelected Then
                    GetRefundAttemptsForTransaction(CInt(oRow.Cells.Item("ID").Value))
                End If

            Next
            ' Switches to the tab that shows DsCCTransactions2 once loading is done, even when no
            ' row was selected.
            TabControl1.SelectedTab = TabPage2
        Catch ex As Exception

            Dim oError As New IG_Error

            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If

            oError.FormName = Me.Name
            oError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' For each selected row a refund is sent to the row's gateway. The attempt is inserted as a
    ''' new CC_Transaction and the original row's refund fields are updated, all on one connection
    ''' and transaction.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim oRow As Xceed.Grid.DataRow

        ' The gateway, processor and both transaction objects are created once and reused across
        ' all selected rows, so each row overwrites the previous row's values.
        Dim oCCGateway As New IG_CCGateway
        Dim oCCGatewayRow As dsCCGateways.CCGatewaysRow
        Dim oCCProcessing As New IG_CreditCardProcessing
        Dim oNew_CCTransaction As New IG_CCTransaction
        Dim oOld_CCTransaction As New IG_CCTransaction

        ' The connection must be open before BeginTransaction. Every insert and update below
        ' passes objTrans, so they commit or roll back together.
        SqlConnection1.Open()
        Dim objTrans As SqlClient.SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try

            For Each oRow In dgManualRefunds.DataRows
                If oRow.IsSelected Then
                    ' The gateway settings come from the grid row's CCGatewayID. GatewayTypeID
                    ' selects the branch: 1 uses the AuthNet credentials and refund call, 3 uses
                    ' the PayPal ones, and other values make no gateway call.
                    oCCGatewayRow = oCCGateway.GetCCGatewayDataRow(CInt(oRow.Cells.Item("CCGatewayID").Value))

                    If oCCGatewayRow.GatewayTypeID = 1 Then
                        oCCProcessing.AuthNetUsername = oCCGatewayRow.AuthNet_APILogin.ToLower.Trim
                        oCCProcessing.AuthNetTransactionKey = oCCGatewayRow.AuthNet_APITranKey.Trim
                        oCCProcessing.TransactionID = oRow.Cells.Item("TransactionID").Value.ToString 'This is the original TransactionID of the payment for the refund
                        oCCProcessing.CardNumber = oRow.Cells.Item("CardNumLast4Digits").Value.ToString
                        oCCProcessing.Amount = CDbl(oRow.Cells.Item("Amount").Value)

                        oCCProcessing.ProcessAuthNetCreditCardRefund()

                    ElseIf oCCGatewayRow.GatewayTypeID = 3 Then
                        oCCProcessing.PayPalUsername = oCCGatewayRow.PayPal_Username.Trim
                        oCCProcessing.PayPalIPAddress = oCCGatewayRow.PayPal_IP.Trim
                        oCCProcessing.TransactionID = oRow.Cells.Item("TransactionID").Value.ToString


                        oCCProcessing.ProcessPayPalCreditCardRefund(CType(1, com.paypal.soap.api.RefundPurposeTypeCodeType), "", 0)
                    End If

                    ' The processor's TransactionID, AuthorizationCode and ProcessingResult are
                    ' read back after the call, so the new row stores what the gateway returned
                    ' rather than the grid's values.
                    oNew_CCTransaction.TransactionID = oCCProcessing.TransactionID
                    oNew_CCTransaction.AuthorizationCode = oCCProcessing.AuthorizationCode
                    oNew_CCTransaction.Result = oCCProcessing.ProcessingResult
                    ' Success is decided by text: a result containing "Success." gives Succeeded =
                    ' 1, and any other text, including an empty result, gives 0.
                    If oCCProcessing.ProcessingResult.Contains("Success.") Then
                        oNew_CCTransaction.Succeeded = 1
                    Else
                        oNew_CCTransaction.Succeeded = 0
                    End If
                    oNew_CCTransaction.TranDate = DateTime.Now.ToString
                    oNew_CCTransaction.CardType = oRow.Cells.Item("CardType").Value.ToString
                    oNew_CCTransaction.ProcessMethod = oRow.Cells.Item("ProcessMethod").Value.ToString
                    oNew_CCTransaction.Amount = CDbl(oRow.Cells.Item("Amount").Value)
                    oNew_CCTransaction.CardNumLast4Digits = oRow.Cells.Item("CardNumLast4Digits").Value.ToString
                    oNew_CCTransaction.IPAddress = oRow.Cells.Item("IPAddress").Value.ToString
                    oNew_CCTransaction.ProcessedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    oNew_CCTransaction.CCGatewayID = CInt(oRow.Cells.Item("CCGatewayID").Value)
                    oNew_CCTransaction.RefundReason = oRow.Cells.Item("RefundReason").Value.ToString
                    ' The new attempt row keeps the original payment's gateway TransactionID from
                    ' the grid, separate from the new TransactionID set above.
                    oNew_CCTransaction.PaymentTransactionID = oRow.Cells.Item("TransactionID").Value.ToString
                    oNew_CCTransaction.PurchaseDescr = oRow.Cells.Item("PurchaseDescr").Value.ToString
                    oNew_CCTransaction.WebInputResponseID = CInt(oRow.Cells.Item("WebInputResponseID").Value)

                    oNew_CCTransaction.InsertCC_Transaction(SqlConnection1, objTrans)

                    oOld_CCTransaction.ID = CInt(oRow.Cells.Item("ID").Value)
                    ' A failed attempt leaves RefundRequired = 1, so the row stays in the grid
                    ' query. A successful one sets it to 0, and the row drops out on the next
                    ' load.
                    If oNew_CCTransaction.Succeeded = 0 Then
                        'Refund still has not been processed
                        oOld_CCTransaction.RefundRequired = 1
                    Else
                        oOld_CCTransaction.RefundRequired = 0
                    End If
                    ' ManuallyProcessed is written back as 0 whatever the outcome, so the grid
                    ' query's second condition still holds for a failed row.
                    oOld_CCTransaction.ManuallyProcessed = 0
                    ' The attempt counter is the grid's value plus one; for example, a row showing
                    ' 2 attempts is saved with 3.
                    oOld_CCTransaction.RefundAttempts = CInt(oRow.Cells.Item("RefundAttempts").Value) + 1
                    oOld_CCTransaction.UpdateCC_TransactionRefundData(SqlConnection1, objTrans)


                End If
            Next

            ' The commit happens only after every selected row has been written. An exception on
            ' any row rolls back the database writes for all rows, but gateway calls already made
            ' are not part of the SQL transaction.
            objTrans.Commit()

            ' The message reflects only the last row processed, because oNew_CCTransaction carries
            ' the final row's Succeeded value after the loop.
            If oNew_CCTransaction.Succeeded = 0 Then
                MessageBox.Show("Refund failed.  Please see the last refund attempt for this payment transaction for details.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("Refund processed!", "Success!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Catch ex As Exception

            Dim oError As New IG_Error

            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If

            oError.FormName = Me.Name
            oError.RecordError()

            ' The error is recorded before the rollback, so the log entry is written even if the
            ' rollback itself fails.
            IG_SQLTransaction.RollBackTransaction(objTrans, ex)
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The Finally block closes the connection on both the commit and the rollback path,
            ' checking State so an already closed connection is left alone.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try
    End Sub
#End Region

#Region "Methods"

    ''' <summary>
    ''' Defaults must be applied before the grid is wired to the context menu and filled. Errors
    ''' here are recorded and shown rather than thrown back to the Load handler.
    ''' </summary>
    Private Sub GetSetUp()
        Try

            Dim oFormSetUp As New FormSetUp
            oFormSetUp.ApplyDefaults(Me)

            dgManualRefunds.ContextMenu = ContextMenu1
            ' MenuItem3 is removed from the context menu attached to the grid, so that menu offers
            ' only the other items.
            ContextMenu1.MenuItems.Remove(MenuItem3)

            GetTransactionData()


        Catch ex As Exception

            Dim oError As New IG_Error

            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If

            oError.FormName = Me.Name
            oError.RecordError()

            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: transactions are loaded first, then their IDs select the contact rows, so
    ''' the contact cache matches whatever the grid query returned. Exceptions are rethrown for the
    ''' caller's error handler.
    ''' </summary>
    Private Sub GetTransactionData()
        Try
            Dim al_CCTransactions As New ArrayList
            Dim dr_CCTransactionsRow As DataRow

            GetCCTransactionDataTable()

            For Each dr_CCTransactionsRow In DsCCTransactions1.Tables(0).Rows
                al_CCTransactions.Add(CInt(dr_CCTransactionsRow.Item("ID")))
            Next

            GetCCRefundContactInfo(al_CCTransactions)
        Catch ex As Exception
            Throw ex
        End Try


    End Sub

    ''' <summary>
    ''' DsCCTransactions1 is cleared before the fill, so a reload replaces the grid rows rather than
    ''' appending to them.
    ''' </summary>
    Private Sub GetCCTransactionDataTable()
        '****************************************************
        'Date: September 13, 2012
        'Filename: frmCreditCardManualRefunds.vb
        'Purpose: Get the Credit Card Transactions which need
        'to be refunded manually during the call with the
        'donor
        'Called From: GetTransationData
        '****************************************************

        Try
            Dim msSQL As String

            DsCCTransactions1.Clear()

            msSQL = ""

            'Get the credit card transactions which still require a refund and were not processed manually
            msSQL = "SELECT * FROM CC_Transaction WHERE RefundRequired = 1 AND ManuallyProcessed = 0"


            ' daCCTransactions is shared with GetRefundAttemptsForTransaction, which rewrites its
            ' CommandText. Each caller must therefore set the command text immediately before its
            ' own Fill.
            daCCTransactions.SelectCommand.CommandText = msSQL
            daCCTransactions.Fill(DsCCTransactions1.Tables("CC_Transaction"))

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    Private Sub GetCCRefundContactInfo(ByVal ary As ArrayList)

        '****************************************************
        'Date: September 14, 2012
        'Filename: frmCreditCardManualRefunds.vb
        'Purpose: Get the contact information for the refund requests
        'in the screen
        'Called From: GetTransationData
        '****************************************************

        Try
            ' With no transactions the query is skipped entirely, so an empty IN list is never
            ' sent, and the contact table is left as it was.
            If ary.Count > 0 Then
                Dim oGetData As New IG_Data("")
                Dim msSQL As String

                msSQL = ""

                ' The helper's output for the collected IDs goes inside IN (...), limiting contact
                ' rows to transactions now in the grid.
                msSQL = "SELECT * FROM CC_ContactInfo WHERE CC_TransactionID in (" + oGetData.ConvertArraylistToCommaSeperatedString(ary) + ")"

                ' The adapter fills the form-level table that the grid click handler reads, and
                ' the IG_Data object is disposed after the fill.
                oGetData.GetDataAdapter(msSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(mdt_CCRefundContactInfo)
                oGetData.Dispose()

            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub


    ''' <summary>
    ''' Returns the Result of the newest attempt for the payment: rows are ordered by ID descending
    ''' and only the top one is read.
    ''' </summary>
    Private Function GetRefundAttemptResult(ByVal PaymentTransactionID As Integer) As String
        Dim sResult As String = ""

        Try
            Dim oData As New IG_Data("")

            sResult = oData.ExecuteScalarCommand("SELECT Top 1 Result FROM CC_Transaction WHERE PaymentTransactionID = " + PaymentTransactionID.ToString + " Order By ID DESC", IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString

            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return sResult

    End Function

    ''' <summary>
    ''' Counts every CC_Transaction row whose PaymentTransactionID matches, whether or not the
    ''' attempt succeeded.
    ''' </summary>
    Private Function GetRefundAttemptsCountForTransaction(ByVal PaymentTransactionID As Integer) As Integer
        Dim nCount As Integer = 0

        Try
            Dim oData As New IG_Data("")

            nCount = CInt(oData.ExecuteScalarCommand("SELECT Count(*) FROM CC_Transaction WHERE PaymentTransactionID = " + PaymentTransactionID.ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing))

            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return nCount

    End Function

    ''' <summary>
    ''' Loads every attempt row for one payment into DsCCTransactions2, which the attempts tab
    ''' displays. Clearing first keeps rows from an earlier payment from mixing in.
    ''' </summary>
    Private Sub GetRefundAttemptsForTransaction(ByVal PaymentTransactionID As Integer)

        Try
            DsCCTransactions2.Clear()
            Dim msSQL As String
            msSQL = ""

            msSQL = "SELECT * FROM CC_Transaction WHERE PaymentTransactionID = " + PaymentTransactionID.ToString


            daCCTransactions.SelectCommand.CommandText = msSQL
            daCCTransactions.Fill(DsCCTransactions2.Tables("CC_Transaction"))

        Catch ex As Exception
            Throw ex
        End Try

    End Sub


#End Region


End Class
