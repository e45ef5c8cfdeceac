' Lets the user filter payments from Payment_View, list them in the dgPayments grid and act on the
' selected rows. The Load handler fills the filter lists and defaults, and the Preview button
' calls GetData. GetData builds a WHERE clause from the current control values and refills the
' first table of DsPaymentSelector21. The batch-number list is filled by the add and remove
' buttons; when it has entries, GetData searches by batch alone. The context-menu handlers read
' the selected grid rows to open invoice, profile or payment forms, print receipts, or change
' payment types inside one transaction and then call GetData again.
Imports BelreNo

Partial Public Class frmPaymentBrowser
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Sets the filter defaults and fills the pick lists. Any exception is logged through IG_Error
    ''' and shown, and the cursor is reset on both the success and the failure path.
    ''' </summary>
    Private Sub frmPaymentBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Turn on the wait cursor
        Me.Cursor = Cursors.WaitCursor

        Try

            ' Without this menu the grid row actions handled further down could not be reached.
            dgPayments.ContextMenu = ContextMenu1

            Dim objFormSetup As New FormSetUp
            ' Runs before the control values below are assigned, so those assignments are the last
            ' ones this method makes.
            objFormSetup.ApplyDefaults(Me)

            ' The search window starts 30 days before today; the end date keeps whatever value it
            ' already has.
            dteStartDate.Value = Date.Today.AddDays(-30)
            ' Index 0 picks the payment-date branch of the Select Case in GetData.
            ddDateField.SelectedIndex = 0

            ' GetData reads this control's Text, and it adds an amount filter only when the text
            ' is one of its listed operators.
            ddAmountCompare.SelectedIndex = 0

            Dim objRevenueItem As New IG_RevenueItem
            ' GetData casts each selected entry to DataRowView, skips entries whose ItemNum is 0
            ' or less, and filters on ItemName.
            lstRevenueItems.DataSource = objRevenueItem.GetActiveRevenueItems(False, 0)
            lstRevenueItems.DisplayMember = "ItemName"
            lstRevenueItems.ValueMember = "ItemNum"

            Dim objPaymentTypes As New IG_PaymentType
            ' GetData filters on the PaymentType text, and only for entries whose PaymentTypeID is
            ' above zero.
            lstPaymentTypes.DataSource = objPaymentTypes.GetPaymentTypes(False, 0, Nothing)
            lstPaymentTypes.DisplayMember = "PaymentType"
            lstPaymentTypes.ValueMember = "PaymentTypeID"

            Dim objuser As New IG_User
            Dim ORow As DataRow

            ' Names are added as plain strings, and GetData compares the combo's Text with
            ' InvoicePayments_ChangedBy, so typed text is used the same way.
            For Each ORow In objuser.GetUsersDataTable(False, False).Rows
                ddChangedBy.Items.Add(ORow.Item("Username").ToString)
            Next

            Dim objUserSecurity = New IG_UserSecurity

            ' Only an access type of exactly 2 enables the payment type change; any other value
            ' disables it.
            If objUserSecurity.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, objUserSecurity.MassAddPaymentTypesSecurityElement) = 2 Then
                mnuChangePaymentType.Enabled = True
            Else
                mnuChangePaymentType.Enabled = False
            End If
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Turn the Cursor Back On
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Rebuilds the query from the filter controls and fills the results table. "Where 1=1" lets
    ''' every filter fragment start with " AND ". Either the batch filter alone or the other filters
    ''' are added, never both.
    ''' </summary>
    Private Sub GetData()

        ' Clearing first keeps rows from an earlier preview out of the new results.
        DsPaymentSelector21.Clear()

        Dim objdata As New IG_Data("")

        ' The XML literal serves as a multi-line string, and .Value returns its text. The ARB
        ' column is 1 when the billing row has an ARBID above zero, otherwise 0.
        Dim objXmlSelect As XElement = _
<xml>
Select 

Profile_View_Profile_ReportName, InvoicePayments_PaymentDate, PaymentTypes_PaymentType, InvoicePayments_Amount
, RevenueItems_ItemName, InvoicePayments_PaymentSource, InvoicePayments_CheckNum, InvoicePayments_ProfileID
, InvoicePayments_Refno, InvoicePayments_Posted, InvoicePayments_DatePosted, InvoicePayments_Batch_Creation, InvoicePayments_Batch_Posting
, InvoicePayments_PaymentID, InvoicePayments_PaymentHeaderID, Invoice_InvoiceNum
, InvoicePayments_InvoiceLineItemID, InvoicePayments_AppliedFromUnappliedPaymentID, InvoicePayments_ApplyDate
, InvoicePayments_PaymentTypeID, PaymentTypes_CreditCardType, Invoice_InvoiceDate, InvoiceLineItem_ApplyDate, InvoicePayments_ChangedBy, PaymentHeader_CC_TypeOfCard
, ARB = CASE WHEN ISNULL((Select ARBID From Billing Where Billing.BillingID = Billing_BillingID), 0) > 0 THEN 1 ELSE 0 END
From Payment_View


               </xml>

        Dim strSelect As String = objXmlSelect.Value & " Where 1=1"
        Dim strDateRange As String = ""
        Dim strSource As String = ""
        Dim strPostedStatus As String = ""
        Dim strRevenueItem As String = ""
        Dim strPaymentType As String = ""
        Dim strBatchNumberSearch As String = ""
        Dim strChangedBy As String = ""
        Dim strAmount As String = ""
        Dim strCreditCard As String = ""
        Dim strCardType As String = ""
        Dim strARB As String = ""

        'Get Batch Numbers
        If lstBatchNumbers.Items.Count > 0 Then

            ' Any listed batch number switches to batch-only search, so the date, source, posted,
            ' item, type, card, user, amount and ARB filters are all skipped.
            Dim intBatchNumbers As Integer = 0
            Dim strBatchNumbersField As String = ""
            Dim alBatchNumbers As New Collections.ArrayList

            ' The creation radio searches creation batches; any other state searches posting
            ' batches.
            If rdoCreationBatch.Checked Then
                strBatchNumbersField = " InvoicePayments_Batch_Creation "
            Else
                strBatchNumbersField = " InvoicePayments_Batch_Posting "
            End If

            ' Copies every list entry in order; with 3 entries the indexes run 0 to 2 and the loop
            ' stops when the index reaches 3.
            Do Until intBatchNumbers > lstBatchNumbers.Items.Count - 1
                alBatchNumbers.Add(lstBatchNumbers.Items.Item(intBatchNumbers).ToString)
                intBatchNumbers = intBatchNumbers + 1
            Loop

            ' Entries are added as typed, with no trimming or number check.
            strBatchNumberSearch = " AND " & strBatchNumbersField & " in (" & IG_ArrayListHelper.ConvertArraylistToCommaSeperatedString(alBatchNumbers, True) & ")"

        Else

            'Get Date Range Selection
            Select Case ddDateField.SelectedIndex
                ' Adding one day to the end date and using < includes the whole end day. An end
                ' date of the 10th gives "< the 11th", so a payment at 4 pm on the 10th still
                ' matches.
                Case 0
                    strDateRange = " AND InvoicePayments_PaymentDate >= '" & dteStartDate.Value.ToShortDateString & "' AND InvoicePayments_PaymentDate < '" & dteEndDate.Value.AddDays(1).ToShortDateString & "'"
                ' The remaining cases apply the same half-open range to the apply date, invoice
                ' date and line item apply date.
                Case 1
                    strDateRange = " AND InvoicePayments_ApplyDate >= '" & dteStartDate.Value.ToShortDateString & "' AND InvoicePayments_ApplyDate < '" & dteEndDate.Value.AddDays(1).ToShortDateString & "'"
                Case 2
                    strDateRange = " AND Invoice_InvoiceDate >= '" & dteStartDate.Value.ToShortDateString & "' AND Invoice_InvoiceDate < '" & dteEndDate.Value.AddDays(1).ToShortDateString & "'"
                Case 3
                    strDateRange = " AND InvoiceLineItem_ApplyDate >= '" & dteStartDate.Value.ToShortDateString & "' AND InvoiceLineItem_ApplyDate < '" & dteEndDate.Value.AddDays(1).ToShortDateString & "'"
            End Select

            ' A blank source adds no filter. Single quotes are doubled so the text stays a valid
            ' SQL string literal.
            If ddSource.Text.Trim <> "" Then
                strSource = " AND InvoicePayments_PaymentSource = '" & ddSource.Text.Trim.Replace("'", "''") & "'"
            End If

            ' When neither radio is checked, posted and unposted payments are both returned.
            If rdoUnposted.Checked = True Then
                strPostedStatus = " AND InvoicePayments_Posted = 0 "
            ElseIf rdoPosted.Checked = True Then
                strPostedStatus = " AND InvoicePayments_Posted = 1 "
            Else
            End If

            Dim alLookupItems As New Collections.ArrayList
            Dim alLookupPaymentTypes As New Collections.ArrayList
            Dim alLookupCardTypes As New Collections.ArrayList

            'Gets the Revenue Items to search by
            If chkRevItemFilter.Checked = True Then
                ' Selected entries with ItemNum 0 or less add nothing. If only such an entry is
                ' selected, the list stays empty and no revenue item filter is added.
                If Not lstRevenueItems.SelectedItems Is Nothing Then

                    For Each item In lstRevenueItems.SelectedItems

                        If CType(CType(item, DataRowView).Item("ItemNum"), Integer) > 0 Then
                            alLookupItems.Add(CType(item, DataRowView).Item("ItemName").ToString)
                        End If

                    Next

                End If
            End If

            ' The filter matches on item names, not item numbers.
            If alLookupItems.Count > 0 Then
                strRevenueItem = " AND RevenueItems_ItemName in (" & IG_ArrayListHelper.ConvertArraylistToCommaSeperatedString(alLookupItems, True) & ")"
            End If

            ' The same rule as for revenue items: entries whose ID is 0 or less are left out, and
            ' names are matched.
            If chkPayTypeFilter.Checked = True Then

                For Each item In lstPaymentTypes.SelectedItems

                    If Not lstPaymentTypes.SelectedItems Is Nothing Then
                        If CType(CType(item, DataRowView).Item("PaymentTypeID"), Integer) > 0 Then
                            alLookupPaymentTypes.Add(CType(item, DataRowView).Item("PaymentType").ToString)
                        End If
                    End If

                Next

            End If

            If alLookupPaymentTypes.Count > 0 Then
                strPaymentType = " AND PaymentTypes_PaymentType in (" & IG_ArrayListHelper.ConvertArraylistToCommaSeperatedString(alLookupPaymentTypes, True) & ")"
            End If

            ' Limits results to credit-card payment types. Card type names are lowercased and
            ' trimmed, and "all" is skipped, so selecting only "all" adds no card type filter.
            If chkCCOnly.Checked = True Then

                strCreditCard = " AND PaymentTypes_CreditCardType = 1"

                'Get the Credit Card Types
                If Not lstCreditCardTypes.SelectedItems Is Nothing Then

                    For Each item In lstCreditCardTypes.SelectedItems
                        If item.ToString.ToLower.Trim <> "all" Then
                            alLookupCardTypes.Add(item.ToString.ToLower.Trim)
                        End If
                    Next

                    If alLookupCardTypes.Count > 0 Then
                        strCardType = " AND PaymentHeader_CC_TypeOfCard in (" & IG_ArrayListHelper.ConvertArraylistToCommaSeperatedString(alLookupCardTypes, True) & ")"
                    End If

                End If

            End If

            ' A blank value adds no filter; quotes are doubled as for the source.
            If ddChangedBy.Text.Trim <> "" Then
                strChangedBy = " AND InvoicePayments_ChangedBy = '" & ddChangedBy.Text.Trim.Replace("'", "''") & "'"
            End If

            'Amount Filters
            If ddAmountCompare.Text.Trim <> "" Then

                ' Non-numeric text and an amount of zero both add no filter. For example, 12.3456
                ' with ">=" rounds to 12.35 and appends " AND ROUND(InvoicePayments_Amount, 2) >=
                ' 12.35". The operator must be one of the listed ones, because it is placed into
                ' the SQL as text.
                If IsNumeric(txtAmount.Text.Trim) Then

                    Dim amount As Double = Math.Round(CType(txtAmount.Text.Trim, Double), 2)
                    If amount <> 0 AndAlso New String() {"=", "<>", "!=", "<", ">", "<=", ">="}.Contains(ddAmountCompare.Text.Trim) Then
                        strAmount = " AND ROUND(InvoicePayments_Amount, 2) " & ddAmountCompare.Text & " " & amount.ToString
                    End If

                End If

            End If

            'ARB Billings
            If chkARB.Checked = True Then
                ' Repeats the ARB expression from the select list, since SQL cannot use a
                ' select-list alias in WHERE.
                strARB = " AND CASE WHEN ISNULL((Select ARBID From Billing Where Billing.BillingID = Billing_BillingID), 0) > 0 THEN 1 ELSE 0 END = 1"
            End If

        End If

        ' In batch mode every fragment except the batch one is still empty, so joining them all is
        ' harmless.
        strSelect = strSelect & strBatchNumberSearch & strDateRange & strChangedBy & strSource & strPostedStatus & strRevenueItem & strPaymentType & strAmount & strCreditCard & strCardType & strARB

        ' Fills the first table of the dataset with the rows returned by the built SQL.
        objdata.GetDataAdapter(strSelect, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsPaymentSelector21.Tables(0))

    End Sub

    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click

        ' Each preview reruns the full query with the current control values.
        GetData()

    End Sub

    Private Sub cmdAddBatchNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddBatchNumber.Click

        ' Blank entries are ignored, and duplicates are allowed. The untrimmed text is stored, and
        ' GetData later puts it into the IN list.
        If txtBatchNumber.Text.Trim <> "" Then
            lstBatchNumbers.Items.Add(txtBatchNumber.Text)
            txtBatchNumber.Text = ""
            cmdPreview.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Builds a new list of the unselected entries and reloads the box, so no index shifts while it
    ''' loops. For example, A, B, C with B selected becomes A, C.
    ''' </summary>
    Private Sub cmdRemoveBatchNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveBatchNumber.Click

        'Get the Selected Row in the file list box and remove it
        Dim intSelectedIndex As Integer = 0

        Dim alnewitems As New Collections.ArrayList

        Do Until intSelectedIndex > lstBatchNumbers.Items.Count - 1

            If lstBatchNumbers.SelectedIndices.Contains(intSelectedIndex) = True Then
                'Do nothing - we are going to remove this one
            Else
                alnewitems.Add(lstBatchNumbers.Items.Item(intSelectedIndex).ToString)
            End If

            intSelectedIndex = intSelectedIndex + 1
        Loop

        lstBatchNumbers.Items.Clear()

        For Each item As String In alnewitems
            lstBatchNumbers.Items.Add(item)
        Next

    End Sub
    ''' <summary>
    ''' Collects the invoice numbers of the selected grid rows and opens the invoice form with SQL
    ''' that loads them. Several payments on one invoice put the same number into the IN list more
    ''' than once. A null invoice number makes CInt throw, and the caller catches that.
    ''' </summary>
    Private Sub SelectPayments()

        Dim alInvoices As New Collections.ArrayList

        For Each ORow As Xceed.Grid.DataRow In Me.dgPayments.DataRows

            If DirectCast(ORow, Xceed.Grid.Row).IsSelected = True Then
                alInvoices.Add(CInt(DirectCast(ORow, Xceed.Grid.CellRow).Cells("Invoice_InvoiceNum").Value))
            End If

        Next

        Dim frmNewInvoicesMain As New frmInvoicesMain
        frmNewInvoicesMain.WindowState = FormWindowState.Maximized
        frmNewInvoicesMain.MdiParent = Me.ParentForm
        frmNewInvoicesMain.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
        frmNewInvoicesMain.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & IG_ArrayListHelper.ConvertArraylistToCommaSeperatedString(alInvoices, True) & ")"
        frmNewInvoicesMain.TabControl1.SelectedIndex = 1
        frmNewInvoicesMain.ShowInSelvaTix()

    End Sub

    ''' <summary>
    ''' Errors here are only shown, not recorded through IG_Error as in the other handlers.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        ' Turn on the wait cursor
        Me.Cursor = Cursors.WaitCursor

        Try
            SelectPayments()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Turn the Cursor Back On
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Passes the ProfileID of each selected row to IG_Profile, then shows the combined profile
    ''' form once.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click

        ' Turn on the wait cursor
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim objProfileMultiple As New IG_Profile

            Dim alProfileIDs As New ArrayList

            ' Add the selected ProfileIDs to an array list
            For Each ORow As Xceed.Grid.DataRow In Me.dgPayments.DataRows

                If DirectCast(ORow, Xceed.Grid.Row).IsSelected = True Then
                    alProfileIDs.Add(CInt(DirectCast(ORow, Xceed.Grid.CellRow).Cells("InvoicePayments_ProfileID").Value))
                End If

            Next

            ' Now add the profile ids
            Dim intProfileID As Integer
            For Each intProfileID In alProfileIDs
                ' The check compares values, so any later row with the same ProfileID as the first
                ' also passes True; the IDs 5, 7, 5 pass True, False, True.
                If intProfileID = CInt(alProfileIDs(0)) Then
                    objProfileMultiple.AddMultipleProfilesToProfileMainForm_Add(intProfileID, True, -1)
                Else
                    objProfileMultiple.AddMultipleProfilesToProfileMainForm_Add(intProfileID, False, -1)
                End If
            Next


            ' Now that we have the profileids added, add the multiple profile form object to the profile main formfield
            objProfileMultiple.AddMultipleProfilesToProfileMainFormShow(-1)

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Turn the Cursor Back On
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens a connection and a transaction before the dialog. It then updates the type of each
    ''' selected payment inside that one transaction, commits, and refreshes the grid.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChangePaymentType.Click

        ' Turn on the wait cursor
        Me.Cursor = Cursors.WaitCursor

        Dim objDataSql As New IG_Data("")

        objDataSql.Connection.Open()

        ' Setup our Transaction object
        Dim SqlTransaction As SqlClient.SqlTransaction
        SqlTransaction = objDataSql.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try

            Dim intPaymentTypeID As Integer = 0
            Dim objP As New IG_PaymentHeader

            Dim objPaymentTypeSelector As New frmPaymentTypeSelector
            ' The form waits here until the dialog closes. PaymentTypeID is read before the dialog
            ' result is checked but is used only after an OK.
            objPaymentTypeSelector.ShowDialog()

            intPaymentTypeID = objPaymentTypeSelector.PaymentTypeID

            If objPaymentTypeSelector.DialogResult = Windows.Forms.DialogResult.OK Then

                ' A type ID of zero or less means no type was chosen, so nothing is updated.
                If intPaymentTypeID > 0 Then

                    For Each ORow As Xceed.Grid.DataRow In Me.dgPayments.DataRows

                        If DirectCast(ORow, Xceed.Grid.Row).IsSelected = True Then

                            Dim intPaymentID As Integer = CInt(DirectCast(ORow, Xceed.Grid.CellRow).Cells("InvoicePayments_PaymentID").Value)
                            ' Every update shares one connection and transaction, so the commit
                            ' applies all of them together. If an exception is thrown, the
                            ' rollback in the Catch block runs instead of the commit.
                            objP.UpdatePaymentTypeID(intPaymentID, intPaymentTypeID, objDataSql.Connection, SqlTransaction)

                        End If

                    Next

                    SqlTransaction.Commit()

                    ' Refreshes only after the commit so the grid shows the new types, using
                    ' whatever filters are currently set.
                    GetData()

                    MessageBox.Show("Payment Types Updated.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            End If

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Name
            objError.RecordError()

            ' Unlike the other handlers, no message is shown here; the rollback helper receives
            ' the exception.
            IG_SQLTransaction.RollBackTransaction(SqlTransaction, ex)
        Finally
            ' Disposing in Finally runs after a commit, after an exception, or when the dialog is
            ' cancelled.
            objDataSql.Dispose()
        End Try

        ' Turn the Cursor Back On
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the credit card payments form limited to the payment headers of the selected rows. If
    ''' no selected row has a header, no form opens.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click

        ' Turn on the wait cursor
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim alPmtHeaderIDs As New ArrayList

            'Get the Selected PaymentHeaders
            For Each ORow As Xceed.Grid.DataRow In Me.dgPayments.DataRows

                If DirectCast(ORow, Xceed.Grid.Row).IsSelected = True Then
                    ' Rows whose header ID is 0 are skipped, so they never reach the WHERE clause.
                    If CInt(DirectCast(ORow, Xceed.Grid.CellRow).Cells("InvoicePayments_PaymentHeaderID").Value) <> 0 Then
                        alPmtHeaderIDs.Add(CInt(DirectCast(ORow, Xceed.Grid.CellRow).Cells("InvoicePayments_PaymentHeaderID").Value))
                    End If
                End If

            Next

            'Launch the Payments Form
            If alPmtHeaderIDs.Count > 0 Then
                Dim frmPayments As New frmCreditCardPayments
                frmPayments.MdiParent = Me.MdiParent
                frmPayments.SQLWhereStatement = " Where PaymentHeaderID in (" & IG_ArrayListHelper.ConvertArraylistToCommaSeperatedString(alPmtHeaderIDs, True) & ")"
                frmPayments.WindowState = FormWindowState.Maximized
                frmPayments.ShowInSelvaTix()
            End If

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Turn the Cursor Back On
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Shows one receipt report for each selected row, keyed by its PaymentHeaderID. Rows that
    ''' share a header produce the same report twice.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click

        ' Turn on the wait cursor
        Me.Cursor = Cursors.WaitCursor

        Try

            Me.Cursor = Cursors.WaitCursor

            'Get the data from the lists selected
            Dim intCount As Integer = 0

            ' Walks the rows by index, from 0 to Count minus 1.
            Do Until intCount > Me.dgPayments.DataRows.Count - 1

                If CType(Me.dgPayments.DataRows(intCount), Xceed.Grid.Row).IsSelected = True Then

                    Me.Cursor = Cursors.WaitCursor

                    Try

                        Dim alParams As New ArrayList

                        Dim strReportFile As String = "/Reports/Revenue_PaymentReceiptPaymentHeaderIDParam.rpt"
                        ' Each parameter is an array of name, empty string and value. Unlike
                        ' MenuItem5, a header ID of 0 is not skipped here.
                        alParams.Add(New Object() {"PaymentHeaderID", "", CType(CType(Me.dgPayments.DataRows(intCount), Xceed.Grid.CellRow).Cells("InvoicePayments_PaymentHeaderID").Value, Integer)})

                        WC_WindowsFormApplication.GetWPFCommandObject.Report_ViewReport(strReportFile, alParams)

                    Catch ex As Exception
                        ' Rethrowing hands the error to the outer Catch, which records it and ends
                        ' the loop; reports already opened remain.
                        Throw ex
                    End Try

                    ' The cursor goes back to default after each report and is set to wait again
                    ' at the next selected row.
                    Me.Cursor = Cursors.Default

                End If

                intCount = intCount + 1

            Loop

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Turn the Cursor Back On
        Me.Cursor = Cursors.Default

    End Sub

End Class
