' Both buttons open a URL picker dialog and, only when the user confirms with OK, copy the trimmed
' URL into a text box: one for the redirect URL, one for the business logo. Each handler catches
' any exception, fills an IG_Error with the time, user, database, stack trace and messages, calls
' RecordError, then shows the message.
Imports BelreNo
''' <summary> Listing Insert Form. </summary>
Partial Public Class frmListingInsert
    Inherits WC_WindowsForm

#Region "form controls region response methods,click, check etc..."
    Private Sub cmdRedirectURLLookUp_Click(sender As Object, e As EventArgs) Handles cmdRedirectURLLookUp.Click
        Try
            ' A new picker is built on each click, so nothing carries over from an earlier lookup.
            Dim dialog As New frmURLDialogPicker
            dialog.ShowImageURL = True
            dialog.ShowDialog()
            ' If the dialog is cancelled or closed, the text box keeps its current value.
            If dialog.DialogResult = DialogResult.OK Then
                txtURLRedirect.Text = dialog.URL.Trim
            End If

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            ' InnerException is often Nothing, so it is only copied when present.
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub cmdLogoURLLookUp_Click(sender As Object, e As EventArgs) Handles cmdLogoURLLookUp.Click
        Try
            Dim dialog As New frmURLDialogPicker
            ' The logo lookup also sets ShowImageURL to True, the same as the redirect lookup.
            dialog.ShowImageURL = True
            dialog.ShowDialog()
            If dialog.DialogResult = DialogResult.OK Then
                txtBusinessLogo.Text = dialog.URL.Trim
            End If

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

End Class
