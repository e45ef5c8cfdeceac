' Two event handlers of the posting form keep its controls consistent. Changing the accounting
' package sets the journal-entry checkbox, then refreshes package-specific display and reloads
' transactions. Toggling the all-unposted option switches the date-range pickers on or off.
Imports BelreNo
Imports TelerikWC
Imports ElsaRo
Imports SyvaLio
Imports Telerik.Windows.Controls
Imports WelviNo
Imports TeltaTia

Partial Public Class frmPostTransactions
    Inherits WC_WindowsForm

    Private Sub ddAccountingPackage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddAccountingPackage.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor

        Try
            ' An AccountingPackageID of 0 disables and unchecks the checkbox, so it never stays
            ' checked while unavailable; any other ID enables it and checks it by default.
            If CInt(CType(ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID")) = 0 Then
                chkCreateJE.Enabled = False
                chkCreateJE.Checked = False
            Else
                chkCreateJE.Enabled = True
                chkCreateJE.Checked = True
            End If
            SetAccountingPackageSpecificUIDisplay()
            GetTransactions()
        Catch ex As Exception
            ' Any failure is logged with time, user, database and form, then shown. The catch does
            ' not rethrow, so the cursor reset below always runs.
            Dim er As New IG_Error
            er.ErrorDate = System.DateTime.Now.ToString
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = ex.StackTrace
            er.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                er.InnerException = ex.InnerException.ToString
            End If
            er.FormName = Me.Name
            er.RecordError()
            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub chkShowAllUnpostedTransactions_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowAllUnpostedTransactions.CheckedChanged
        ' The date pickers are disabled while all unposted transactions are shown, and enabled
        ' again when the option is cleared.
        If chkShowAllUnpostedTransactions.Checked Then
            dteTranStartDate.Enabled = False
            dteTranEndDate.Enabled = False
        Else
            dteTranStartDate.Enabled = True
            dteTranEndDate.Enabled = True
        End If
    End Sub
End Class
