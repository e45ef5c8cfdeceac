' Handles the payment and adjustment tabs of the invoices form. It saves edited payment rows,
' deletes selected payment headers or adjustments inside one SQL transaction, opens the
' payment-insert form, adjustment wizard and cash-receipt report, and enables or disables menu
' items by posted status. Three small lookups read one name column through the form's shared
' SqlConnection1 and SqlCommand1, opening and closing the connection on every call;
' SavePaymentChanges calls GetPaymentType once per grid row. The delete and save handlers record
' failures through IG_Error before rolling back or showing the message. PostedInvoiceSaveOK
' compares the original and current values of edited line items.
Imports System.Data.SqlClient
Imports BelreNo
Imports SyvaLio
Imports TeltaTia
Imports ElsaRo
Imports BelreNo.WC_XceedGridControlForm
Imports sc = System.Collections.Generic

Partial Public Class frmInvoicesMain
    Inherits WC_WindowsForm

#Region "Private Methods"

    ''' <summary>
    ''' Returns True only when the flag is still set after every modified line-item row has been
    ''' checked. A row sets the flag when its SalesID or ProjectID changed, and clears it when any
    ''' other listed column changed. For one edited row, changing only SalesID gives True, and
    ''' changing SalesID and Quantity gives False.
    ''' </summary>
    Private Function PostedInvoiceSaveOK() As Boolean
        ' Shared across all rows rather than reset per row, so one row's result carries into the
        ' checks on the next modified row.
        Dim EditMade As Boolean = False
        Dim i As Integer = 0
        For i = 0 To DsInvoiceLineItem1.Tables(0).Rows.Count - 1
            ' Only Modified rows hold both an Original and a Current version, so Added, Deleted
            ' and Unchanged rows are skipped and never touch the flag.
            If DsInvoiceLineItem1.Tables(0).Rows(i).RowState = DataRowState.Modified Then 'This row has been changed
                ' After an earlier row has set the flag, later rows skip the SalesID/ProjectID
                ' test and go straight to the clearing checks below.
                If EditMade = False Then
                    'check for SalesID and ProjectID
                    If DsInvoiceLineItem1.Tables(0).Rows(i).Item("SalesID", DataRowVersion.Current).ToString <> DsInvoiceLineItem1.Tables(0).Rows(i).Item("SalesID", DataRowVersion.Original).ToString Then
                        EditMade = True
                    End If
                    ' CInt, CDbl, CDate and CBool on these columns need non-null values; a DBNull
                    ' in either version makes the conversion throw out of this function.
                    If CInt(DsInvoiceLineItem1.Tables(0).Rows(i).Item("ProjectID", DataRowVersion.Current)) <> CInt(DsInvoiceLineItem1.Tables(0).Rows(i).Item("ProjectID", DataRowVersion.Original)) Then
                        EditMade = True
                    End If
                End If
                ' Second phase: any change to one of the remaining columns clears the flag, so
                ' only a SalesID or ProjectID change with nothing else edited keeps it True.
                If EditMade = True Then
                    If CInt(DsInvoiceLineItem1.Tables(0).Rows(i).Item("InvoiceNum", DataRowVersion.Current)) <> CInt(DsInvoiceLineItem1.Tables(0).Rows(i).Item("InvoiceNum", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CInt(DsInvoiceLineItem1.Tables(0).Rows(i).Item("ItemNum", DataRowVersion.Current)) <> CInt(DsInvoiceLineItem1.Tables(0).Rows(i).Item("ItemNum", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CType(DsInvoiceLineItem1.Tables(0).Rows(i).Item("ItemName", DataRowVersion.Current), String) <> CType(DsInvoiceLineItem1.Tables(0).Rows(i).Item("ItemName", DataRowVersion.Original), String) Then
                        EditMade = False
                    End If
                    If CType(DsInvoiceLineItem1.Tables(0).Rows(i).Item("Item", DataRowVersion.Current), String) <> CType(DsInvoiceLineItem1.Tables(0).Rows(i).Item("Item", DataRowVersion.Original), String) Then
                        EditMade = False
                    End If
                    If CDbl(DsInvoiceLineItem1.Tables(0).Rows(i).Item("UnitPrice", DataRowVersion.Current)) <> CDbl(DsInvoiceLineItem1.Tables(0).Rows(i).Item("UnitPrice", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CDbl(DsInvoiceLineItem1.Tables(0).Rows(i).Item("Quantity", DataRowVersion.Current)) <> CDbl(DsInvoiceLineItem1.Tables(0).Rows(i).Item("Quantity", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CDbl(DsInvoiceLineItem1.Tables(0).Rows(i).Item("BasePrice", DataRowVersion.Current)) <> CDbl(DsInvoiceLineItem1.Tables(0).Rows(i).Item("BasePrice", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CDbl(DsInvoiceLineItem1.Tables(0).Rows(i).Item("FlatFee", DataRowVersion.Current)) <> CDbl(DsInvoiceLineItem1.Tables(0).Rows(i).Item("FlatFee", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CType(DsInvoiceLineItem1.Tables(0).Rows(i).Item("Descr", DataRowVersion.Current), String) <> CType(DsInvoiceLineItem1.Tables(0).Rows(i).Item("Descr", DataRowVersion.Original), String) Then
                        EditMade = False
                    End If
                    If CDbl(DsInvoiceLineItem1.Tables(0).Rows(i).Item("Amount", DataRowVersion.Current)) <> CDbl(DsInvoiceLineItem1.Tables(0).Rows(i).Item("Amount", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CBool(DsInvoiceLineItem1.Tables(0).Rows(i).Item("Taxable", DataRowVersion.Current)) <> CBool(DsInvoiceLineItem1.Tables(0).Rows(i).Item("Taxable", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CType(DsInvoiceLineItem1.Tables(0).Rows(i).Item("Options", DataRowVersion.Current), String) <> CType(DsInvoiceLineItem1.Tables(0).Rows(i).Item("Options", DataRowVersion.Original), String) Then
                        EditMade = False
                    End If
                    If CDate(DsInvoiceLineItem1.Tables(0).Rows(i).Item("DateCreated", DataRowVersion.Current)) <> CDate(DsInvoiceLineItem1.Tables(0).Rows(i).Item("DateCreated", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CDate(DsInvoiceLineItem1.Tables(0).Rows(i).Item("DateChanged", DataRowVersion.Current)) <> CDate(DsInvoiceLineItem1.Tables(0).Rows(i).Item("DateChanged", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CType(DsInvoiceLineItem1.Tables(0).Rows(i).Item("ChangedBy", DataRowVersion.Current), String) <> CType(DsInvoiceLineItem1.Tables(0).Rows(i).Item("ChangedBy", DataRowVersion.Original), String) Then
                        EditMade = False
                    End If
                    If CInt(DsInvoiceLineItem1.Tables(0).Rows(i).Item("SoldBy", DataRowVersion.Current)) <> CInt(DsInvoiceLineItem1.Tables(0).Rows(i).Item("SoldBy", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CDate(DsInvoiceLineItem1.Tables(0).Rows(i).Item("ApplyDate", DataRowVersion.Current)) <> CDate(DsInvoiceLineItem1.Tables(0).Rows(i).Item("ApplyDate", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CDate(DsInvoiceLineItem1.Tables(0).Rows(i).Item("ServicePeriod_StartPeriod", DataRowVersion.Current)) <> CDate(DsInvoiceLineItem1.Tables(0).Rows(i).Item("ServicePeriod_StartPeriod", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CDate(DsInvoiceLineItem1.Tables(0).Rows(i).Item("ServicePeriod_EndPeriod", DataRowVersion.Current)) <> CDate(DsInvoiceLineItem1.Tables(0).Rows(i).Item("ServicePeriod_EndPeriod", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CDbl(DsInvoiceLineItem1.Tables(0).Rows(i).Item("CommissionPercent", DataRowVersion.Current)) <> CDbl(DsInvoiceLineItem1.Tables(0).Rows(i).Item("CommissionPercent", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CDbl(DsInvoiceLineItem1.Tables(0).Rows(i).Item("CommissionAmount", DataRowVersion.Current)) <> CDbl(DsInvoiceLineItem1.Tables(0).Rows(i).Item("CommissionAmount", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CInt(DsInvoiceLineItem1.Tables(0).Rows(i).Item("EventSignUpID", DataRowVersion.Current)) <> CInt(DsInvoiceLineItem1.Tables(0).Rows(i).Item("EventSignUpID", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CInt(DsInvoiceLineItem1.Tables(0).Rows(i).Item("BillingID", DataRowVersion.Current)) <> CInt(DsInvoiceLineItem1.Tables(0).Rows(i).Item("BillingID", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CInt(DsInvoiceLineItem1.Tables(0).Rows(i).Item("PledgeID", DataRowVersion.Current)) <> CInt(DsInvoiceLineItem1.Tables(0).Rows(i).Item("PledgeID", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CInt(DsInvoiceLineItem1.Tables(0).Rows(i).Item("eCommerceItemID", DataRowVersion.Current)) <> CInt(DsInvoiceLineItem1.Tables(0).Rows(i).Item("eCommerceItemID", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CBool(DsInvoiceLineItem1.Tables(0).Rows(i).Item("Posted", DataRowVersion.Current)) <> CBool(DsInvoiceLineItem1.Tables(0).Rows(i).Item("Posted", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CDate(DsInvoiceLineItem1.Tables(0).Rows(i).Item("DatePosted", DataRowVersion.Current)) <> CDate(DsInvoiceLineItem1.Tables(0).Rows(i).Item("DatePosted", DataRowVersion.Original)) Then
                        EditMade = False
                    End If
                    If CType(DsInvoiceLineItem1.Tables(0).Rows(i).Item("Batch_Creation", DataRowVersion.Current), String) <> CType(DsInvoiceLineItem1.Tables(0).Rows(i).Item("Batch_Creation", DataRowVersion.Original), String) Then
                        EditMade = False
                    End If
                    If CType(DsInvoiceLineItem1.Tables(0).Rows(i).Item("Batch_Posting", DataRowVersion.Current), String) <> CType(DsInvoiceLineItem1.Tables(0).Rows(i).Item("Batch_Posting", DataRowVersion.Original), String) Then
                        EditMade = False
                    End If
                    If CType(DsInvoiceLineItem1.Tables(0).Rows(i).Item("PostedBy", DataRowVersion.Current), String) <> CType(DsInvoiceLineItem1.Tables(0).Rows(i).Item("PostedBy", DataRowVersion.Original), String) Then
                        EditMade = False
                    End If
                End If
            End If
        Next
        ' With no modified rows the loop never sets the flag and the result is False.
        Return EditMade
    End Function

    ''' <summary>
    ''' Saves edited invoice payments. ShowDialog controls both the confirmation prompt and the
    ''' success message with the reload that follows it; with False the save runs silently and the
    ''' caller must refresh the view.
    ''' </summary>
    Private Sub SavePaymentChanges(ShowDialog As Boolean)
        Try
            Dim response As DialogResult
            If ShowDialog Then
                response = MessageBox.Show("Are you sure you want to save your Invoice Payment Changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                ' Any answer other than Yes leaves without ending edits or saving anything.
                If Not response = System.Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
            End If

            'need to change the payment type they selected to the payment type id
            For Each Row As Xceed.Grid.DataRow In dgPayments.DataRows
                ' Ending each grid row's edit pushes pending cell values into DsInvoicePayments1;
                ' without it HasChanges could miss the edit being typed.
                Row.EndEdit()
            Next

            ' Also commits the binding manager's current edit so the bound dataset row holds the
            ' latest values before the change check.
            Me.BindingContext(DsInvoicePayments1, "InvoicePayments").EndCurrentEdit()

            ' When nothing changed, nothing is written and no message appears, even with
            ' ShowDialog True.
            If DsInvoicePayments1.HasChanges() Then
                For Each Row As Xceed.Grid.DataRow In dgPayments.DataRows
                    Row.BeginEdit()
                    ' The PaymentType text is rebuilt from PaymentTypeID on every grid row, not
                    ' only changed ones, costing one database lookup per row, so a type picked by
                    ' ID is saved with its matching name.
                    Row.Cells("PaymentType").Value = GetPaymentType(CInt(Row.Cells("PaymentTypeID").Value))
                    Row.EndEdit()
                Next

                ' Commits the PaymentType edits just made so GetChanges below includes them.
                Me.BindingContext(DsInvoicePayments1, "InvoicePayments").EndCurrentEdit()

                Dim _IG_InvoicePayment As New IG_InvoicePayment
                ' GetChanges passes only the added, modified or deleted payment rows to the update
                ' call.
                _IG_InvoicePayment.UpdateInvoicePayments(DsInvoicePayments1.Tables("InvoicePayments").GetChanges())

                If ShowDialog Then
                    MessageBox.Show("Invoice Payments Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The reload runs only after a confirmed save; the silent path leaves the
                    ' grids as they are.
                    GetInvoices()
                    GetInvoiceChildRecords()
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns the ItemName of one revenue item by reading a single scalar through the form's
    ''' shared command and connection.
    ''' </summary>
    Private Function GetRevenueItemName(ItemNum As Integer) As String
        Dim ItemName As String
        Dim SQLstring As String

        Try
            ItemName = ""

            ' The SQL is built from an Integer, so only digits and a sign reach the text; for
            ' example ItemNum 15 gives "Select ItemName from RevenueItems Where ItemNum = 15".
            SQLstring = "Select ItemName from RevenueItems Where ItemNum = " & ItemNum.ToString

            SqlCommand1.CommandText = SQLstring
            SqlConnection1.Open()
            ' If no row matches, ExecuteScalar returns Nothing and the ToString call throws, so
            ' the caller gets an exception rather than an empty name.
            ItemName = SqlCommand1.ExecuteScalar.ToString()
            SqlConnection1.Close()

            Return ItemName
        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the connection when an error occurred after Open, so the shared connection is
            ' not left open for the next caller.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Same single-scalar lookup pattern as GetRevenueItemName, here turning a PaymentTypeID into
    ''' its PaymentType text; it is called once per payment row while saving.
    ''' </summary>
    Private Function GetPaymentType(PaymentTypeID As Integer) As String
        Dim PaymentType As String
        Dim SQLstring As String

        Try
            PaymentType = ""

            SQLstring = "Select PaymentType from PaymentTypes Where PaymentTypeID = " & PaymentTypeID.ToString

            SqlCommand1.CommandText = SQLstring
            SqlConnection1.Open()
            PaymentType = SqlCommand1.ExecuteScalar.ToString()
            SqlConnection1.Close()

            Return PaymentType
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Same single-scalar lookup pattern, turning an AdjustmentTypeID into its AdjustmentType text
    ''' from the AdjustmentType table.
    ''' </summary>
    Private Function GetAdjustmentType(AdjustmentTypeID As Integer) As String
        Dim AdjustmentType As String
        Dim SQLstring As String

        Try
            AdjustmentType = ""

            SQLstring = "Select AdjustmentType from AdjustmentType Where AdjustmentTypeID = " & AdjustmentTypeID.ToString

            SqlCommand1.CommandText = SQLstring
            SqlConnection1.Open()
            AdjustmentType = SqlCommand1.ExecuteScalar.ToString()
            SqlConnection1.Close()

            Return AdjustmentType
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function
#End Region

#Region "Payment / Adjustments Tab"

#Region "Event Handlers - Controls"
    ''' <summary>
    ''' Opens the payment-insert form pre-filled with this form's profile and invoice number, set to
    ''' close once its save is done.
    ''' </summary>
    Private Sub MenuItem1_Click_1(sender As Object, e As EventArgs) Handles mnuIPNewPayment.Click
        Try
            Cursor = Cursors.WaitCursor

            Dim _frmPaymentInsert = New frmPaymentInsert
            _frmPaymentInsert.txtProfileID.Text = Me.txtProfileID.Text
            _frmPaymentInsert.MdiParent = Me.MdiParent
            _frmPaymentInsert.CloseAfterSave = True
            ' CInt needs txtInvoiceNum to hold a number; an empty or non-numeric box throws before
            ' the form is shown.
            _frmPaymentInsert.OpenPaymentsForInvoiceNumber = CInt(txtInvoiceNum.Text)
            _frmPaymentInsert.ShowInSelvaTix()

            Cursor = Cursors.Default

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the payment header of every selected payment row in one transaction, then reloads
    ''' the invoice data whether or not the delete succeeded.
    ''' </summary>
    Private Sub MenuItem2_Click_1(sender As Object, e As EventArgs) Handles mnuIPDeletePayment.Click
        Cursor = Cursors.WaitCursor

        Try
            Dim response As DialogResult
            response = MessageBox.Show("Are you sure you want to delete this Payment?  This will delete the entire Payment Header and All Invoice Payment Records associated with it", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Compares the enum's name, so only the Yes button proceeds.
            If response.ToString = "Yes" Then
                SqlConnection1.Open()
                ' One transaction covers all selected rows, so a failure on any header rolls back
                ' the deletes already done for the others.
                Dim SQLTrans As SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
                Dim _ReturnString As String = ""
                Try
                    For i = 0 To dgPayments.DataRows.Count - 1
                        If dgPayments.DataRows(i).IsSelected Then
                            Dim _IG_PaymentHeader = New IG_PaymentHeader
                            _IG_PaymentHeader.PaymentHeaderID = CType(dgPayments.DataRows(i).Cells("PaymentHeaderID").Value, Integer)
                            ' Each call overwrites _ReturnString, so the message shown after
                            ' commit is the one from the last deleted header.
                            _ReturnString = _IG_PaymentHeader.DeletePaymentHeader(SqlConnection1, SQLTrans)
                        End If
                    Next
                    ' With no rows selected, an empty transaction is committed and the message box
                    ' shows an empty string.
                    SQLTrans.Commit()

                    MessageBox.Show(_ReturnString, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    ' Failures are logged with user, database, stack trace and form name before
                    ' the rollback helper receives the exception.
                    Dim _IG_Error As New IG_Error
                    _IG_Error.ErrorDate = DateTime.Now.ToString
                    _IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                    _IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                    _IG_Error.StackTrace = ex.StackTrace
                    _IG_Error.ErrorMessage = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        _IG_Error.InnerException = ex.InnerException.ToString()
                    End If
                    _IG_Error.FormName = Name
                    _IG_Error.RecordError()

                    IG_SQLTransaction.RollBackTransaction(SQLTrans, ex)
                Finally
                    If SqlConnection1.State = ConnectionState.Open Then
                        SqlConnection1.Close()
                    End If
                End Try
                ' Runs after the inner Try, so the invoice list and child records are reloaded
                ' after a commit and after a rollback alike.
                GetInvoices()
                GetInvoiceChildRecords()
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Starts the adjustment wizard from the payments grid, keyed on the invoice number rather than
    ''' on the selected payment row.
    ''' </summary>
    Private Sub MenuItem3_Click_1(sender As Object, e As EventArgs) Handles mnuIPNewPaymentAdjustment.Click
        Try
            For i = 0 To dgPayments.DataRows.Count - 1
                If dgPayments.DataRows(i).IsSelected Then
                    'NOTE: we are basing our logic on the INVOICE NUMBER so we prob should send THAT insted 
                    If txtInvoiceNum.Text.Length > 0 Then
                        ' The wizard is launched once for each selected row, each time with the
                        ' same invoice number; nothing runs when the invoice number box is empty.
                        WC_WindowsFormApplication.GetWPFCommandObject.Adjustments_AdjustmentWizard(Convert.ToInt32(txtInvoiceNum.Text), False, True, True)
                    End If
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Saves payments with confirmation. On failure it logs the error, shows its message and calls
    ''' GetInvoicePayments so the grid is rebuilt.
    ''' </summary>
    Private Sub mnuIPSaveChanges_Click(sender As Object, e As EventArgs) Handles mnuIPSaveChanges.Click
        Try
            SavePaymentChanges(True)
        Catch ex As Exception
            Dim _IG_Error As New IG_Error
            _IG_Error.ErrorDate = DateTime.Now.ToString
            _IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            _IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            _IG_Error.StackTrace = ex.StackTrace
            _IG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                _IG_Error.InnerException = ex.InnerException.ToString()
            End If
            _IG_Error.FormName = Name
            _IG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GetInvoicePayments()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the cash-receipt report filtered to the payment header of the selected row.
    ''' </summary>
    Private Sub mnuIPViewReciept_Click(sender As Object, e As EventArgs) Handles mnuIPViewReciept.Click
        Try
            'need to get the paymentheaderiD
            Dim _PaymentHeaderID As Integer = 0
            ' The last selected row in grid order wins; with none selected the ID stays 0 and the
            ' report is filtered on header 0.
            For Each dRow As Xceed.Grid.DataRow In dgPayments.DataRows
                If dRow.IsSelected Then
                    _PaymentHeaderID = CType(dRow.Cells("PaymentHeaderID").Value, Integer)
                End If
            Next

            'we need to use InvoicePayments.PaymentHeaderID because we have joind two tables and its ambigous
            Dim _ReportPath As String = "/Reports/private_Revenue_CashReceipt.rpt"
            ' The table-qualified field name is needed because the report joins two tables; header
            ' 42 gives "{InvoicePayments.PaymentHeaderID} in [42]".
            Dim _RecordSelectionFormula As String = "{InvoicePayments.PaymentHeaderID} in [" & _PaymentHeaderID.ToString & "]"

            WC_WindowsFormApplication.GetWPFCommandObject.Report_ViewReport(_ReportPath, _RecordSelectionFormula)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Enables Delete and Save Changes only for unposted payments when the context menu opens.
    ''' </summary>
    Private Sub mnuPayments_Popup(sender As Object, e As EventArgs) Handles mnuPayments.Popup
        For Each dRow As Xceed.Grid.DataRow In dgPayments.DataRows
            If dRow.IsSelected = True Then
                ' Each selected row overwrites the previous result, so with several rows selected
                ' the last one decides; with none selected both items keep their earlier state.
                If CType(dRow.Cells("Posted").Value, Boolean) = True Then
                    mnuIPDeletePayment.Enabled = False
                    mnuIPSaveChanges.Enabled = False
                Else
                    mnuIPDeletePayment.Enabled = True
                    mnuIPSaveChanges.Enabled = True
                End If
            End If
        Next
    End Sub
#End Region

#Region "Adjustments"

    ''' <summary>
    ''' Deletes every selected adjustment in one transaction and reloads the adjustments only after
    ''' a successful commit.
    ''' </summary>
    Private Sub MenuItem2_Click_2(sender As Object, e As EventArgs) Handles mnuIADeleteAdjustment.Click
        Cursor = Cursors.WaitCursor

        Dim response As DialogResult
        response = MessageBox.Show("Are you sure you want to delete this Adjustment?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If response.ToString = "Yes" Then
            Dim i As Integer = 0
            ' The connection is opened before the Try, so a failure to open propagates without
            ' being logged here.
            SqlConnection1.Open()
            Dim SQLTrans As SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
            Dim _ReturnString As String = ""
            Try
                For i = 0 To dgAdjustments.DataRows.Count - 1
                    If dgAdjustments.DataRows(i).IsSelected Then
                        Dim _IG_Adjustment As New IG_Adjustment
                        _IG_Adjustment.AdjustmentID = CType(dgAdjustments.DataRows(i).Cells("AdjustmentID").Value, Integer)
                        ' Each call overwrites _ReturnString, so the message reports only the last
                        ' deleted adjustment.
                        _ReturnString = _IG_Adjustment.DeleteAdjustment(SqlConnection1, SQLTrans)
                    End If
                Next
                SQLTrans.Commit()
                ' Reloading here, after Commit, means a rollback leaves the grid showing the rows
                ' that were meant for deletion.
                GetAdjustments()
                MessageBox.Show(_ReturnString, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                Dim _IG_Error As New IG_Error
                _IG_Error.ErrorDate = DateTime.Now.ToString
                _IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                _IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                _IG_Error.StackTrace = ex.StackTrace
                _IG_Error.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    _IG_Error.InnerException = ex.InnerException.ToString()
                End If
                _IG_Error.FormName = Name
                _IG_Error.RecordError()

                ' Rolls back through the shared helper after the error has been recorded, so none
                ' of the selected adjustments is removed.
                IG_SQLTransaction.RollBackTransaction(SQLTrans, ex)
            Finally
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End Try
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves adjustment edits with confirmation; on failure it logs the error, shows its message
    ''' and reloads the adjustments grid.
    ''' </summary>
    Private Sub MenuItem6_Click(sender As Object, e As EventArgs) Handles mnuIASaveChanges.Click
        Try
            SaveAdjustmentChanges(True)
        Catch ex As Exception
            Dim _IG_Error As New IG_Error
            _IG_Error.ErrorDate = DateTime.Now.ToString
            _IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            _IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            _IG_Error.StackTrace = ex.StackTrace
            _IG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                _IG_Error.InnerException = ex.InnerException.ToString()
            End If
            _IG_Error.FormName = Name
            _IG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Reloading after a failed save replaces the grid's unsaved edits with the stored
            ' adjustment rows.
            GetAdjustments()
        End Try
    End Sub


#End Region
#End Region

End Class
