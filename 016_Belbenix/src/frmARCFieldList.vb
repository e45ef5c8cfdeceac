' Reads the column names of Profile_View once when the form loads, sorts them into mlst_Fields and
' shows those that match the filter box. Each keystroke in the filter rebuilds the list from
' mlst_Fields, so the database is queried only at load. The user picks a name with the select
' button or by double-clicking it.
Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' Lists the fields of Profile_View, which the ARC and renewal formulas are written against; the one
''' chosen is returned in SelectedField (empty when the dialog is cancelled).
''' </summary>
Public Class frmARCFieldList
    Inherits WC_WindowsForm

    Public Property SelectedField As String = ""
    Private mlst_Fields As New List(Of String)

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim dt As New DataTable
            ' TOP 0 returns no rows, and FillSchema with SchemaType.Source fills the table with
            ' the view's columns only.
            Using da As New SqlDataAdapter("SELECT TOP 0 * FROM Profile_View", WC_ApplicationManager.ApplicationInstance.ConnectionString)
                da.FillSchema(dt, SchemaType.Source)
            End Using
            For Each col As DataColumn In dt.Columns
                mlst_Fields.Add(col.ColumnName)
            Next
            mlst_Fields.Sort()
            ShowFields()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ShowFields()
        lstFields.Items.Clear()
        For Each sField As String In mlst_Fields
            ' An empty filter shows every field; otherwise it matches any part of the name,
            ' ignoring case, so "date" matches "ProfileStartDate".
            If txtFilter.Text.Trim = "" OrElse sField.IndexOf(txtFilter.Text.Trim, StringComparison.OrdinalIgnoreCase) >= 0 Then lstFields.Items.Add(sField)
        Next
    End Sub

    Private Sub txtFilter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged
        ShowFields()
    End Sub

    ''' <summary>
    ''' Handles both the select button and a double-click in the list.
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelect.Click, lstFields.DoubleClick
        ' If the filter hides every field or nothing is selected, the dialog stays open.
        If lstFields.SelectedItem Is Nothing Then Exit Sub
        SelectedField = lstFields.SelectedItem.ToString
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        SelectedField = ""
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
