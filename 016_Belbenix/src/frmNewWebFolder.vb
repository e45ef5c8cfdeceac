' Asks for a folder name in a dialog and returns it through the FolderName property. Accepting
' with a blank or whitespace-only name shows a message and keeps the dialog open; otherwise the
' trimmed name is stored and the result is OK. Cancel returns without touching the stored name,
' and a failure while loading is logged and shown to the user.
Imports BelreNo

Public Class frmNewWebFolder
    Private mstr_FolderName As String = ""
    Public Property FolderName() As String
        Get
            Return Me.mstr_FolderName
        End Get
        Set(ByVal value As String)
            Me.mstr_FolderName = value
        End Set
    End Property

    Private Sub frmNewWebFolder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim objFormSetUp As New FormSetUp
            Call objFormSetUp.ApplyDefaults(Me)

            Me.txtFolderName.Focus()
        Catch excep As System.Exception
            With New IG_Error
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = excep.StackTrace
                .ErrorMessage = excep.Message
                If excep.InnerException IsNot Nothing Then
                    .InnerException = excep.InnerException.ToString
                End If
                .FormName = Me.Name
                .RecordError()
            End With
            MessageBox.Show(excep.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub cmdAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAccept.Click
        ' Trim makes a name made only of spaces count as blank.
        If Me.txtFolderName.Text.Trim = String.Empty Then
            MessageBox.Show("The folder name must not be blank", "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Stored trimmed, so "  docs " comes back to the caller as "docs".
        Me.mstr_FolderName = Me.txtFolderName.Text.Trim
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
