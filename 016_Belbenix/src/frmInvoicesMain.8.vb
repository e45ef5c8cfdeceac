' Handles the invoice form's adjustment grid, its print and invoice-save commands, the Attention
' contact dropdown, resetting the form, the closed-sales-opportunity list and the add-tax dialog
' for selected line items. Edits to grid rows are committed to their bound datasets and then sent
' to IG_Adjustment, or the invoice is saved through UpdateInvoiceTable after line item apply dates
' are checked against the due date. The ADO.NET queries share SqlCommand1 and SqlConnection1 and
' close the connection in Finally blocks. Because of this, a later query finds the connection
' closed and can open it again. The Activated handler keeps an active-form flag across every open
' instance of this form.
Imports BelreNo

Partial Public Class frmInvoicesMain
    Inherits WC_WindowsForm

#Region "Class Variables"
    'Localize Cannot Apply Date message

    Public Enum EnumInvoicesEditMode
        NewInvoice
        EditInvoice
    End Enum
#End Region

    ''' <summary>
    ''' With ShowDialog True the user must confirm first and the invoice data is reloaded after
    ''' saving; with False it saves silently without reloading. If DsAdjustments1 holds no pending
    ''' changes after the edits are committed, nothing is sent.
    ''' </summary>
    Private Sub SaveAdjustmentChanges(ByVal ShowDialog As Boolean)
        Try

            Dim drExpRow As Xceed.Grid.DataRow

            If ShowDialog = True Then
                Dim dgResult As DialogResult
                dgResult = MessageBox.Show("Are you sure you want to save your Adjustment Changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If dgResult <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
            End If

            ' Ending each row's edit pushes typed values into the bound table, and an invalid
            ' value fails here. Without this, HasChanges would miss the cell still being edited.
            For Each drExpRow In dgAdjustments.DataRows
                drExpRow.EndEdit()
                'Force a error on a invalid entry
            Next
            ' Commits the binding manager's current row as well, so DsAdjustments1 reflects
            ' everything on screen before HasChanges is tested.
            Me.BindingContext(DsAdjustments1, "Adjustments").EndCurrentEdit()

            If DsAdjustments1.HasChanges() Then
                ' Rewrites the AdjustmentType text from AdjustmentTypeID on every row, so the
                ' saved name matches the chosen type ID.
                For Each drExpRow In dgAdjustments.DataRows
                    drExpRow.BeginEdit()
                    drExpRow.Cells("AdjustmentType").Value = GetAdjustmentType(drExpRow.Cells("AdjustmentTypeID").Value)
                    drExpRow.EndEdit()
                Next

                ' Commits the rows just rewritten so the refreshed AdjustmentType values reach the
                ' table before GetChanges reads it.
                For Each drExpRow In dgAdjustments.DataRows
                    drExpRow.EndEdit()
                    'Force a error on a invalid entry
                Next
                Me.BindingContext(DsAdjustments1, "Adjustments").EndCurrentEdit()

                Dim IGAdjustment As New IG_Adjustment
                ' GetChanges hands over only the added, modified or deleted Adjustments rows, not
                ' the whole table.
                IGAdjustment.UpdateAdjustments(DsAdjustments1.Tables("Adjustments").GetChanges())

                If ShowDialog = True Then
                    MessageBox.Show("Adjustments Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    'Refresh the data so that I can add check to see if all adjustments are posted before enabling delete/revise buttons
                    GetInvoices()
                    GetInvoiceChildRecords()
                End If

                Exit Sub
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on success, on the early exit and on error, leaving SqlConnection1 closed for
            ' the next caller.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Each selected row overwrites both menu flags, so the last selected row in grid order
    ''' decides. For example, with rows 1 (unposted) and 3 (posted) selected, both items end up
    ''' disabled. With no row selected, the items keep whatever state they had before.
    ''' </summary>
    Private Sub mnuAdjustments_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAdjustments.Popup
        Dim drExpRow As Xceed.Grid.DataRow

        For Each drExpRow In dgAdjustments.DataRows
            If drExpRow.IsSelected = True Then
                If CBool(drExpRow.Cells("Posted").Value) = True Then
                    mnuIADeleteAdjustment.Enabled = False
                    mnuIASaveChanges.Enabled = False
                Else
                    mnuIADeleteAdjustment.Enabled = True
                    mnuIASaveChanges.Enabled = True
                End If
            End If
        Next
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        ' CInt throws if txtInvoiceNum is empty or not numeric, so printing needs a loaded
        ' invoice.
        WC_WindowsFormApplication.GetWPFCommandObject().Report_PrintInvoiceReport(CInt(txtInvoiceNum.Text))
    End Sub

    ''' <summary>
    ''' Counts InvoiceLineItem rows whose InvoiceNum equals the text in txtInvoiceNum, returning
    ''' True for a count of one or more.
    ''' </summary>
    Private Function InvoiceHasLineItems(ByVal iInvoiceNUm As Integer) As Boolean
        Dim ReturnValue As Boolean = True
        Dim prmInvoiceNum As System.Data.SqlClient.SqlParameter = Nothing

        Try
            Dim Count As Integer

            SqlCommand1.CommandText = "Select Count(*) From InvoiceLineItem Where InvoiceNum = @LineItemsInvoiceNum"
            ' The parameter is added to the shared SqlCommand1 and removed in Finally, so a later
            ' call does not find @LineItemsInvoiceNum already present.
            prmInvoiceNum = SqlCommand1.Parameters.AddWithValue("@LineItemsInvoiceNum", txtInvoiceNum.Text)
            SqlConnection1.Open()
            ' ExecuteScalar returns Object; assigning it straight to an Integer relies on
            ' late-bound implicit conversion.
            Count = SqlCommand1.ExecuteScalar()

            If Count > 0 Then
                ReturnValue = True
            Else
                ReturnValue = False
            End If

            Return ReturnValue

        Catch ex As Exception
            Throw ex
        Finally
            If prmInvoiceNum IsNot Nothing Then SqlCommand1.Parameters.Remove(prmInvoiceNum)
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Saves the invoice. bol_UpdateApplyAndDueDate stays True only when no line item apply date
    ''' conflicts with the due date; after the warning it becomes False for both Yes and No. Yes
    ''' first moves the due date to the earliest apply date. Cancel returns before
    ''' UpdateInvoiceTable and UpdateOriginatingForm, so nothing is saved.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim lst_CheckApplyDates As List(Of Xceed.Grid.DataRow) = New List(Of Xceed.Grid.DataRow)
        Dim bol_UpdateApplyAndDueDate As Boolean = True

        'Verify that all line item apply dates are after or equal to invoice due date
        lst_CheckApplyDates = CheckApplyAndDueDates()

        'If any of the apply dates are less than the invoice due date
        'then require the use to decide which date to use to save over
        If lst_CheckApplyDates.Count > 0 Then
            Dim strListLineItemArrayIDs As String = ""
            For Each DRLI As Xceed.Grid.DataRow In lst_CheckApplyDates
                ' Each conflicting row adds a block with its ID, its apply date in the current
                ' culture's short-date format and its amount in currency format. For example, 1250
                ' shows as $1,250.00 under a US culture. A blank line follows each block.
                strListLineItemArrayIDs += "Line Item ID: " & DRLI.Cells("LineItemID").Value &
                                            ", Apply Date: " & CDate(DRLI.Cells("ApplyDate").Value).ToString("d") &
                                            ", Amount: " & CDbl(DRLI.Cells("Amount").Value).ToString("C") & vbCrLf &
                                            "Revenue Item: " & DRLI.Cells("ItemName").Value & vbCrLf & vbCrLf
            Next


            Dim dgResult As New DialogResult
            ' mstr_ApplyDateWarning and mstr_ApplyDateOptions wrap the row list and explain what
            ' Yes, No and Cancel do.
            dgResult = MessageBox.Show(mstr_ApplyDateWarning & strListLineItemArrayIDs & mstr_ApplyDateOptions, "Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
            bol_UpdateApplyAndDueDate = False


            'Note: 
            '1.Yes means use the earliest apply date and save it over the due date.  This will change the due date to match the earliest apply date.
            '2.No means change all apply dates to match the existing invoice due date, change is done at the database level in the InvoiceLineItem table.
            '3.Cancel means don't save anything and return
            If dgResult = Windows.Forms.DialogResult.Yes Then
                'Save the earliest apply date on the invoice and set it as the due date.
                SetDateDueToEarliestApplyDate()
            ElseIf dgResult = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End If

        UpdateInvoiceTable(bol_UpdateApplyAndDueDate)

        UpdateOriginatingForm()
    End Sub

    ''' <summary>
    ''' The TypeOf test skips calls where SelectedItem is not a DataRowView.
    ''' </summary>
    Private Sub ddAttention_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddAttention.SelectedValueChanged
        Try
            If TypeOf ddAttention.SelectedItem Is DataRowView Then
                Dim idCommuncateProfileID As Integer = CType(ddAttention.SelectedItem, DataRowView).Item("ProfileID")
                Dim strName As String = CType(ddAttention.SelectedItem, DataRowView).Item("ReportName").ToString
                If DsInvoice1.Tables(0).Rows.Count > 0 Then
                    ' Position of the Invoice binding manager selects the row currently shown. The
                    ' contact name is copied only when that row's stored Attention is blank, so an
                    ' existing value is never overwritten. A ProfileID of 0 clears the box
                    ' instead.
                    If DsInvoice1.Tables(0).Rows.Item(BindingContext(DsInvoice1, "Invoice").Position).Item("Attention").ToString = "" Then
                        If idCommuncateProfileID <> 0 Then
                            txtAttentionTo.Text = strName
                        Else
                            txtAttentionTo.Clear()
                        End If
                    End If
                ElseIf Me.ddAttention.SelectedIndex > 0 Then
                    Me.txtAttentionTo.Text = strName
                    mint_CommunicateWithProfileID = CInt(ddAttention.SelectedValue)
                End If
            End If
        Catch ex As Exception
            ' The error is recorded with user, database, stack trace and form name, then shown. It
            ' is not rethrown, so a failing selection does not end the event chain.
            Dim ED As New IG_Error
            ED.ErrorDate = Date.Now.ToString
            ED.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ED.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ED.StackTrace = ex.StackTrace
            ED.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ED.InnerException = ex.InnerException.ToString
            End If
            ED.FormName = Me.Name
            ED.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub ClearControls()
        'Clear All the text controls
        txtInvoiceNum.Clear()
        txtProfileID.Clear()
        txtProfileName.Clear()
        txtBTName.Clear()
        txtBTAddress1.Clear()
        txtBTAddress2.Clear()
        txtBTCity.Clear()
        txtBTState.Clear()
        txtBTZip.Clear()
        txtBTZipExt.Clear()
        txtSTName.Clear()
        txtSTAddress1.Clear()
        txtSTAddress2.Clear()
        txtSTCity.Clear()
        txtSTState.Clear()
        txtSTZip.Clear()
        txtSTZipExt.Clear()
        txtAttentionTo.Clear()
        ' Setting SelectedIndex to 0 needs each dropdown to hold at least one item, otherwise it
        ' throws. On ddAttention it can also raise SelectedValueChanged.
        ddAttention.SelectedIndex = 0
        txtRefNo.Clear()
        txtAmountPaid.Clear()
        txtTotalCost.Clear()
        txtMemo.Clear()
        txtCustComments.Clear()
        txtPO.Clear()
        txtRep.Clear()
        ddTerms.SelectedIndex = 0
        ddShipVia.SelectedIndex = 0
        ddInvoiceType.SelectedIndex = 0
        'Clear line items from grid
        mtbl_InvoiceLineItems.Clear()

    End Sub
    Public Sub ClearAttentionTo()
        txtAttentionTo.Clear()
    End Sub

    ''' <summary>
    ''' Builds a SalesID/Display table for a dropdown. Row 0 is "None" with ID 0, so 0 stands for no
    ''' opportunity. Each source row follows, shown as Descr, a dash, then ClosedDate in its default
    ''' string form. An empty source yields only the None row.
    ''' </summary>
    Private Function ReformatClosedSalesOpportunites(ByVal dtCSO As DataTable) As DataTable
        Dim tblCSO As New DataTable
        Dim dcOne As DataColumn
        Dim dcTwo As DataColumn
        Dim dRow As DataRow
        Dim NoneRow As DataRow

        Try
            dcOne = New DataColumn("SalesID", GetType(System.Int32))
            dcTwo = New DataColumn("Display", GetType(System.String))


            tblCSO.Columns.Add(dcOne)
            tblCSO.Columns.Add(dcTwo)


            NoneRow = tblCSO.NewRow
            NoneRow.Item(0) = 0
            NoneRow.Item(1) = "None"

            tblCSO.Rows.Add(NoneRow)

            For Each tmpRow As DataRow In dtCSO.Rows
                dRow = tblCSO.NewRow
                ' CInt throws on a DBNull SalesID, which ends the build with the exception
                ' rethrown.
                dRow.Item(0) = CInt(tmpRow("SalesID"))
                dRow.Item(1) = tmpRow("Descr").ToString & " - " & tmpRow("ClosedDate").ToString


                tblCSO.Rows.Add(dRow)
            Next


        Catch ex As Exception
            Throw ex
        End Try

        Return tblCSO
    End Function

    ''' <summary>
    ''' A row qualifies only if it is selected in the grid, flagged Taxable there, and the database
    ''' confirms it is unposted, taxable and linked to at least one RevenueItemTaxItems entry. The
    ''' qualifying IDs are collected in aListLineItems and passed to frmTax. iCount decides whether
    ''' the tax dialog opens or a notice explains why not.
    ''' </summary>
    Private Sub MenuItem2_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim frmTax As New frmInvoiceAddTax
        Dim aListLineItems As New ArrayList
        Dim iCount As Integer = 0

        Try
            'Clear the tax table because of scoping issues, it holds selected line items from our dropdown event
            frmTax.DsInvoiceLineItem3.Clear()

            For Each drExpRow As Xceed.Grid.DataRow In dgLineItems.DataRows
                'Find each row the user's selected in the data grid
                If drExpRow.IsSelected And CBool(drExpRow.Cells("Taxable").Value) Then
                    'Let's make sure the Reveneue Item has atleast one associated tax item
                    Dim LoWC As New IG_Data("")
                    ' The join against RevenueItemTaxItems counts tax items for this one
                    ' LineItemID. The Taxable = 1 And Posted = 0 filters reject rows the grid
                    ' might still show as eligible.
                    Dim iRevItems As Integer = CInt(LoWC.ExecuteScalarCommand("Select Count(*) From InvoiceLineItem Inner Join RevenueItemTaxItems On InvoiceLineItem.ItemNum = RevenueItemTaxItems.ItemNum Where Taxable = 1 And Posted = 0 And LineItemID = " & CInt(drExpRow.Cells("LineItemID").Value).ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing))
                    If iRevItems > 0 Then
                        'We have at least one tax item associated with the reveneue, consider it taxable
                        aListLineItems.Add(drExpRow.Cells("LineItemID").Value)
                        frmTax.AddTaxableLineItems(CInt(drExpRow.Cells("LineItemID").Value))
                        iCount += 1
                    End If
                End If
            Next

            If iCount > 0 Then
                'Let's get the Accounting Package that the first Revenue is associated to.
                Dim lw As New IG_Data("")
                ' iCount > 0 guarantees aListLineItems is non-empty, so the IN list built from it
                ' always has at least one ID. Top 1 takes a single AccountingPackageID from those
                ' line items' revenue items.
                frmTax.AccountingPackageID = CInt(lw.ExecuteScalarCommand("Select Top 1 RevenueItems.AccountingPackageID From RevenueItems, InvoiceLineItem Where RevenueItems.ItemNum = InvoiceLineItem.ItemNum And InvoiceLineItem.LineItemID In (" & lw.ConvertArraylistToCommaSeperatedString(aListLineItems) & ")", IG_Data.ExpectedType.NumberType, Nothing, Nothing))


                'Finally, load all of our various line items that posses a Sales Tax Revenue Item and are taxable.
                frmTax.GetLineItemsByLineItems(aListLineItems)
                ' The mode is set before ShowDialog so the tax form opens in the data-grid mode.
                ' The call blocks until the user closes it.
                frmTax.InvoicesAddTaxMode = frmInvoiceAddTax.EnumInvoiceAddTaxMode.DataGridInvoices
                frmTax.ShowDialog()
            Else
                MessageBox.Show("No eligible line items selected.  Line items need to be unposted, taxable, and have at least one associated tax type revenue item.", "Notice", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            Dim ED As New IG_Error
            ED.ErrorDate = Date.Now.ToString
            ED.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ED.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ED.StackTrace = ex.StackTrace
            ED.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ED.InnerException = ex.InnerException.ToString
            End If
            ED.FormName = Me.Name
            ED.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the flag on every open instance of this form, including this one, and then sets this
    ''' form's own mbol_IsActiveForm. This leaves the form most recently activated as the flagged
    ''' one.
    ''' </summary>
    Private Sub frmInvoicesMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        For Each frm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If frm.Name = "frmInvoicesMain" Then
                CType(frm, Belbenix.frmInvoicesMain).IsActiveForm = False
            End If
        Next

        mbol_IsActiveForm = True

    End Sub

    Private Sub ddInvoiceNavigator_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddInvoiceNavigator.SelectedIndexChanged
        ' Only raises mbol_DoNotGetProfileData; nothing in this handler resets it.
        mbol_DoNotGetProfileData = True
    End Sub

    ''' <summary>
    ''' The SPA route is built from the invoice number text, so an empty box opens the bare
    ''' /revenue/invoice/ path.
    ''' </summary>
    Private Sub lnkEditInvoice_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEditInvoice.LinkClicked
        'Set web page to be displayed and call method to display
        WC_WindowsFormApplication.GetWPFCommandObject().WebBrowsing_ViewWebPageInBackOfficeSpaApp("/revenue/invoice/" & txtInvoiceNum.Text)
    End Sub

End Class
