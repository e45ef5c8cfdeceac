' Part of the revenue recognition form. It reloads the grid for a chosen date range, opens invoice
' or profile windows filtered by the selected grid rows, and turns selected rows into one month of
' deferred-revenue general ledger entries. The refresh and posting handlers both read the as-of
' month and year dropdowns, so the posted month matches the period the user picked. The menu
' handlers act only on rows selected in dgRevenue and read values by fixed column names, so those
' columns must exist in the loaded data. Most handlers record failures through IG_Error and show
' the message instead of letting them escape.
Imports Belbenix.Extensions
Imports BelreNo
Imports Xceed.Grid

Partial Public Class frmRevenueRecognition
    Inherits WC_WindowsForm

#Region "Private Methods"

    ''' <summary>
    ''' Walks every row of the table and adds up the named column. Only cells whose value is a
    ''' Double are counted; any other type, DBNull included, adds nothing. An empty table returns 0.
    ''' </summary>
    Private Function GetSumForColumn(ColumnName As String, dt As DataTable) As Double
        Dim dr As System.Data.DataRow
        Dim dSum As Double = 0
        Try
            For Each dr In dt.Rows
                Dim c As Double = 0
                ' A DBNull value fails this Double test, so such rows are skipped here rather than
                ' reaching the inner check.
                If TypeOf dr(ColumnName) Is Double Then
                    If TypeOf dr(ColumnName) Is DBNull Then
                        c = 0
                    Else
                        c = CDbl(dr(ColumnName))
                    End If
                    dSum += c
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try
        Return dSum
    End Function
#End Region

#Region "Form Events"

    ''' <summary>
    ''' Turns the three month/year dropdown pairs into a date range and hands it to GetData. The
    ''' start date is pinned to day 1. The as-of and end dates are pinned to the last day of their
    ''' month.
    ''' </summary>
    Private Sub cmdRefresh_Click(sender As Object, e As EventArgs) Handles cmdRefresh.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Month dropdowns are read by position, so index 0 maps to month 1. With nothing
            ' selected the index is -1, month becomes 0, and the Date constructor throws into the
            ' catch below.
            Dim intStartMonth As Integer = ddStartMonth.SelectedIndex + 1
            ' The year text is converted to Integer implicitly. Non-numeric text throws and is
            ' reported by the catch.
            Dim intStartYear As Integer = ddStartYear.Text
            Dim dtStartDate As New Date(intStartYear, intStartMonth, 1)

            Dim intAsOfMonth As Integer = ddAsOfMonth.SelectedIndex + 1
            Dim intAsOfYear As Integer = ddAsOfYear.Text
            ' DaysInMonth makes the as-of date the month's last day, for example day 29 for
            ' February in a leap year. Data through the whole month is therefore included.
            Dim dtAsOfDate As New Date(intAsOfYear, intAsOfMonth, Date.DaysInMonth(intAsOfYear, intAsOfMonth))

            Dim intEndMonth As Integer = ddEndMonth.SelectedIndex + 1
            Dim intEndYear As Integer = ddEndYear.Text
            Dim dtEndDate As New Date(intEndYear, intEndMonth, Date.DaysInMonth(intEndYear, intEndMonth))

            GetData(dtAsOfDate, dtStartDate, dtEndDate)

        Catch ex As Exception
            ' Logs the failure with user, database, stack trace, message, inner exception and form
            ' name, then shows the message. The cursor reset after the Try therefore still runs.
            Dim er As New IG_Error()
            er.ErrorDate = Date.Now.ToString()
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = ex.StackTrace
            er.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then er.InnerException = ex.InnerException.ToString()
            er.FormName = Me.Name
            er.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' With Select All checked the item list is disabled, so individual item choices cannot be made
    ''' while every item is implied.
    ''' </summary>
    Private Sub chkSelectAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelectAll.CheckedChanged
        If chkSelectAll.Checked = True Then
            lstRevenueItems.Enabled = False
        Else
            lstRevenueItems.Enabled = True
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Collects the invoice numbers of the selected grid rows into a parenthesized, comma-separated
    ''' list. It then opens the invoices form in edit mode with a query limited to those invoices.
    ''' </summary>
    Private Sub MenuItem1_Click(sender As Object, e As EventArgs) Handles MenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If dgRevenue.DataRows.Count > 0 Then

                Dim r As Xceed.Grid.DataRow
                Dim selections As String = ""
                Dim selectionCount As Integer = 0
                For Each r In dgRevenue.DataRows
                    If r.IsSelected Then
                        selectionCount += 1
                        ' The first selected row opens the list and later rows append with a
                        ' comma. Rows with 101 and 205 give (101,205).
                        If selectionCount = 1 Then
                            selections = "(" + CType(r, Xceed.Grid.CellRow).Cells("InvoiceLineItem_InvoiceNum").Value.ToString
                        Else
                            selections &= "," & CType(r, Xceed.Grid.CellRow).Cells("InvoiceLineItem_InvoiceNum").Value.ToString
                        End If
                    End If
                Next
                selections &= ")"

                Dim frm As New frmInvoicesMain()
                ' The new window is parented to this form's parent, so it opens as a sibling MDI
                ' child.
                frm.MdiParent = Me.ParentForm()
                frm.WindowState() = FormWindowState.Maximized
                frm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                frm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in " & selections
                frm.ShowInSelvaTix()

            Else
            End If

        Catch ex As Exception
            Dim er As New IG_Error()
            er.ErrorDate = Date.Now.ToString()
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = ex.StackTrace
            er.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then er.InnerException = ex.InnerException.ToString()
            er.FormName = Me.Name
            er.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Gathers profile IDs from the selected rows, skipping blank and zero IDs, and shows those
    ''' profiles. If a profiles window is already open, they are added to it; otherwise a new one is
    ''' opened with a query on the collected IDs.
    ''' </summary>
    Private Sub MenuItem2_Click(sender As Object, e As EventArgs) Handles MenuItem2.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim x As Integer = 0
            Dim selections As String = ""
            ' Holds the IDs as integers for the open-window path. The selections string serves the
            ' new-window query.
            Dim ar As New ArrayList
            While x <= dgRevenue.DataRows.Count - 1
                If dgRevenue.DataRows(x).IsSelected Then
                    If CType(dgRevenue.DataRows(x), CellRow).Cells("Invoice_ProfileID").Value.ToString <> "" And CType(dgRevenue.DataRows(x), CellRow).Cells("Invoice_ProfileID").Value.ToString <> "0" Then

                        ar.Add(CInt(CType(dgRevenue.DataRows(x), CellRow).Cells("Invoice_ProfileID").Value))
                        If selections = "" Then
                            selections = "(" & CInt(CType(dgRevenue.DataRows(x), CellRow).Cells("Invoice_ProfileID").Value).ToString

                        Else
                            selections = selections & ", " & CInt(CType(dgRevenue.DataRows(x), CellRow).Cells("Invoice_ProfileID").Value).ToString

                        End If
                    End If

                End If
                x = x + 1
            End While
            ' The closing parenthesis is only added when at least one ID was collected. If every
            ' selected row had a blank or zero profile, nothing opens.
            If selections <> "" Then
                selections = selections & ")"
            End If
            If Not selections = "" Then
                If WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmProfilesMain") IsNot Nothing Then
                    Dim frm As New IG_Profile
                    ' Each stored integer is converted to a string for the loop and back to
                    ' Integer for the call. The True flag goes to entries equal to the first
                    ' collected ID, and False goes to the others.
                    For Each itm As String In ar
                        If itm = ar(0).ToString Then
                            frm.AddMultipleProfilesToProfileMainForm_Add(CType(itm, Integer), True, -1)
                        Else
                            frm.AddMultipleProfilesToProfileMainForm_Add(CType(itm, Integer), False, -1)
                        End If
                    Next
                    frm.AddMultipleProfilesToProfileMainFormShow(-1)
                Else
                    Dim frm As New frmProfilesMain()
                    frm.txtSQLText.Text = "Select * From Profile Where ProfileID in " & selections
                    frm.MdiParent = Me.MdiParent()
                    frm.WindowState() = FormWindowState.Maximized
                    frm.ShowInSelvaTix()
                End If
            End If

        Catch ex As Exception
            ' Errors are passed to the caller here instead of being logged like the other
            ' handlers.
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' For each selected row, computes one month's deferred revenue to recognize and queues it as a
    ''' GL entry on a single entry form. The form is shown only if at least one entry was queued.
    ''' Any exception stops the whole batch, so entries already queued are never shown.
    ''' </summary>
    Private Sub mnuPostDeferredRevenueRecognitionEntries_Click(sender As Object, e As EventArgs) Handles mnuPostDeferredRevenueRecognitionEntries.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim frm As New frmGLEntry
            Dim ig_AcctPkgs As New IG_AccountingPackages
            Dim entriesMade As Boolean = False

            For Each r As Xceed.Grid.DataRow In dgRevenue.DataRows

                If r.IsSelected = True Then

                    'Do not enter unposted transactions in the GL
                    Dim currEntryPosted As Boolean = CType(CType(r, CellRow).Cells("Posted").Value, Boolean)
                    ' One unposted selected row aborts the whole run, including rows already
                    ' processed.
                    If currEntryPosted = False Then
                        Throw New Exception("You may not create GL Entries for unposted transactions.")
                    End If

                    'As of date
                    Dim intAsOfMonth As Integer = ddAsOfMonth.SelectedIndex + 1
                    Dim intAsOfYear As Integer = ddAsOfYear.Text
                    Dim dtAsOfDate As New Date(intAsOfYear, intAsOfMonth, Date.DaysInMonth(intAsOfYear, intAsOfMonth))

                    ' Builds the grid column name for the as-of month from the abbreviated month
                    ' name and year, such as Mar followed by the year. The grid must carry a
                    ' column with exactly that caption text.
                    Dim strMonthName As String = MonthName(dtAsOfDate.Month, True)
                    Dim monthYear As String = dtAsOfDate.Year.ToString
                    Dim glMonth As String = strMonthName + " " + monthYear

                    Dim deferralAmount As Double = CDbl(CType(r, CellRow).Cells("DeferralAmount").Value)
                    Dim invItemLineID As Integer = CInt(CType(r, CellRow).Cells("InvoiceLineItem_LineItemID").Value)
                    Dim adjID As Integer = CInt(CType(r, CellRow).Cells("AdjustmentID").Value)

                    Dim amountToDRorCR As Double = 0
                    Dim unrecognizedAmount As Double = CDbl(CType(r, CellRow).Cells("UnrecognizedAmount").Value)
                    Dim recognizedAmount As Double = CDbl(CType(r, CellRow).Cells("RecognizedAmount").Value)
                    Dim monthlyDeferredRecognizedAmount As Double = CDbl(CType(r, CellRow).Cells("MonthlyDeferredRecognizedAmount").Value)

                    'Get the monthly deferred recognized amount for the selected date
                    If CType(r, CellRow).Cells(glMonth) IsNot Nothing Then
                        ' The per-month column value replaces the row's general
                        ' MonthlyDeferredRecognizedAmount, so the amount posted is the one shown
                        ' for the chosen month.
                        monthlyDeferredRecognizedAmount = CDbl(CType(r, CellRow).Cells(glMonth).Value)
                    Else
                        Throw New Exception("There is no column in the grid for " + glMonth)
                    End If

                    Dim currRecognizedAmount As Double = 0

                    'Make sure there isn't already a GL entry for this invoice line item or adjustment for the revenue recognition
                    Dim intAsOfMonth_CheckEntryForMonth As Integer = ddAsOfMonth.SelectedIndex + 1
                    Dim intAsOfYear_CheckEntryForMonth As Integer = ddAsOfYear.Text
                    Dim invItemNum As Integer = CInt(CType(r, CellRow).Cells("InvoiceLineItem_ItemNum").Value)
                    ' A row with both a line item ID and an adjustment ID above zero passes
                    ' through both the line-item block and the adjustment block below.
                    Dim objData As New IG_Data("")
                    ' The duplicate checks count existing recognition transactions whose apply
                    ' date falls in the as-of month and year. Any match throws and stops the run,
                    ' so a month is never posted twice for the same key.
                    If invItemLineID > 0 Then
                        If adjID > 0 Then
                            Dim sqlString1 As String = "Select Count(*) From Transactions Where DefRevRecog = 1 and AdjustmentID = " + adjID.ToString + " And Month(ApplyDate) = " + intAsOfMonth_CheckEntryForMonth.ToString + " And Year(ApplyDate) = " + intAsOfYear_CheckEntryForMonth.ToString
                            Dim intExistingEntryCountForAdjustment As Integer = CInt(objData.ExecuteScalarCommand(sqlString1, IG_Data.ExpectedType.NumberType, Nothing, Nothing))
                            If intExistingEntryCountForAdjustment > 0 Then
                                Throw New Exception("A revenue recognition entry has already been made for adjustment id " + adjID.ToString + " for " + MonthName(intAsOfMonth_CheckEntryForMonth) + " " + intAsOfYear_CheckEntryForMonth.ToString)
                            End If

                        Else
                            Dim sqlString1 As String = "Select Count(*) From Transactions Where DefRevRecog = 1 and LineItemID = " + invItemLineID.ToString + " And Month(ApplyDate) = " + intAsOfMonth_CheckEntryForMonth.ToString + " And Year(ApplyDate) = " + intAsOfYear_CheckEntryForMonth.ToString
                            Dim intExistingEntryCountForInvoiceLineItem As Integer = CInt(objData.ExecuteScalarCommand(sqlString1, IG_Data.ExpectedType.NumberType, Nothing, Nothing))
                            If intExistingEntryCountForInvoiceLineItem > 0 Then
                                Throw New Exception("A revenue recognition entry has already been made for invoice line item id " + invItemLineID.ToString + " for " + MonthName(intAsOfMonth_CheckEntryForMonth) + " " + intAsOfYear_CheckEntryForMonth.ToString)
                            End If

                        End If

                        'Get the recognized amount up to this point
                        currRecognizedAmount = CDbl(objData.ExecuteScalarCommand("Select DebitAmount from Transactions Where LineItemId = " + invItemLineID.ToString + " and DefRevRecog = 1", IG_Data.ExpectedType.NumberType, Nothing, Nothing))
                        If currRecognizedAmount > recognizedAmount Then
                            unrecognizedAmount = deferralAmount - currRecognizedAmount
                        End If

                        'Only make the one month amount in the GL
                        If unrecognizedAmount > monthlyDeferredRecognizedAmount Then
                            amountToDRorCR = monthlyDeferredRecognizedAmount
                        Else
                            amountToDRorCR = unrecognizedAmount
                        End If

                        ' Line-item recognitions post only positive amounts, so a zero or negative
                        ' result queues nothing.
                        If amountToDRorCR > 0 Then
                            Dim strCustomDescription As String = CType(r, CellRow).Cells("Profile_View_Profile_ReportName").Value.ToString.Trim + " - " + CType(r, CellRow).Cells("RevenueItems_ItemName").Value.ToString.Trim

                            frm.SetDefaultApplyDate(dtAsOfDate)
                            ' The accounting package is resolved from the line item's item number
                            ' so the entry lands in the matching package.
                            frm.AllowAccountingPackageID = IG_AccountingPackages.GetAccountingPackageIDForItemNum(invItemNum)
                            frm.AddGLEntry(0, "", "", amountToDRorCR, True, strCustomDescription, invItemLineID, 0, adjID, 0)
                            entriesMade = True

                        End If

                    End If

                    ' Adjustments carry negative amounts, so the comparisons below are mirrored
                    ' from the line-item block.
                    If adjID > 0 Then
                        Dim sqlString1 As String = "Select Count(*) From Transactions Where DefRevRecog = 1 and AdjustmentID = " + adjID.ToString + " And Month(ApplyDate) = " + intAsOfMonth_CheckEntryForMonth.ToString + " And Year(ApplyDate) = " + intAsOfYear_CheckEntryForMonth.ToString
                        Dim intExistingEntryCountForAdjustment As Integer = CInt(objData.ExecuteScalarCommand(sqlString1, IG_Data.ExpectedType.NumberType, Nothing, Nothing))
                        If intExistingEntryCountForAdjustment > 0 Then
                            Throw New Exception("A revenue recognition entry has already been made for adjustment id " + adjID.ToString + " for " + MonthName(intAsOfMonth_CheckEntryForMonth) + " " + intAsOfYear_CheckEntryForMonth.ToString)
                        End If

                        'Get the recognized amount up to this point
                        currRecognizedAmount = CDbl(objData.ExecuteScalarCommand("Select CreditAmount from Transactions Where AdjustmentId = " + adjID.ToString + " and DefRevRecog = 1", IG_Data.ExpectedType.NumberType, Nothing, Nothing))
                        If currRecognizedAmount < recognizedAmount Then
                            unrecognizedAmount = deferralAmount + currRecognizedAmount
                        End If

                        'Only make the one month amount in the GL
                        If unrecognizedAmount < monthlyDeferredRecognizedAmount Then
                            amountToDRorCR = monthlyDeferredRecognizedAmount
                        Else
                            amountToDRorCR = unrecognizedAmount
                        End If

                        ' Only negative amounts are queued for adjustments, the reverse of the
                        ' line-item rule.
                        If amountToDRorCR < 0 Then
                            Dim strCustomDescription As String = CType(r, CellRow).Cells("Profile_View_Profile_ReportName").Value.ToString.Trim + " - " + CType(r, CellRow).Cells("RevenueItems_ItemName").Value.ToString.Trim

                            frm.SetDefaultApplyDate(dtAsOfDate)
                            ' For adjustments the accounting package comes from the adjustment ID
                            ' instead of the item number.
                            frm.AllowAccountingPackageID = IG_AccountingPackages.GetAccountingPackageIDForAdjustmentID(adjID)
                            frm.AddGLEntry(0, "", "", amountToDRorCR, True, strCustomDescription, invItemLineID, 0, adjID, 0)
                            entriesMade = True
                        End If

                    End If

                End If

            Next

            'Only show the form if one or more entries were made
            If entriesMade = True Then
                frm.ShowInSelvaTix()
            Else
                frm.Dispose()
                MessageBox.Show("No items were selected that had a valid amount to recognize.")
            End If

        Catch ex As Exception
            Dim er As New IG_Error()
            er.ErrorDate = Date.Now.ToString()
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = ex.StackTrace
            er.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then er.InnerException = ex.InnerException.ToString()
            er.FormName = Me.Name
            er.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles the grid's row-adding event without acting on it, so rows are added as supplied.
    ''' </summary>
    Private Sub dgRevenue_AddingDataRow(sender As Object, e As Xceed.Grid.AddingDataRowEventArgs) Handles dgRevenue.AddingDataRow

    End Sub

End Class
