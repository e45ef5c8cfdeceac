Imports BelreNo

''' <summary>
''' Flags every invoice in one creation batch as sent on the chosen date, recording the current
''' user.
''' </summary>
Public Class frmInvoiceFlagAsSent

  '**********************************************************************************
  '* Gets called when form loads.
  '*     Called:     when Form object is first shown
  '*     Receives:   EventArgs object, Form sender object
  '**********************************************************************************
  Private Sub frmInvoiceFlagAsSent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    'Set default values throughout the form.
    Dim objFormSetUp As New FormSetUp()
    objFormSetUp.ApplyDefaults(Me)
  End Sub

  '**********************************************************************************
  '* Dispose of the form
  '*     Called:     when Form object closes
  '*     Receives:   EventArgs object, Form sender object
  '**********************************************************************************
  Private Sub frmInvoiceFlagAsSent_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
    ' Once closed, the form is disposed, so this instance cannot be shown again.
    Me.Dispose()
  End Sub

  '**********************************************************************************
  '* Gets called when the Close button is clicked.
  '*     Called:     when Close button is clicked
  '*     Receives:   EventArgs object, Form sender object
  '**********************************************************************************
  Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
    Me.Close()
  End Sub

  '**********************************************************************************
  '* Gets called when the Apply button is clicked.
  '*     Called:     when Apply button is clicked
  '*     Receives:   EventArgs object, Form sender object
  '**********************************************************************************
  Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
    Dim ig_invoice As New IG_Invoice()
    ' The batch number is passed as typed, without checks here. The date goes as a short date
    ' string in the current culture's format. Whatever text FlagInvoicesAsSent returns is shown to
    ' the user as is.
    MessageBox.Show(ig_invoice.FlagInvoicesAsSent(txtBatchNum.Text, dteDateSent.Value.ToShortDateString(), WC_ApplicationManager.ApplicationInstance.WC_Username), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
  End Sub
End Class
