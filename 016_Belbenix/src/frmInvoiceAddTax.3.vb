' Lets the user set per-pair tax settings for taxable revenue items and writes tax line items to
' the database. Picking an entry in lstTaxableRI refills chklstTaxRI through GetTaxRevenueItems;
' each pair of selected entries maps to rows of the shared table mdt_TaxAndTaxableRevenueItems,
' matched on TaxableItemNum and TaxItemNum. Checking a tax item, selecting it and leaving the
' percentage or flat-amount boxes read or write that row's Checked, TaxPercent and TaxFlatAmount
' columns. InsertTaxLineItem stores one tax line inside its own transaction, and closing the form
' makes open invoice and event forms reload their line items. While mbol_InitialLoad is True, the
' handlers that clear the editors or enable GroupBox2 skip that work.
Imports BelreNo

Partial Public Class frmInvoiceAddTax
    Inherits WC_WindowsForm

#Region "Declarations"
    Public Enum EnumInvoiceAddTaxMode
        NewLineItem
        DataGridInvoices
    End Enum
#End Region

#Region " Methods "
    ''' <summary>
    ''' Builds one tax line item that points at the taxed line through TaxAppliedToLineItemID and
    ''' inserts it in a transaction of its own. The description and taxable flag are copied from the
    ''' RevenueItems row whose ItemNum is intTaxItemNum. On failure the transaction is rolled back
    ''' and the exception is passed on to the caller, and the connection is closed in every case.
    ''' </summary>
    Private Sub InsertTaxLineItem _
        (ByVal amount As Double, _
         ByVal intInvoiceNum As Integer, _
         ByVal intEventSignUpID As Integer, _
         ByVal intLineItemID As Integer, _
         ByVal intTaxItemNum As Integer, _
         ByVal strTaxItemName As String)

        ' SqlConnection1 must be closed on entry, because Open on an already open connection
        ' throws before any transaction exists.
        SqlConnection1.Open()
        Dim mSQLTransaction As SqlClient.SqlTransaction = SqlConnection1.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)
        Dim objLineItem As New IG_InvoiceLineItem
        Dim objData As New IG_Data("")
        Try
            objLineItem.Amount = CType(amount, Decimal)
            objLineItem.BasePrice = 0
            objLineItem.Descr = objData.ExecuteScalarCommand("Select Descr From RevenueItems Where ItemNum = " & intTaxItemNum.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
            objLineItem.FlatFee = 0
            objLineItem.InvoiceNum = intInvoiceNum
            objLineItem.ItemName = strTaxItemName
            objLineItem.ItemNum = intTaxItemNum
            objLineItem.Options = ""
            objLineItem.Quantity = 1
            objLineItem.Taxable = CInt(objData.ExecuteScalarCommand("Select Taxable From RevenueItems Where ItemNum = " & intTaxItemNum.ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            ' Quantity 1 times a unit price equal to amount makes the line total the tax amount
            ' itself; for example, amount 7.5 gives one unit at 7.50.
            objLineItem.UnitPrice = CType(amount, Decimal)
            objLineItem.DateCreated = System.DateTime.Now.ToString
            objLineItem.DateChanged = System.DateTime.Now.ToString
            objLineItem.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            objLineItem.SoldBy = 0
            objLineItem.ApplyDate = System.DateTime.Now.ToString
            objLineItem.ServicePeriod_StartDate = System.DateTime.Now.ToString
            objLineItem.ServicePeriod_EndDate = System.DateTime.Now.ToString
            objLineItem.CommissionAmount = 0
            objLineItem.CommissionPercent = 0
            objLineItem.PledgeID = 0
            objLineItem.EventSignUpID = intEventSignUpID
            objLineItem.TaxAppliedToLineItemID = intLineItemID
            objLineItem.InsertInvoiceLineItem(SqlConnection1, mSQLTransaction, False)
            mSQLTransaction.Commit()
        Catch ex As Exception
            IG_SQLTransaction.RollBackTransaction(mSQLTransaction, ex)
            Throw ex
        Finally
            ' The state check lets this Finally run safely whether or not Open succeeded.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try


    End Sub

#End Region

#Region "Control Events"


    ''' <summary>
    ''' Choosing another taxable item invalidates the tax editors, so the tax list is reloaded and
    ''' GroupBox2 stays disabled until a tax item is selected again, which
    ''' chklstTaxRI_SelectedIndexChanged handles.
    ''' </summary>
    Private Sub lstTaxableRI_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTaxableRI.SelectedIndexChanged
        Try
            If lstTaxableRI.SelectedIndex >= 0 AndAlso mbol_InitialLoad = False Then
                chklstTaxRI.Items.Clear()
                GetTaxRevenueItems()
                txtPercentage.Text = ""
                txtSetAmount.Text = ""
                GroupBox2.Enabled = False
            End If
        Catch ex As Exception
            ' Errors are recorded with the user, database, form and stack trace and then shown,
            ' and are not rethrown, so the form stays open; the other handlers follow the same
            ' pattern.
            Dim oErr As New IG_Error
            oErr.ErrorDate = Date.Now.ToString
            oErr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oErr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oErr.StackTrace = ex.StackTrace
            oErr.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                oErr.InnerException = ex.InnerException.ToString
            End If
            oErr.FormName = Me.Name
            oErr.RecordError()
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so the new state comes from e.NewValue and
    ''' not from the list itself.
    ''' </summary>
    Private Sub chklstTaxRI_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chklstTaxRI.ItemCheck
        Try
            Dim mstr_SelectedCheckboxItemNote As String() = Nothing
            Dim mstr_SelectedItemNote As String() = Nothing
            If chklstTaxRI.SelectedItems.Count > 0 Then
                ' Keys are the trimmed text before the first "|"; for example, a tax entry "12 |
                ' Sales Tax" and a taxable entry "40 | Room Fee" match the row with TaxItemNum 12
                ' and TaxableItemNum 40. If no taxable item is selected, SelectedItem is Nothing
                ' and the call ends up in the Catch below.
                mstr_SelectedCheckboxItemNote = chklstTaxRI.SelectedItem.ToString().Split("|".ToCharArray())
                mstr_SelectedItemNote = lstTaxableRI.SelectedItem.ToString().Split("|".ToCharArray())
                For Each row As DataRow In mdt_TaxAndTaxableRevenueItems.Rows
                    If mstr_SelectedCheckboxItemNote(0).Trim().ToString = row("TaxItemNum").ToString And _
                    mstr_SelectedItemNote(0).Trim().ToString = row("TaxableItemNum").ToString Then
                        ' An Indeterminate new value leaves Checked unchanged.
                        If e.NewValue = CheckState.Checked Then
                            row("Checked") = 1
                        ElseIf e.NewValue = CheckState.Unchecked Then
                            row("Checked") = 0
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Dim oErr As New IG_Error
            oErr.ErrorDate = Date.Now.ToString
            oErr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oErr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oErr.StackTrace = ex.StackTrace
            oErr.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                oErr.InnerException = ex.InnerException.ToString
            End If
            oErr.FormName = Me.Name
            oErr.RecordError()
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' Copies the matching row's percent and flat amount into the text boxes, and outside the
    ''' initial load also enables the editors and picks the radio button that fits the stored
    ''' values.
    ''' </summary>
    Private Sub chklstTaxRI_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chklstTaxRI.SelectedIndexChanged
        Try
            If chklstTaxRI.SelectedIndex >= 0 Then
                Dim mstr_SelectedCheckboxItemNote() As String
                Dim mstr_SelectedItemNote() As String
                mstr_SelectedCheckboxItemNote = chklstTaxRI.SelectedItem.ToString().Split("|".ToCharArray())
                mstr_SelectedItemNote = lstTaxableRI.SelectedItem.ToString().Split("|".ToCharArray())
                For Each row As DataRow In mdt_TaxAndTaxableRevenueItems.Rows
                    If mstr_SelectedCheckboxItemNote(0).Trim().ToString = row("TaxItemNum").ToString And mstr_SelectedItemNote(0).Trim().ToString = row("TaxableItemNum").ToString Then
                        txtPercentage.Text = row("TaxPercent").ToString
                        txtSetAmount.Text = row("TaxFlatAmount").ToString
                        If mbol_InitialLoad = False Then
                            GroupBox2.Enabled = True
                            ' CInt rounds to the nearest integer, halves to even, so a flat amount
                            ' of 0.4 becomes 0 and selects percentage mode, while 0.6 becomes 1
                            ' and selects set-amount mode.
                            If CInt(row("TaxFlatAmount")) = 0 Then
                                rdoPercentage.Checked = True
                            Else
                                rdoSetAmount.Checked = True
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Dim oErr As New IG_Error
            oErr.ErrorDate = Date.Now.ToString
            oErr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oErr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oErr.StackTrace = ex.StackTrace
            oErr.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                oErr.InnerException = ex.InnerException.ToString
            End If
            oErr.FormName = Me.Name
            oErr.RecordError()
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' A numeric entry is written back to TaxFlatAmount of the row for the selected pair. Otherwise
    ''' a warning is shown and the row keeps its old value, and the typed text stays in the box.
    ''' </summary>
    Private Sub txtSetAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSetAmount.Leave
        Try

            If IsNumeric(txtSetAmount.Text) Then
                Dim mstr_SelectedCheckboxItemNote As String() = chklstTaxRI.SelectedItem.ToString().Split("|".ToCharArray())
                Dim mstr_SelectedItemNote As String() = lstTaxableRI.SelectedItem.ToString().Split("|".ToCharArray())
                For Each row As DataRow In mdt_TaxAndTaxableRevenueItems.Rows
                    If mstr_SelectedCheckboxItemNote(0).Trim().ToString = row("TaxItemNum").ToString And mstr_SelectedItemNote(0).Trim().ToString = row("TaxableItemNum").ToString Then
                        ' The text is assigned as a string, and the DataRow converts it to the
                        ' column's type.
                        row("TaxFlatAmount") = txtSetAmount.Text
                    End If
                Next
            Else
                MessageBox.Show("Please enter a numeric value in the flat amount text box.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            Dim oErr As New IG_Error
            oErr.ErrorDate = Date.Now.ToString
            oErr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oErr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oErr.StackTrace = ex.StackTrace
            oErr.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                oErr.InnerException = ex.InnerException.ToString
            End If
            oErr.FormName = Me.Name
            oErr.RecordError()
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Works like txtSetAmount_Leave but stores the value in TaxPercent.
    ''' </summary>
    Private Sub txtPercentage_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPercentage.Leave
        Try
            If IsNumeric(txtPercentage.Text) Then
                Dim mstr_SelectedCheckboxItemNote As String() = chklstTaxRI.SelectedItem.ToString().Split("|".ToCharArray())
                Dim mstr_SelectedItemNote As String() = lstTaxableRI.SelectedItem.ToString().Split("|".ToCharArray())
                For Each row As DataRow In mdt_TaxAndTaxableRevenueItems.Rows
                    If mstr_SelectedCheckboxItemNote(0).Trim().ToString = row("TaxItemNum").ToString And mstr_SelectedItemNote(0).Trim().ToString = row("TaxableItemNum").ToString Then
                        row("TaxPercent") = txtPercentage.Text
                    End If
                Next
            Else
                System.Windows.Forms.MessageBox.Show("Please enter a numeric value in the percentage text box.", "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            Dim oErr As New IG_Error
            oErr.ErrorDate = Date.Now.ToString
            oErr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oErr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oErr.StackTrace = ex.StackTrace
            oErr.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                oErr.InnerException = ex.InnerException.ToString
            End If
            oErr.FormName = Me.Name
            oErr.RecordError()
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' Once the form closes, every open frmInvoicesMain that reports itself as the active form
    ''' reloads its line items, and the frmEventsMain found by name reloads its child records, so
    ''' newly added tax lines appear there. The loop is needed because the lookup by name finds only
    ''' one of possibly several invoice forms.
    ''' </summary>
    Private Sub frmInvoiceAddTax_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        If WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmInvoicesMain") IsNot Nothing Then
            For Each openForm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms
                If openForm.Name = "frmInvoicesMain" Then
                    If CType(openForm, frmInvoicesMain).IsActiveForm Then
                        CType(openForm, frmInvoicesMain).GetInvoiceLineItems()
                    End If
                End If
            Next
        End If
        If WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmEventsMain") IsNot Nothing Then
            CType(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmEventsMain"), frmEventsMain).GetEventChildRecords()
        End If
    End Sub

#End Region

End Class
