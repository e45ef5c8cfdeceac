Imports BelreNo

''' <summary>
''' Lists the standard categories (the shared list the web service holds, as frmCategoryCodes reads
''' it for its Standard Category choice) so the user can look them up.
''' </summary>
Public Class frmStandardCategories

    Private Sub frmStandardCategories_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frmSetup As New FormSetUp
            frmSetup.ApplyDefaults(Me)
            Dim ds As DataSet = WC_ApplicationManager.ApplicationInstance.WCInternalService.GetStandardCategories("evrator_request")
            dgStandardCategories.DataSource = ds.Tables(0)
        Catch ex As Exception
            Dim logError As New IG_Error
            logError.ErrorDate = System.DateTime.Now.ToString
            logError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            logError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            logError.StackTrace = ex.StackTrace
            logError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then logError.InnerException = ex.InnerException.ToString
            logError.FormName = Me.Name
            logError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
