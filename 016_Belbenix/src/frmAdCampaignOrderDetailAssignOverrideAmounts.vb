' The caller sets the row, and the load event shows its detail ID, description and current
' overrides. Save checks that both boxes hold numbers and writes them through
' IG_AdCampaignOrder.UpdateOrderDetailsOverridesAmounts, keyed by OrderDetailID. The form does not
' write the amounts into the row itself. A DialogResult of OK tells the caller that the database
' changed.
Imports BelreNo

''' <summary>
''' Sets the amounts invoiced and paid that an ad campaign order detail shows in place of those
''' summed from its invoice line item (AdCampaignOrderDetails.Override_AmountInvoiced/_AmountPaid;
''' 0 means no override). AdCampaignOrderDataRow must be set before the form is shown.
''' </summary>
Public Class frmAdCampaignOrderDetailAssignOverrideAmounts

    ''' <summary>
    ''' Stays Nothing until the caller sets AdCampaignOrderDataRow.
    ''' </summary>
    Private mobj_AdCampaignOrderDataRow As dsCampaignOrders.AdCampaignOrderRow = Nothing

    Public Property AdCampaignOrderDataRow() As dsCampaignOrders.AdCampaignOrderRow
        Get
            Return mobj_AdCampaignOrderDataRow
        End Get
        Set(ByVal value As dsCampaignOrders.AdCampaignOrderRow)
            mobj_AdCampaignOrderDataRow = value
        End Set
    End Property

    Private Sub frmAdCampaignOrderDetailAssignOverrideAmounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without a row there is no detail ID to update, so the form closes at once.
        If mobj_AdCampaignOrderDataRow Is Nothing Then
            MessageBox.Show("An AdCampaignOrderDataRow must Be Set.")
            Me.Close()
            Exit Sub
        End If
        lblDetail.Text = mobj_AdCampaignOrderDataRow.OrderDetailID.ToString & " - " & mobj_AdCampaignOrderDataRow.Descr
        txtAmountInvoiced.Text = GetRowAmount("Override_AmountInvoiced")
        txtAmountPaid.Text = GetRowAmount("Override_AmountPaid")
    End Sub

    Private Function GetRowAmount(ByVal ColumnName As String) As String
        Dim row As DataRow = mobj_AdCampaignOrderDataRow
        ' An absent column or a null value reads as "0.00". A stored 12.5 shows as "12.50".
        If row.Table.Columns.Contains(ColumnName) AndAlso Not row.IsNull(ColumnName) Then
            Return CDbl(row(ColumnName)).ToString("0.00")
        End If
        Return "0.00"
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Blank or non-numeric text, such as "" or "abc", stops the save.
        If Not IsNumeric(txtAmountInvoiced.Text) Or Not IsNumeric(txtAmountPaid.Text) Then
            MessageBox.Show("Both amounts must be numbers (0 for no override).", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objOrder As New IG_AdCampaignOrder
            ' The texts were checked by IsNumeric above, so CDbl converts them. Entering 0 clears
            ' an override.
            objOrder.UpdateOrderDetailsOverridesAmounts(mobj_AdCampaignOrderDataRow.OrderDetailID, CDbl(txtAmountInvoiced.Text), CDbl(txtAmountPaid.Text))
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' Records the failure with IG_Error, and the form stays open with the entered amounts.
            Dim lobj_Error As New IG_Error
            lobj_Error.ErrorDate = DateTime.Now.ToString
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()
            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Restores the cursor on both the success and the failure path.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
