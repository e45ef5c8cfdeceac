' A WinForms user control for building a list of VoterVoice search criteria. init fetches offices
' and officials once from the web API and caches them in two fields. The field-name dropdown then
' picks which cached list fills the value dropdown. The Add and Remove buttons change rows in a
' DataTable, and the code treats its rows and the grid's rows as matching index by index.
' GetSearchParms reads the rows back for the caller, and the value dropdown only has data after
' init has loaded the lists.
Option Explicit On

Imports BelreNo
Imports SyvaLio
Imports TeltaTia.Integration.VoterVoice

Public Class ucProfileSelectorVoterVoiceTab
    ''' <summary>
    ''' Cached lookup lists that stay Nothing until init loads them.
    ''' </summary>
    Private _offices As List(Of WC_Office)
    Private _officials As List(Of WC_Official)

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ddFieldName.SelectedIndex = 0
        ddOperator.SelectedIndex = 0
    End Sub

    Public Sub init()
        ' Skips the API call only when both lists are loaded, so a failed load is retried on the
        ' next call.
        If _offices IsNot Nothing AndAlso _officials IsNot Nothing Then
            Return
        End If

        lblLoading.Visible = True
        tblForm.Enabled = False
        ' Repaints now so the loading label appears before the blocking network call.
        Update()
        Try
            Try
                Using itg As New WebAPIClient
                    Dim tuple = itg.VoterVoice.GetAllOfficesAndOfficials
                    _offices = CType(tuple.Item1, List(Of WC_Office))
                    _officials = CType(tuple.Item2, List(Of WC_Official))
                End Using
                ' The form is re-enabled only on success, so after a failure it stays disabled.
                tblForm.Enabled = True
                ' Binds the value dropdown for the field already selected, since the lists were
                ' empty when the constructor set that selection.
                changeValueDropdownBasedOnFieldDropdown(ddFieldName, ddCompareToValue)
            Catch ex As Exception
                ' The failure is recorded with the user, database and form name, then shown to the
                ' user and not rethrown.
                Dim errorHandler As New IG_Error
                errorHandler.ErrorDate = DateTime.Now.ToString
                errorHandler.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                errorHandler.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                errorHandler.StackTrace = ex.StackTrace
                errorHandler.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    errorHandler.InnerException = ex.InnerException.ToString
                End If
                errorHandler.FormName = Name
                errorHandler.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Finally
            ' Hides the label whether the load succeeded or failed.
            lblLoading.Visible = False
        End Try
        Update()
    End Sub

    ''' <summary>
    ''' Each table row becomes a dictionary with four keys, and the display-text column is not
    ''' returned.
    ''' </summary>
    Public Function GetSearchParms() As List(Of Dictionary(Of String, String))
        Dim ret As New List(Of Dictionary(Of String, String))()
        ' Commits a pending cell edit so a connector just changed in the grid is included.
        dgVoterVoiceParams.EndEdit()
        For Each row As DataRow In dtVoterVoiceParams.Rows
            Dim parm As New Dictionary(Of String, String)()
            parm.Add("FieldName", CType(row(dataColFieldName), String))
            parm.Add("Operator", CType(row(dataColOperator), String))
            parm.Add("CompareToValue", CType(row(dataColValue), String))
            parm.Add("AndOr", CType(row(dataColAndOr), String))
            ret.Add(parm)
        Next
        Return ret
    End Function

    Public Sub ClearParams()
        dgVoterVoiceParams.EndEdit()
        dtVoterVoiceParams.Rows.Clear()
    End Sub

    Private Sub bindDropdownToOffices(dropdown As ComboBox)
        dropdown.SelectedIndex = -1
        dropdown.DataSource = _offices
        dropdown.DisplayMember = "electedBodyAndDistrict"
        dropdown.ValueMember = "OfficeUniqueId"
    End Sub

    Private Sub bindDropdownToOfficials(dropdown As ComboBox)
        dropdown.SelectedIndex = -1
        dropdown.DataSource = _officials
        dropdown.DisplayMember = "displayName"
        dropdown.ValueMember = "OfficialUniqueId"
    End Sub

    Private Sub changeValueDropdownBasedOnFieldDropdown(fieldDropDown As ComboBox, valueDropdown As ComboBox)
        ' Any other field choice leaves the value dropdown bound to its previous list.
        If fieldDropDown.SelectedItem = "Office" Then
            bindDropdownToOffices(valueDropdown)
        ElseIf fieldDropDown.SelectedItem = "Official" Then
            bindDropdownToOfficials(valueDropdown)
        End If
    End Sub

    ''' <summary>
    ''' Only the last row has a blank, locked connector. When a third row is added, it gets "" and
    ''' read-only, and row index 1 gets "AND" and becomes editable.
    ''' </summary>
    Private Sub addSearcParam()
        Dim newRow As DataRow = dtVoterVoiceParams.NewRow()
        newRow(dataColFieldName) = ddFieldName.SelectedItem
        newRow(dataColOperator) = ddOperator.SelectedItem
        ' Stores the selected item's unique id, while the next line keeps its text for display.
        newRow(dataColValue) = ddCompareToValue.SelectedValue
        newRow(dataColDisplayValue) = ddCompareToValue.Text
        newRow(dataColAndOr) = ""
        dtVoterVoiceParams.Rows.Add(newRow)

        dgVoterVoiceParams.Rows(dgVoterVoiceParams.Rows.Count() - 1).Cells(colAndOr.Name).ReadOnly = True

        If dtVoterVoiceParams.Rows.Count > 1 Then
            ' Set the second to last row to AND
            dtVoterVoiceParams.Rows(dtVoterVoiceParams.Rows.Count() - 2)(dataColAndOr) = "AND"
            dgVoterVoiceParams.Rows(dgVoterVoiceParams.Rows.Count() - 2).Cells(colAndOr.Name).ReadOnly = False
        End If
    End Sub

    Private Sub removeSearcParam()
        ' With no selected grid row, nothing is removed.
        If dgVoterVoiceParams.SelectedRows Is Nothing OrElse Not dgVoterVoiceParams.SelectedRows.Count > 0 Then
            Return
        End If

        For Each row As DataGridViewRow In dgVoterVoiceParams.SelectedRows
            dtVoterVoiceParams.Rows.RemoveAt(row.Index)
        Next

        ' Keeps the rule that the last row has no connector by blanking and locking the new last
        ' row, and an emptied table is skipped.
        If dtVoterVoiceParams.Rows.Count > 0 Then
            ' Set the last row to blank
            dtVoterVoiceParams.Rows(dtVoterVoiceParams.Rows.Count() - 1)(dataColAndOr) = ""
            dgVoterVoiceParams.Rows(dgVoterVoiceParams.Rows.Count() - 1).Cells(colAndOr.Name).ReadOnly = True
        End If
    End Sub

    Private Sub ddFieldName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddFieldName.SelectedIndexChanged
        changeValueDropdownBasedOnFieldDropdown(ddFieldName, ddCompareToValue)
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        addSearcParam()
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        removeSearcParam()
    End Sub
End Class
