' Provides an invoice search form. The user picks criteria on tabs: invoice numbers, batch
' numbers, a date range with sent status, or an open-invoice aging bucket. GetInvoiceSQLText turns
' those criteria into one SQL statement, and GetInvoices fills the grid from it. Selected grid
' rows feed the follow-up actions: opening the invoices for editing, handing them to a write-off
' form or a lookup caller, or applying a collection rep, notification message or flags to them.
' GetInvoiceWhereClause ranks invoice numbers above batch numbers, and both above the date range;
' a checked aging radio button bypasses that clause altogether. The column names FormatGrid shows
' must match the aliases built into the SQL text.
Imports Xceed.Grid
Imports Xceed.Grid.Reporting
Imports Xceed.Editors
Imports Xceed.Grid.Commands
Imports Xceed.Grid.Collections
Imports System.Net.Mail

Partial Public Class frmInvoiceBrowser
    Inherits WC_WindowsForm

#Region "Form Level Properties"

    ''' <summary>
    ''' When True, choosing invoices sends their numbers to an already open frmInvoiceWriteOff
    ''' instead of opening an edit form; cmdSelect_Click checks this first, ahead of IsLookUpForm.
    ''' </summary>
    Public Property OpenInvoiceWriteOffForm() As Boolean
        Get
            Return mbol_OpenInvoiceWriteOffForm
        End Get
        Set(ByVal value As Boolean)
            mbol_OpenInvoiceWriteOffForm = value
        End Set
    End Property


    ''' <summary>
    ''' Holds the invoice numbers chosen by the last cmdSelect_Click. That handler clears and
    ''' refills the list, so the list must be assigned before the user selects; a lookup caller
    ''' reads it after the dialog returns OK.
    ''' </summary>
    Public Property SelectedInvoiceNumbers() As List(Of Int32)
        Get
            Return mlst_SelectedInvoiceNumbers
        End Get
        Set(ByVal value As List(Of Int32))
            mlst_SelectedInvoiceNumbers = value
        End Set
    End Property

    ''' <summary>
    ''' When True, and OpenInvoiceWriteOffForm is False, choosing invoices only sets DialogResult to
    ''' OK so the caller can read SelectedInvoiceNumbers.
    ''' </summary>
    Public Property IsLookUpForm() As Boolean
        Get
            Return mbol_IsLookUpForm
        End Get
        Set(ByVal value As Boolean)
            mbol_IsLookUpForm = value
        End Set
    End Property

#End Region


#Region "Form Level Functions"

    ''' <summary>
    ''' Runs FormatGrid before any data is loaded, so the grid's column layout is set from the
    ''' start. The license check hides both the preferred billing link and MenuItem5, which e-mails
    ''' the selected invoices, when the product has no preferred billing method.
    ''' </summary>
    Private Sub frmProfilesBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ofss As New FormSetUp
        ofss.ApplyDefaults(Me)

        Me.FormatGrid()

        Dim product_license_manager = CType(WC_WindowsFormApplication.GetProductLicenseManager(), BelreNo.WC_ProductLicenseManager)
        Dim hasBilling = product_license_manager.HasPreferredBillingMethod()
        If Not hasBilling Then
            Me.lnkPreferredBillingMethod.Visible = False
            Me.MenuItem5.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Runs the search. When rows come back, focus moves to cmdSelect so the user can go straight
    ''' to opening the results.
    ''' </summary>
    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        Cursor = Cursors.WaitCursor
        If Me.GetWhereClause = "" And Not Me.OpenInvoiceSelectionCriteriaSelected() Then
            MessageBox.Show("Please select a search criterion", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Cursor = Cursors.Default
            Exit Sub
        Else
            Me.GetInvoices()
            If Me.DsInvoicesAndProfiles1.Tables(0).Rows.Count > 0 Then
                Me.cmdSelect.Focus()
            End If
            Cursor = Cursors.Default
        End If


    End Sub

    ''' <summary>
    ''' Releases the form's resources once it has closed.
    ''' </summary>
    Private Sub frmProfilesBrowser_close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed

        MyBase.Dispose()

    End Sub

    ''' <summary>
    ''' Clearing the table before Fill keeps earlier results from staying in the grid next to the
    ''' new ones. The adapter's command text is replaced on every call, so each search reflects the
    ''' controls' current state. FormatGrid runs again after the fill because the data was reloaded.
    ''' On any failure the error is logged through IG_Error with the user, database and form name,
    ''' then shown; the grid stays empty because it was already cleared.
    ''' </summary>
    Friend Sub GetInvoices()

        Try

            Me.DsInvoicesAndProfiles1.Tables(0).Clear()

            Me.daInvoicesAndProfiles.SelectCommand.CommandText = Me.GetInvoiceSQLText
            Me.daInvoicesAndProfiles.Fill(Me.DsInvoicesAndProfiles1)
            Me.FormatGrid()

        Catch ex As Exception
            Dim oerror As New IG_Error
            oerror.ErrorDate = Date.Now.ToString
            oerror.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            oerror.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oerror.StackTrace = ex.StackTrace
            oerror.ErrorMessage = ex.Message
            If ex.InnerException Is Nothing = False Then oerror.InnerException = ex.InnerException.ToString
            oerror.FormName = Me.Name
            oerror.RecordError()
            MessageBox.Show(ex.Message & Chr(13) & Chr(13) & ex.GetBaseException().ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' These names must match columns returned by GetInvoiceSQLText. Several of them (SoldByName,
    ''' CollectionRepName, RevenueItem, MemberSince, InvoiceAnchorMonth, ProfileDuesAnchorMonth)
    ''' exist only as aliases in that SQL, so renaming one side without the other changes what the
    ''' listing shows.
    ''' </summary>
    Private Sub FormatGrid()

        Dim oXceedGridDisplay As New XceedGridDisplay
        Dim objColList As New ArrayList
        objColList.Add("InvoiceNum")
        objColList.Add("InvoiceDate")
        objColList.Add("ASF")
        objColList.Add("TotalCost")
        objColList.Add("AmountPaid")
        objColList.Add("Batch_Creation")
        objColList.Add("Batch_Posting")
        objColList.Add("Posted")
        objColList.Add("DateDue")
        objColList.Add("SoldByName")
        objColList.Add("CollectionRepName")
        objColList.Add("RevenueItem")
        objColList.Add("MemberSince")
        objColList.Add("InvoiceAnchorMonth")
        objColList.Add("ProfileDuesAnchorMonth")
        objColList.Add("PreferredBillingMethod")
        oXceedGridDisplay.ShowListingDataColumns(Me.dgInvoices, objColList)

    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        'open invoice for editing
        Me.Cursor = Cursors.WaitCursor
        Dim invoice_num As Int32
        Try

            ' Cleared first so that the list reflects only this click's selection, not earlier
            ' ones.
            Me.mlst_SelectedInvoiceNumbers.Clear()

            Dim selected_row_count As Int32 = 0
            Dim i_idx As Int32 = 0
            Dim invoice_number_filter As String = ""
            ' Walks every grid data row and collects the selected invoice numbers twice: into the
            ' list and into a comma-separated filter string. For example, with rows for invoices
            ' 1042 and 1057 selected, the filter becomes "1042,1057".
            Do While i_idx <= Me.dgInvoices.DataRows.Count - 1
                Dim row = CType(Me.dgInvoices.DataRows(i_idx), DataRow)

                If row.IsSelected Then
                    selected_row_count = selected_row_count + 1

                    invoice_num = CType(CType(row, DataRow).Cells.Item("InvoiceNum").Value, Int32)
                    Me.mlst_SelectedInvoiceNumbers.Add(invoice_num)

                    If selected_row_count = 1 Then
                        invoice_number_filter = invoice_num.ToString
                    Else
                        invoice_number_filter = invoice_number_filter & "," & invoice_num.ToString
                    End If

                End If

                i_idx = i_idx + 1

            Loop

            If selected_row_count = 0 Then
                MessageBox.Show("Please select an Invoice To View", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' Exactly one of three outcomes follows, checked in this order: feed an open write-off
            ' form, return to a lookup caller, or open a new edit window.
            If Me.OpenInvoiceWriteOffForm = True Then
                Dim oForm As New Form
                ' Only an open form named frmInvoiceWriteOff receives the numbers. Each one is
                ' parsed back out of the filter string, added, and then the write-off form reloads
                ' its invoices and comes to the front before this browser closes.
                For Each oForm In WC_WindowsFormApplication.ApplicationInstance.OpenForms
                    If oForm.Name = "frmInvoiceWriteOff" Then
                        'add invoice numbers to thw form
                        Dim idx As String
                        For Each idx In invoice_number_filter.Split(",".ToCharArray)
                            CType(oForm, Belbenix.frmInvoiceWriteOff).AddInvoiceNumber(CInt(idx))
                        Next
                        CType(oForm, Belbenix.frmInvoiceWriteOff).LoadInvoices()
                        CType(oForm, Belbenix.frmInvoiceWriteOff).Activate()
                        Me.Close()
                    End If
                Next
            ElseIf Me.IsLookUpForm Then
                'just return the list of selected invoice numbers
                Me.DialogResult = DialogResult.OK
            Else
                'create a new main invoice form
                Dim ofrmInvoicesMain As New frmInvoicesMain
                ofrmInvoicesMain.WindowState = System.Windows.Forms.FormWindowState.Maximized
                ofrmInvoicesMain.MdiParent = Me.ParentForm
                ofrmInvoicesMain.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ' The edit window is handed a ready SQL statement built from the filter string,
                ' for example "Select * From Invoice Where InvoiceNum in (1042,1057)".
                ofrmInvoicesMain.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & invoice_number_filter & ")"

                ofrmInvoicesMain.ShowInSelvaTix()
                '' No longer closing down the selection screen when selecting an Invoice
            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception

            Dim oerror As New IG_Error
            oerror.ErrorDate = Date.Now.ToString
            oerror.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            oerror.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oerror.StackTrace = ex.StackTrace
            oerror.ErrorMessage = ex.Message
            If ex.InnerException Is Nothing = False Then oerror.InnerException = ex.InnerException.ToString
            oerror.FormName = Me.Name
            oerror.RecordError()

            MessageBox.Show(ex.Message & Chr(13) & Chr(13) & ex.GetBaseException().ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Shows the SQL that the current criteria would produce, without running it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MessageBox.Show(Me.GetInvoiceSQLText)
    End Sub

    ''' <summary>
    ''' Returns the same Invoice-to-Profile join text that GetInvoiceSQLText writes inline.
    ''' </summary>
    Private Function GetFromTableClause() As String
        Dim from_table_clause As String = " Invoice Inner Join Profile ON Invoice.ProfileID = Profile.ProfileID"
        Return from_table_clause
    End Function

    Private Function GetWhereClause() As String
        Return Me.GetInvoiceWhereClause()
    End Function


    ''' <summary>
    ''' Builds the complete query in one of two ways. The extra columns in other_select_clause are
    ''' correlated subqueries keyed on Invoice.InvoiceNum or Invoice.ProfileID, with ISNULL defaults
    ''' of '' for names, '1/1/1900' for MemberSince and 0 for anchor months, so those grid columns
    ''' are never null. ProfileDuesAnchorMonth is the highest anchor month among the profile's
    ''' active billing records for dues-type revenue items that either do not expire or expire after
    ''' the current date.
    ''' </summary>
    Private Function GetInvoiceSQLText() As String

        Dim return_value As String = ""
        Dim other_select_clause As String = " ISNULL((Select top 1 username From users Inner Join InvoiceLineItem on Users.UserNum = InvoiceLineItem.SoldBy and InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum), '') as SoldByName, ISNULL((Select top 1 username From users Where Invoice.Collectionrep = Users.Usernum), '') as CollectionRepName, ISNULL((Select top 1 ItemName From InvoiceLineItem Inner Join RevenueItems On InvoiceLineItem.itemNum = RevenueItems.ItemNum And InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum), '') as RevenueItem"
        other_select_clause = other_select_clause & ", ISNULL((Select top 1 MemberSince From Member Where member.profileID = Invoice.ProfileID), '1/1/1900') as MemberSince"
        other_select_clause = other_select_clause & ", ISNULL((Select top 1 AnchorMonth From InvoiceLineItem inner join Billing on  Billing.BillingID = InvoiceLineItem.BillingId Where InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum), 0) as InvoiceAnchorMonth"
        other_select_clause = other_select_clause & ", ISNULL((SELECT MAX(Billing.AnchorMonth) " _
                                                  & " FROM Billing INNER JOIN" _
                                                  & " RevenueItems ON Billing.ItemNum = RevenueItems.ItemNum " _
                                                  & " WHERE (Billing.Inactive = 0) AND (Billing.BillingExpires = 0 or (Billing.BillingExpires = 1 AND Billing.BillingExpireDate > GetDate())) " _
                                                  & " AND (RevenueItems.DuesType = 1) AND (Billing.ProfileID = Invoice.ProfileID) ), 0) AS ProfileDuesAnchorMonth" _
                                                  & "  "


        ' Without an aging bucket, the query is the Invoice/Profile join plus GetWhereClause. The
        ' whole string is uppercased before the extra columns are spliced in after SELECT, because
        ' Replace matches case-sensitively here. Uppercasing also affects any literals in the
        ' WHERE clause, such as batch numbers.
        If Me.OpenInvoiceSelectionCriteriaSelected() = False Then

            return_value = "Select Invoice.*, Profile.ASF, Profile.PreferredBillingMethod From Invoice Inner Join Profile ON Invoice.ProfileID = Profile.ProfileID " & Me.GetWhereClause
            ' For example, "Select Invoice.*, Profile.ASF ... Where InvoiceNum IN (5)" becomes "
            ' SELECT  ISNULL(...) as SoldByName, ... , INVOICE.*, PROFILE.ASF ... WHERE INVOICENUM
            ' IN (5)".
            return_value = Replace(return_value.ToUpper, "SELECT", " SELECT " & other_select_clause & ", ")

        Else

            ' With an aging bucket, IG_Invoice supplies the SQL and the WHERE clause from the
            ' other tabs is not used. Each checked radio button overwrites return_value in turn,
            ' so if several were checked, the last one in this sequence would win.
            Dim oinvoice As New IG_Invoice

            If Me.rdoAll.Checked = True Then
                return_value = oinvoice.GetPastDueInvoiceTableSQL(0, IG_Invoice.PastDuePeriod.All)
            End If
            If Me.rdoCurrent.Checked = True Then
                return_value = oinvoice.GetPastDueInvoiceTableSQL(0, IG_Invoice.PastDuePeriod.Current)
            End If
            If Me.rdo30.Checked = True Then
                return_value = oinvoice.GetPastDueInvoiceTableSQL(0, IG_Invoice.PastDuePeriod.Thirty)
            End If
            If Me.rdo60.Checked = True Then
                return_value = oinvoice.GetPastDueInvoiceTableSQL(0, IG_Invoice.PastDuePeriod.Sixty)
            End If
            If Me.rdo90.Checked = True Then
                return_value = oinvoice.GetPastDueInvoiceTableSQL(0, IG_Invoice.PastDuePeriod.Ninety)
            End If
            If Me.rdo120.Checked = True Then
                return_value = oinvoice.GetPastDueInvoiceTableSQL(0, IG_Invoice.PastDuePeriod.OneHundredTwenty)
            End If

            ' The extra columns are inserted only if the generated SQL contains "SELECT DISTINCT".
            ' The following replace then swaps INVOICE.* for an explicit Invoice column list, so
            ' any Invoice column meant to appear in this path has to be added to that list.
            return_value = Replace(return_value.ToUpper, "SELECT DISTINCT", " SELECT DISTINCT " & other_select_clause & ", ")
            return_value = Replace(return_value.ToUpper, "INVOICE.*", "Invoice.InvoiceNum,Invoice.InvoiceDate,Invoice.AmountPaid,Invoice.ProfileID,Invoice.BillToName,Invoice.BillToAddress1,Invoice.BillToAddress2,Invoice.BillToCity,Invoice.BillToState,Invoice.BillToZip,Invoice.BillToZipExt,Invoice.ShipToName,Invoice.ShipToAddress1,Invoice.ShipToAddress2,Invoice.ShipToCity,Invoice.ShipToState,Invoice.ShipToZip,Invoice.ShipToZipExt,Invoice.Attention,Invoice.DateDue,Invoice.Terms,Invoice.PO,Invoice.Rep,Invoice.ShipVia,Invoice.DiscountType,Invoice.DiscountAmount,Invoice.TaxType,Invoice.TaxAmount,Invoice.ShippingCost,Invoice.TotalCost,Invoice.ReferenceNum,Invoice.Memo,Invoice.CustComments,Invoice.DateCreated,Invoice.DateChanged,Invoice.ChangedBy,Invoice.Posted,Invoice.DatePosted,Invoice.Batch_Creation,Invoice.Batch_Posting,Invoice.InvoiceSent,Invoice.DateSent,Invoice.SentBy,Invoice.CollectionRep,Invoice.PostedBy,Invoice.CommunicateWithProfileID,Invoice.ShowMessage,Invoice.ShowPayLink,Invoice.DisableAccess,Invoice.TrackingNumber,Invoice.EstimatedCollectionDate,Invoice.InvoiceType")

        End If

        GetInvoiceSQLText = return_value.ToString
    End Function

    ''' <summary>
    ''' Returns a clause that starts with " Where", chosen by precedence. If any invoice numbers are
    ''' listed, they alone are used. Otherwise listed batch numbers are used. Otherwise the date
    ''' range applies, optionally narrowed by sent status.
    ''' </summary>
    Private Function GetInvoiceWhereClause() As String


        'if invoice numbers were entered.. then... filter on them and ignore all others
        Dim idx_cnt As Int32
        Dim return_value As String = ""

        If Me.lstInvoiceNumbers.Items.Count > 0 Then

            idx_cnt = 0
            Do While idx_cnt <= Me.lstInvoiceNumbers.Items.Count - 1

                ' Keeps only digits and commas from each list entry, so an entry of "12a, 34"
                ' contributes "12,34". An entry can therefore hold several numbers.
                Dim invoice_number_text As String = New String(Me.lstInvoiceNumbers.Items.Item(idx_cnt).ToString.Where(Function(ch) Char.IsDigit(ch) OrElse ch = ","c).ToArray)

                If return_value = "" Then
                    return_value = " Where InvoiceNum IN (" & invoice_number_text
                Else
                    return_value = return_value & "," & invoice_number_text
                End If

                idx_cnt = idx_cnt + 1
            Loop

            return_value = return_value & ")"

            Return return_value
        End If

        If Me.lstBatchNumbers.Items.Count > 0 Then

            idx_cnt = 0

            Dim field_name As String = ""

            ' rdoCreationBatch decides whether batches match Batch_Creation or Batch_Posting.
            If Me.rdoCreationBatch.Checked = True Then
                field_name = " Batch_Creation "
            Else
                field_name = " Batch_Posting "
            End If

            Do While idx_cnt <= Me.lstBatchNumbers.Items.Count - 1

                If return_value = "" Then
                    ' Each batch number is quoted as a string literal with its apostrophes
                    ' doubled. For example, entries AB and O'K give " Where  Batch_Creation  IN
                    ' ('AB', 'O''K')".
                    return_value = " Where " & field_name & " IN ('" & Replace(Me.lstBatchNumbers.Items.Item(idx_cnt).ToString, "'", "''") & "'"
                Else
                    return_value = return_value & ", '" & Replace(Me.lstBatchNumbers.Items.Item(idx_cnt).ToString, "'", "''") & "'"
                End If

                idx_cnt = idx_cnt + 1
            Loop

            return_value = return_value & ")"

            Return return_value

        End If

        Dim start_date As DateTime
        Dim end_date As DateTime


        start_date = Me.dteStartDate.Value
        end_date = Me.dteEndDate.Value

        ' Dates are written with the machine's short date format. The end bound is the day after
        ' end_date, compared with <, so every time on the end day is included. For example, an end
        ' date of 3/31 keeps an invoice dated 3/31 at 23:59 but not one dated 4/1 at 00:00.
        return_value = " Where (InvoiceDate > = '" & start_date.ToShortDateString & "' AND InvoiceDate < DATEADD(day, 1, '" & end_date.ToShortDateString & "'))"

        ' With neither rdoSent nor rdoNotSent checked, no InvoiceSent condition is added and both
        ' sent and unsent invoices match.
        If Me.rdoSent.Checked = True Or Me.rdoNotSent.Checked = True Then
            Dim sending_status As String = ""
            If Me.rdoSent.Checked = True Then
                sending_status = "1"
            Else
                sending_status = "0"
            End If

            return_value = return_value & " AND (InvoiceSent = " & sending_status & ")"

        End If

        Return return_value
    End Function

    ''' <summary>
    ''' True when any aging bucket radio button is checked. This one test decides which SQL path
    ''' GetInvoiceSQLText takes, and it also lets cmdPreview_Click search.
    ''' </summary>
    Private Function OpenInvoiceSelectionCriteriaSelected() As Boolean

        Dim return_value As Boolean = False

        If Me.rdoAll.Checked = True _
            Or Me.rdoCurrent.Checked = True _
            Or Me.rdo30.Checked = True _
            Or Me.rdo60.Checked = True _
            Or Me.rdo90.Checked = True _
            Or Me.rdo120.Checked = True Then

            return_value = True
        Else
            return_value = False
        End If

        Return return_value

    End Function

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        'add invoice numbers to the selection list
        If Me.txtInvoiceNum.Text.Trim <> "" Then

            ' The text is stored as typed; Trim is used only for the emptiness test. Non-digit
            ' characters are stripped later, in GetInvoiceWhereClause.
            Me.lstInvoiceNumbers.Items.Add(Me.txtInvoiceNum.Text)
            Me.txtInvoiceNum.Text = ""
            Me.txtInvoiceNum.Focus()
        End If

    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        'remove invoice numbers from the list if selected
        Dim array_list As New ArrayList
        Dim idx_cnt As Int32
        idx_cnt = 0
        ' Copies the unselected entries, in their original order, and then rebuilds the list from
        ' them. This avoids removing items by index while the indices are still being read.
        Do While idx_cnt <= Me.lstInvoiceNumbers.Items.Count - 1
            If Me.lstInvoiceNumbers.SelectedIndices.Contains(idx_cnt) Then
            Else
                array_list.Add(Me.lstInvoiceNumbers.Items.Item(idx_cnt).ToString)
            End If
            idx_cnt = idx_cnt + 1
        Loop

        Me.lstInvoiceNumbers.Items.Clear()
        Dim ordered_invoice_number As String
        For Each ordered_invoice_number In array_list
            Me.lstInvoiceNumbers.Items.Add(ordered_invoice_number)
        Next

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        'Select All Rows
        Dim ocrow As DataRow
        For Each ocrow In Me.dgInvoices.DataRows
            ocrow.IsSelected = True
        Next
    End Sub


    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Leaving the Open Invoices tab unchecks every aging radio button. Otherwise a bucket
        ' chosen earlier would still override the criteria on the other tabs.
        If Me.TabControl1.SelectedTab.Text <> "Open Invoices" Then
            Me.rdoAll.Checked = False
            Me.rdoCurrent.Checked = False
            Me.rdo30.Checked = False
            Me.rdo60.Checked = False
            Me.rdo90.Checked = False
            Me.rdo120.Checked = False
        End If

    End Sub

    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click

        Dim oCreateExcel As New IG_ExcelExport
        ' Exports whatever the grid currently holds, not just the selected rows.
        oCreateExcel.CreateExcelFileFromXceedGrid(Me.dgInvoices)

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        'apply a collection rep to the selected invoices
        Dim oForm As New frmInvoiceApplyCollectionRep
        ' Making the dialog an owned form keeps it tied to this browser. It receives the number of
        ' every selected row before it is shown modally.
        Me.AddOwnedForm(oForm)
        oForm.WindowState = FormWindowState.Normal

        Dim oDataRow As DataRow

        For Each oDataRow In dgInvoices.DataRows

            If oDataRow.IsSelected = True Then
                oForm.AddInvoiceNumToInvoiceNumArraylist(CInt(oDataRow.Cells("InvoiceNum").Value))
            End If

        Next

        oForm.ShowDialog()

    End Sub

    ''' <summary>
    ''' This handler and the next keep the two batch radio buttons opposite to each other. Each one
    ''' sets the other, and the chain stops because the second assignment writes a value the control
    ''' already has, so no further CheckedChanged event fires.
    ''' </summary>
    Private Sub rdoPostingBatch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoPostingBatch.CheckedChanged
        If Me.rdoPostingBatch.Checked = True Then
            Me.rdoCreationBatch.Checked = False
        Else
            Me.rdoCreationBatch.Checked = True
        End If
    End Sub

    Private Sub rdoCreationBatch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoCreationBatch.CheckedChanged
        If Me.rdoCreationBatch.Checked = True Then
            Me.rdoPostingBatch.Checked = False
        Else
            Me.rdoPostingBatch.Checked = True
        End If
    End Sub

    Private Sub cmdAddBatchNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddBatchNumber.Click

        'add batch numbers to the selection list
        If Me.txtBatchNumber.Text.Trim <> "" Then

            Me.lstBatchNumbers.Items.Add(Me.txtBatchNumber.Text)
            Me.txtBatchNumber.Text = ""
            ' Focus moves to cmdPreview rather than back to the text box, so one batch number can
            ' be searched with a single keystroke.
            Me.cmdPreview.Focus()
        End If

    End Sub

    Private Sub cmdRemoveBatchNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveBatchNumber.Click
        'remove batch numbers from the list if selected
        Dim array_list As New ArrayList
        Dim idx_cnt As Int32
        idx_cnt = 0
        ' Rebuilds the batch list from the unselected entries, in the same way cmdRemove_Click
        ' does for invoice numbers.
        Do While idx_cnt <= Me.lstBatchNumbers.Items.Count - 1
            If Me.lstBatchNumbers.SelectedIndices.Contains(idx_cnt) Then
            Else
                array_list.Add(Me.lstBatchNumbers.Items.Item(idx_cnt).ToString)
            End If
            idx_cnt = idx_cnt + 1
        Loop

        Me.lstBatchNumbers.Items.Clear()
        Dim ordered_batch_number As String
        For Each ordered_batch_number In array_list
            Me.lstBatchNumbers.Items.Add(ordered_batch_number)
        Next

    End Sub

    ''' <summary>
    ''' Only reachable when the load-time license check left this menu item visible.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Me.Cursor = Cursors.WaitCursor

        Me.EmailSelectedInvoices(False)

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Me.Cursor = Cursors.WaitCursor
        Me.PrintSelectedInvoices(False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        'Set Notification Message to all invoices selected
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Collects the numbers of the selected rows. Nothing is written unless the message
            ' dialog returns OK, and then the same message is saved for every collected invoice.
            Dim invoice_num_list As New ArrayList
            Dim ocrow As DataRow

            For Each ocrow In dgInvoices.DataRows

                If ocrow.IsSelected = True Then
                    invoice_num_list.Add(CInt(CType(ocrow, CellRow).Cells("InvoiceNum").Value))
                End If

            Next


            Dim ofrm As New frmInvoiceNotificationMessageDialog
            If ofrm.ShowDialog = Windows.Forms.DialogResult.OK Then
                'write the message
                Dim oinvoice As New IG_Invoice
                oinvoice.SetInvoiceNotificationMessage(invoice_num_list, ofrm.Message)
                MessageBox.Show("Notification messages saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            Dim oerror As New IG_Error
            oerror.ErrorDate = Date.Now.ToString
            oerror.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            oerror.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oerror.StackTrace = ex.StackTrace
            oerror.ErrorMessage = ex.Message
            If ex.InnerException Is Nothing = False Then oerror.InnerException = ex.InnerException.ToString
            oerror.FormName = Me.Name
            oerror.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        'Set Show Message Flag to True on all invoices selected
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim invoice_num_list As New ArrayList
            Dim ocrow As DataRow

            For Each ocrow In dgInvoices.DataRows

                If ocrow.IsSelected = True Then
                    invoice_num_list.Add(CInt(CType(ocrow, CellRow).Cells("InvoiceNum").Value))
                End If

            Next

            ' Sets the show-message flag to True for every selected invoice in one IG_Invoice
            ' call. The following handler sets it to False the same way.
            Dim oinvoice As New IG_Invoice
            oinvoice.SetInvoiceNotificatioShowMessageValue(invoice_num_list, True)
            MessageBox.Show("Invoices flagged toShow notification messages if unpaid.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            Dim oerror As New IG_Error
            oerror.ErrorDate = Date.Now.ToString
            oerror.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            oerror.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oerror.StackTrace = ex.StackTrace
            oerror.ErrorMessage = ex.Message
            If ex.InnerException Is Nothing = False Then oerror.InnerException = ex.InnerException.ToString
            oerror.FormName = Me.Name
            oerror.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        'Set Show Message Flag to False on all invoices selected
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim invoice_num_list As New ArrayList
            Dim ocrow As DataRow

            For Each ocrow In dgInvoices.DataRows

                If ocrow.IsSelected = True Then
                    invoice_num_list.Add(CInt(CType(ocrow, CellRow).Cells("InvoiceNum").Value))
                End If

            Next

            Dim oinvoice As New IG_Invoice
            oinvoice.SetInvoiceNotificatioShowMessageValue(invoice_num_list, False)
            MessageBox.Show("Invoices flagged NOT toShow notification messages if unpaid.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            Dim oerror As New IG_Error
            oerror.ErrorDate = Date.Now.ToString
            oerror.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            oerror.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oerror.StackTrace = ex.StackTrace
            oerror.ErrorMessage = ex.Message
            If ex.InnerException Is Nothing = False Then oerror.InnerException = ex.InnerException.ToString
            oerror.FormName = Me.Name
            oerror.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        'Set Show PayLink Flag to True on all invoices selected
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim invoice_num_list As New ArrayList
            Dim ocrow As DataRow

            For Each ocrow In dgInvoices.DataRows

                If ocrow.IsSelected = True Then
                    invoice_num_list.Add(CInt(CType(ocrow, CellRow).Cells("InvoiceNum").Value))
                End If

            Next

            ' Sets the pay-link flag for the selected invoices with the same selection pattern as
            ' the show-message handlers.
            Dim oinvoice As New IG_Invoice
            oinvoice.SetInvoiceNotificatioShowPayLinkValue(invoice_num_list, True)
            MessageBox.Show("Invoices flagged toShow a payment link in the notification message.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            Dim oerror As New IG_Error
            oerror.ErrorDate = Date.Now.ToString
            oerror.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            oerror.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oerror.StackTrace = ex.StackTrace
            oerror.ErrorMessage = ex.Message
            If ex.InnerException Is Nothing = False Then oerror.InnerException = ex.InnerException.ToString
            oerror.FormName = Me.Name
            oerror.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class
