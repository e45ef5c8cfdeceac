' Previews and edits proposed billing changes for the rows of the dgBillingItems grid.
' cmdPreview_Click turns the form's percent, fixed amount, ARC, quantity, anchor and start year
' choices into the "New…" cells of each row, then derives a yearly amount and shades each row by
' whether its amount went up. SubscribeCellsToValueChangingEvent hooks cell_ValueChanging so that
' later hand edits of a row's price or quantity recompute that row's per-cycle and yearly totals.
' The module-level flag mbol_GettingPreviewInitialValues is raised while the preview writes a row.
' The context menu items remove rows from the bound DsBillingSelector1 table or open profiles, and
' cmdExcelExport exports the grid.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Xml.XPath
Imports BelreNo.WC_ApplicationManager

Imports Xceed.Grid.Editors

Partial Public Class frmBillingChanges
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Builds the preview row by row from the original cells, so running it again starts from the
    ''' stored values and does not compound earlier previews.
    ''' </summary>
    Private Sub cmdPreview_Click(sender As Object, e As EventArgs) Handles cmdPreview.Click
        Me.Cursor = Cursors.WaitCursor

        Dim loc_Progress As New IG_ProgressBar
        loc_Progress.ShowProgressBar()

        Try

            Dim boo_UseDefault As Boolean = rdUseDefault.Checked
            Dim boo_OverridePricing As Boolean = rdUnitPrice.Checked
            Dim boo_OverrideBasePricing As Boolean = rdBasePrice.Checked
            Dim boo_OverrideFlatFee As Boolean = rdFlatFee.Checked

            Dim dbl_NewQuantity As Double
            ' TryParse leaves 0 on blank or unreadable text, so a bad quantity counts as "no
            ' quantity change" in the check below.
            Double.TryParse(txtQuantity.Text, dbl_NewQuantity)

            Dim int_NewYear As Integer
            Integer.TryParse(cbStartYear.SelectedValue, int_NewYear)

            ' Stops the preview when no change of any kind was chosen. Index 0 of the anchor and
            ' revenue item lists stands for "no change".
            If CDec(txtPercent.Text) = 0 AndAlso CDec(txtFixedAmount.Text) = 0 AndAlso chkARC.Checked = False AndAlso cbInactivateBillings.Checked = False AndAlso dbl_NewQuantity = 0 AndAlso cbAnchorMonth.SelectedIndex = 0 AndAlso cbAnchorDate.SelectedIndex = 0 AndAlso ddRevenueItems.SelectedIndex = 0 AndAlso int_NewYear = 0 Then
                MessageBox.Show("Please enter an increase or decrease amount, percent, select a new revenue item, or choose to use the ARC method.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' cmdRun is enabled only once a preview has passed the check above.
            cmdRun.Enabled = True

            Dim MyRow As Xceed.Grid.DataRow


            Dim myClassARC As New IG_ARC
            Dim dbl_ARCAmount As Double

            For Each MyRow In dgBillingItems.DataRows
                ' Stays True while this row's values are being written and is cleared just before
                ' EndEdit commits them.
                mbol_GettingPreviewInitialValues = True

                MyRow.BeginEdit()
                ' Percent change applied to the original amount, for example 10 percent on an
                ' AmountPerCycle of 200 gives 200 + 0.01 * 10 * 200 = 220.
                If Not txtPercent.Text = 0 Then
                    MyRow.Cells("NewAmountPerCycle").Value = CDbl(MyRow.Cells("AmountPerCycle").Value) + (0.01 * CDbl(txtPercent.Text) * CDbl(MyRow.Cells("AmountPerCycle").Value))

                    ' IF THE UNIT PRICE EXISTS AND USING DEFAULT, INCREASE THE UNIT PRICE
                    ' IF OVERRIDE BOX IS CHECKED AND NOT USING THE DEFAULT, THEN INCREASE THE UNIT PRICE
                    If (Not Math.Round(CDbl(MyRow.Cells("UnitPrice").Value), 0) = 0 And boo_UseDefault) = True OrElse boo_OverridePricing = True Then
                        MyRow.Cells("NewUnitPrice").Value = CDbl(MyRow.Cells("UnitPrice").Value) + (0.01 * CDbl(txtPercent.Text) * CDbl(MyRow.Cells("UnitPrice").Value))
                        MyRow.Cells("NewBasePrice").Value = 0.0
                        MyRow.Cells("NewFlatFee").Value = 0.0
                        ' OTHERWISE, JUST ASSIGN THE OLD UNIT PRICE AS THE NEW UNIT PRICE
                    Else
                        MyRow.Cells("NewUnitPrice").Value = MyRow.Cells("UnitPrice").Value
                    End If

                    'IF BASE PRICE EXISTS AND USING DEFAULT, INCREASE THE BASE PRICE
                    'IF OVERRIDE BOX IS CHECKED AND NOT USING DEFAULT, THEN INCREASE THE BASE PRICE
                    If (Not Math.Round(CDbl(MyRow.Cells("BasePrice").Value), 0) = 0 And boo_UseDefault) = True OrElse boo_OverrideBasePricing = True Then
                        MyRow.Cells("NewBasePrice").Value = CDbl(MyRow.Cells("BasePrice").Value) + (0.01 * CDbl(txtPercent.Text) * CDbl(MyRow.Cells("BasePrice").Value))
                        MyRow.Cells("NewUnitPrice").Value = MyRow.Cells("UnitPrice").Value
                        MyRow.Cells("NewFlatFee").Value = MyRow.Cells("FlatFee").Value
                        'IF THE LINE ITEM WAS NOT BASE PRICE BASED, THEN SHOW PREVIOUS BASE PRICE
                    Else
                        MyRow.Cells("NewBasePrice").Value = MyRow.Cells("BasePrice").Value
                    End If

                    'IF THE FLAT FEE EXISTS AND USING DEFAULT, INCREASE THE FLAT FEE
                    'IF OVERRIDE BOX IS CHECKED AND NOT USING DEFAULT, THEN INCREASE THE FLAT FEE
                    If (Not Math.Round(CDbl(MyRow.Cells("FlatFee").Value), 0) = 0 And boo_UseDefault) = True OrElse boo_OverrideFlatFee = True Then
                        MyRow.Cells("NewFlatFee").Value = CDbl(MyRow.Cells("FlatFee").Value) + (0.01 * CDbl(txtPercent.Text) * CDbl(MyRow.Cells("FlatFee").Value))
                        MyRow.Cells("NewBasePrice").Value = 0.0
                        MyRow.Cells("NewUnitPrice").Value = 0.0
                    Else
                        MyRow.Cells("NewFlatFee").Value = MyRow.Cells("FlatFee").Value
                    End If

                End If
                ' If both a percent and a fixed amount are entered, this block recomputes
                ' NewAmountPerCycle from the original amount, so the fixed amount replaces the
                ' percent result for the total instead of adding to it.
                If Not txtFixedAmount.Text = 0 Then
                    MyRow.Cells("NewAmountPerCycle").Value = CDbl(MyRow.Cells("AmountPerCycle").Value) + CDbl(txtFixedAmount.Text)

                    'IF THE UNIT PRICE EXISTS AND USING DEFAULT, OR IF OVERRIDE BOX IS CHECKED, INCREASE THE UNIT PRICE
                    If (Not Math.Round(CDbl(MyRow.Cells("UnitPrice").Value), 0) = 0 And boo_UseDefault = True) OrElse boo_OverridePricing = True Then
                        MyRow.Cells("NewUnitPrice").Value = CDbl(MyRow.Cells("UnitPrice").Value) + CDbl(txtFixedAmount.Text)
                    Else
                        MyRow.Cells("NewUnitPrice").Value = MyRow.Cells("UnitPrice").Value
                        MyRow.Cells("NewBasePrice").Value = 0.0
                        MyRow.Cells("NewFlatFee").Value = 0.0
                    End If

                    'IF THE BASE PRICE EXISTS AND USING DEFAULT, OR IF OVERRIDE BOX IS CHECKED, INCREASE THE BASE PRICE
                    If (Not Math.Round(CDbl(MyRow.Cells("BasePrice").Value), 0) = 0 AndAlso Math.Round(CDbl(MyRow.Cells("UnitPrice").Value), 0) = 0 AndAlso boo_UseDefault = True) OrElse boo_OverrideBasePricing = True Then
                        MyRow.Cells("NewBasePrice").Value = CDbl(MyRow.Cells("BasePrice").Value) + CDbl(txtFixedAmount.Text)
                        MyRow.Cells("NewUnitPrice").Value = MyRow.Cells("UnitPrice").Value
                        MyRow.Cells("NewFlatFee").Value = MyRow.Cells("FlatFee").Value
                    Else
                        MyRow.Cells("NewBasePrice").Value = MyRow.Cells("BasePrice").Value
                    End If

                    'IF THE FLAT FEE EXISTS AND USING DEFAULT, OR IF OVERRIDE BOX IS CHECKED, INCREASE THE FLAT FEE
                    If (Not Math.Round(CDbl(MyRow.Cells("FlatFee").Value), 0) = 0 AndAlso Math.Round(CDbl(MyRow.Cells("BasePrice").Value), 0) = 0 AndAlso Math.Round(CDbl(MyRow.Cells("UnitPrice").Value), 0) = 0 AndAlso boo_UseDefault = True) OrElse boo_OverrideFlatFee = True Then
                        MyRow.Cells("NewFlatFee").Value = CDbl(MyRow.Cells("FlatFee").Value) + CDbl(txtFixedAmount.Text)
                        MyRow.Cells("NewBasePrice").Value = 0.0
                        MyRow.Cells("NewUnitPrice").Value = 0.0
                    Else
                        MyRow.Cells("NewFlatFee").Value = MyRow.Cells("FlatFee").Value
                    End If
                End If

                ' A non-blank quantity is added to the existing quantity rather than replacing it,
                ' so entering -1 on a quantity of 3 gives 2.
                If Not String.IsNullOrWhiteSpace(txtQuantity.Text) Then
                    MyRow.Cells("NewQuantity").Value = CDbl(MyRow.Cells("Quantity").Value) + dbl_NewQuantity
                Else
                    MyRow.Cells("NewQuantity").Value = MyRow.Cells("Quantity").Value
                End If

                ' The selected index itself is stored as the new anchor day, which is why index 0
                ' is kept for "leave unchanged". The anchor month below works the same way.
                If cbAnchorDate.SelectedIndex > 0 Then
                    MyRow.Cells("NewAnchorDay").Value = cbAnchorDate.SelectedIndex
                Else
                    MyRow.Cells("NewAnchorDay").Value = MyRow.Cells("AnchorDay").Value
                End If

                If cbAnchorMonth.SelectedIndex > 0 Then
                    MyRow.Cells("NewAnchorMonth").Value = cbAnchorMonth.SelectedIndex
                Else
                    MyRow.Cells("NewAnchorMonth").Value = MyRow.Cells("AnchorMonth").Value
                End If


                ' A start year that could not be parsed stays 0, and the row keeps its
                ' StartingYear.
                If int_NewYear > 0 Then
                    MyRow.Cells("NewStartYear").Value = int_NewYear
                Else
                    MyRow.Cells("NewStartYear").Value = MyRow.Cells("StartingYear").Value
                End If

                ' ARC pricing replaces the percent and fixed results for this row with the amount
                ' returned for its ProfileID and ItemNum. chkARC_CheckedChanged zeroes and locks
                ' those two boxes, so normally only one of the two methods is active.
                If chkARC.Checked = True Then
                    dbl_ARCAmount = myClassARC.GetARCAmount(MyRow.Cells("ProfileID").Value, MyRow.Cells("ItemNum").Value)

                    ' Under the default option the ARC amount goes to the unit price only when the
                    ' row already has a unit price and the ARC amount is nonzero. The override
                    ' option applies it regardless.
                    If Not Math.Round(CDbl(MyRow.Cells("UnitPrice").Value), 0) = 0 AndAlso Not dbl_ARCAmount = 0 And boo_UseDefault Then
                        MyRow.Cells("NewUnitPrice").Value = dbl_ARCAmount
                    ElseIf boo_OverridePricing = True Then
                        MyRow.Cells("NewUnitPrice").Value = dbl_ARCAmount
                    Else
                        MyRow.Cells("NewUnitPrice").Value = 0.0
                        MyRow.Cells("NewBasePrice").Value = 0.0
                        MyRow.Cells("NewUnitPrice").Value = 0.0
                    End If

                    ' Same unit, base, flat precedence as the fixed amount block: the base price
                    ' takes the ARC amount only when the unit price rounds to zero.
                    If (Not Math.Round(CDbl(MyRow.Cells("BasePrice").Value), 0) = 0 AndAlso Math.Round(CDbl(MyRow.Cells("UnitPrice").Value), 0) = 0 AndAlso boo_UseDefault = True) OrElse boo_OverrideBasePricing = True Then
                        MyRow.Cells("NewBasePrice").Value = dbl_ARCAmount
                        MyRow.Cells("NewFlatFee").Value = 0.0
                        MyRow.Cells("NewUnitPrice").Value = 0.0
                    Else
                        MyRow.Cells("NewBasePrice").Value = 0.0
                    End If

                    If (Not Math.Round(CDbl(MyRow.Cells("FlatFee").Value), 0) = 0 AndAlso Math.Round(CDbl(MyRow.Cells("BasePrice").Value), 0) = 0 AndAlso Math.Round(CDbl(MyRow.Cells("UnitPrice").Value), 0) = 0 AndAlso boo_UseDefault = True) OrElse boo_OverrideFlatFee = True Then
                        MyRow.Cells("NewFlatFee").Value = dbl_ARCAmount
                        MyRow.Cells("NewBasePrice").Value = 0.0
                        MyRow.Cells("NewUnitPrice").Value = 0.0
                    Else
                        MyRow.Cells("NewFlatFee").Value = 0.0
                    End If

                    ' The ARC amount is treated as a per-unit price against the original Quantity,
                    ' for example 12 * 3 = 36.
                    MyRow.Cells("NewAmountPerCycle").Value = dbl_ARCAmount * CDbl(MyRow.Cells("Quantity").Value)
                End If

                ' Math.Round with no mode rounds halves to even, so 2.5 becomes 2 and 3.5 becomes
                ' 4.
                If chkRound.Checked = True Then
                    MyRow.Cells("NewAmountPerCycle").Value = Math.Round(CDbl(MyRow.Cells("NewAmountPerCycle").Value), 0)
                    MyRow.Cells("NewUnitPrice").Value = Math.Round(CDbl(MyRow.Cells("NewUnitPrice").Value), 0)
                    MyRow.Cells("NewBasePrice").Value = Math.Round(CDbl(MyRow.Cells("NewBasePrice").Value), 0)
                    MyRow.Cells("NewFlatFee").Value = Math.Round(CDbl(MyRow.Cells("NewFlatFee").Value), 0)
                End If

                ' Converts the per-cycle amount to a year, for example 55 every 3 months gives
                ' 220. A cycle text not listed here leaves NewYearlyAmount as it was.
                Select Case MyRow.Cells("BillingCycle").Value.ToString.ToUpper
                    Case "EVERY 12 MONTHS"
                        MyRow.Cells("NewYearlyAmount").Value = CDbl(MyRow.Cells("NewAmountPerCycle").Value)
                    Case "EVERY 6 MONTHS"
                        MyRow.Cells("NewYearlyAmount").Value = CDbl(MyRow.Cells("NewAmountPerCycle").Value) * 2
                    Case "EVERY 3 MONTHS"
                        MyRow.Cells("NewYearlyAmount").Value = CDbl(MyRow.Cells("NewAmountPerCycle").Value) * 4
                    Case "EVERY MONTH"
                        MyRow.Cells("NewYearlyAmount").Value = CDbl(MyRow.Cells("NewAmountPerCycle").Value) * 12
                End Select

                mbol_GettingPreviewInitialValues = False
                MyRow.EndEdit()

                ' Rows whose new amount is lower or unchanged are shaded with the Info colour, and
                ' all others are reset to the normal window colour. This way a second preview
                ' clears earlier shading.
                If CDbl(MyRow.Cells("NewAmountPerCycle").Value) <= CDbl(MyRow.Cells("AmountPerCycle").Value) Then
                    MyRow.BeginEdit()
                    MyRow.BackColor = SystemColors.Info
                    MyRow.EndEdit()
                Else
                    MyRow.BeginEdit()
                    MyRow.BackColor = SystemColors.Window
                    MyRow.EndEdit()
                End If
            Next
        Catch ex As Exception
            ' Records the failure with the user, database, form name and stack trace before
            ' showing the innermost exception. The loop is not resumed, so rows after the failing
            ' one keep their earlier values.
            Dim loc_Error As New IG_Error

            loc_Error.ErrorDate = DateTime.Now.ToString
            loc_Error.UserName = ApplicationInstance.WC_Username
            loc_Error.DBName = ApplicationInstance.InitialCatalog
            loc_Error.StackTrace = ex.StackTrace
            loc_Error.ErrorMessage = ex.Message

            If ex.InnerException IsNot Nothing Then
                loc_Error.InnerException = ex.InnerException.ToString()
            End If

            loc_Error.FormName = Name
            loc_Error.RecordError()
            MessageBox.Show(ex.GetBaseException().ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Reached after the loop finishes or after an error has been recorded.
        loc_Progress.CloseProgressBar()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SubscribeCellsToValueChangingEvent()
        Dim cell As Xceed.Grid.Cell
        ' The handler is attached to the cells of the data row template, from which the grid
        ' builds its data rows. The output cells NewAmountPerCycle and NewYearlyAmount are
        ' deliberately not subscribed, so the recalculation below does not fire itself again.
        For Each cell In CType(dgBillingItems.DataRowTemplate, Xceed.Grid.CellRow).Cells
            Select Case cell.FieldName.ToString()
                Case "NewUnitPrice", "NewBasePrice", "NewFlatFee", "NewQuantity"
                    AddHandler cell.ValueChanging, New Xceed.Grid.ValueChangingEventHandler(AddressOf cell_ValueChanging)
            End Select
        Next cell
    End Sub

    ''' <summary>
    ''' Recomputes a row's totals while one of its price or quantity cells is being edited.
    ''' </summary>
    Private Sub cell_ValueChanging(ByVal sender As Object, ByVal e As Xceed.Grid.ValueChangingEventArgs)
        Try
            Dim dbl_UnitPrice As Double = CDbl(CType(sender, Xceed.Grid.Cell).ParentRow.Cells("NewUnitPrice").Value)
            Dim db_Quantity As Double = CDbl(CType(sender, Xceed.Grid.Cell).ParentRow.Cells("NewQuantity").Value)
            Dim dbl_BasePrice As Double = CDbl(CType(sender, Xceed.Grid.Cell).ParentRow.Cells("NewBasePrice").Value)
            Dim dbl_FlatFee As Double = CDbl(CType(sender, Xceed.Grid.Cell).ParentRow.Cells("NewFlatFee").Value)

            Dim dbl_AmountPerCycle As Double = 0
            Dim dbl_AmountPerYear As Double = 0

            ' During ValueChanging the edited cell still holds its old value, so the incoming
            ' e.NewValue replaces that one input before the totals are computed.
            Select Case CType(sender, Xceed.Grid.Cell).FieldName.ToString()
                Case "NewUnitPrice"
                    dbl_UnitPrice = CDbl(e.NewValue)
                Case "NewBasePrice"
                    dbl_BasePrice = CDbl(e.NewValue)
                Case "NewFlatFee"
                    dbl_FlatFee = CDbl(e.NewValue)
                Case "NewQuantity"
                    db_Quantity = CDbl(e.NewValue)
            End Select

            ' For example, unit price 10 * quantity 3 + base 20 + flat 0 gives 50 per cycle, which
            ' on a monthly cycle is 600 per year.
            dbl_AmountPerCycle = (dbl_UnitPrice * db_Quantity) + dbl_BasePrice + dbl_FlatFee

            Select Case CType(sender, Xceed.Grid.Cell).ParentRow.Cells("BillingCycle").Value.ToString.ToUpper
                Case "EVERY 12 MONTHS"
                    dbl_AmountPerYear = dbl_AmountPerCycle
                Case "EVERY 6 MONTHS"
                    dbl_AmountPerYear = dbl_AmountPerCycle * 2
                Case "EVERY 3 MONTHS"
                    dbl_AmountPerYear = dbl_AmountPerCycle * 4
                Case "EVERY MONTH"
                    dbl_AmountPerYear = dbl_AmountPerCycle * 12
            End Select

            ' Both totals are written inside one edit of the parent row, so they are committed
            ' together.
            CType(sender, Xceed.Grid.Cell).ParentRow.BeginEdit()

            CType(sender, Xceed.Grid.Cell).ParentRow.Cells("NewAmountPerCycle").Value = dbl_AmountPerCycle
            CType(sender, Xceed.Grid.Cell).ParentRow.Cells("NewYearlyAmount").Value = dbl_AmountPerYear
            CType(sender, Xceed.Grid.Cell).ParentRow.EndEdit()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub cmdExcelExport_Click(sender As Object, e As EventArgs) Handles cmdExcelExport.Click
        Dim loc_Excel As New IG_ExcelExport

        ' Passes the grid as displayed, so the export includes the preview's "New…" columns and
        ' any rows already removed through the menu are left out.
        loc_Excel.CreateExcelFileFromXceedGrid(dgBillingItems)

        loc_Excel = Nothing
    End Sub

    ''' <summary>
    ''' Both branches reset the percent and fixed amount to zero, so switching methods never carries
    ''' an old amount into the next preview. Checking the box also makes those boxes read-only.
    ''' </summary>
    Private Sub chkARC_CheckedChanged(sender As Object, e As EventArgs) Handles chkARC.CheckedChanged
        If chkARC.Checked = True Then
            txtFixedAmount.ReadOnly = True
            txtPercent.ReadOnly = True
            txtFixedAmount.Text = "0.00"
            txtPercent.Text = "0"
        Else
            txtFixedAmount.ReadOnly = False
            txtPercent.ReadOnly = False
            txtFixedAmount.Text = "0.00"
            txtPercent.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected rows. Their BillingID values are gathered first and deleted afterwards,
    ''' because deleting rows from the bound table while looping over the grid's rows would change
    ''' the collection being enumerated.
    ''' </summary>
    Private Sub MenuItem1_Click(sender As Object, e As EventArgs) Handles MenuItem1.Click
        'IF SELECTED
        Dim dr As Xceed.Grid.DataRow

        'Get all selected rows
        Dim MyArrayList As New ArrayList
        For Each dr In dgBillingItems.DataRows

            If dr.IsSelected = True Then

                MyArrayList.Add(CType(dr.Cells("BillingID").Value, Integer))

            End If
        Next

        For Each m_int As Integer In MyArrayList
            ' Rows.Find searches on the table's primary key, so the BillingID values taken from
            ' the grid must match that key.
            DsBillingSelector1.Tables(0).Rows.Find(m_int).Delete()
        Next m_int
    End Sub

    Private Sub MenuItem2_Click(sender As Object, e As EventArgs) Handles MenuItem2.Click
        'IF NOT CHANGED
        Dim dr As Xceed.Grid.DataRow

        'Get all rows whose amount is unchanged
        Dim MyArrayList As New ArrayList
        For Each dr In dgBillingItems.DataRows

            ' Comparing after rounding to two decimals treats small floating-point differences as
            ' unchanged. For example, 100.004 and 100.0 both round to 100.00, so that row is
            ' removed.
            If Math.Round(CDbl(dr.Cells("AmountPerCycle").Value), 2) = Math.Round(CDbl(dr.Cells("NewAmountPerCycle").Value), 2) Then

                MyArrayList.Add(CType(dr.Cells("BillingID").Value, Integer))

            End If
        Next

        For Each m_int As Integer In MyArrayList
            DsBillingSelector1.Tables(0).Rows.Find(m_int).Delete()
        Next m_int
    End Sub

    ''' <summary>
    ''' Opens the profile of each selected row through IG_Profile, one call per selected row.
    ''' </summary>
    Private Sub MenuItem4_Click(sender As Object, e As EventArgs) Handles MenuItem4.Click

        Me.Cursor = Cursors.WaitCursor

        'IF SELECTED
        Dim dr As Xceed.Grid.DataRow

        Dim loc_Profile As New IG_Profile

        'Get all selected rows
        For Each dr In dgBillingItems.DataRows

            If dr.IsSelected = True Then
                loc_Profile.AddProfileToProfileMainForm(CInt(dr.Cells("ProfileID").Value), True, -1)
            End If
        Next

        loc_Profile = Nothing

        Me.Cursor = Cursors.Default

    End Sub

End Class
