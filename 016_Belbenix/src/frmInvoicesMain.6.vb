' Handles money formatting on bound text boxes, opening a payment form, computing the amount due,
' locking controls on posted invoices, viewing the invoice report, filling bill-to and ship-to
' addresses from a picked address type, and adding, deleting, adjusting and saving invoice line
' items. Control enters through UI events, and each database step reuses the shared SqlConnection1
' and SqlCommand1, closing the connection in a Finally block. The address pickers rely on
' GetAddressTypes putting a label entry at index 0, which the selection handlers ignore and return
' to after each lookup. The line item add and save paths first run CheckApplyAndDueDates and pass
' whether a warning box was shown into the save step, which then skips its own confirmation.
Imports Xceed.Grid
Imports WelviNo
Imports System.Data.SqlClient
Imports System.Globalization
Imports TelviTo
Imports BelreNo
Imports TeltaTia
Imports ElsaRo

Partial Public Class frmInvoicesMain

    Inherits WC_WindowsForm

#Region "BindingFormatter"

    ''' <summary>
    ''' Runs whenever the form's BindingContext changes and attaches the dollar Parse and Format
    ''' handlers to the Text binding of six money boxes. Each box must already have a "Text"
    ''' binding, because DataBindings("Text") returns Nothing otherwise and AddHandler then throws.
    ''' If the event fires more than once, each firing attaches another copy of every handler.
    ''' </summary>
    Private Sub BindingFormatter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.BindingContextChanged
        AddHandler txtDiscountAmount.DataBindings("Text").Parse, New ConvertEventHandler(AddressOf ParseDollarValue)

        AddHandler txtTaxAmount.DataBindings("Text").Parse, New ConvertEventHandler(AddressOf ParseDollarValue)

        AddHandler txtTotalCost.DataBindings("Text").Parse, New ConvertEventHandler(AddressOf ParseDollarValue)

        AddHandler txtShippingCost.DataBindings("Text").Parse, New ConvertEventHandler(AddressOf ParseDollarValue)

        AddHandler txtAmountPaid.DataBindings("Text").Parse, New ConvertEventHandler(AddressOf ParseDollarValue)

        AddHandler txtSumTotalCost.DataBindings("Text").Parse, New ConvertEventHandler(AddressOf ParseDollarValue)


        'Format handlers
        AddHandler txtDiscountAmount.DataBindings("Text").Format, New ConvertEventHandler(AddressOf FormatDollarValue)

        AddHandler txtTaxAmount.DataBindings("Text").Format, New ConvertEventHandler(AddressOf FormatDollarValue)

        AddHandler txtTotalCost.DataBindings("Text").Format, New ConvertEventHandler(AddressOf FormatDollarValue)

        AddHandler txtShippingCost.DataBindings("Text").Format, New ConvertEventHandler(AddressOf FormatDollarValue)

        AddHandler txtAmountPaid.DataBindings("Text").Format, New ConvertEventHandler(AddressOf FormatDollarValue)

        AddHandler txtSumTotalCost.DataBindings("Text").Format, New ConvertEventHandler(AddressOf FormatDollarValue)

    End Sub

    ''' <summary>
    ''' Turns the edited text back into a Decimal before it is written to the data source. For
    ''' example, "$1,234.50" becomes 1234.50 under a US culture.
    ''' </summary>
    Public Sub ParseDollarValue(ByVal sender As Object, ByVal cevent As ConvertEventArgs)
        ' The method converts back to decimal if and only if
        ' the target type is a decimal. 
        If cevent.DesiredType IsNot GetType(Decimal) Then
            ' Leaves the value untouched, so non-Decimal columns get the raw text.
            Return
        End If
        ' NumberStyles.Currency allows a currency symbol, group separators and parentheses, so
        ' "(5.00)" parses to -5.00. A Nothing provider means the current culture supplies the
        ' symbols. Empty or non-numeric text throws a FormatException back into the binding.
        cevent.Value = CType(Decimal.Parse(cevent.Value.ToString(), NumberStyles.Currency, Nothing), Decimal)
    End Sub

    ''' <summary>
    ''' Shows a bound money value as plain text with exactly two decimals and no currency symbol or
    ''' group separators. The incoming value must convert to Decimal.
    ''' </summary>
    Public Sub FormatDollarValue(ByVal sender As Object, ByVal cevent As ConvertEventArgs)
        ' The method converts only to string type. Test this using the DesiredType.
        If cevent.DesiredType IsNot GetType(String) Then

            Return
        End If

        ' The custom "0.00" pattern pads and fixes the scale, so 7 shows as "7.00" and -3.5 as
        ' "-3.50". The decimal mark comes from the current culture.
        cevent.Value = CType(cevent.Value, Decimal).ToString("0.00")

    End Sub
#End Region

#Region "New Payment Click"
    'Subs

    Private Sub cmdNewPayment_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The payment form gets this invoice's profile and invoice number, shares this form's
            ' MDI parent, and is told to close once it saves.
            Dim openNewPayment As New frmPaymentInsert()
            openNewPayment.txtProfileID.Text = Me.txtProfileID.Text
            openNewPayment.MdiParent = Me.MdiParent
            openNewPayment.CloseAfterSave = True
            ' CInt fails on empty or non-numeric invoice text. That exception lands in the Catch
            ' below, which only records it, so the user sees no message.
            openNewPayment.OpenPaymentsForInvoiceNumber = CInt(Me.txtInvoiceNum.Text)
            openNewPayment.WindowState = FormWindowState.Maximized

            openNewPayment.ShowInSelvaTix()

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            'Record The Error 
            Dim objError As New IG_Error
            ' Builds an IG_Error from the time, the current user, the database catalog, the stack
            ' trace, the message, any inner exception and this form's name, then stores it through
            ' RecordError.
            objError.ErrorDate = System.DateTime.Now.ToString()
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Me.Name
            objError.RecordError()

        End Try
    End Sub
#End Region

#Region "Amount Due"
    'Functions
    Public Function GetAmountDue() As String
        ' Returns the unpaid balance as text, never negative. For example, 100.00 total minus 30.5
        ' paid gives "69.50", while 50 minus 60 gives "0.00". Both boxes must hold text that CDec
        ' accepts under the current culture.
        Dim amt As Decimal
        Try
            amt = CDec(txtTotalCost.Text) - CDec(txtAmountPaid.Text)
            Dim tmpString As String
            ' Any overpaid or fully paid invoice reports "0.00" rather than a negative amount.
            If amt > 0 Then tmpString = Format(amt, "0.00").ToString Else tmpString = "0.00"
            Return tmpString
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "chkPosted_CheckedChanged:  Handles CheckState Change of chkPosted"

    ''' <summary>
    ''' A posted invoice locks the customer profile, the new, delete and save line item menus, and
    ''' both dates. Unchecking restores them. The line item adjustment menu is not touched by either
    ''' branch.
    ''' </summary>
    Private Sub chkPosted_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPosted.CheckedChanged
        If Me.chkPosted.Checked = True Then
            'Disable:
            Me.txtProfileID.Enabled = False
            Me.cmdProfileLookUp.Enabled = False
            Me.mnuLINewLineItem.Enabled = False
            Me.mnuLIDeleteLineItem.Enabled = False
            Me.mnuLISaveChanges.Enabled = False
            Me.dteInvoiceDate.Enabled = False
            Me.dteDateDue.Enabled = False
        ElseIf Me.chkPosted.Checked = False Then
            'Enable:
            Me.txtProfileID.Enabled = True
            Me.cmdProfileLookUp.Enabled = True
            Me.mnuLINewLineItem.Enabled = True
            Me.mnuLIDeleteLineItem.Enabled = True
            Me.mnuLISaveChanges.Enabled = True
            Me.dteInvoiceDate.Enabled = True
            Me.dteDateDue.Enabled = True
        End If
    End Sub

#End Region

#Region "View"
    'Event
    Private Sub cmdView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdView.Click

        Me.Cursor = Cursors.WaitCursor

        Dim paras As ArrayList = New ArrayList
        ' The report path is relative and is handed as-is to Report_ViewReport along with the
        ' parameter list.
        Dim ReportName As String = "\Reports\Revenue_InvoicesInvoiceNumParam.rpt"

        ' Each parameter is an object array of name, an empty string and value. Here it holds the
        ' current invoice number, and CInt throws if that box is empty.
        paras.Add(New Object() {"InvoiceNum", "", CInt(Me.txtInvoiceNum.Text)})
        WC_WindowsFormApplication.GetWPFCommandObject().Report_ViewReport(ReportName, paras)

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Ship To/Bill To Address Dropdowns"
    'Events:

    Private Sub ddBTAddressPicker_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddBTAddressPicker.SelectedIndexChanged
        ' Index 0 is the "Bill To:" label entry added by GetAddressTypes, so choosing it does
        ' nothing.
        If ddBTAddressPicker.SelectedIndex > 0 Then
            Try
                ' The boxes are cleared first, so if no ProfileAddress row matches the chosen
                ' type, the bill-to fields end up empty rather than stale.
                Me.txtBTAddress1.Clear()
                Me.txtBTAddress2.Clear()
                Me.txtBTCity.Clear()
                Me.txtBTState.Clear()
                Me.txtBTZip.Clear()
                Me.txtBTZipExt.Clear()

                ' The shared connection may have been left open by another caller, so it is closed
                ' before being reopened for this query.
                If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
                Me.SqlCommand1.CommandText = "Select * from ProfileAddress Where ProfileID = @ProfileID AND AddressType = @AddressType"
                Me.SqlCommand1.Parameters.Clear()
                ' The profile ID is sent as the raw text of txtProfileID, and the address type as
                ' the picker's displayed text.
                Me.SqlCommand1.Parameters.AddWithValue("@ProfileID", Me.txtProfileID.Text)
                Me.SqlCommand1.Parameters.AddWithValue("@AddressType", ddBTAddressPicker.Text)
                Me.SqlConnection1.Open()
                Dim BTAddressReader As SqlDataReader
                BTAddressReader = SqlCommand1.ExecuteReader()

                ' Each matching row overwrites the boxes, so when several rows share a profile and
                ' type, the last one read is what remains.
                Do While BTAddressReader.Read() = True
                    Me.txtBTAddress1.Text = BTAddressReader("Address1").ToString
                    Me.txtBTAddress2.Text = BTAddressReader("Address2").ToString
                    Me.txtBTCity.Text = BTAddressReader("City").ToString
                    Me.txtBTState.Text = BTAddressReader("State").ToString
                    Me.txtBTZip.Text = BTAddressReader("Zip").ToString
                    Me.txtBTZipExt.Text = BTAddressReader("ZipExt").ToString
                Loop
                BTAddressReader.Close()
                ' Both pickers go back to the label entry, so the picker acts like a one-shot
                ' command and the same type can be chosen again. Setting index 0 raises this event
                ' again, but the guard above stops it from querying.
                ddBTAddressPicker.SelectedIndex = 0
                ddSTAddressPicker.SelectedIndex = 0
            Catch ex As Exception
                'Record The Error 
                Dim objError As New IG_Error
                objError.ErrorDate = System.DateTime.Now.ToString()
                objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                objError.StackTrace = ex.StackTrace
                objError.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    objError.InnerException = ex.InnerException.ToString()
                End If
                objError.FormName = Me.Name
                objError.RecordError()

                ' Shows the message followed by the full text of the innermost exception after
                ' recording it.
                System.Windows.Forms.MessageBox.Show(ex.Message + ex.GetBaseException.ToString(), "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Finally
                If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the bill-to handler for the ship-to boxes. It uses the same query with
    ''' ddSTAddressPicker's text, keeps the last matching row, and likewise resets both pickers to
    ''' the label entry.
    ''' </summary>
    Private Sub ddSTAddressPicker_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddSTAddressPicker.SelectedIndexChanged
        If ddSTAddressPicker.SelectedIndex > 0 Then
            Try
                Me.txtSTAddress1.Clear()
                Me.txtSTAddress2.Clear()
                Me.txtSTCity.Clear()
                Me.txtSTState.Clear()
                Me.txtSTZip.Clear()
                Me.txtSTZipExt.Clear()

                If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
                Me.SqlCommand1.CommandText = "Select * from ProfileAddress Where ProfileID = @ProfileID AND AddressType = @AddressType"
                Me.SqlCommand1.Parameters.Clear()
                Me.SqlCommand1.Parameters.AddWithValue("@ProfileID", Me.txtProfileID.Text)
                Me.SqlCommand1.Parameters.AddWithValue("@AddressType", ddSTAddressPicker.Text)
                Me.SqlConnection1.Open()
                Dim STAddressReader As SqlDataReader
                STAddressReader = SqlCommand1.ExecuteReader()

                Do While STAddressReader.Read() = True
                    Me.txtSTAddress1.Text = STAddressReader("Address1").ToString
                    Me.txtSTAddress2.Text = STAddressReader("Address2").ToString
                    Me.txtSTCity.Text = STAddressReader("City").ToString
                    Me.txtSTState.Text = STAddressReader("State").ToString
                    Me.txtSTZip.Text = STAddressReader("Zip").ToString
                    Me.txtSTZipExt.Text = STAddressReader("ZipExt").ToString
                Loop
                STAddressReader.Close()
                ddBTAddressPicker.SelectedIndex = 0
                ddSTAddressPicker.SelectedIndex = 0
            Catch ex As Exception
                'Record The Error 
                Dim objError As New IG_Error
                objError.ErrorDate = System.DateTime.Now.ToString()
                objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                objError.StackTrace = ex.StackTrace
                objError.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    objError.InnerException = ex.InnerException.ToString()
                End If
                objError.FormName = Me.Name
                objError.RecordError()

                System.Windows.Forms.MessageBox.Show(ex.Message + ex.GetBaseException.ToString(), "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Finally
                If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads the address type list into both pickers once. Only the ship-to picker's count is
    ''' checked, so both lists are expected to be filled together.
    ''' </summary>
    Private Sub GetAddressTypes()
        Try
            If Me.ddSTAddressPicker.Items.Count = 0 Then
                Me.SqlCommand1.CommandText = "Select AddressType From AddressType Order By AddressType ASC"
                Me.SqlConnection1.Open()
                Dim AddressTypeReader As SqlDataReader
                AddressTypeReader = SqlCommand1.ExecuteReader()
                'used to refference the picker index
                Me.ddBTAddressPicker.Items.Add("Bill To:")
                Me.ddSTAddressPicker.Items.Add("Ship To:")
                ' Every type is added to both pickers in the same order, so an index means the
                ' same type in either list.
                Do While AddressTypeReader.Read() = True
                    Me.ddBTAddressPicker.Items.Add(AddressTypeReader.Item(0).ToString)
                    Me.ddSTAddressPicker.Items.Add(AddressTypeReader.Item(0).ToString)
                Loop
                'Close the Reader
                AddressTypeReader.Close()
                ' Selecting the label entry raises SelectedIndexChanged, but the index guard in
                ' each handler skips it.
                ddBTAddressPicker.SelectedIndex = 0
                ddSTAddressPicker.SelectedIndex = 0
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Sub


#End Region


#Region "MenuItem1_Click_NewLineItem"
    ''' <summary>
    ''' Adds a line item. A new invoice goes through a modal insert form and, on OK,
    ''' SaveNewLineItemsAndNewInvoice saves the line items together with the invoice. An existing
    ''' invoice first commits and, if needed, date-checks pending header edits, then opens the
    ''' insert form through IG_InvoiceLineItem and refreshes.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLINewLineItem.Click

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If mobj_InvoicesEditMode = EnumInvoicesEditMode.NewInvoice Then
            'Save the new Invoice First
            Dim mfrmBase As Form

            ' The loop marks every open invoice form inactive, including this one, since it
            ' matches by form name. Setting mbol_IsActiveForm afterwards makes this form the only
            ' active one, so the order must stay.
            For Each mfrmBase In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
                If mfrmBase.Name = "frmInvoicesMain" Then
                    CType(mfrmBase, frmInvoicesMain).IsActiveForm = False
                End If
            Next

            mbol_IsActiveForm = True

            Dim frmInvLineItem As New frmInvoiceLineItemInsert
            frmInvLineItem.txtInvoiceNum.Text = Me.txtInvoiceNum.Text()
            frmInvLineItem.InvoiceLineItemEditMode = frmInvoiceLineItemInsert.EnumInvoiceLineItemEditMode.InsertFromNewInvoiceMode
            frmInvLineItem.ShowDialog()

            If frmInvLineItem.DialogResult = DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                SaveNewLineItemsAndNewInvoice()
            End If

        Else
            'Before opening Line item Insert Form Check for uncommitted changes

            'End current row edits and commit data to data Set
            Me.BindingContext(DsInvoice1, "Invoice").EndCurrentEdit() 'Initial CurrentEdit to catch uncommitted data

            ' HasChanges is checked only after EndCurrentEdit, so edits still in the bound
            ' controls are counted.
            If DsInvoice1.HasChanges() Then
                Dim dataRowList As New List(Of Xceed.Grid.DataRow)()
                Dim foundAcceptChangeMessageBox As Boolean = True
                ' Each row CheckApplyAndDueDates returns is listed in the warning. An empty list
                ' skips the warning, and the flag stays True.
                dataRowList = CheckApplyAndDueDates()
                If dataRowList.Count > 0 Then
                    Dim cellContents As String = ""
                    For Each lineItemRow As CellRow In dataRowList
                        ' Each entry shows the line item ID, the apply date in short date form,
                        ' the amount in currency form (25 shows as "$25.00" under a US culture)
                        ' and the revenue item name.
                        cellContents += "Line Item ID: " & (lineItemRow.Cells("LineItemID").Value) & ", Apply Date: " & CDate(lineItemRow.Cells("ApplyDate").Value).ToString("d") & ", Amount: " & CDbl(lineItemRow.Cells("Amount").Value).ToString("C") & vbCrLf & "Revenue Item: " & lineItemRow.Cells("ItemName").Value & vbCrLf & vbCrLf
                    Next

                    Dim confirmDialogResult As DialogResult = New DialogResult()
                    confirmDialogResult = MessageBox.Show(mstr_ApplyDateWarning & cellContents & mstr_ApplyDateOptions, "Warning", System.Windows.Forms.MessageBoxButtons.YesNoCancel, System.Windows.Forms.MessageBoxIcon.Exclamation)
                    ' Once the warning has been shown, the flag goes False so UpdateInvoiceTable
                    ' does not ask again. Yes moves the due date to the earliest apply date before
                    ' saving, No saves unchanged, and Cancel abandons everything.
                    foundAcceptChangeMessageBox = False
                    If confirmDialogResult = DialogResult.Yes Then
                        SetDateDueToEarliestApplyDate()
                        'should run sequential changes before cascading changes on lineItem
                    ElseIf confirmDialogResult = DialogResult.Cancel Then
                        Exit Sub
                    End If
                End If
                UpdateInvoiceTable(foundAcceptChangeMessageBox)

            End If

            Dim frmInvLineItem As New IG_InvoiceLineItem
            ' The insert form receives this form's MDI parent, the invoice number, this form's
            ' name, mint_PledgeID and True.
            frmInvLineItem.OpenInvoiceLineItemInsertForm(Me.MdiParent, CInt(txtInvoiceNum.Text), Me.Name, mint_PledgeID, True)

            frmInvLineItem = Nothing

            ' Runs after the insert form has been opened, so the originating form reflects the new
            ' state.
            UpdateOriginatingForm()

        End If

        ' Only the existing-invoice path refreshes here. It resets mbol_AddTaxLineItem and reloads
        ' the invoice and its child records.
        If mobj_InvoicesEditMode <> EnumInvoicesEditMode.NewInvoice Then
            mbol_AddTaxLineItem = False

            ' Supplies a default query for the invoice in mint_InvoiceNum when txtSQLText is empty
            ' or "0", ahead of GetInvoices.
            If Me.txtSQLText.Text = "" Or Me.txtSQLText.Text = "0" Then
                Me.txtSQLText.Text = "Select * From Invoice Where InvoiceNum = " & mint_InvoiceNum.ToString
            End If
            GetInvoices()
            'Get Payment Appl Details
            GetInvoiceChildRecords()

            Me.Cursor = Cursors.Default
        End If


    End Sub
#End Region

#Region "MenuItem2_Click_DeleteLineItem"
    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLIDeleteLineItem.Click

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The dialog result is compared by its name, "Yes", rather than by the enum value.
        If System.Windows.Forms.MessageBox.Show("Are you sure you want to delete this Line Item?", "Message", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question).ToString() = "Yes" Then
            Dim i As Integer = 0
            ' Each selected row is deleted in its own transaction. Rows that are not selected are
            ' skipped.
            Do Until i > Me.dgLineItems.DataRows.Count - 1
                'Only Delete Selected Row
                If Me.dgLineItems.DataRows(i).IsSelected = True Then

                    'Get Line Item Num for Stored Procedure
                    Me.SqlConnection1.Open()
                    ' The line item and any tax line items tied to it share this transaction, so
                    ' they are committed or rolled back together.
                    Dim LIT As SqlTransaction = Me.SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
                    Try

                        Dim intLineItemNum As Integer = CInt(CType(Me.dgLineItems.DataRows(i), CellRow).Cells("LineItemID").Value)
                        Dim intInvoiceNum As Integer = CInt(Me.txtInvoiceNum.Text)

                        'If Tax Has been applied to Line Item Remove the AppliedTax Line Item..

                        Dim invoiceLineItem As New IG_InvoiceLineItem
                        invoiceLineItem.LineItemNum = intLineItemNum
                        invoiceLineItem.InvoiceNum = intInvoiceNum
                        ' The first argument False is passed as-is along with the open connection
                        ' and transaction, so the delete joins this transaction.
                        invoiceLineItem.DeleteInvoiceLineItem(False, Me.SqlConnection1, LIT)

                        ' Scans every grid row for tax line items whose TaxAppliedToLineItemID
                        ' points at the deleted item. Rows with a DBNull link are skipped before
                        ' CInt is reached.
                        For Each row As Xceed.Grid.DataRow In Me.dgLineItems.DataRows
                            If Not IsDBNull((CType(row, CellRow)).Cells("TaxAppliedToLineItemID").Value) Then
                                If CInt((CType(row, CellRow)).Cells("TaxAppliedToLineItemID").Value) = intLineItemNum Then
                                    Dim invoiceLineItem2 As New IG_InvoiceLineItem
                                    invoiceLineItem2.LineItemNum = CInt((CType(row, CellRow)).Cells("LineItemID").Value)
                                    invoiceLineItem2.InvoiceNum = intInvoiceNum
                                    invoiceLineItem2.DeleteInvoiceLineItem(False, Me.SqlConnection1, LIT)
                                    invoiceLineItem2.Dispose()
                                End If
                            End If
                        Next

                        ' The commit comes only after the item and all its linked tax items are
                        ' deleted, so the success message means the whole group went.
                        LIT.Commit()
                        System.Windows.Forms.MessageBox.Show("Invoice Line Item(s) Deleted.", "Message", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)

                    Catch ex As Exception
                        'Record The Error 
                        Dim objError As New IG_Error
                        objError.ErrorDate = System.DateTime.Now.ToString()
                        objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                        objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                        objError.StackTrace = ex.StackTrace
                        objError.ErrorMessage = ex.Message
                        If Not ex.InnerException Is Nothing Then
                            objError.InnerException = ex.InnerException.ToString()
                        End If
                        objError.FormName = Me.Name
                        objError.RecordError()

                        'Check for a broken connection.
                        IG_SQLTransaction.RollBackTransaction(LIT, ex)

                    Finally
                        If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
                    End Try

                    'Requery the Invoice Line Item Dataset
                    Me.GetInvoices()
                    ' The invoice and its child records are requeried after each selected row's
                    ' delete attempt, whether it succeeded or not.
                    Me.GetInvoiceChildRecords()
                End If
                i = i + 1
            Loop
        End If

        Me.Cursor = Cursors.Default

    End Sub
#End Region

#Region "MenuItem3_Click_NewLineItemAdjustment"
    ''' <summary>
    ''' For each selected grid row, opens the adjustment wizard for the whole invoice. The row
    ''' itself is not passed, so two selected rows open the wizard twice. The three flags are passed
    ''' as-is.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLINewLineItemAdjustment.Click

        Try

            Dim i As Integer = 0

            Do Until i > Me.dgLineItems.DataRows.Count - 1
                If Me.dgLineItems.DataRows(i).IsSelected = True Then


                    ' With no invoice number there is nothing to adjust, and Convert.ToInt32 would
                    ' fail on empty text.
                    If Me.txtInvoiceNum.Text.Length > 0 Then

                        WC_WindowsFormApplication.GetWPFCommandObject().Adjustments_AdjustmentWizard(Convert.ToInt32(Me.txtInvoiceNum.Text), True, False, True)

                    End If
                End If
                i = i + 1
            Loop

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "MenuItem4_Click_SaveLineItemChanges"

    ''' <summary>
    ''' Saves grid edits to line items. It first warns about rows from CheckApplyAndDueDates with
    ''' the same Yes/No/Cancel choices as the add path, then calls SaveLineItemChanges. Save errors
    ''' are recorded and shown, and child records are requeried unless the user cancelled.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLISaveChanges.Click 'Menu Item 5: Save Line Item Changes
        'Save the Changes made to the Line Items

        Dim dataRowList As New List(Of Xceed.Grid.DataRow)()
        ' True means SaveLineItemChanges asks its own confirmation. It goes False once the date
        ' warning has been answered.
        Dim foundAcceptChangeMessageBox As Boolean = True

        dataRowList = CheckApplyAndDueDates()

        If dataRowList.Count > 0 Then
            Dim cellContents As String = ""
            For Each lineItemRow As CellRow In dataRowList
                cellContents += "Line Item ID: " & (lineItemRow.Cells("LineItemID").Value) & ", Apply Date: " & CDate(lineItemRow.Cells("ApplyDate").Value).ToString("d") & ", Amount: " & CDbl(lineItemRow.Cells("Amount").Value).ToString("C") & vbCrLf & "Revenue Item: " & lineItemRow.Cells("ItemName").Value & vbCrLf & vbCrLf
            Next

            Dim confirmDialogResult As DialogResult = New DialogResult()
            confirmDialogResult = MessageBox.Show(mstr_ApplyDateWarning & cellContents & mstr_ApplyDateOptions, "Warning", System.Windows.Forms.MessageBoxButtons.YesNoCancel, System.Windows.Forms.MessageBoxIcon.Exclamation)
            foundAcceptChangeMessageBox = False
            If confirmDialogResult = DialogResult.Yes Then
                SetDateDueToEarliestApplyDate()
                'should run sequential changes before cascading changes on lineItem
            ElseIf confirmDialogResult = DialogResult.Cancel Then
                Exit Sub
            End If
        End If
        Try
            SaveLineItemChanges(foundAcceptChangeMessageBox)
        Catch ex As Exception
            'Record The Error 
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString()
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

        'Requery the Invoice Line Item Dataset
        GetInvoiceChildRecords()
    End Sub

    ''' <summary>
    ''' When ShowDialog is True, asks for confirmation and, after a successful save, shows a message
    ''' and reloads. When it is False, it saves silently and leaves reloading to the caller.
    ''' Exceptions, including the posted-invoice refusal, propagate to the caller.
    ''' </summary>
    Private Sub SaveLineItemChanges(ByVal ShowDialog As Boolean)
        Dim postedInvoiceIsEditable As Boolean = False

        Try

            If ShowDialog = True Then
                Dim SaveChanges As DialogResult
                SaveChanges = MessageBox.Show("Are you sure you want to save your Invoice Line Item Changes?", "Message", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)

                If SaveChanges <> DialogResult.Yes Then
                    Exit Sub
                End If
            End If
            'Harder Edit Row and assign object and then call EndEdit
            For Each lineItemRow As CellRow In dgLineItems.DataRows
                ' Ends any in-progress cell edit so typed values reach the bound dataset before
                ' HasChanges is checked.
                lineItemRow.EndEdit()
            Next

            'End current row edits and commit data to data Set
            Me.BindingContext(DsInvoiceLineItem1, "InvoiceLineItem").EndCurrentEdit() 'Initial CurrentEdit to catch uncommitted data
            If DsInvoiceLineItem1.HasChanges() Then
                ' PostedInvoiceSaveOK decides whether a posted invoice may still be edited. The
                ' result is also passed on to UpdateInvoiceLineItems.
                postedInvoiceIsEditable = PostedInvoiceSaveOK()
                ' A posted invoice that is not editable stops the save with an exception, which
                ' MenuItem5_Click records and shows to the user.
                If chkPosted.Checked = True And Not postedInvoiceIsEditable = True Then
                    Throw New Exception("You cannot modify line items on posted invoices.")
                End If

                ' Recomputes each row's Item text from ItemNum: 0 becomes "None" and any other
                ' number is looked up through GetRevenueItemName. ItemNum must not be DBNull, or
                ' CInt throws.
                For Each lineItemRow As CellRow In dgLineItems.DataRows
                    lineItemRow.BeginEdit()
                    If CInt(lineItemRow.Cells("ItemNum").Value) = 0 Then
                        lineItemRow.Cells("Item").Value = "None"
                    Else
                        lineItemRow.Cells("Item").Value = GetRevenueItemName(CInt(lineItemRow.Cells("ItemNum").Value))
                    End If
                    'If Item Has been left blank set to None.
                    lineItemRow.EndEdit()
                Next

                'End current row edits and commit data to data Set
                Me.BindingContext(DsInvoiceLineItem1, "InvoiceLineItem").EndCurrentEdit() 'Initial CurrentEdit to catch uncommitted data

                Dim invoiceLineItem As New IG_InvoiceLineItem
                ' GetChanges passes only added, modified or deleted rows. The returned flag tells
                ' whether any child data was actually saved.
                Dim isChangedChildData As Boolean = invoiceLineItem.UpdateInvoiceLineItems(CType(DsInvoiceLineItem1.Tables("InvoiceLineItem").GetChanges(), dsInvoiceLineItem.InvoiceLineItemDataTable), postedInvoiceIsEditable)
                If isChangedChildData Then
                    If ShowDialog Then
                        ' The success message and the reload of invoices and child records happen
                        ' only when the user was asked to confirm and rows were saved.
                        System.Windows.Forms.MessageBox.Show("Invoice Line Items Saved", "Message", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                        GetInvoices()
                        GetInvoiceChildRecords()
                    End If
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

End Class
