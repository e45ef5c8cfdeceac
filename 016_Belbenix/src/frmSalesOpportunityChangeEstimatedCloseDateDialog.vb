' Dialog that sets one estimated close date on a batch of sales opportunities; the caller adds IDs
' through AddSalesID before showing it. The update button passes the chosen date and all collected
' IDs to the model in one call and sets an OK result, while any failure is logged and shown
' without setting a result.
Imports BelreNo
Imports WelviNo

Public Class frmSalesOpportunityChangeEstimatedCloseDateDialog
    ''' <summary>
    ''' Keeps every ID in the order added, duplicates included.
    ''' </summary>
    Dim mary_SalesIDs As New ArrayList
    Public Sub AddSalesID(SalesID As Integer)
        mary_SalesIDs.Add(SalesID)
    End Sub


    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        Try
            ' With no IDs added, no update runs but the dialog still reports OK.
            If mary_SalesIDs.Count > 0 Then
                Dim SOModel As New IG_SalesOpportunity
                SOModel.UpdateSalesOpportunityEstimatedCloseDate(dteEstimatedClose.Value, mary_SalesIDs)
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim Err As New IG_Error
            Err.ErrorDate = Date.Now.ToString
            Err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            ' The inner exception is copied only when one exists.
            If ex.InnerException IsNot Nothing Then
                Err.InnerException = ex.InnerException.ToString
            End If
            Err.FormName = Me.Name
            Err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub frmSalesOpportunityChangeEstimatedCloseDateDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim FS As New FormSetUp
        FS.ApplyDefaults(Me)
    End Sub
End Class
