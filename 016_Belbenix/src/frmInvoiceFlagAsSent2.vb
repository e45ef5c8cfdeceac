''' <summary>
''' Collects invoice numbers from the caller, then on Apply marks them all as sent with the picked
''' date and the current user. Callers should add every number through AddInvoiceNum before showing
''' the dialog, which returns OK after applying or Cancel on close.
''' </summary>
Public Class frmInvoiceFlagAsSent2
    Inherits WC_WindowsForm


#Region "Private Variables"
    ''' <summary>
    ''' Holds boxed Integers; duplicates are kept as added.
    ''' </summary>
    Dim mary_InvoiceNumbers As New ArrayList
#End Region

    Public Sub AddInvoiceNum(ByVal InvoiceNum As Integer)
        Call mary_InvoiceNumbers.Add(InvoiceNum)
    End Sub

    Private Sub frmInvoiceFlagAsSent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim FormSetUp As New FormSetUp
        Call FormSetUp.ApplyDefaults(Me)

    End Sub

    Private Sub frmInvoiceFlagAsSent_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Call Me.Dispose()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click

        Dim lobj_Invoice As New IG_Invoice

        ' The date goes across as text, formatted by the current culture.
        Call lobj_Invoice.FlagInvoicesAsSent(mary_InvoiceNumbers, dteDateSent.Value.ToString, BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username)

        MessageBox.Show("Invoice Date Sent Updated.")
        ' Setting DialogResult closes a modal dialog.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub
End Class
