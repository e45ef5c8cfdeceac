Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' The Custom Info tab of a profile: every custom field (CustomFields) with the profile's value
''' (ProfileCustomFields), edited in the grid; Save writes the changed values (IG_ProfileCustomFields).
''' </summary>
Public Class frmProfilesMainCustomInfo
    Inherits WC_WindowsForm

    Private mint_ProfileID As Integer = 0
    Private mtbl_CustomFields As New DataTable

    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
        End Set
    End Property

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dgCustomFields.ReadOnly = False
        GetData()
    End Sub

    Public Sub GetData()
        Try
            mtbl_CustomFields = New DataTable
            Using da As New SqlDataAdapter("SELECT CustomFields.CustomFieldID, CustomFields.Name, CAST(ProfileCustomFields.FieldValue AS NVARCHAR(4000)) AS FieldValue " & _
                                           "FROM CustomFields LEFT OUTER JOIN ProfileCustomFields ON ProfileCustomFields.CustomFieldID = CustomFields.CustomFieldID AND ProfileCustomFields.ProfileID = @ProfileID ORDER BY CustomFields.Name", WC_ApplicationManager.ApplicationInstance.ConnectionString)
                da.SelectCommand.Parameters.AddWithValue("@ProfileID", mint_ProfileID)
                da.Fill(mtbl_CustomFields)
            End Using
            mtbl_CustomFields.AcceptChanges()
            dgCustomFields.DataSource = mtbl_CustomFields
            dgCustomFields.Columns("CustomFieldID").Visible = False
            dgCustomFields.Columns("Name").ReadOnly = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        dgCustomFields.EndEdit()
        Me.BindingContext(mtbl_CustomFields).EndCurrentEdit()
        Try
            For Each row As DataRow In mtbl_CustomFields.Rows
                If row.RowState <> DataRowState.Modified Then Continue For
                Dim objField As New IG_ProfileCustomFields
                objField.ProfileID = mint_ProfileID
                objField.CustomFieldID = CInt(row("CustomFieldID"))
                If IsDBNull(row("FieldValue")) OrElse row("FieldValue").ToString = "" Then
                    objField.DeleteProfileCustomField()
                Else
                    objField.Value = row("FieldValue").ToString
                    objField.InsertProfileCustomField()
                End If
            Next
            mtbl_CustomFields.AcceptChanges()
            MessageBox.Show("Custom Info Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
