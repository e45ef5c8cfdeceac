Imports SyvaLio

''' <summary>
''' The formulas that give each HBA transaction type its amount, edited in the grid and saved as one
''' set through the Web API's HbaProfile client (the whole list replaces the stored one).
''' </summary>
Public Class frmHbaTranTypeFormulas
    Inherits WC_WindowsForm

    Private mlst_Formulas As New System.ComponentModel.BindingList(Of TeltaTia.Vertical.HBA.WC_HbaTranTypeFormula)

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        dgFormulas.ReadOnly = False
        Try
            Using apiClient As New WebAPIClient
                mlst_Formulas = New System.ComponentModel.BindingList(Of TeltaTia.Vertical.HBA.WC_HbaTranTypeFormula)(apiClient.HbaProfile.GetAllTranTypeFormulas().ToList)
            End Using
            dgFormulas.DataSource = mlst_Formulas
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        dgFormulas.EndEdit()
        Try
            Using apiClient As New WebAPIClient
                apiClient.HbaProfile.UpsertAllTranTypeFormulas(mlst_Formulas.ToList)
            End Using
            MessageBox.Show("Formulas Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
