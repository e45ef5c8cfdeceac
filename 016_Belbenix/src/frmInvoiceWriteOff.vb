' Gathers invoice line items and writes off their remaining balances as adjustments. Invoice
' numbers are queued through AddInvoiceNumber. LoadInvoices then fills the grid's dataset with
' each line item's adjusted amount due and drops rows that owe nothing. On load the form fills the
' adjustment types and takes a batch number for the current year. Saving, after confirmation,
' inserts one negative adjustment per remaining grid row inside a single transaction, which is
' committed only if every insert succeeds. Context menu items open the selected invoices or
' profiles, remove selected rows, or select all rows.
Imports System.Data.SqlClient
Imports Xceed.Grid
Imports Xceed.Editors
Imports BelreNo

Public Class frmInvoiceWriteOff

    ''' <summary>
    ''' Queue of invoice numbers read by LoadInvoices. Duplicates are kept and appear more than once
    ''' in the query's IN list.
    ''' </summary>
    Dim mary_InvoiceNumbers As New System.Collections.ArrayList

    ''' <summary>
    ''' Only appends to the queue. Nothing reaches the grid until LoadInvoices is called.
    ''' </summary>
    Sub AddInvoiceNumber(ByVal InvoiceNumber As Integer)

        mary_InvoiceNumbers.Add(InvoiceNumber)

    End Sub

    Private Sub frmInvoiceWriteOff_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GetSetUp()

    End Sub
    Private Sub GetSetUp()

        ' The grid's context menu is what raises the MenuItem handlers below, each of which acts
        ' on the grid's rows.
        dgLineItems.ContextMenu = ContextMenu1


        Dim FormSetUp As New FormSetUp 'Format Form
        FormSetUp.ApplyDefaults(Me)

        Dim setbatch As New IG_Batch
        ' The batch number depends on the current year and is copied into every adjustment's
        ' BatchCreation when saving.
        txtBatchNumber.Text = setbatch.GetBatchNumber(Date.Now.Year)
        setbatch = Nothing

        GetAdjustmentTypes()

    End Sub
    Private Sub GetAdjustmentTypes()

        Try

            ' Clearing first keeps a reload from appending duplicate adjustment types.
            DsAdjustmentTypes1.Clear()

            daAdjustmentTypes.SelectCommand.CommandText = "Select * From AdjustmentType"
            daAdjustmentTypes.Fill(DsAdjustmentTypes1)

        Catch ex As Exception

            Throw ex

        Finally

            ' Closes the connection only if it is still open, so the Finally block works whether
            ' or not Fill left it open.
            If SqlConnection1.State = ConnectionState.Open Then

                SqlConnection1.Close()

            End If

        End Try

    End Sub

    Sub LoadInvoices()

        Try

            ' The dataset is cleared even when the queue is empty, so an empty queue leaves the
            ' grid with no rows.
            DsInvoiceWriteOff1.Clear()

            If mary_InvoiceNumbers.Count > 0 Then

                Dim InvoiceNumbers As String = ""

                ' Joins the queued numbers with commas; for example, 101 and 205 become "101,205".
                For Each obj As Integer In mary_InvoiceNumbers
                    If InvoiceNumbers = "" Then
                        InvoiceNumbers = obj.ToString
                    Else
                        InvoiceNumbers = InvoiceNumbers & "," & obj.ToString
                    End If
                Next

                ' AdjustedAmountDue is the line amount plus its adjustments, minus the sum of its
                ' payments and the adjustments tied to those payments (PaymentID > 0). For
                ' example, amount 100, adjustment -10, payment 60 and payment adjustment 5 give
                ' 100 - 10 - (60 + 5) = 25. ISNULL turns missing sums into 0, and the outer joins
                ' keep lines with no revenue item or profile.
                daInvoiceLineItem.SelectCommand.CommandText = "SELECT  (InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) - (ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)) As AdjustedAmountDue, ISNULL(RevenueItems.ItemName, '') as ItemName, ISNULL(Profile.ProfileID, 0) as ProfileID, ISNULL(Profile.ReportName, '') as ReportName, ISNULL(Profile.Member, 0) as Member, InvoiceLineItem.LineItemID, InvoiceLineItem.InvoiceNum, InvoiceLineItem.Item, InvoiceLineItem.ItemNum, InvoiceLineItem.UnitPrice, InvoiceLineItem.Quantity, InvoiceLineItem.BasePrice, InvoiceLineItem.FlatFee, InvoiceLineItem.Descr, InvoiceLineItem.Amount, InvoiceLineItem.Taxable, InvoiceLineItem.Options, InvoiceLineItem.DateCreated, InvoiceLineItem.DateChanged, InvoiceLineItem.ChangedBy, InvoiceLineItem.SoldBy, InvoiceLineItem.ApplyDate, InvoiceLineItem.ServicePeriod_StartPeriod, InvoiceLineItem.ServicePeriod_EndPeriod, InvoiceLineItem.CommissionPercent, InvoiceLineItem.CommissionAmount, InvoiceLineItem.EventSignUpID, InvoiceLineItem.BillingID, InvoiceLineItem.PledgeID FROM InvoiceLineItem INNER JOIN Invoice ON InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum LEFT OUTER JOIN RevenueItems ON RevenueItems.ItemNum = InvoiceLineItem.ItemNum LEFT OUTER JOIN Profile ON Invoice.ProfileID = Profile.ProfileId Where InvoiceLineItem.InvoiceNum in (" & _
                    InvoiceNumbers & ")"
                daInvoiceLineItem.Fill(DsInvoiceWriteOff1)

                Dim DeletedInvoice_Collection As New System.Collections.ArrayList

                Dim dgrow As Xceed.Grid.DataRow

                ' IDs are gathered first and deleted after the loop, so the rows are not changed
                ' while they are being enumerated.
                For Each dgrow In dgLineItems.DataRows

                    ' Zero or negative balances, such as 0 or -5, have nothing left to write off.
                    If CDbl(dgrow.Cells("AdjustedAmountDue").Value) <= 0 Then
                        DeletedInvoice_Collection.Add(CInt(dgrow.Cells("LineItemID").Value))
                    End If

                Next

                If DeletedInvoice_Collection.Count > 0 Then
                    MessageBox.Show("1 or more of the Invoices you have selected does not have an outstanding balance.  These invoices will be excluded.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                'Delete row if invoice has no outstanding balance
                Dim lineitemid As Integer
                For Each lineitemid In DeletedInvoice_Collection
                    ' Rows.Find relies on LineItemID being the table's primary key. Delete only
                    ' removes the row from the dataset, because no update is sent to the database
                    ' here.
                    DsInvoiceWriteOff1.Tables(0).Rows.Find(lineitemid).Delete()
                Next

            End If

        Catch ex As Exception

            ' Callers receive a new exception that carries the full text of the innermost
            ' exception.
            Throw New System.Exception(ex.GetBaseException.ToString)

        End Try

    End Sub

    Private Sub cmdSelectInvoices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectInvoices.Click
        ' Clearing the queue means the next selection replaces the old one rather than adding to
        ' it.
        mary_InvoiceNumbers.Clear()

        Dim frm As New frmInvoiceBrowser
        frm.WindowState = FormWindowState.Maximized
        frm.MdiParent = Me.MdiParent
        frm.OpenInvoiceWriteOffForm = True

        frm.ShowInSelvaTix()

    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the invoice editor filtered to the invoices of the selected rows. If several selected
    ''' lines share an invoice, its number is repeated in the list.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        Dim invoicenums As String = ""

        Dim dgrow As Xceed.Grid.DataRow

        For Each dgrow In Me.dgLineItems.DataRows

            If dgrow.IsSelected Then

                If invoicenums = "" Then

                    invoicenums = dgrow.Cells("InvoiceNum").Value.ToString

                Else

                    invoicenums = invoicenums & "," & dgrow.Cells("InvoiceNum").Value.ToString

                End If

            End If

        Next

        ' Nothing opens when no row is selected.
        If Not invoicenums = "" Then

            Dim frm As New frmInvoicesMain
            frm.MdiParent = Me.MdiParent
            frm.WindowState = FormWindowState.Maximized
            frm.InvoicesEditMode = Belbenix.frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
            frm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & invoicenums & ")"
            frm.ShowInSelvaTix()

        End If

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' The cursor is restored on both branches; WriteOffInvoices catches its own exceptions, so
        ' the final line is still reached.
        Me.Cursor = Cursors.WaitCursor

        If dgLineItems.DataRows.Count > 0 Then

            Dim dialogresult As DialogResult
            dialogresult = MessageBox.Show("Are you sure you want to write off all of these invoices?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If dialogresult = Windows.Forms.DialogResult.Yes Then

                WriteOffInvoices()

            End If

        Else

            MessageBox.Show("Please select 1 or more Invoices to write off.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the connection, writes every grid row as an adjustment in one transaction, then
    ''' commits. On failure it logs the error and rolls back. Outer failures, such as opening the
    ''' connection, are only logged.
    ''' </summary>
    Private Sub WriteOffInvoices()

        Try

            ' The same adjustment object is refilled for every row, and each property is
            ' reassigned on each pass.
            Dim adj As New IG_Adjustment

            SqlConnection1.Open()

            Dim tx As SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)

            Try

                Dim dgrow As Xceed.Grid.DataRow

                For Each dgrow In Me.dgLineItems.DataRows

                    ' Negates the amount due, so 25 becomes -25. Under the LoadInvoices formula
                    ' this brings the line's AdjustedAmountDue to 0.
                    adj.AdjustmentAmount = (-1 * CDec(dgrow.Cells("AdjustedAmountDue").Value))
                    adj.DateChanged = Date.Now.ToString
                    adj.DateCreated = Date.Now.ToString()
                    adj.InvoiceNum = CInt(dgrow.Cells("InvoiceNum").Value)
                    adj.Descr = Me.txtDescr.Text
                    adj.AdjustmentTypeID = CInt(ddAdjustmentType.SelectedValue)
                    adj.AdjustmentType = ddAdjustmentType.Text
                    adj.Refno = Me.txtRefno.Text
                    adj.ProfileID = CInt(dgrow.Cells("ProfileID").Value)
                    ' PaymentID 0 puts the adjustment in the formula's direct-adjustment sum, not
                    ' the payment-linked sum, which requires PaymentID > 0.
                    adj.PaymentID = 0
                    adj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    adj.AdjustmentDate = dteAdjustmentDate.Value.ToShortDateString
                    adj.BatchCreation = txtBatchNumber.Text
                    adj.BatchPosting = ""
                    adj.ApplyDate = dteApplyDate.Value.ToString
                    adj.InvoiceLineItemID = CInt(dgrow.Cells("LineItemID").Value)
                    adj.UnappliedPaymentID = 0

                    'Now add the adjustment
                    adj.InsertAdjustment(SqlConnection1, tx)

                Next

                ' Reached only if every insert succeeded; any failure jumps to the Catch block,
                ' which rolls back all rows.
                tx.Commit()

                MessageBox.Show("Invoices have been written off.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Disabling Save after a commit stops the same rows from being written off a
                ' second time from this form.
                Me.cmdSave.Enabled = False

            Catch ex As Exception

                Dim logError As New IG_Error

                logError.ErrorDate = Date.Now.ToString()
                logError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                logError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                logError.StackTrace = ex.StackTrace
                logError.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    logError.InnerException = ex.InnerException.ToString()
                End If
                logError.FormName = Me.Name
                logError.RecordError()

                ' The failure is logged before the rollback.
                IG_SQLTransaction.RollBackTransaction(tx, ex)

            Finally

                ' Closes the connection after either a commit or a rollback.
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If

            End Try

        Catch ex As Exception

            ' Covers failures outside the inner Try, such as opening the connection or starting
            ' the transaction, and anything thrown by the inner Catch. These are logged but not
            ' shown to the user.
            Dim logError As New IG_Error

            logError.ErrorDate = Date.Now.ToString()
            logError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            logError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            logError.StackTrace = ex.StackTrace
            logError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                logError.InnerException = ex.InnerException.ToString()
            End If
            logError.FormName = Me.Name
            logError.RecordError()

        End Try

    End Sub

    ''' <summary>
    ''' Sends each selected row's profile to the profile form. Rows that share a profile send the
    ''' same ID more than once.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        Dim setprofile As New IG_Profile

        Dim dgrow As Xceed.Grid.DataRow

        For Each dgrow In Me.dgLineItems.DataRows

            If dgrow.IsSelected Then

                setprofile.AddProfileToProfileMainForm(CInt(dgrow.Cells("ProfileID").Value), True, -1)

            End If

        Next

    End Sub

    ''' <summary>
    ''' Removes the selected rows from the dataset only; the database is not touched.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem4.Click

        Dim Removed_Collection As New System.Collections.ArrayList

        Dim dgrow As Xceed.Grid.DataRow

        For Each dgrow In Me.dgLineItems.DataRows

            If dgrow.IsSelected Then
                'Collect the ID values of the selected rows.
                Removed_Collection.Add(CInt(dgrow.Cells("LineItemID").Value))
            End If

        Next

        'Delete the selected rows
        Dim LineItemID As Integer
        For Each LineItemID In Removed_Collection
            ' As in LoadInvoices, Find depends on LineItemID being the primary key, and deleting
            ' after collecting avoids changing the rows during the loop.
            DsInvoiceWriteOff1.Tables(0).Rows.Find(LineItemID).Delete()
        Next

    End Sub

    ''' <summary>
    ''' Selects every row so that a following menu action applies to all of them.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim dgrow As Xceed.Grid.DataRow
        For Each dgrow In dgLineItems.DataRows
            dgrow.IsSelected = True
        Next
    End Sub


End Class
