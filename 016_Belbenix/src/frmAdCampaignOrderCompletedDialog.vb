' The form edits one ad campaign order row that the caller assigns before the form is shown. On
' load it fills the completed-by, banner, listing and adjustment-type choices and copies the row's
' values into the controls. On save it writes those values back to every order detail of the
' order. When the cancelled box is ticked, save first runs a separate transaction that posts
' negative adjustments against the invoice's payments and line items and marks each order detail
' cancelled. A second transaction then records the completion fields. Banner and listing choices
' come from a client database found through the campaign's profile ID.
Imports BelreNo

Public Class frmAdCampaignOrderCompletedDialog
    ''' <summary>
    ''' Supplied through AdCampaignOrderDataRow; Load reads its display values, and save reads
    ''' OrderID, InvoiceNum, ProfileID and LineItemID from it.
    ''' </summary>
    Private mobj_AdCampaignOrderDataRow As dsCampaignOrders.AdCampaignOrderRow = Nothing
    ''' <summary>
    ''' Assigned in Load only when a non-blank client connection string is found for the campaign's
    ''' profile; otherwise it keeps its empty initial value.
    ''' </summary>
    Private mstr_ClientDBConnectionString As String = ""

    ''' <summary>
    ''' Must be assigned before the form loads, because Load dereferences the row for nearly every
    ''' control value.
    ''' </summary>
    Public Property AdCampaignOrderDataRow() As dsCampaignOrders.AdCampaignOrderRow
        Get
            Return mobj_AdCampaignOrderDataRow
        End Get
        Set(ByVal value As dsCampaignOrders.AdCampaignOrderRow)
            mobj_AdCampaignOrderDataRow = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the drop-downs and copies the order row into the controls. Any exception outside the
    ''' inner client-database block is logged through IG_Error and shown, and the cursor is reset
    ''' afterwards in either case.
    ''' </summary>
    Private Sub frmAdCampaignOrderCompletedDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Runs first, so a failure here skips all remaining loading and goes straight to the
            ' outer catch.
            GetAdjustmentTypes()

            If mobj_AdCampaignOrderDataRow Is Nothing Then
                MessageBox.Show("An AdCampaignOrderDataRow must Be Set.")
                Me.Close()
            End If

            ' This handle runs the users and AdCampaign queries below and is disposed only when
            ' the try block finishes without an exception.
            Dim objData As New IG_Data("")

            Dim dt_CompletedBy As New DataTable
            objData.GetDataAdapter("Select Username, usernum From users Order By Username ", Nothing, Nothing, CommandType.Text, Nothing).Fill(dt_CompletedBy)
            ddCompletedBy.DataSource = dt_CompletedBy
            ddCompletedBy.DisplayMember = "username"
            ddCompletedBy.ValueMember = "usernum"


            Dim intClientDBProfileID As Integer = 0

            ' The campaign's ProfileID selects which client database supplies banners and
            ' listings; a result of 0 skips that lookup entirely.
            Dim strSQL As String = "Select ProfileID from AdCampaign Where AdCampaignID = " & mobj_AdCampaignOrderDataRow.AdCampaignID.ToString

            intClientDBProfileID = CInt(objData.ExecuteScalarCommand(strSQL, IG_Data.ExpectedType.NumberType, Nothing, Nothing))


            ' Built by hand rather than left to Fill, so that a "None" row exists before any
            ' banners are appended. Fill then adds query rows into these columns by name, which is
            ' why the query aliases its first column as Display.
            Dim dt_banners As New DataTable
            Dim bDisplay As New DataColumn("Display", GetType(String))
            Dim bKeyword As New DataColumn("Keyword", GetType(String))
            Dim bBannerID As New DataColumn("BannerID", GetType(Integer))
            Dim bNavigateURL As New DataColumn("NavigateURL", GetType(String))
            dt_banners.Columns.Add(bDisplay)
            dt_banners.Columns.Add(bKeyword)
            dt_banners.Columns.Add(bBannerID)
            dt_banners.Columns.Add(bNavigateURL)

            ' BannerID 0 lets an order with no banner select "None" when SelectedValue is set from
            ' the row further down.
            Dim dr_NoneBanner As DataRow = dt_banners.NewRow
            dr_NoneBanner("Display") = "None"
            dr_NoneBanner("Keyword") = ""
            dr_NoneBanner("BannerID") = 0
            dr_NoneBanner("NavigateURL") = ""

            dt_banners.Rows.Add(dr_NoneBanner)

            ' Same pattern as the banner table: a "None" row with ListingID 0 sits first, and
            ' client listings are appended after it.
            Dim dt_listing As New DataTable
            Dim ldisplay As New DataColumn("Display", GetType(String))
            Dim llistingID As New DataColumn("ListingID", GetType(Integer))
            dt_listing.Columns.Add(ldisplay)
            dt_listing.Columns.Add(llistingID)

            Dim dr_NoneListing As DataRow = dt_listing.NewRow
            dr_NoneListing("Display") = "None"
            dr_NoneListing("ListingID") = 0
            dt_listing.Rows.Add(dr_NoneListing)

            ' When the profile ID is 0 or negative, both drop-downs end up holding only their
            ' "None" rows.
            If intClientDBProfileID > 0 Then

                ' Failures against the client database are logged and shown here but do not stop
                ' Load, so the form still opens with whatever rows were already filled.
                Try
                    Dim WelraNo As New WC_WelraNoUtilities
                    Dim str_ClientConnectionString As String = WelraNo.GetClientConnectionString(intClientDBProfileID)

                    ' A blank connection string leaves both tables with just their "None" rows.
                    If str_ClientConnectionString.Trim <> "" Then
                        mstr_ClientDBConnectionString = str_ClientConnectionString
                        Dim objClientDBData As New IG_Data(str_ClientConnectionString)

                        ' Only banners whose DisplayEnddate is today or later are offered, newest
                        ' first. Each is shown as ReportName followed by its banner ID in
                        ' parentheses, for example "Spring Promo (42)".
                        strSQL = "Select ReportName + ' (' + cast(bannerid as nvarchar(50)) + ')' as Display , Keyword, BannerID, NavigateURL From Banners Inner Join Profile On Banners.ProfileID = Profile.ProfileID Where DisplayEnddate >= '" & Date.Today.ToShortDateString & "' Order By Banners.DateCreated DESC"
                        objClientDBData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt_banners)

                        ' Listings are filtered by the order's client profile, so a
                        ' ClientProfileID of 0 leaves only "None" in the listing list.
                        If mobj_AdCampaignOrderDataRow.ClientProfileID > 0 Then
                            strSQL = "Select ProperDisplayName + ' - ' + ListingCategory_Category + '(' + cast(Listing_ListingID As nvarchar(50)) + ')' as display, Listing_ListingID as ListingID From Listing_view Where Listing_ProfileID = " & mobj_AdCampaignOrderDataRow.ClientProfileID.ToString
                            objClientDBData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt_listing)
                        End If

                        ' Reached only on the success path; an exception above skips this call.
                        objClientDBData.Dispose()
                    End If
                Catch ex As Exception
                    ' Same logging pattern as the outer catch, but the message box has no title or
                    ' icon, and Load continues afterwards.
                    Dim objError As New Belbenix.IG_Error
                    objError.ErrorDate = Date.Now.ToString
                    objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                    objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                    objError.StackTrace = ex.StackTrace
                    objError.ErrorMessage = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        objError.InnerException = ex.InnerException.ToString()
                    End If
                    objError.FormName = Me.Name
                    objError.RecordError()
                    MessageBox.Show(ex.Message)
                End Try



            End If


            ddBanner.DataSource = dt_banners
            ddBanner.DisplayMember = "Display"
            ddBanner.ValueMember = "BannerID"
            ' The order's stored BannerID is matched against the BannerID column; 0 selects the
            ' "None" row.
            ddBanner.SelectedValue = mobj_AdCampaignOrderDataRow.BannerID

            ddListing.DataSource = dt_listing
            ddListing.DisplayMember = "Display"
            ddListing.ValueMember = "ListingID"
            ddListing.SelectedValue = mobj_AdCampaignOrderDataRow.ListingID

            txtOrderDetailsID.Text = mobj_AdCampaignOrderDataRow.OrderDetailID.ToString
            txtURL.Text = mobj_AdCampaignOrderDataRow.URL
            ' Assigning a date outside the picker's MinDate/MaxDate range throws, which sends Load
            ' to the outer catch with later controls left unfilled.
            dteDateCompleted.Value = mobj_AdCampaignOrderDataRow.DateCompleted
            txtClientProfileID.Text = mobj_AdCampaignOrderDataRow.ClientProfileID.ToString
            chkCompleted.Checked = mobj_AdCampaignOrderDataRow.Completed
            chkCancelled.Checked = mobj_AdCampaignOrderDataRow.Cancelled
            dteDateCancelled.Value = mobj_AdCampaignOrderDataRow.DateCancelled

            ' A CompletedBy of 0 means no user was recorded, so the current application user is
            ' preselected instead.
            If mobj_AdCampaignOrderDataRow.CompletedBy = 0 Then
                'Default to Previous Version Behavior
                ddCompletedBy.SelectedValue = WC_ApplicationManager.ApplicationInstance.WC_UserNum
            Else
                ddCompletedBy.SelectedValue = mobj_AdCampaignOrderDataRow.CompletedBy
            End If


            objData.Dispose()
        Catch ex As Exception
            Dim objError As New Belbenix.IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Reached after either catch, so the wait cursor never stays on after Load.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the dialog in up to two separate transactions on SqlConnection1. The cancellation
    ''' transaction, when it runs, must commit before the completion transaction starts. An
    ''' exception in either rolls that transaction back, is rethrown, and is logged here. Answering
    ''' No still closes the form.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim res As DialogResult = MessageBox.Show("Are you sure you want to save this data?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If res = Windows.Forms.DialogResult.Yes Then
                ' Collects invoice numbers whose payments were skipped because they are
                ' credit-card managed; they are reported after the save succeeds.
                Dim al_InvoicesWithBadPayments As New ArrayList

                If chkCancelled.Checked = True Then
                    'Create an Adjustment for the cancelled adcampaign order and update orderdetails.
                    If CInt(ddAdjustmentType.SelectedValue) > 0 Then

                        Dim objInvPayment As New IG_InvoicePayment
                        Dim objInv As New IG_Invoice

                        Dim intInvoiceNum, intProfileID, intLineItemID, intpaymentID As Integer
                        intInvoiceNum = mobj_AdCampaignOrderDataRow.InvoiceNum
                        intProfileID = mobj_AdCampaignOrderDataRow.ProfileID
                        intLineItemID = mobj_AdCampaignOrderDataRow.LineItemID

                        ' This single payment ID, found from the order's line item, is attached to
                        ' every payment adjustment created below.
                        intpaymentID = objInvPayment.GetInvoicePaymentIDForLineItem(intLineItemID)


                        Dim objBatch As New IG_Batch
                        ' One batch number for the current year is shared by all adjustments
                        ' created in this save.
                        Dim strBatchNumber As String = objBatch.GetBatchNumber(DateTime.Now.Year)
                        objBatch = Nothing

                        ' The connection is opened here and closed in Finally, so the completion
                        ' transaction below can reopen it.
                        SqlConnection1.Open()
                        Dim SqlTran As SqlClient.SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
                        Try
                            'We no longer want to create adjustments for line items only. Catch Exceptions that states payment transactions have been made so that we can create an audit trail.
                            Dim blnInvoiceHasPayment, blnPaymentHasAdjustment, blnInvoiceHasAdjustment As Boolean

                            ' These three checks run through their own objects rather than
                            ' SqlTran, so they see only data committed before this save or
                            ' readable outside the transaction.
                            blnInvoiceHasPayment = InvoiceHasPayment(intInvoiceNum)
                            blnPaymentHasAdjustment = PaymentHasAdjustment(intInvoiceNum)
                            blnInvoiceHasAdjustment = InvoiceHasAdjustment(intInvoiceNum)

                            ' Payment adjustments are made only when payments exist and none has
                            ' been adjusted yet, so saving a cancellation again does not double
                            ' them. For example, payments of 50 and 25 produce adjustments of -50
                            ' and -25.
                            If blnInvoiceHasPayment = True And blnPaymentHasAdjustment = False Then
                                For Each dr As DataRow In objInvPayment.GetInvoicePaymentDataForAnInvoice(intInvoiceNum).Rows
                                    ' A card number containing "CCID_" marks a credit-card managed
                                    ' payment. The invoice is recorded once in the list and gets
                                    ' no adjustment for that payment.
                                    If dr("CC_CreditCardNum").ToString.Contains("CCID_") = True Then 'CreditCard managed
                                        If al_InvoicesWithBadPayments.Contains(intInvoiceNum) = False Then
                                            al_InvoicesWithBadPayments.Add(intInvoiceNum)
                                        End If
                                    Else
                                        'Apply Adjustments here against the InvoicePayment
                                        CreateInvoicePaymentAdjustment(SqlConnection1, SqlTran, CDec(dr("Amount")), intInvoiceNum, intProfileID, intpaymentID, strBatchNumber)

                                    End If
                                Next
                            End If

                            ' Every line item on the invoice is adjusted, not only this order's
                            ' line item. Line items of 100 and 40 give adjustments of -100 and
                            ' -40, each tied to its LineItemID.
                            If blnInvoiceHasAdjustment = False Then 'Apply Adjustment against the invoice level if it has not been already.
                                Dim objInvoiceLineItem As New IG_InvoiceLineItem
                                For Each dr_lineitem As DataRow In objInvoiceLineItem.GetInvoiceLineItemsByInvoice(intInvoiceNum).Rows
                                    'Create an Adjustment for the linetiem
                                    CreateInvoiceLineItemAdjustment(SqlConnection1, SqlTran, CDec(dr_lineitem("Amount")), intInvoiceNum, intProfileID, CInt(dr_lineitem("LineItemID")), strBatchNumber)
                                Next
                            End If

                            'Now, since this is cancelled, when voiding an adjustment, cascade void the applicable orderdetail record.
                            Dim objData As New IG_Data("")
                            ' Every order detail under the order is marked cancelled with the
                            ' chosen cancel date, inside the same transaction as the adjustments.
                            objData.OpenDataReader("Select * From AdCampaignOrderDetails Where OrderID = " & mobj_AdCampaignOrderDataRow.OrderID.ToString)

                            While objData.DataReader.Read
                                Dim objOrder As New IG_AdCampaignOrder
                                objOrder.UpdateOrderDetailsCancelled(SqlConnection1, SqlTran, CInt(objData.DataReader("OrderDetailID")), chkCancelled.Checked, dteDateCancelled.Value)
                            End While

                            objData.DataReader.Close()
                            objData.Dispose()

                            ' Nothing from the cancellation is kept unless all adjustments and
                            ' detail updates succeed. On failure the rollback and rethrow also
                            ' skip the completion transaction.
                            SqlTran.Commit()
                        Catch ex As Exception
                            IG_SQLTransaction.RollBackTransaction(SqlTran, ex)
                            Throw ex
                        Finally
                            If SqlConnection1.State = ConnectionState.Open Then
                                SqlConnection1.Close()
                            End If
                        End Try
                    Else
                        MessageBox.Show("Please select an Adjustment Type.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If

                ' Runs for every confirmed save, after the cancellation transaction when there is
                ' one.
                SqlConnection1.Open()
                Dim SqlTran2 As SqlClient.SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
                Try
                    Dim objData As New IG_Data("")
                    objData.OpenDataReader("Select * From AdCampaignOrderDetails Where OrderID = " & mobj_AdCampaignOrderDataRow.OrderID.ToString)

                    While objData.DataReader.Read
                        Dim objOrder As New IG_AdCampaignOrder
                        ' Each detail receives the same banner, listing, client profile, user,
                        ' date and URL. CompletedBy is read from the selected row's usernum
                        ' column. Non-numeric client profile text makes CInt throw, which rolls
                        ' back this transaction.
                        objOrder.UpdateOrderDetailsCompleted(chkCompleted.Checked, CInt(objData.DataReader("OrderDetailID")), CInt(ddBanner.SelectedValue), CInt(ddListing.SelectedValue), CInt(txtClientProfileID.Text.Trim), CInt(CType(ddCompletedBy.SelectedItem, DataRowView)("usernum")), dteDateCompleted.Value, txtURL.Text.Trim, SqlConnection1, SqlTran2)
                    End While

                    objData.DataReader.Close()
                    objData.Dispose()

                    SqlTran2.Commit()

                Catch ex As Exception
                    IG_SQLTransaction.RollBackTransaction(SqlTran2, ex)
                    ' The rethrow reaches the outer catch, so the success message and the
                    ' credit-card notice are skipped.
                    Throw ex
                Finally
                    If SqlConnection1.State = ConnectionState.Open Then
                        SqlConnection1.Close()
                    End If
                End Try

                MessageBox.Show("Update saved.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Shown only after both transactions have committed.
                If al_InvoicesWithBadPayments.Count > 0 Then
                    Dim objData As New IG_Data("")
                    MessageBox.Show("Invoice(s) " & objData.ConvertArraylistToCommaSeperatedString(al_InvoicesWithBadPayments) & " contained a payment record tied to a credit card and were not adjusted.  Please take the proper steps to crediting the payment(s) and creating the adjustment(s).", "Notice", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            End If
            ' Runs whether the user answered Yes or No to the confirmation.
            Me.Close()
        Catch ex As Exception
            ' Catches rethrown transaction failures as well as errors from the confirmation and
            ' setup steps, logging each through IG_Error before showing it.
            Dim objError As New Belbenix.IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' True when GetPaymentsAgainstAnInvoice returns any nonzero value for the invoice.
    ''' </summary>
    Private Function InvoiceHasPayment(ByVal InvoiceNum As Integer) As Boolean
        Dim blnInvoiceHasPayment As Boolean = False 'No payment has been made
        Try
            Dim objInvPayment As New IG_InvoicePayment
            objInvPayment.InvoiceNum = InvoiceNum

            If objInvPayment.GetPaymentsAgainstAnInvoice <> 0 Then
                blnInvoiceHasPayment = True 'Payment has been made
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return blnInvoiceHasPayment
    End Function

    ''' <summary>
    ''' True when GetPaymentAdjustmentsAgainstAnInvoice returns nonzero. The save path uses this to
    ''' avoid adjusting the same payments twice.
    ''' </summary>
    Private Function PaymentHasAdjustment(ByVal InvoiceNum As Integer) As Boolean
        Dim blnPaymentHasAdjustment As Boolean = False 'No Adjustment has been developed for the payment.
        Try
            Dim objAdjust As New IG_Adjustment
            objAdjust.InvoiceNum = InvoiceNum
            If objAdjust.GetPaymentAdjustmentsAgainstAnInvoice <> 0 Then
                blnPaymentHasAdjustment = True 'Payment has an adjustment against it.
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return blnPaymentHasAdjustment
    End Function

    ''' <summary>
    ''' True when GetInvoiceAdjustmentsAgainstAnInvoice returns nonzero. The save path then skips
    ''' all line-item adjustments for the invoice.
    ''' </summary>
    Private Function InvoiceHasAdjustment(ByVal InvoiceNum As Integer) As Boolean
        Dim blnInvoiceHasAdjustment As Boolean = False 'No Adjustment has been developed against the lineitem level yet.
        Try
            Dim objAdjust As New IG_Adjustment
            objAdjust.InvoiceNum = InvoiceNum
            If objAdjust.GetInvoiceAdjustmentsAgainstAnInvoice <> 0 Then
                blnInvoiceHasAdjustment = True 'LineItem has an adjustment against it.
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return blnInvoiceHasAdjustment
    End Function


    ''' <summary>
    ''' Reloads the whole AdjustmentType table through the designer adapter; clearing first keeps
    ''' repeated calls from appending duplicate rows.
    ''' </summary>
    Private Sub GetAdjustmentTypes()

        Try
            Me.DsAdjustmentTypes1.Clear()

            Me.daAdjustmentTypes.SelectCommand.CommandText = "Select * From AdjustmentType"
            Me.daAdjustmentTypes.Fill(Me.DsAdjustmentTypes1)


        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Posts the negated line-item amount, so 100 becomes -100. It is tied to the line item with
    ''' PaymentID 0, inside the caller's transaction.
    ''' </summary>
    Private Sub CreateInvoiceLineItemAdjustment(ByVal SQLConn As SqlClient.SqlConnection, ByVal Tran As SqlClient.SqlTransaction, ByVal Amount As Decimal, ByVal InvoiceNum As Integer, ByVal ProfileID As Integer, ByVal LineItemID As Integer, ByVal BatchNum As String)
        Dim objAdjust As New IG_Adjustment
        Try
            objAdjust.AdjustmentAmount = Decimal.Multiply(Decimal.MinusOne, Amount)
            objAdjust.DateChanged = Date.Now.ToString
            objAdjust.DateCreated = Date.Now.ToString
            objAdjust.InvoiceNum = InvoiceNum
            ' The description, type ID and type name come from the form's controls at the moment
            ' of saving, so every adjustment in one save shares them.
            objAdjust.Descr = txtRefundReason.Text
            objAdjust.AdjustmentTypeID = CInt(ddAdjustmentType.SelectedValue)
            objAdjust.AdjustmentType = ddAdjustmentType.Text
            objAdjust.Refno = ""
            objAdjust.ProfileID = ProfileID
            objAdjust.PaymentID = 0
            objAdjust.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            objAdjust.AdjustmentDate = Date.Now.ToString
            objAdjust.BatchCreation = BatchNum
            objAdjust.BatchPosting = ""
            objAdjust.ApplyDate = Date.Now.ToString
            objAdjust.InvoiceLineItemID = LineItemID
            objAdjust.UnappliedPaymentID = 0

            objAdjust.InsertAdjustment(SQLConn, Tran)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Posts the negated payment amount, so 50 becomes -50. It is tied to the given payment with
    ''' InvoiceLineItemID 0, inside the caller's transaction.
    ''' </summary>
    Private Sub CreateInvoicePaymentAdjustment(ByVal SQLConn As SqlClient.SqlConnection, ByVal Tran As SqlClient.SqlTransaction, ByVal Amount As Decimal, ByVal InvoiceNum As Integer, ByVal ProfileID As Integer, ByVal PaymentID As Integer, ByVal BatchNum As String)
        Dim objAdjust As New IG_Adjustment
        Try
            objAdjust.AdjustmentAmount = Decimal.Multiply(Decimal.MinusOne, Amount)
            objAdjust.DateChanged = Date.Now.ToString
            objAdjust.DateCreated = Date.Now.ToString
            objAdjust.InvoiceNum = InvoiceNum
            objAdjust.Descr = txtRefundReason.Text
            objAdjust.AdjustmentTypeID = CInt(ddAdjustmentType.SelectedValue)
            objAdjust.AdjustmentType = ddAdjustmentType.Text
            objAdjust.Refno = ""
            objAdjust.ProfileID = ProfileID
            objAdjust.PaymentID = PaymentID
            objAdjust.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            objAdjust.AdjustmentDate = Date.Now.ToString
            objAdjust.BatchCreation = BatchNum
            objAdjust.BatchPosting = ""
            objAdjust.ApplyDate = Date.Now.ToString
            objAdjust.InvoiceLineItemID = 0
            objAdjust.UnappliedPaymentID = 0

            objAdjust.InsertAdjustment(SQLConn, Tran)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Closes without saving; nothing entered in the dialog is written.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
