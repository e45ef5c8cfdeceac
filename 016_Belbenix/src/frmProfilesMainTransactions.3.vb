' Event handlers on the profile transactions form act on whichever row is selected in
' dgTransactions, and GetSelectedTransactionGridRowIndex returns -1 when no data row is selected.
' Handlers read cells such as InvoiceNum, TranID, PaymentHeaderID and TranAmount from that row and
' pass them to adjustment wizards, insert forms or delete calls. The three delete handlers ask for
' confirmation, run the delete inside a SqlTransaction on a new IG_Data connection, commit or roll
' back, and then call GetProfileChildRecords to reload the grid. When the selection changes,
' GetTransactionSpecificActions builds the ddAction list from the row's TranType, the license
' manager and mbol_TransactionMenuIsReadOnly.
Imports Xceed.Grid
Imports Xceed.Grid.Collections
Imports System.Data.SqlClient
Imports BelreNo
Partial Public Class frmProfilesMainTransactions
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Reverses the selected transaction by opening the adjustment wizard on its invoice. It passes
    ''' the row's TranID, the form's ProfileID and the negated amount.
    ''' </summary>
    Private Sub mnuTranUPAUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTranUPAUP.Click
        Try
            Dim lint_InvoiceNum As Integer
            Dim lint_ProfileID As Integer
            Dim ldbl_AdjustAmount As Double

            ' Every call to GetSelectedTransactionGridRowIndex scans the whole grid again. A
            ' negative result means no data row is selected, and in that case the handler does
            ' nothing.
            If Not GetSelectedTransactionGridRowIndex() < 0 Then

                lint_InvoiceNum = dgTransactions.DataRows(GetSelectedTransactionGridRowIndex()).Cells("InvoiceNum").Value
                lint_ProfileID = dgTransactions.DataRows(GetSelectedTransactionGridRowIndex()).Cells("TranID").Value
                ' Negating the amount makes the adjustment offset the original. For example, a
                ' TranAmount of 25.00 becomes an AdjustAmount of -25.00.
                ldbl_AdjustAmount = -1 * CDbl(dgTransactions.DataRows(GetSelectedTransactionGridRowIndex()).Cells("TranAmount").Value)

                WC_WindowsFormApplication.GetWPFCommandObject.Adjustments_AdjustmentWizard(lint_InvoiceNum, False, False, True, True, lint_ProfileID, ProfileID, ldbl_AdjustAmount)

            End If
        Catch ex As Exception
            ' Any exception from reading the cells or opening the wizard goes up to the caller
            ' unchanged.
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Creates a new invoice payment for the selected transaction.
    ''' </summary>
    Private Sub mnuTranILINewIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTranILINewIP.Click
        If Not GetSelectedTransactionGridRowIndex() < 0 Then
            Cursor = Cursors.WaitCursor
            Dim aform As New frmPaymentInsert
            ' The payment form opens already tied to the selected row's invoice and to this form's
            ' profile, taken from mint_ProfileID.
            aform.OpenPaymentsForInvoiceNumber = dgTransactions.DataRows(GetSelectedTransactionGridRowIndex()).Cells("InvoiceNum").Value
            aform.txtProfileID.Text = mint_ProfileID.ToString
            aform.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
            ' With CloseAfterSave set, the payment form closes itself once the payment is saved.
            aform.CloseAfterSave = True
            aform.WindowState = FormWindowState.Maximized
            aform.ShowInSelvaTix()
            Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected invoice line item after the user confirms. It identifies the item by
    ''' TranID (as LineItemNum) together with InvoiceNum.
    ''' </summary>
    Private Sub mnuTranILIDILI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTranILIDILI.Click
        Dim lgbox As DialogResult

        ' The wait cursor is shown before the confirmation dialog and is reset at the end, whether
        ' the user says yes or no.
        Cursor = Cursors.WaitCursor

        lgbox = MessageBox.Show("Are you sure you want to delete this Line Item?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        ' DialogResult.Yes.ToString() gives "Yes", so this string comparison works as a test for
        ' the Yes button.
        If lgbox.ToString() = "Yes" Then
            If Not GetSelectedTransactionGridRowIndex() < 0 Then
                Dim lgcn As New IG_Data("")
                lgcn.Connection.Open()
                ' The delete runs in its own transaction on a connection opened just for this
                ' handler.
                Dim lsqltrans As SqlTransaction = lgcn.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
                Try
                    Dim lInvoiceLineItem As New IG_InvoiceLineItem
                    lInvoiceLineItem.LineItemNum = dgTransactions.DataRows(GetSelectedTransactionGridRowIndex()).Cells("TranID").Value
                    lInvoiceLineItem.InvoiceNum = dgTransactions.DataRows(GetSelectedTransactionGridRowIndex()).Cells("InvoiceNum").Value
                    ' The open connection and transaction are passed in, so the delete belongs to
                    ' this transaction and nothing is saved until the Commit below.
                    lInvoiceLineItem.DeleteInvoiceLineItem(True, lgcn.Connection, lsqltrans)
                    lsqltrans.Commit()
                    MessageBox.Show("Invoice Line Item Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    ' On any failure the transaction is rolled back through the shared helper,
                    ' which also receives the exception. In that case the success message is
                    ' skipped.
                    IG_SQLTransaction.RollBackTransaction(lsqltrans, ex)
                End Try
                ' The connection is disposed after either outcome, and only then is the grid
                ' reloaded so the deleted row disappears.
                lgcn.Dispose()
                GetProfileChildRecords()
            End If
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub mnuTranILIAILI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTranILIAILI.Click
        If Not GetSelectedTransactionGridRowIndex() < 0 Then
            ' Opens the adjustment wizard on the selected row's invoice with a different flag
            ' combination from the invoice-payment variant below. No cell other than InvoiceNum is
            ' used.
            WC_WindowsFormApplication.GetWPFCommandObject.Adjustments_AdjustmentWizard(CInt(dgTransactions.DataRows(GetSelectedTransactionGridRowIndex()).Cells("InvoiceNum").Value), True, False, True)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the whole payment header that the selected invoice payment belongs to, keyed by the
    ''' row's PaymentHeaderID. The outer Try passes unexpected exceptions to the caller.
    ''' </summary>
    Private Sub mnuTranIPDIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTranIPDIP.Click
        Dim lmsg As DialogResult
        Cursor = Cursors.WaitCursor
        Try
            lmsg = MessageBox.Show("Are you sure you want to delete this Payment?  This will delete all Invoice Payments and the Payment Header associated with it.", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If lmsg.ToString() = "Yes" Then
                If Not GetSelectedTransactionGridRowIndex() < 0 Then
                    Dim lgcn As New IG_Data("")
                    lgcn.Connection.Open()
                    Dim lsqltrans As SqlTransaction = lgcn.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
                    Try
                        Dim lPaymentHeader As New IG_PaymentHeader
                        Dim lString As String

                        lPaymentHeader.PaymentHeaderID = dgTransactions.DataRows(GetSelectedTransactionGridRowIndex()).Cells("PaymentHeaderID").Value
                        ' The header delete runs inside the same transaction, and any failure is
                        ' caught below and rolled back.
                        lString = lPaymentHeader.DeletePaymentHeader(lgcn.Connection, lsqltrans)
                        lsqltrans.Commit()

                        MessageBox.Show("Payment Deleted", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Catch ex As Exception
                        IG_SQLTransaction.RollBackTransaction(lsqltrans, ex)
                    End Try
                    lgcn.Dispose()
                    GetProfileChildRecords()
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub mnuTranIPAIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTranIPAIP.Click
        If Not GetSelectedTransactionGridRowIndex() < 0 Then
            ' Differs from the line-item handler above only in which two of the first three flags
            ' are set.
            WC_WindowsFormApplication.GetWPFCommandObject.Adjustments_AdjustmentWizard(CInt(dgTransactions.DataRows(GetSelectedTransactionGridRowIndex()).Cells("InvoiceNum").Value), False, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the adjustment whose AdjustmentID is the row's TranID. The message shown afterwards
    ''' is the text returned by DeleteAdjustment.
    ''' </summary>
    Private Sub mnuTranAdjDAdj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTranAdjDAdj.Click
        Dim lgbox As DialogResult
        Dim lmsg As String

        Cursor = Cursors.WaitCursor
        lgbox = MessageBox.Show("Are you sure you want to delete this Adjustment?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        If lgbox.ToString() = "Yes" Then
            If Not GetSelectedTransactionGridRowIndex() < 0 Then
                Dim lgcn As New IG_Data("")
                lgcn.Connection.Open()
                Dim lsqltrans As SqlTransaction = lgcn.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
                Try
                    Dim lAdustment As New IG_Adjustment
                    lAdustment.AdjustmentID = dgTransactions.DataRows(GetSelectedTransactionGridRowIndex()).Cells("TranID").Value
                    lmsg = lAdustment.DeleteAdjustment(lgcn.Connection, lsqltrans)
                    lsqltrans.Commit()

                    MessageBox.Show(lmsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    ' After a rollback no message is shown, but the connection is still disposed
                    ' and the grid still reloaded.
                    IG_SQLTransaction.RollBackTransaction(lsqltrans, ex)
                End Try
                lgcn.Dispose()
                GetProfileChildRecords()
            End If
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The six aging links work the same way. Each opens a maximized invoice list in edit mode
    ''' under frmMain, with a SQL query for this profile built by GetPastDueInvoiceTableSQL. Only
    ''' the PastDuePeriod value differs between them.
    ''' </summary>
    Private Sub lnkCurrent_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCurrent.LinkClicked
        Cursor = Cursors.WaitCursor
        Dim aform As New frmInvoicesMain
        Dim dalInvoice = New IG_Invoice

        aform.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
        aform.WindowState = FormWindowState.Maximized
        aform.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice

        ' The invoice form is given query text instead of rows, and the text is assigned before
        ' the form is shown.
        aform.txtSQLText.Text = dalInvoice.GetPastDueInvoiceTableSQL(mint_ProfileID, IG_Invoice.PastDuePeriod.Current)
        aform.ShowInSelvaTix()

        Cursor = Cursors.Default
    End Sub

    Private Sub lnk30Days_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk30Days.LinkClicked
        Cursor = Cursors.WaitCursor
        Dim aform As New frmInvoicesMain
        Dim dalInvoice = New IG_Invoice

        aform.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
        aform.WindowState = FormWindowState.Maximized
        aform.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice

        ' Same as the current-period link, but with the Thirty period.
        aform.txtSQLText.Text = dalInvoice.GetPastDueInvoiceTableSQL(mint_ProfileID, IG_Invoice.PastDuePeriod.Thirty)
        aform.ShowInSelvaTix()

        Cursor = Cursors.Default
    End Sub

    Private Sub lnk60Days_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk60Days.LinkClicked
        Cursor = Cursors.WaitCursor
        Dim aform As New frmInvoicesMain
        Dim dalInvoice = New IG_Invoice

        aform.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
        aform.WindowState = FormWindowState.Maximized
        aform.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice

        ' Same as the current-period link, but with the Sixty period.
        aform.txtSQLText.Text = dalInvoice.GetPastDueInvoiceTableSQL(mint_ProfileID, IG_Invoice.PastDuePeriod.Sixty)
        aform.ShowInSelvaTix()

        Cursor = Cursors.Default
    End Sub

    Private Sub lnk90Days_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk90Days.LinkClicked
        Cursor = Cursors.WaitCursor
        Dim aform As New frmInvoicesMain
        Dim dalInvoice = New IG_Invoice

        aform.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
        aform.WindowState = FormWindowState.Maximized
        aform.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice

        ' Same as the current-period link, but with the Ninety period.
        aform.txtSQLText.Text = dalInvoice.GetPastDueInvoiceTableSQL(mint_ProfileID, IG_Invoice.PastDuePeriod.Ninety)
        aform.ShowInSelvaTix()

        Cursor = Cursors.Default
    End Sub

    Private Sub lnk120Days_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk120Days.LinkClicked
        Cursor = Cursors.WaitCursor
        Dim aform As New frmInvoicesMain
        Dim dalInvoice = New IG_Invoice

        aform.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
        aform.WindowState = FormWindowState.Maximized
        aform.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice

        ' Same as the current-period link, but with the OneHundredTwenty period.
        aform.txtSQLText.Text = dalInvoice.GetPastDueInvoiceTableSQL(mint_ProfileID, IG_Invoice.PastDuePeriod.OneHundredTwenty)
        aform.ShowInSelvaTix()

        Cursor = Cursors.Default
    End Sub

    Private Sub lnkTotalOutstandingBalance_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTotalOutstandingBalance.LinkClicked
        Cursor = Cursors.WaitCursor
        Dim aform As New frmInvoicesMain
        Dim dalInvoice = New IG_Invoice

        aform.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
        aform.WindowState = FormWindowState.Maximized
        aform.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice

        ' The All period backs the total outstanding balance link.
        aform.txtSQLText.Text = dalInvoice.GetPastDueInvoiceTableSQL(mint_ProfileID, IG_Invoice.PastDuePeriod.All)
        aform.ShowInSelvaTix()

        Cursor = Cursors.Default
    End Sub

    Private Sub cmdExcelTransactions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelTransactions.Click
        Dim lExcel As New IG_ExcelExport
        ' Exports the transactions grid as shown to an Excel file through IG_ExcelExport.
        lExcel.CreateExcelFileFromXceedGrid(dgTransactions)
        lExcel = Nothing
    End Sub

    ''' <summary>
    ''' Appends the existing child MenuItem objects of ParentMenu to List, not copies of them.
    ''' Separator items with text "-" are always skipped. In read-only mode it also skips items
    ''' whose lowercased text starts with edit, delete, add, new, "adjust " or "refund ".
    ''' </summary>
    Private Sub AddMenuSubItemsToList(ByVal ParentMenu As MenuItem, ByVal List As List(Of MenuItem))

        For Each lMenuItem As MenuItem In ParentMenu.MenuItems

            ' The trailing spaces in "adjust " and "refund " matter. For example, when read-only,
            ' "Refund Credit Card" becomes "refund credit card" and is dropped, but
            ' "Adjustments..." does not start with "adjust " and is kept.
            If lMenuItem.Text <> "-" _
                        AndAlso (Not mbol_TransactionMenuIsReadOnly _
                        OrElse (Not lMenuItem.Text.ToLower.StartsWith("edit") _
                                AndAlso Not lMenuItem.Text.ToLower.StartsWith("delete") _
                                AndAlso Not lMenuItem.Text.ToLower.StartsWith("add") _
                                AndAlso Not lMenuItem.Text.ToLower.StartsWith("new") _
                                AndAlso Not lMenuItem.Text.ToLower.StartsWith("adjust ") _
                                AndAlso Not lMenuItem.Text.ToLower.StartsWith("refund "))) Then

                List.Add(lMenuItem)

            End If

        Next

    End Sub

    ''' <summary>
    ''' Builds the list bound to ddAction. It begins with a heading MenuItem whose text names the
    ''' kind of actions, followed by the menu items allowed for the selected row's TranType. When no
    ''' row is selected, it returns the profile-level actions instead.
    ''' </summary>
    Public Function GetTransactionSpecificActions() As List(Of MenuItem)
        Dim lrow As Int32 = GetSelectedTransactionGridRowIndex()
        Dim lstring_TranType As String
        Dim lMenuList As List(Of MenuItem) = New List(Of MenuItem)
        ' The license manager decides whether the preferred-billing-method print items appear.
        Dim TranProductLicence As New WC_ProductLicenseManager

        ''If Row is not negative 1 then a row is selected
        If Not lrow < 0 Then
            Dim lMenuItemParent As New MenuItem()
            ' One separator instance is created per call, and each branch adds it at most once.
            Dim lMenuItemSeparator As New MenuItem()
            lMenuItemSeparator.Text = "------------------"
            ' TranType is compared against exact strings. The four If blocks are independent, and
            ' at most one of them can match a given value.
            lstring_TranType = dgTransactions.DataRows(lrow).Cells("TranType").Value.ToString

            If lstring_TranType = "Invoice Line Item" Then
                lMenuItemParent.Text = "Invoice Line Item Actions..."
                lMenuList.Add(lMenuItemParent)
                lMenuList.Add(mnuTranILPrintInvoice)
                If TranProductLicence.HasPreferredBillingMethod Then lMenuList.Add(mnuTranILPrintInvoicePM)

                ' In read-only mode the line-item branch keeps only the print items, the statement
                ' view and the filtered transaction-data items.
                If Not mbol_TransactionMenuIsReadOnly Then
                    lMenuList.Add(mnuTranILIAILI)
                    lMenuList.Add(mnuTranILINewIP)
                    lMenuList.Add(mnuTranILINewILI)
                    lMenuList.Add(mnuTranILIViewInvoice)
                    lMenuList.Add(mnuTranILIDILI)
                    lMenuList.Add(lMenuItemSeparator)
                    lMenuList.Add(mnuTranNewNewInvoice)
                    lMenuList.Add(mnuTranNewNewInvoicePayment)
                    lMenuList.Add(mnuTranNewNewUnappliedPayment)
                End If
                lMenuList.Add(mnuTranViewStatement)
                AddMenuSubItemsToList(mnuTranTransactionData, lMenuList)
            End If

            If lstring_TranType = "Invoice Payment" Then
                lMenuItemParent.Text = "Payment Actions..."
                lMenuList.Add(lMenuItemParent)
                If TranProductLicence.HasPreferredBillingMethod Then lMenuList.Add(mnuTranIPPrintInvoice)


                If Not mbol_TransactionMenuIsReadOnly Then lMenuList.Add(mnuTranIPAIP)
                lMenuList.Add(mnuTranIPViewReceipt)

                If TranProductLicence.HasPreferredBillingMethod Then lMenuList.Add(mnuTranIPPrintInvoicePM)

                ' For payment rows, TranID is used as the payment id to check whether a credit
                ' card charge is attached. Only then is the refund item offered.
                Dim lint_PaymentID As Integer = dgTransactions.DataRows(GetSelectedTransactionGridRowIndex()).Cells("TranID").Value

                If IG_CCPayment.InvoicePaymentHasCreditCardPayment(lint_PaymentID) Then lMenuList.Add(mnuTranRefundCreditCard)

                If Not mbol_TransactionMenuIsReadOnly Then
                    lMenuList.Add(mnuTranIPViewInvoice)
                    lMenuList.Add(mnuTranIPDIP)
                End If
                lMenuList.Add(mnuSendReceipt)
                lMenuList.Add(lMenuItemSeparator)

                If Not mbol_TransactionMenuIsReadOnly Then
                    lMenuList.Add(mnuTranNewNewInvoice)
                    lMenuList.Add(mnuTranNewNewInvoicePayment)
                    lMenuList.Add(mnuTranNewNewUnappliedPayment)
                End If
                lMenuList.Add(mnuTranViewStatement)
                AddMenuSubItemsToList(mnuTranTransactionData, lMenuList)
            End If

            If lstring_TranType = "Adjustment" Then
                lMenuItemParent.Text = "Adjustment Actions..."
                lMenuList.Add(lMenuItemParent)
                AddMenuSubItemsToList(mnuTranADJUSTMENT, lMenuList)
                lMenuList.Add(lMenuItemSeparator)

                If Not mbol_TransactionMenuIsReadOnly Then
                    lMenuList.Add(mnuTranNewNewInvoice)
                    lMenuList.Add(mnuTranNewNewInvoicePayment)
                    lMenuList.Add(mnuTranNewNewUnappliedPayment)
                End If
                lMenuList.Add(mnuTranViewStatement)
                AddMenuSubItemsToList(mnuTranTransactionData, lMenuList)
            End If

            If lstring_TranType = "Unapplied Payment" Then
                lMenuItemParent.Text = "Unapplied Payment Actions..."
                lMenuList.Add(lMenuItemParent)
                AddMenuSubItemsToList(mnuTranUNAPPLIEDPAYMENT, lMenuList)

                Dim lIGUnappliedPayment As New IG_UnappliedPayment()
                ' The apply-to-invoice item appears only when the profile has at least one
                ' unapplied payment, as counted by GetUnappliedPaymentsForProfile.
                If lIGUnappliedPayment.GetUnappliedPaymentsForProfile(mint_ProfileID) > 0 Then lMenuList.Add(mnuTranUPApplyPaymentToInvoice)

                lMenuList.Add(lMenuItemSeparator)
                If Not mbol_TransactionMenuIsReadOnly Then
                    lMenuList.Add(mnuTranNewNewInvoice)
                    lMenuList.Add(mnuTranNewNewInvoicePayment)
                    lMenuList.Add(mnuTranNewNewUnappliedPayment)
                End If
                lMenuList.Add(mnuTranViewStatement)
                AddMenuSubItemsToList(mnuTranTransactionData, lMenuList)
            End If

            ' The list is still empty only when TranType matched none of the four strings. In that
            ' case the row falls back to the same profile-level actions used when nothing is
            ' selected.
            If lMenuList.Count = 0 Then
                lMenuItemParent.Text = "Profile Actions..."
                lMenuList.Add(lMenuItemParent)
                If Not mbol_TransactionMenuIsReadOnly Then
                    lMenuList.Add(mnuTranNewNewInvoice)
                    lMenuList.Add(mnuTranNewNewInvoicePayment)
                    lMenuList.Add(mnuTranNewNewUnappliedPayment)
                End If
                lMenuList.Add(mnuTranViewStatement)
                AddMenuSubItemsToList(mnuTranTransactionData, lMenuList)
            End If
        Else
            ' With no selection, only profile-level actions are offered.
            Dim lMenuItem As New MenuItem()
            lMenuItem.Text = "Profile Actions..."
            lMenuList.Add(lMenuItem)
            If Not mbol_TransactionMenuIsReadOnly Then
                lMenuList.Add(mnuTranNewNewInvoice)
                lMenuList.Add(mnuTranNewNewInvoicePayment)
                lMenuList.Add(mnuTranNewNewUnappliedPayment)
            End If
            lMenuList.Add(mnuTranViewStatement)
            AddMenuSubItemsToList(mnuTranTransactionData, lMenuList)
        End If
        Return lMenuList
    End Function

    ''' <summary>
    ''' Rebinds the action dropdown whenever the grid selection changes to a data row. If the
    ''' selection is cleared, the previous list stays bound.
    ''' </summary>
    Private Sub TransactionGrid_SelectedRowChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles dgTransactions.SelectedRowsChanged
        Dim lint_row As Integer
        Dim lMenuList As List(Of MenuItem)

        Try
            lint_row = GetSelectedTransactionGridRowIndex()
            ''If Row is not negative 1 then a row is selected
            If Not lint_row < 0 Then
                ' Clearing DataSource first forces the combo box to rebind even if it gets a list
                ' with equal contents.
                ddAction.DataSource = Nothing
                lMenuList = GetTransactionSpecificActions()
                ddAction.DataSource = lMenuList
                ddAction.DisplayMember = "Text"
                ' Index 0 is always the heading item added first by GetTransactionSpecificActions,
                ' so the dropdown opens on that heading.
                ddAction.SelectedIndex = 0
            End If
        Catch ex As Exception
            ' Errors while building the list are shown to the user and not thrown, so a bad row
            ' cannot break the grid's selection handling.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TransactionMenu1_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransactionMenu1.Popup

    End Sub

    ''' <summary>
    ''' Returns the position in dgTransactions.DataRows of the last selected row that is not a group
    ''' row, or -1 if there is none. For example, with rows 1 and 3 both selected it returns 3.
    ''' Callers pass this index straight back to DataRows(...).
    ''' </summary>
    Public Function GetSelectedTransactionGridRowIndex() As Int32
        Dim lrowCounter As Int32
        Dim lGridRow As Row
        lrowCounter = 0
        GetSelectedTransactionGridRowIndex = -1

        For Each lGridRow In dgTransactions.DataRows
            If lGridRow.IsSelected Then
                ' Group manager and group-by rows are skipped so that callers only index rows with
                ' transaction cells. The counter still advances past them.
                If Not TypeOf lGridRow Is GroupManagerRow And Not TypeOf lGridRow Is GroupByRow Then
                    GetSelectedTransactionGridRowIndex = lrowCounter
                End If
            End If
            lrowCounter = lrowCounter + 1
        Next

    End Function

    ''' <summary>
    ''' Handles the new-line-item menu command. It opens the line-item insert form under frmMain for
    ''' the selected row's invoice and passes this form's name along with 0 and False.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTranILINewILI.Click
        Dim lInvoiceLineItem As IG_InvoiceLineItem
        If Not GetSelectedTransactionGridRowIndex() < 0 Then
            lInvoiceLineItem = New IG_InvoiceLineItem
            lInvoiceLineItem.OpenInvoiceLineItemInsertForm(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain"), _
                                                            dgTransactions.DataRows(GetSelectedTransactionGridRowIndex()).Cells("InvoiceNum").Value, Me.Name, 0, False)
            lInvoiceLineItem = Nothing
        End If

    End Sub

End Class
