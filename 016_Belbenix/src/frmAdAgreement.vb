' Loads the agreement into mtbl_Agreement and binds its single row to a property grid for editing.
' When no row is found, it adds a new row with defaults. Save builds an adapter from the same
' select, lets SqlCommandBuilder generate the commands and pushes the table's changes. A
' DialogResult of OK tells the caller that a save happened.
Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' Edits an ad campaign agreement (AdCampaignAgreement): the one AgreementID names, or a new one when
''' AgreementID is 0. Its fields are edited in the grid and Save writes the row back.
''' </summary>
Public Class frmAdAgreement
    Inherits WC_WindowsForm

    Public Property AgreementID As Integer = 0
    Private mtbl_Agreement As New DataTable("AdCampaignAgreement")
    Private Const mstr_Select As String = "SELECT * FROM AdCampaignAgreement WHERE AgreementID = @AgreementID"

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Using da As New SqlDataAdapter(mstr_Select, WC_ApplicationManager.ApplicationInstance.ConnectionString)
                da.SelectCommand.Parameters.AddWithValue("@AgreementID", AgreementID)
                ' FillSchema gives the table its columns even when the query returns no rows, and
                ' the new-row branch below depends on that.
                da.FillSchema(mtbl_Agreement, SchemaType.Source)
                da.Fill(mtbl_Agreement)
            End Using
            ' AgreementID 0, or an ID with no matching row, takes this branch.
            If mtbl_Agreement.Rows.Count = 0 Then
                Dim row As DataRow = mtbl_Agreement.NewRow
                ' Defaults are set only for the columns the table actually has.
                If mtbl_Agreement.Columns.Contains("StartDate") Then row("StartDate") = Date.Today
                If mtbl_Agreement.Columns.Contains("Closed") Then row("Closed") = False
                mtbl_Agreement.Rows.Add(row)
                lblAgreement.Text = "New agreement"
            Else
                lblAgreement.Text = "Agreement " & AgreementID.ToString
            End If
            ' DefaultView(0) is a DataRowView, so property grid edits write straight into the
            ' table row.
            pgAgreement.SelectedObject = mtbl_Agreement.DefaultView(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Save is disabled so that a table that failed to load is never written.
            cmdSave.Enabled = False
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                Using da As New SqlDataAdapter(mstr_Select, cn)
                    da.SelectCommand.Parameters.AddWithValue("@AgreementID", AgreementID)
                    ' The builder derives INSERT and UPDATE commands from the select, which needs
                    ' a key column. The added row becomes an INSERT and an edited row becomes an
                    ' UPDATE.
                    Using cb As New SqlCommandBuilder(da)
                        da.Update(mtbl_Agreement)
                    End Using
                End Using
            End Using
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
