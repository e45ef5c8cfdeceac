' Owner-draws the revenue item drop-down, keeps its tooltip in step with the selected text, and
' keeps the inactivate-billings checkbox and the amount controls from being used together. Each
' row shows its ItemName, greyed out while the list is disabled, and the highlighted row pops a
' tooltip that is hidden when the list closes. Checking inactivate disables the editing controls,
' while a positive fixed amount or percent disables the checkbox.
Partial Public Class frmBillingChanges
    Inherits WC_WindowsForm

    Private Sub combobox_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ddRevenueItems.DrawItem
        If ddRevenueItems.Items.Count <= 0 Then Exit Sub
        ' DrawItem can fire with index -1, for example for the edit area with no selection, and
        ' Items(-1) would throw.
        If e.Index < 0 Then Exit Sub
        Try

            ' A Nothing item draws as blank text; a non-WC_RevenueItem item fails the cast, and
            ' the empty Catch skips drawing that row.
            Dim tmpItem1 As String = If(ddRevenueItems.Items(e.Index) Is Nothing, "", CType((ddRevenueItems.Items(e.Index)), WelviNo.WC_RevenueItem).ItemName)

            e.DrawBackground()
            If ddRevenueItems.Enabled Then
                Using br As New SolidBrush(e.ForeColor)
                    e.Graphics.DrawString(tmpItem1, e.Font, br, e.Bounds)
                End Using
            Else
                ' Disabled rows get a ControlLight fill over the background and ControlDark text.
                Using br2 As New SolidBrush(SystemColors.ControlLight)
                    e.Graphics.FillRectangle(br2, e.Bounds)
                End Using
                Using br As New SolidBrush(SystemColors.ControlDark)
                    e.Graphics.DrawString(tmpItem1, e.Font, br, e.Bounds)
                End Using
            End If

            e.DrawFocusRectangle()

            ' The tooltip sits at the row's bottom-right corner and is skipped when it matches the
            ' combobox tooltip already set from the selection.
            If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
                'Show the item's text as a tooltip when it differs from the combobox tooltip
                If ToolTip1.GetToolTip(ddRevenueItems) <> tmpItem1 Then ToolTip1.Show(tmpItem1, ddRevenueItems, e.Bounds.Right, e.Bounds.Bottom)
            End If

        Catch
        End Try
    End Sub

    Private Sub combobox_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddRevenueItems.DropDownClosed
        Dim tmpCombobox As System.Windows.Forms.ComboBox = CType(sender, System.Windows.Forms.ComboBox)

        ' Hides the row tooltip from drawing so it does not stay on screen after the list closes.
        ToolTip1.Hide(tmpCombobox)
    End Sub

    Private Sub combobox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddRevenueItems.SelectedIndexChanged
        Dim tmpCombobox As System.Windows.Forms.ComboBox = CType(sender, System.Windows.Forms.ComboBox)
        Dim tmpToolTip As String = ""
        ' With no selection or blank text, the tooltip is set to an empty string.
        If tmpCombobox.SelectedIndex >= 0 AndAlso Not String.IsNullOrWhiteSpace(tmpCombobox.Text) Then
            tmpToolTip = tmpCombobox.Text
        End If
        ToolTip1.SetToolTip(tmpCombobox, tmpToolTip)
    End Sub

    Private Sub cbInactivateBillings_CheckedChanged(sender As Object, e As EventArgs) Handles cbInactivateBillings.CheckedChanged
        'if this checkbox is unchecked, then enable all controls for changing the billing values
        txtFixedAmount.Enabled = Not cbInactivateBillings.Checked
        txtPercent.Enabled = Not cbInactivateBillings.Checked
        chkARC.Enabled = Not cbInactivateBillings.Checked
        chkRound.Enabled = Not cbInactivateBillings.Checked
        ddRevenueItems.Enabled = Not cbInactivateBillings.Checked
        txtNotes.Enabled = Not cbInactivateBillings.Checked

    End Sub

    Private Sub amoutTextFields_TextChanged(sender As Object, e As EventArgs) Handles txtFixedAmount.TextChanged, txtPercent.TextChanged
        'if any revenue amouts are populated, then disable the inactive check box
        Dim tmpFixedAmount As Double = 0.0
        Dim tmpPercent As Double = 0.0
        ' A failed parse yields 0, so "abc" in both fields leaves the checkbox enabled, and "5" in
        ' either disables it.
        Double.TryParse(txtFixedAmount.Text, tmpFixedAmount)
        Double.TryParse(txtPercent.Text, tmpPercent)

        Dim totalRevenueAmount As Boolean = tmpFixedAmount > 0 OrElse tmpPercent > 0

        cbInactivateBillings.Enabled = Not totalRevenueAmount
    End Sub

End Class
