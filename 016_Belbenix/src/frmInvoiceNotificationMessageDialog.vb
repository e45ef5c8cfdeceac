''' <summary>
''' Asks for the notification message that frmInvoiceBrowser writes on every selected invoice
''' (IG_Invoice.SetInvoiceNotificationMessage). OK hands the text on through Message.
''' </summary>
Public Class frmInvoiceNotificationMessageDialog

    Public ReadOnly Property Message() As String
        Get
            Return txtMessage.Text.Trim
        End Get
    End Property

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
