' Builds search criteria and profile ID lists for a profile browser built on Xceed grids. Profile
' IDs are read from the dgProfiles grid, either from every data row or only from the selected
' ones, and joined into a SQL IN list. Each criteria row is built from the field dropdown, the
' operator dropdown and the search value controls. After every addition, the AND/OR column is
' recalculated across all rows. The field index range 7 to 10 is treated as boolean both when a
' field is picked and when a row is added.
Imports Xceed.Grid
Imports Xceed.Grid.Collections
Imports Xceed.Grid.Editors


Partial Public Class frmProfilesBrowser
    Inherits WC_WindowsForm


    ''' <summary>
    ''' Mirrors the dropdown's current text into its tooltip, so long entries can be read in full;
    ''' with no selection or blank text the tooltip is set to an empty string.
    ''' </summary>
    Private Sub ddAffCodes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddAffCodes.SelectedIndexChanged

        Dim toolTipText As String = ""
        If ddAffCodes.SelectedIndex >= 0 AndAlso Not String.IsNullOrWhiteSpace(ddAffCodes.Text) Then toolTipText = ddAffCodes.Text

        ToolTip1.SetToolTip(ddAffCodes, toolTipText)

    End Sub

    ''' <summary>
    ''' Selecting an entry removes it at once, so clicking an item is how it is taken off the
    ''' include list.
    ''' </summary>
    Private Sub lstIncludeAffCode_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles lstIncludeAffCode.SelectedIndexChanged
        lstIncludeAffCode.Items.Remove(lstIncludeAffCode.SelectedItem)
    End Sub

    Private Sub lstExcludeAffCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstExcludeAffCode.SelectedIndexChanged
        lstExcludeAffCode.Items.Remove(lstExcludeAffCode.SelectedItem)
    End Sub


    ''' <summary>
    ''' With False, returns the ProfileId of every data row; with True, only the selected rows. The
    ''' result is a list of strings in grid order.
    ''' </summary>
    Public Function GetProifileIDs(ByVal bolDataGridHasSelectedRows As Boolean) As ArrayList

        Dim arrls As ArrayList = New ArrayList()

        If Not bolDataGridHasSelectedRows Then
            Dim dr As DataRow

            For Each dr In dgProfiles.DataRows
                arrls.Add(CType(dr, CellRow).Cells("ProfileId").Value.ToString)
            Next

        Else
            Dim intCount As Integer = 0
            Dim intProfRow As Integer = 0
            While intCount <= dgProfiles.DataRows.Count - 1

                Dim crRow As CellRow = dgProfiles.DataRows(intCount)

                If crRow.IsSelected Then

                    arrls.Add(dgProfiles.DataRows(intCount).Cells("ProfileId").Value.ToString())
                    intProfRow = intProfRow + 1
                End If

                intCount = intCount + 1
            End While

        End If



        Return arrls
    End Function

    ''' <summary>
    ''' The loop bound is the row count of the "Profile" table in the bound DataSet, but the rows
    ''' are indexed through dgProfiles.DataRows, so the two counts are expected to match. Returns
    ''' True as soon as the tally is above zero.
    ''' </summary>
    Public Function DataGridHasSelectedRows() As Boolean

        Dim count As Integer = 0
        Dim intNumberSelected As Integer = 0
        While count < DirectCast(dgProfiles.DataSource, DataSet).Tables("Profile").Rows.Count
            If dgProfiles.DataRows(count).IsSelected Then
                intNumberSelected = intNumberSelected + 1
            End If
            count = count + 1

        End While

        If intNumberSelected > 0 Then

            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' IDs are appended unquoted and comma-separated. For example, IDs 12 and 15 give "Select *
    ''' From Profile Where ProfileID in (12, 15) Order By Profile.ASF ASC". If any rows are
    ''' selected, only those are used.
    ''' </summary>
    Public Function GetSQLToPassToMainProfileForm() As String

        Dim SQLString As String = "Select * From Profile Where ProfileID in"
        Dim str As String
        Dim intCount As Integer = 0
        For Each str In GetProifileIDs(DataGridHasSelectedRows)
            intCount = intCount + 1
            If intCount = 1 Then
                SQLString = SQLString & " (" & str
            Else
                SQLString = SQLString & ", " & str
            End If

        Next

        SQLString = SQLString & ") Order By Profile.ASF ASC"
        Return SQLString
    End Function

    ''' <summary>
    ''' Shows each profile ID that the query builder would use in its own message box, one after
    ''' another.
    ''' </summary>
    Private Sub cmdgetSelectedProfiles_Click(sender As Object, e As EventArgs)


        Dim str As String
        For Each str In GetProifileIDs(DataGridHasSelectedRows())
            MessageBox.Show(str)

        Next
    End Sub

    ''' <summary>
    ''' Hands the whole dgProfiles grid to the export helper, which writes the Excel file.
    ''' </summary>
    Private Sub cmdExcelExport_Click(sender As Object, e As EventArgs) Handles cmdExcelExport.Click

        Dim Excel As IG_ExcelExport = New IG_ExcelExport()
        Excel.CreateExcelFileFromXceedGrid(dgProfiles)
        Excel = Nothing
    End Sub

    ''' <summary>
    ''' Text is appended with no separator, so callers must supply their own spacing. A Nothing
    ''' argument leaves the text alone, but the advanced tab is still brought forward.
    ''' </summary>
    Public Sub AddAdvancedQuery(ByVal AdvancedQuery As String)

        If AdvancedQuery IsNot Nothing Then

            txtAdvancedSQL.Text += AdvancedQuery


        End If


        TabControl1.SelectedTab = tpAdvanced


    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click

        AddGeneralProfileCriteria()
    End Sub
    ''' <summary>
    ''' Clears and refills the combo editors for the ProfileField, Expression and AndOr columns on
    ''' every call, so they always match the current dropdowns and never collect duplicates. It then
    ''' adds one criteria row from the current inputs and recalculates the AND/OR column.
    ''' </summary>
    Public Sub AddGeneralProfileCriteria()

        Try


            cmdRemove.Enabled = True
            Dim intCount As Integer = 0
            DirectCast(dgProfileCriteria.Columns("ProfileField").CellEditorManager, ComboBoxEditor).Items.Clear()

            While intCount <= ddProfileFields.Items.Count - 1
                DirectCast(dgProfileCriteria.Columns("ProfileField").CellEditorManager, ComboBoxEditor).Items.Add(New Object() {ddProfileFields.Items(intCount).ToString})

                intCount = intCount + 1

            End While

            intCount = 0

            DirectCast(dgProfileCriteria.Columns("Expression").CellEditorManager, ComboBoxEditor).Items.Clear()

            'add data to expression
            While intCount <= ddOperator.Items.Count - 1

                DirectCast(dgProfileCriteria.Columns("Expression").CellEditorManager, ComboBoxEditor).Items.Add(New Object() {ddOperator.Items(intCount).ToString})
                intCount = intCount + 1

            End While

            intCount = 0


            DirectCast(dgProfileCriteria.Columns("AndOr").CellEditorManager, ComboBoxEditor).Items.Clear()

            'add the ands and ors
            DirectCast(dgProfileCriteria.Columns("AndOr").CellEditorManager, ComboBoxEditor).Items.Add(New Object() {"AND"})

            DirectCast(dgProfileCriteria.Columns("AndOr").CellEditorManager, ComboBoxEditor).Items.Add(New Object() {"OR"})

            Dim crProfileCriteria As DataRow = New DataRow()
            ' AddNew replaces the row created just above; the returned row is the one actually
            ' inserted into the grid.
            crProfileCriteria = dgProfileCriteria.DataRows.AddNew()


            With crProfileCriteria
                DirectCast(crProfileCriteria, Xceed.Grid.CellRow).EndEdit()
                DirectCast(crProfileCriteria, Xceed.Grid.CellRow).Cells(0).Value = Me.ddProfileFields.Text
                DirectCast(crProfileCriteria, Xceed.Grid.CellRow).Cells(1).Value = Me.ddOperator.Text


                'fields 7 to 10 hold a boolean value
                If ddProfileFields.SelectedIndex >= 7 And ddProfileFields.SelectedIndex <= 10 Then

                    'use radiobuttons, not textbox here
                    If rdoTrue.Checked Then
                        ' Boolean fields store "1" or "0" depending on the radio buttons, not the
                        ' search text box.
                        DirectCast(crProfileCriteria, Xceed.Grid.CellRow).Cells(2).Value = "1"

                    Else
                        DirectCast(crProfileCriteria, Xceed.Grid.CellRow).Cells(2).Value = "0"
                    End If

                Else

                    DirectCast(crProfileCriteria, Xceed.Grid.CellRow).Cells(2).Value = txtSearch.Text
                End If


            End With

            ' The new row is now the last one, so it loses its AND/OR value, and the row that was
            ' last before now gets a default connector.
            EnableAllButTheLastANDOR()
            cmdPreview.Focus()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The last row never takes a connector: its cell 3 is blanked and made read-only. Every
    ''' earlier row is left editable, and a blank value there becomes "AND". For example, with three
    ''' rows, rows 0 and 1 get "AND" if empty, and row 2 stays empty and locked.
    ''' </summary>
    Private Sub EnableAllButTheLastANDOR()
        Dim crProfileCriteria As DataRow
        For Each crProfileCriteria In dgProfileCriteria.DataRows
            CType(crProfileCriteria, CellRow).BeginEdit()

            If crProfileCriteria.Index = dgProfileCriteria.DataRows.Count - 1 Then

                CType(crProfileCriteria, CellRow).Cells(3).Value = ""
                CType(crProfileCriteria, CellRow).Cells(3).ReadOnly = True
            Else

                If CType(crProfileCriteria, CellRow).Cells(3).Value.ToString() = "" Then
                    CType(crProfileCriteria, CellRow).Cells(3).Value = "AND"

                End If

                CType(crProfileCriteria, CellRow).Cells(3).ReadOnly = False
            End If

            CType(crProfileCriteria, CellRow).EndEdit()
        Next
    End Sub


    ''' <summary>
    ''' Uses the same 7 to 10 index range as AddGeneralProfileCriteria, so both places decide
    ''' identically whether a field is boolean.
    ''' </summary>
    Private Sub ddProfileFields_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddProfileFields.SelectedIndexChanged
        'look to see if ddProfile is length or True false
        If ddProfileFields.SelectedIndex >= 7 And ddProfileFields.SelectedIndex <= 10 Then


            txtSearch.Visible = False

            'Use radiobuttons here, for teh true and falses

            rdoTrue.Visible = True
            rdoFalse.Visible = True

            'if this is true or false field, then change the searh to equal


            ddOperator.SelectedIndex = 3
            ' Boolean fields force operator index 3 and lock the dropdown. Any other field resets
            ' the operator to index 0 and unlocks it.
            ddOperator.Enabled = False
        Else
            txtSearch.Visible = True

            rdoTrue.Visible = False
            rdoFalse.Visible = False

            ddOperator.SelectedIndex = 0
            ddOperator.Enabled = True
        End If


    End Sub


End Class
