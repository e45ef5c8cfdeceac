''' <summary>
''' Dialog whose result tells the caller whether to proceed: Continue returns OK, Cancel returns
''' Cancel, and the prompt link opens the drop-member action settings through the WPF command
''' object, then returns Cancel.
''' </summary>
Public Class frmMemberDropNotConfigured

    Private Sub LoadHandler() Handles MyBase.Load
    End Sub

    Private Sub lblPrompt_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblPrompt.LinkClicked
        WC_WindowsFormApplication.GetWPFCommandObject.DropMember_ViewActionSettings()
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
