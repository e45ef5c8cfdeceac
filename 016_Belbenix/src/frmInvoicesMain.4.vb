' Saves and loads invoices on the invoice form. On save, line items whose apply date now falls
' after the due date on screen are listed, and the user picks whether to move the due date before
' the invoice is updated and the originating form is refreshed. A new invoice is inserted first in
' its own transaction, which fills mint_InvoiceNum. Each line item is then inserted under that
' number, so SaveNewInvoice must run before SaveNewLineItems. Loading follows the selected tab and
' reuses SqlConnection1, which every path closes again in a Finally block.
Imports WelviNo
Imports System.Data.SqlClient
Imports BelreNo
Imports TelerikInputControls = Telerik.Windows.Controls
Imports System.Web.UI.WebControls.WebControl
Imports TeltaTia


Partial Public Class frmInvoicesMain
    Inherits WC_WindowsForm


#Region " Events"
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click

        Dim aryAffectedLineItemApplyDate As New List(Of Xceed.Grid.DataRow)

        ' Stays True only when no line item is flagged. Once the warning is shown it is cleared
        ' before the answer is read, so both Yes and No pass False to UpdateInvoiceTable.
        Dim bol_UpdateLIApply As Boolean = True

        aryAffectedLineItemApplyDate = CheckApplyAndDueDates()

        If aryAffectedLineItemApplyDate.Count > 0 Then
            Dim strInvoicesAffected As String = ""
            For Each dataRowAffected As Xceed.Grid.DataRow In aryAffectedLineItemApplyDate
                ' Each flagged row adds a block to the message: ID, apply date in short date form,
                ' amount in currency form, the revenue item name, then a blank line to separate
                ' rows.
                strInvoicesAffected += "Line Item ID: " & dataRowAffected.Cells("LineItemID").Value & ", Apply Date: " & CType(dataRowAffected.Cells("ApplyDate").Value, Date).ToString("d") & ", Amount: " & CType(dataRowAffected.Cells("Amount").Value, Double).ToString("C") & vbCrLf _
                                & "Revenue Item: " & dataRowAffected.Cells("ItemName").Value & vbCrLf _
                                & vbCrLf
            Next

            Dim ans As New DialogResult

            ' Yes moves the due date to the earliest apply date and then saves. No saves the dates
            ' as entered. Cancel leaves the sub before anything is written.
            ans = MessageBox.Show(mstr_ApplyDateWarning & strInvoicesAffected & mstr_ApplyDateOptions, "Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)

            bol_UpdateLIApply = False
            If ans = DialogResult.Yes Then
                SetDateDueToEarliestApplyDate()
            ElseIf ans = DialogResult.Cancel Then
                Exit Sub
            End If

        End If

        Me.Cursor = Cursors.WaitCursor
        ' Failures during the update are logged through IG_Error and shown to the user, not
        ' rethrown. Finally restores the cursor on both paths.
        Try
            UpdateInvoiceTable(bol_UpdateLIApply)
            UpdateOriginatingForm()
        Catch ex As Exception
            Dim objError As New IG_Error

            objError.ErrorDate = Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Checks to see if apply dates have been changed that are past the invoice due date
    ''' or if invoice due date has been moved out past some of the apply dates
    ''' </summary>
    ''' <remarks></remarks>
    Private Function CheckApplyAndDueDates() As List(Of Xceed.Grid.DataRow)
        ' Compares the saved invoice, reloaded by the number in txtInvoiceNum with its line items
        ' included, against the grid rows that share its LineItemID. Grid rows with no saved
        ' match, such as unsaved new items, are never checked. Each saved item is compared against
        ' every grid row.
        Dim aryAffectedLineItemID5214 As New List(Of Xceed.Grid.DataRow)
        Dim objInvoice5214 As New WC_Invoice
        Dim objInvoiceMgr5214 As New WC_InvoiceManager("")

        objInvoiceMgr5214.IncludeInvoiceLineItemsInDataMapping = True

        'get the original invoice and check the apply dates to see if the date due needs to change or if any
        'apply dates have changed to dates later affecting the date due

        objInvoice5214 = objInvoiceMgr5214.GetInvoiceByInvoiceNum(txtInvoiceNum.Text, "")
        For Each lineItem_5214 As TeltaTia.WC_InvoiceLineItem In objInvoice5214.InvoiceLineItems
            For Each row5214 As Xceed.Grid.DataRow In dgLineItems.DataRows
                ' cell.Value represents the changed status of the value
                If CInt(row5214.Cells("LineItemID").Value) = lineItem_5214.LineItemID Then
                    'if the apply dates changed, or the due date changed and the applydate is greater than the newdatedue
                    If (CType(row5214.Cells("ApplyDate").Value, Date) <> lineItem_5214.ApplyDate Or objInvoice5214.DateDue <> dteDateDue.Value.Date) And CType(row5214.Cells("ApplyDate").Value, Date) > dteDateDue.Value.Date Then
                        aryAffectedLineItemID5214.Add(row5214)
                    End If
                End If
            Next
        Next


        Return aryAffectedLineItemID5214
    End Function

    ''' <summary>
    ''' Sets DateDue to the earliest apply date based on the current line items in the grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetDateDueToEarliestApplyDate()
        ' Scans every grid row, not only the flagged ones, so the due date can move earlier than
        ' any flagged item. Example: apply dates 3/5, 2/20 and 4/1 set the due date to 2/20.
        Dim dateEarliest5214 As Date

        ' An empty grid leaves the due date unchanged.
        If dgLineItems.DataRows.Count = 0 Then
            Exit Sub
        End If

        'start with the first row in the collection
        dateEarliest5214 = CType(CType(dgLineItems.DataRows(0), Xceed.Grid.CellRow).Cells("ApplyDate").Value, DateTime)
        'find row with the earliest apply date
        For Each row5214 As Xceed.Grid.DataRow In dgLineItems.DataRows
            If CType(row5214.Cells("ApplyDate").Value, Date) < dateEarliest5214 Then
                dateEarliest5214 = CType(row5214.Cells("ApplyDate").Value, DateTime)
            End If
        Next

        ' Assigns the apply date value as stored, including any time part.
        dteDateDue.Value = dateEarliest5214

    End Sub

#End Region

#Region " Functions"

    ''' <summary>
    ''' Copies the header fields from the form into an IG_Invoice and inserts it inside a
    ''' ReadUncommitted transaction. If profile ID or attention text is not numeric, CInt throws,
    ''' the transaction is rolled back and the error is rethrown to the caller.
    ''' </summary>
    Private Sub SaveNewInvoice()
        SqlConnection1.Open()
        Dim sqltranInvoice As SqlTransaction
        sqltranInvoice = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
        Dim objInvoice As New IG_Invoice

        Try
            objInvoice.ProfileID = CInt(txtProfileID.Text)
            objInvoice.BillToName = txtBTName.Text
            objInvoice.BillToAddress1 = txtBTAddress1.Text
            objInvoice.BillToAddress2 = txtBTAddress2.Text
            objInvoice.BillToCity = txtBTCity.Text
            objInvoice.BillToState = txtBTState.Text
            objInvoice.BillToZip = txtBTZip.Text
            objInvoice.BillToZipExt = txtBTZipExt.Text
            objInvoice.ShipToName = txtSTName.Text
            objInvoice.ShipToAddress1 = txtSTAddress1.Text
            objInvoice.ShipToAddress2 = txtSTAddress2.Text
            objInvoice.ShipToCity = txtSTCity.Text
            objInvoice.ShipToState = txtSTState.Text
            objInvoice.ShipToZip = txtSTZip.Text
            objInvoice.ShipToZipExt = txtSTZipExt.Text
            objInvoice.Attention = txtAttentionTo.Text
            objInvoice.CommunicateWithProfileID = CInt(ddAttention.SelectedValue)
            ' Dates are passed as short date strings. Created and changed are both set to today.
            objInvoice.DateDue = dteDateDue.Value.ToShortDateString
            objInvoice.DateCreated = Date.Today.ToShortDateString
            objInvoice.DateChanged = Date.Today.ToShortDateString
            objInvoice.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            objInvoice.InsertInvoice(SqlConnection1, sqltranInvoice)
            sqltranInvoice.Commit()

            ' The number produced by the insert is read after commit. SaveNewLineItems uses
            ' mint_InvoiceNum as the parent key.
            mint_InvoiceNum = objInvoice.InvoiceNumber
            txtInvoiceNum.Text = mint_InvoiceNum.ToString
        Catch ex As Exception
            IG_SQLTransaction.RollBackTransaction(sqltranInvoice, ex)
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Inserts each row of mtbl_InvoiceLineItems in its own connection open and transaction. If one
    ''' row's insert fails, it is logged and rolled back, rows committed before it stay saved, and
    ''' the loop goes on to the next row.
    ''' </summary>
    Private Sub SaveNewLineItems()
        'Need to get the line items next
        Try
            Dim objLineItem As dsInvoiceLineItem.InvoiceLineItemRow
            For Each objLineItem In mtbl_InvoiceLineItems.Rows
                Dim objIGLIData As New IG_InvoiceLineItem
                objIGLIData.Amount = CDec(objLineItem.Amount)
                objIGLIData.BasePrice = CDec(objLineItem.BasePrice)
                objIGLIData.Descr = objLineItem.Descr
                objIGLIData.FlatFee = CDec(objLineItem.FlatFee)
                objIGLIData.InvoiceNum = mint_InvoiceNum
                objIGLIData.ItemName = objLineItem.ItemName
                objIGLIData.ItemNum = objLineItem.ItemNum
                objIGLIData.Options = objLineItem.Options
                objIGLIData.Quantity = CDec(objLineItem.Quantity)
                ' The Boolean Taxable flag is stored as 1 or 0.
                If objLineItem.Taxable Then
                    objIGLIData.Taxable = 1
                Else
                    objIGLIData.Taxable = 0
                End If
                objIGLIData.UnitPrice = CDec(objLineItem.UnitPrice)
                objIGLIData.DateCreated = Date.Now.ToString
                objIGLIData.DateChanged = Date.Now.ToString
                objIGLIData.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                objIGLIData.SoldBy = objLineItem.SoldBy
                objIGLIData.ApplyDate = objLineItem.ApplyDate.ToString
                objIGLIData.ServicePeriod_StartDate = objLineItem.ServicePeriod_StartPeriod.ToString
                objIGLIData.ServicePeriod_EndDate = objLineItem.ServicePeriod_EndPeriod.ToString
                objIGLIData.CommissionAmount = CDec(objLineItem.CommissionAmount)
                objIGLIData.CommissionPercent = CDec(objLineItem.CommissionPercent)
                objIGLIData.PledgeID = objLineItem.PledgeID
                objIGLIData.EventSignUpID = objLineItem.EventSignUpID
                ' The connection is opened per row and closed in the inner Finally. It must be
                ' closed before the next iteration, because opening an already open SqlConnection
                ' throws.
                SqlConnection1.Open()
                Dim sqlTran As SqlTransaction
                sqlTran = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
                Try
                    objIGLIData.InsertInvoiceLineItem(SqlConnection1, sqlTran, True)
                    sqlTran.Commit()
                    ' After the loop this holds the number of the last line item inserted
                    ' successfully.
                    mint_InvoiceLineItemNum = objIGLIData.LineItemNum
                Catch ex As Exception
                    Dim objError As New IG_Error

                    objError.ErrorDate = Now.ToString
                    objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                    objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                    objError.StackTrace = ex.StackTrace
                    objError.ErrorMessage = ex.Message
                    If Not ex.InnerException Is Nothing Then
                        objError.InnerException = ex.InnerException.ToString
                    End If
                    objError.FormName = Me.Name
                    objError.RecordError()
                    IG_SQLTransaction.RollBackTransaction(sqlTran, ex)
                Finally
                    If SqlConnection1.State = ConnectionState.Open Then
                        SqlConnection1.Close()
                    End If
                    Me.Cursor = Cursors.Default
                End Try
            Next

        Catch ex As Exception
            ' Reached only by failures outside the inner Try, such as a CDec conversion or the
            ' connection Open, which stop the loop and go to the caller.
            Throw ex
        End Try
    End Sub

    Public Sub GetInvoiceChildRecords()
        'This function will be called after a user goes from tab to tab.
        'It will only retrieve the records for the tab that is currently selected
        Me.Cursor = Cursors.WaitCursor
        ' Matches the selected tab's caption text exactly. A tab whose caption matches none of
        ' these cases loads nothing.
        Select Case TabControl1.SelectedTab.Text
            Case "Invoice Line Items"
                GetInvoiceLineItems()

            Case "Invoice Payments"
                GetInvoicePayments()

            Case "Adjustments"
                GetAdjustments()

            Case "Invoice Details"
                GetInvoiceSummaryInfo()

            Case Else
                'no items to load

        End Select
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub GetInvoiceSummaryInfo()


        Try
            ' The totals are reset first, so a failure partway leaves zeros in place of the
            ' previous invoice's values for any total not yet fetched.
            txtSumAmountDue.Text = "0.00"
            txtSumInvPayments.Text = "0.00"
            txtSumInvAdj.Text = "0.00"
            txtSumInvPayAdj.Text = "0.00"

            Dim objIGInvoice As New IG_Invoice
            ' Formatted to two decimals, for example 1234.5 becomes "1234.50". A non-numeric
            ' invoice number makes CInt throw, which is logged and shown.
            txtSumAmountDue.Text = Format(objIGInvoice.GetAdjustedAmountDue(CInt(txtInvoiceNum.Text)), "0.00")

            Dim objIGInvoicePayment As New IG_InvoicePayment
            objIGInvoicePayment.InvoiceNum = CInt(txtInvoiceNum.Text)
            txtSumInvPayments.Text = Format(objIGInvoicePayment.GetPaymentsAgainstAnInvoice, "0.00")

            Dim objIGAdjustment As New IG_Adjustment
            objIGAdjustment.InvoiceNum = CInt(txtInvoiceNum.Text)
            txtSumInvAdj.Text = Format(objIGAdjustment.GetInvoiceAdjustmentsAgainstAnInvoice, "0.00")
            ' Invoice adjustments and payment adjustments come from the same IG_Adjustment object,
            ' keyed by the same invoice number.
            txtSumInvPayAdj.Text = Format(objIGAdjustment.GetPaymentAdjustmentsAgainstAnInvoice, "0.00")

            objIGInvoice = Nothing
            objIGInvoicePayment = Nothing
            objIGAdjustment = Nothing
        Catch ex As Exception
            Dim objError As New IG_Error

            objError.ErrorDate = Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the text in txtSQLText as the invoice select command. mbol_InitialLoadComplete is False
    ''' during the load and set back to True in Finally, so it is restored even when the load fails.
    ''' </summary>
    Public Sub GetInvoices()
        Dim intInvPosition As Integer = 0
        ' Blank text or "0" means there is no query, and nothing is loaded.
        If txtSQLText.Text.Trim <> "" AndAlso txtSQLText.Text.Trim <> "0" Then
            Try
                mbol_InitialLoadComplete = False
                ' Saves the current record's index so the same position is restored after the
                ' refill.
                If Me.BindingContext(DsInvoice1, "Invoice") Is Nothing = False Then
                    intInvPosition = Me.BindingContext(DsInvoice1, "Invoice").Position
                End If
                ' Closing first lets Fill open and close the connection itself, so it is left
                ' closed afterward.
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
                DsInvoice1.Clear()
                daInvoice.SelectCommand.CommandText = txtSQLText.Text
                daInvoice.Fill(DsInvoice1, "Invoice")

                Me.BindingContext(DsInvoice1, "Invoice").Position = intInvPosition
            Catch ex1 As Exception
                ' Errors whose message contains "NextResult" are ignored. Any other error is
                ' rethrown after Finally runs.
                If InStr(ex1.Message, "NextResult") > 0 Then
                    ' skip the error message about multiple result sets
                Else
                    Throw ex1
                End If
            Finally
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
                Me.BindingContext(DsInvoice1, "Invoice").Position = intInvPosition
                ' Logs one session activity row per invoice left in the table, keyed by
                ' InvoiceNum. This also runs when the fill was interrupted by an error.
                For Each row As DataRow In DsInvoice1.Tables("Invoice").Rows
                    Dim objWC_Session_Activity As IG_WC_Session_Activity

                    objWC_Session_Activity = New IG_WC_Session_Activity
                    objWC_Session_Activity.ActivityDate = Date.Now.ToString
                    objWC_Session_Activity.ActivityName = Me.Name
                    objWC_Session_Activity.ActivityType = "SmartClient"
                    objWC_Session_Activity.FunctionName = ""
                    objWC_Session_Activity.ModuleName = ""
                    objWC_Session_Activity.ReportPath = ""
                    objWC_Session_Activity.UniqueIDName = "InvoiceNum"
                    objWC_Session_Activity.UniqueIDValue = row("InvoiceNum").ToString
                    objWC_Session_Activity.SessionID = sint_WC_SessionID
                    objWC_Session_Activity.InsertWC_Session_Activity()
                Next

                mbol_InitialLoadComplete = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Clears the line items, then refills them only when an invoice number is present. The menu
    ''' item at the end is enabled either way.
    ''' </summary>
    Public Sub GetInvoiceLineItems()
        DsInvoiceLineItem1.Clear()
        If Trim(txtInvoiceNum.Text) <> "" Then
            Try

                DsInvoiceLineItem1.Clear()
                ' The left joins keep line items that have no matching revenue item or user.
                ' ISNULL turns a missing user name into an empty string.
                daInvoiceLineItem.SelectCommand.CommandText = " Select RevenueItems.ItemName, ISNULL(Users.Username, '') as Username, InvoiceLineItem.LineItemID, InvoiceLineItem.InvoiceNum, InvoiceLineItem.Item, InvoiceLineItem.ItemNum, InvoiceLineItem.UnitPrice, " _
                    & "InvoiceLineItem.Quantity, InvoiceLineItem.BasePrice , InvoiceLineItem.FlatFee , InvoiceLineItem.Descr, InvoiceLineItem.Amount, InvoiceLineItem.Taxable, InvoiceLineItem.Options, " _
                    & "InvoiceLineItem.DateCreated, InvoiceLineItem.DateChanged, InvoiceLineItem.ChangedBy, InvoiceLineItem.SoldBy, " _
                    & "InvoiceLineItem.ApplyDate, InvoiceLineItem.ServicePeriod_StartPeriod, InvoiceLineItem.ServicePeriod_EndPeriod, " _
                    & "InvoiceLineItem.CommissionPercent, InvoiceLineItem.CommissionAmount, InvoiceLineItem.EventSignUpID, InvoiceLineItem.BillingID, " _
                    & "InvoiceLineItem.PledgeID, InvoiceLineItem.ProjectID, InvoiceLineItem.eCommerceItemID, InvoiceLineItem.Posted, " _
                    & "InvoiceLineItem.DatePosted, InvoiceLineItem.Batch_Creation, InvoiceLineItem.Batch_Posting, InvoiceLineItem.PostedBy, InvoiceLineItem.TaxAppliedToLineItemID, " _
                    & "InvoiceLineItem.SalesID From InvoiceLineItem " _
                    & "Left Outer Join revenueItems ON InvoiceLineiTem.ItemNum = RevenueItems.ItemNum " _
                    & "Left outer Join Users ON InvoiceLineitem.SoldBy = Users.Usernum " _
                    & "Where InvoiceNum = @InvoiceNum"
                ' Clearing the parameters first stops repeated calls from adding a second
                ' @InvoiceNum.
                daInvoiceLineItem.SelectCommand.Parameters.Clear()
                daInvoiceLineItem.SelectCommand.Parameters.AddWithValue("@InvoiceNum", txtInvoiceNum.Text)
                daInvoiceLineItem.Fill(DsInvoiceLineItem1)

                ' The grid's cell editors and pick lists are built only while the revenue pick
                ' list is empty, which is normally on the first call. Later calls reuse them, so
                ' the sales opportunity list reflects the profile ID at that first call. With no
                ' active revenue items, they are rebuilt on every call.
                If DsRevenueItemPickList1.Tables(0).Rows.Count = 0 Then
                    DsRevenueItemPickList1.Clear()
                    daRevenueItems.SelectCommand.CommandText = "Select ItemNum, ItemName From RevenueItems Where Inactive = 0 Order By ItemName ASC"
                    daRevenueItems.Fill(DsRevenueItemPickList1)

                    ' The ItemNum column shows ItemName but stores ItemNum. DropDownList style
                    ' does not allow free text.
                    Dim gridCBProduct As New Xceed.Grid.Editors.GridComboBox

                    dgLineItems.Columns("ItemNum").CellEditor = gridCBProduct

                    gridCBProduct.DropDownStyle = ComboBoxStyle.DropDownList
                    gridCBProduct.DataSource = DsRevenueItemPickList1.Tables(0)
                    gridCBProduct.ValueMember = "ItemNum"
                    gridCBProduct.DisplayMember = "ItemName"

                    ' Apply date and both service period columns use short date pickers.
                    Dim gridCBProduct2 As New Xceed.Grid.Editors.GridDateTimePicker

                    dgLineItems.Columns("ApplyDate").CellEditor = gridCBProduct2

                    gridCBProduct2.Format = DateTimePickerFormat.Short

                    Dim gridCBProduct3 As New Xceed.Grid.Editors.GridDateTimePicker
                    dgLineItems.Columns("ServicePeriod_StartPeriod").CellEditor = gridCBProduct3
                    gridCBProduct3.Format = DateTimePickerFormat.Short

                    Dim gridCBProduct4 As New Xceed.Grid.Editors.GridDateTimePicker
                    dgLineItems.Columns("ServicePeriod_EndPeriod").CellEditor = gridCBProduct4
                    gridCBProduct4.Format = DateTimePickerFormat.Short

                    'Project Picklist
                    Dim gridCBProject As New Xceed.Grid.Editors.GridComboBox
                    ' Projects are shown by ProjectName and stored by ProjectID.
                    dgLineItems.Columns("ProjectID").CellEditor = gridCBProject

                    gridCBProject.DropDownStyle = ComboBoxStyle.DropDownList

                    Dim objProject As New IG_Project
                    gridCBProject.DataSource = objProject.GetProjectsDataTable(True, False, 0)
                    gridCBProject.DisplayMember = "ProjectName"
                    gridCBProject.ValueMember = "ProjectID"

                    objProject = Nothing

                    Dim objUser As New IG_User

                    'User Picklist
                    Dim gridCBUser As New Xceed.Grid.Editors.GridComboBox
                    ' SoldBy stores UserNum and shows UserName, the same key the query joins Users
                    ' on.
                    dgLineItems.Columns("SoldBy").CellEditor = gridCBUser
                    gridCBUser.DropDownStyle = ComboBoxStyle.DropDownList
                    gridCBUser.DataSource = objUser.GetUsersDataTable(True, False)
                    gridCBUser.ValueMember = "UserNum"
                    gridCBUser.DisplayMember = "UserName"

                    'Sales Opportunity Picklist
                    Dim gridSOP As New Xceed.Grid.Editors.GridComboBox
                    dgLineItems.Columns("SalesID").CellEditor = gridSOP
                    gridSOP.DropDownStyle = ComboBoxStyle.DropDownList
                    Dim objIGSO As New IG_SalesOpportunity
                    ' Closed sales opportunities for the profile are reshaped to supply the
                    ' Display column used as the display text.
                    gridSOP.DataSource = ReformatClosedSalesOpportunites(objIGSO.GetClosedSalesOpportunities(txtProfileID.Text))
                    gridSOP.ValueMember = "SalesID"
                    gridSOP.DisplayMember = "Display"

                    objIGSO = Nothing

                End If
            Catch ex As Exception
                ' Fill and setup errors go to the caller. Finally still closes the connection.
                Throw ex
            Finally
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If

            End Try
        End If

        ' Enabled after every call, including when no invoice number was entered.
        mnuLISaveChanges.Enabled = True
    End Sub

#End Region


End Class
