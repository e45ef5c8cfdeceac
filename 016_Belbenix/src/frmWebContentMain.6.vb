' Backs three controls on the web content form: a context menu that deletes the selected anonymous
' web interest types, a checkbox that locks or unlocks the user role dropdown, and select-all by
' Ctrl+A in the HTML box.
Imports System.Data.SqlClient
Imports Xceed.Grid
Imports BelreNo
Partial Public Class frmWebContentMain
    Inherits WC_WindowsForm

#Region "Context Menu Items"

    Private Sub MenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem4.Click
        Try
            Dim objIG_WebContentAnnonymousWebInterestTypes As New IG_WebContentAnnonymousWebInterestTypes

            ' Each selected row is deleted by its ID, one call per row, reusing one object.
            For Each objDr As Xceed.Grid.DataRow In dgAnnonymousWebInterestTypes.DataRows
                If objDr.IsSelected Then
                    objIG_WebContentAnnonymousWebInterestTypes.ID = objDr.Cells("ID").Value
                    objIG_WebContentAnnonymousWebInterestTypes.DeleteWebContentAnnonymousWebInterestTypes()
                End If
            Next
            ' The child grids are reloaded so deleted rows vanish. The message shows even when no
            ' row was selected.
            GetWebContentChildRecords()
            MessageBox.Show("Selected Interest Type(s) Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' Rows deleted before a failure stay deleted. The error is logged with user, database
            ' and form, then shown.
            Dim objIG_Error As New IG_Error()
            objIG_Error.ErrorDate = Date.Now.ToString()
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then objIG_Error.InnerException = ex.InnerException.ToString
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub chkInternal_CheckedChanged(sender As Object, e As EventArgs) Handles chkInternal.CheckedChanged
        If Not chkInternal.Checked Then
            ' Unchecking resets the role to the first entry before disabling, so it cannot be
            ' changed.
            ddUserRole.SelectedIndex = 0
            ddUserRole.Enabled = False
        Else
            ddUserRole.Enabled = True
        End If
    End Sub

#End Region

    Private Sub txtHTML_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtHTML.KeyPress
        ' Ctrl+A arrives as character code 1. Marking it handled stops the default key processing.
        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub
End Class
