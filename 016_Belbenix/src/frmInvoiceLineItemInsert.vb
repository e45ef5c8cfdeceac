' Lets the user pick a revenue item, quantity, unit price and dates, shows the resulting amount,
' and on save builds one line item from them. On load, one query fills mtbl_RevenueItems, and that
' list supplies the description, price and taxable flag. InvoiceLineItemEditMode chooses where the
' line goes; it targets an existing invoice unless set otherwise. PledgeID is copied onto the line
' in both modes. The form closes with DialogResult.OK only after the line has been handed over or
' committed, and any failure shows the error and leaves the form open.
Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' Adds one line item to an invoice. For an invoice not yet saved (InsertFromNewInvoiceMode) the line
''' goes to the active frmInvoicesMain's InvoiceLineItems, which saves it with the invoice; for a saved
''' invoice it is inserted at once and the invoice totals are recalculated.
''' </summary>
Public Class frmInvoiceLineItemInsert
    Inherits WC_WindowsForm

    Public Enum EnumInvoiceLineItemEditMode
        InsertFromNewInvoiceMode
        InsertToExistingInvoiceMode
    End Enum

    ''' <summary>
    ''' The default inserts into a saved invoice, and that path needs txtInvoiceNum to hold a
    ''' number.
    ''' </summary>
    Public Property InvoiceLineItemEditMode As EnumInvoiceLineItemEditMode = EnumInvoiceLineItemEditMode.InsertToExistingInvoiceMode
    ''' <summary>The name of the form that opened this one.</summary>
    Public Property CallingFormName As String = ""
    Public Property PledgeID As Integer = 0

    Private mtbl_RevenueItems As New DataTable

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim fs As New FormSetUp
            fs.ApplyDefaults(Me)
            txtInvoiceNum.ReadOnly = True
            txtAmount.ReadOnly = True
            numQuantity.Value = 1
            ' If the query fails, the error is shown below and the drop-down is left unbound and
            ' empty.
            Using da As New SqlDataAdapter("SELECT ItemNum, ItemName, Descr, UnitPrice, Taxable FROM RevenueItems ORDER BY ItemName", WC_ApplicationManager.ApplicationInstance.ConnectionString)
                da.Fill(mtbl_RevenueItems)
            End Using
            ddRevenueItem.DisplayMember = "ItemName"
            ddRevenueItem.ValueMember = "ItemNum"
            ' DataSource is set last so the binding already uses ItemName for display and ItemNum
            ' as the value.
            ddRevenueItem.DataSource = mtbl_RevenueItems
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ddRevenueItem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddRevenueItem.SelectedIndexChanged
        Dim drv As DataRowView = TryCast(ddRevenueItem.SelectedItem, DataRowView)
        ' No row is selected when the list is empty or unbound.
        If drv Is Nothing Then Exit Sub
        txtDescr.Text = drv("Descr").ToString
        ' A null unit price leaves whatever price was already in the box.
        If Not IsDBNull(drv("UnitPrice")) Then numUnitPrice.Value = CDec(drv("UnitPrice"))
    End Sub

    Private Sub Amount_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles numQuantity.ValueChanged, numUnitPrice.ValueChanged
        ' The amount is recalculated when either spin box changes; for example, 3 × 12.5 shows
        ' 37.50.
        txtAmount.Text = Format(numQuantity.Value * numUnitPrice.Value, "0.00")
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim drv As DataRowView = TryCast(ddRevenueItem.SelectedItem, DataRowView)
        If drv Is Nothing Then
            MessageBox.Show("Please select a revenue item.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim iTaxable As Integer = 0
        ' Only "1" or "true" in any letter case counts as taxable: a true bit value gives "True"
        ' and so 1, while "0", "False" or a null give 0.
        If Not IsDBNull(drv("Taxable")) AndAlso (drv("Taxable").ToString = "1" OrElse drv("Taxable").ToString.ToLower = "true") Then iTaxable = 1
        Try
            If InvoiceLineItemEditMode = EnumInvoiceLineItemEditMode.InsertFromNewInvoiceMode Then
                ' The typed table only supplies the column schema for the new row; the row is
                ' handed to the invoice form rather than saved here.
                Dim tbl As New dsInvoiceLineItem.InvoiceLineItemDataTable
                Dim row As DataRow = tbl.NewRow
                ' SetValue skips any name the table lacks and converts each value to its column's
                ' type, so both Item and ItemName can be offered.
                SetValue(row, "ItemNum", CInt(drv("ItemNum")))
                SetValue(row, "ItemName", drv("ItemName").ToString)
                SetValue(row, "Item", drv("ItemName").ToString)
                SetValue(row, "Descr", txtDescr.Text)
                SetValue(row, "Quantity", numQuantity.Value)
                SetValue(row, "UnitPrice", numUnitPrice.Value)
                SetValue(row, "BasePrice", 0)
                SetValue(row, "FlatFee", 0)
                SetValue(row, "Amount", numQuantity.Value * numUnitPrice.Value)
                SetValue(row, "Taxable", iTaxable)
                SetValue(row, "ApplyDate", dteApplyDate.Value.Date)
                SetValue(row, "ServicePeriod_StartPeriod", dteServicePeriodStart.Value.Date)
                SetValue(row, "ServicePeriod_EndPeriod", dteServicePeriodEnd.Value.Date)
                SetValue(row, "DateCreated", Date.Now)
                SetValue(row, "DateChanged", Date.Now)
                SetValue(row, "ChangedBy", WC_ApplicationManager.ApplicationInstance.WC_Username)
                SetValue(row, "PledgeID", PledgeID)
                tbl.Rows.Add(row)
                ' Every open frmInvoicesMain that reports itself active receives the row; if none
                ' qualifies, no form receives it.
                For Each frm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
                    If frm.Name = "frmInvoicesMain" AndAlso CType(frm, frmInvoicesMain).IsActiveForm Then
                        CType(frm, frmInvoicesMain).AddLineItemRows(tbl)
                    End If
                Next
            Else
                Dim objLineItem As New IG_InvoiceLineItem
                ' CInt throws on an empty or non-numeric invoice number, and the outer Catch
                ' reports that while the form stays open.
                objLineItem.InvoiceNum = CInt(txtInvoiceNum.Text)
                objLineItem.ItemNum = CInt(drv("ItemNum"))
                objLineItem.ItemName = drv("ItemName").ToString
                objLineItem.Descr = txtDescr.Text
                objLineItem.Quantity = numQuantity.Value
                objLineItem.UnitPrice = numUnitPrice.Value
                objLineItem.Amount = numQuantity.Value * numUnitPrice.Value
                objLineItem.Taxable = iTaxable
                ' In this branch the dates and time stamps are passed as strings formatted by the
                ' current culture, unlike the Date values in the new-invoice branch.
                objLineItem.ApplyDate = dteApplyDate.Value.ToShortDateString
                objLineItem.ServicePeriod_StartDate = dteServicePeriodStart.Value.ToShortDateString
                objLineItem.ServicePeriod_EndDate = dteServicePeriodEnd.Value.ToShortDateString
                objLineItem.DateCreated = Date.Now.ToString
                objLineItem.DateChanged = Date.Now.ToString
                objLineItem.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                objLineItem.PledgeID = PledgeID
                Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                    cn.Open()
                    ' The insert runs in its own transaction: any exception rolls it back and is
                    ' rethrown to the outer Catch, so nothing is committed and the form stays
                    ' open.
                    Dim tran As SqlTransaction = cn.BeginTransaction
                    Try
                        objLineItem.InsertInvoiceLineItem(cn, tran, True)
                        tran.Commit()
                    Catch
                        tran.Rollback()
                        Throw
                    End Try
                End Using
            End If
            ' This is reached only after the hand-off or commit succeeded.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Shared Sub SetValue(ByVal row As DataRow, ByVal ColumnName As String, ByVal Value As Object)
        If Not row.Table.Columns.Contains(ColumnName) Then Exit Sub
        ' Convert.ChangeType adapts the value to the column's type, for example turning the
        ' Integer 0 into a Decimal 0 for a Decimal column; a value that cannot be converted throws
        ' to the caller's Catch.
        row(ColumnName) = Convert.ChangeType(Value, row.Table.Columns(ColumnName).DataType)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
