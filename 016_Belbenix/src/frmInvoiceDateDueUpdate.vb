' Lets the user set one due date on a list of invoices collected beforehand. The caller adds
' numbers through AddInvoiceNumber before showing the form. On confirmation, every update runs on
' one connection inside one transaction and is committed together. The form then reports OK to its
' caller, and errors are logged and shown.
Imports System.Data.SqlClient
Imports BelreNo

Public Class frmInvoiceDateDueUpdate
  Inherits WC_WindowsForm

  'Class level variables
  Dim mary_InvoiceNumbers As New ArrayList()

  Public Sub AddInvoiceNumber(ByVal InvoiceNumber As Integer)
    mary_InvoiceNumbers.Add(InvoiceNumber)
  End Sub

  Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
    Try
      Dim result As DialogResult
      'Display warning message
      result = MessageBox.Show("Are you sure you want to update the invoice date due value(s)?.", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
      'If user select the YES 
      If result = System.Windows.Forms.DialogResult.Yes Then
        Dim ig_data As New IG_Data("")
        ' The connection is opened explicitly because BeginTransaction needs an open connection.
        ig_data.Connection.Open()

        Dim myTrans As SqlTransaction = ig_data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Dim ig_invoice As New IG_Invoice()

        Dim InvNumber As Integer

        ' Passing the same connection and transaction to each update makes the commit cover all of
        ' them; an empty list commits nothing but still reports OK.
        For Each InvNumber In mary_InvoiceNumbers
          ig_invoice.UpdateInvoiceDateDue(InvNumber, dteDateDue.Value, ig_data.Connection, myTrans)
        Next

        myTrans.Commit()
        ig_data.Connection.Close()
        ig_data.Dispose()

        ' For a form shown with ShowDialog, setting DialogResult closes it and returns OK to the
        ' caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
      End If
    Catch ex As Exception
      Dim ig_Error As New IG_Error()
      ig_Error.ErrorDate = Date.Now.ToString()
      ig_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
      ig_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
      ig_Error.StackTrace = ex.StackTrace
      ig_Error.ErrorMessage = ex.Message
      If ex.InnerException IsNot Nothing Then
        ig_Error.InnerException = ex.InnerException.ToString()
      End If
      ig_Error.FormName = Me.Name
      ig_Error.RecordError()
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Try
  End Sub
End Class
