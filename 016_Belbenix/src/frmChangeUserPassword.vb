Imports BelreNo

''' <summary>
''' Change Your Password (Help menu of the main window): the logged-on user gives the current password and the new one
''' twice; the current one is checked against the Users table, the new one must pass the logon manager's complexity rule,
''' and IG_User.UpdateUserPassword writes it.
''' </summary>
Public Class frmChangeUserPassword
    Inherits WC_WindowsForm

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        lblUserName.Text = WC_ApplicationManager.ApplicationInstance.WC_Username
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim strError As String = GetPasswordChangeError()
        If strError <> "" Then
            MessageBox.Show(strError, "Change Your Password", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim objUser As New IG_User
        objUser.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
        objUser.Password = txtNewPassword.Text
        Dim strResult As String = objUser.UpdateUserPassword()
        If strResult = "Password Saved" Then
            WC_ApplicationManager.ApplicationInstance.WC_Password = txtNewPassword.Text
            MessageBox.Show(strResult, "Change Your Password", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            MessageBox.Show(strResult, "Change Your Password", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' The first reason the change cannot be made, or "" when it can.
    ''' </summary>
    Private Function GetPasswordChangeError() As String
        If txtCurrentPassword.Text = "" Then Return "Enter your current password."
        Dim objLogonManager As New WC_LogonManager
        If objLogonManager.GetFirstValidUserID(WC_ApplicationManager.ApplicationInstance.WC_Username, txtCurrentPassword.Text) <> WC_ApplicationManager.ApplicationInstance.WC_UserNum Then
            Return "The current password is not correct."
        End If
        Dim strComplexity As String = objLogonManager.GetErrorIfPasswordIsNotComplex(txtNewPassword.Text)
        If strComplexity <> "" Then Return strComplexity.Replace("<br/>", Environment.NewLine).Trim()
        If txtNewPassword.Text <> txtConfirmPassword.Text Then Return "The new password and its confirmation do not match."
        Return ""
    End Function

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
