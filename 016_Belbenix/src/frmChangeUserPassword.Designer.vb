<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeUserPassword
    Inherits WC_WindowsForm

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblUserNameCaption As System.Windows.Forms.Label
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents lblCurrentPassword As System.Windows.Forms.Label
    Friend WithEvents txtCurrentPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblNewPassword As System.Windows.Forms.Label
    Friend WithEvents txtNewPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblConfirmPassword As System.Windows.Forms.Label
    Friend WithEvents txtConfirmPassword As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblUserNameCaption = New System.Windows.Forms.Label()
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.lblCurrentPassword = New System.Windows.Forms.Label()
        Me.txtCurrentPassword = New System.Windows.Forms.TextBox()
        Me.lblNewPassword = New System.Windows.Forms.Label()
        Me.txtNewPassword = New System.Windows.Forms.TextBox()
        Me.lblConfirmPassword = New System.Windows.Forms.Label()
        Me.txtConfirmPassword = New System.Windows.Forms.TextBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lblUserNameCaption.Location = New System.Drawing.Point(12, 15)
        Me.lblUserNameCaption.Size = New System.Drawing.Size(130, 20)
        Me.lblUserNameCaption.Text = "User Name:"
        Me.lblUserName.Location = New System.Drawing.Point(148, 15)
        Me.lblUserName.Size = New System.Drawing.Size(200, 20)
        Me.lblCurrentPassword.Location = New System.Drawing.Point(12, 45)
        Me.lblCurrentPassword.Size = New System.Drawing.Size(130, 20)
        Me.lblCurrentPassword.Text = "Current Password:"
        Me.txtCurrentPassword.Location = New System.Drawing.Point(148, 42)
        Me.txtCurrentPassword.Size = New System.Drawing.Size(200, 20)
        Me.txtCurrentPassword.UseSystemPasswordChar = True
        Me.lblNewPassword.Location = New System.Drawing.Point(12, 75)
        Me.lblNewPassword.Size = New System.Drawing.Size(130, 20)
        Me.lblNewPassword.Text = "New Password:"
        Me.txtNewPassword.Location = New System.Drawing.Point(148, 72)
        Me.txtNewPassword.Size = New System.Drawing.Size(200, 20)
        Me.txtNewPassword.UseSystemPasswordChar = True
        Me.lblConfirmPassword.Location = New System.Drawing.Point(12, 105)
        Me.lblConfirmPassword.Size = New System.Drawing.Size(130, 20)
        Me.lblConfirmPassword.Text = "Confirm New Password:"
        Me.txtConfirmPassword.Location = New System.Drawing.Point(148, 102)
        Me.txtConfirmPassword.Size = New System.Drawing.Size(200, 20)
        Me.txtConfirmPassword.UseSystemPasswordChar = True
        Me.cmdSave.Location = New System.Drawing.Point(192, 140)
        Me.cmdSave.Size = New System.Drawing.Size(75, 25)
        Me.cmdSave.Text = "Save"
        Me.cmdCancel.Location = New System.Drawing.Point(273, 140)
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.Text = "Cancel"
        Me.AcceptButton = Me.cmdSave
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(364, 180)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUserNameCaption, Me.lblUserName, Me.lblCurrentPassword, Me.txtCurrentPassword, Me.lblNewPassword, Me.txtNewPassword, Me.lblConfirmPassword, Me.txtConfirmPassword, Me.cmdSave, Me.cmdCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangeUserPassword"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change Your Password"
        Me.ResumeLayout(False)
    End Sub

End Class
