''' <summary>
''' Assigns one active user as collection rep to a batch of invoices. The caller queues invoice
''' numbers with AddInvoiceNumToInvoiceNumArraylist, Load fills the user drop-down, and Apply
''' confirms with the user and then updates each queued invoice before closing.
''' </summary>
Public Class frmInvoiceApplyCollectionRep
    Inherits WC_WindowsForm

   ''' <summary>
   ''' Invoice numbers queued by the caller; duplicates are kept, so a number added twice is updated
   ''' twice.
   ''' </summary>
   Private mary_InvoiceNums As New ArrayList

#Region " Methods "

   Private Sub frmInvoiceApplyCollectionRep_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

      GetSetUp()

   End Sub

   Private Sub frmInvoiceApplyCollectionRep_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

      Dispose()

   End Sub

   Private Sub GetSetUp()
      Dim frm_Setup As New FormSetUp
      frm_Setup.ApplyDefaults(Me)

      DsUsers1.Clear()
      ' Only active users are listed, sorted by name; the first is preselected when at least one
      ' exists.
      daUsers.SelectCommand.CommandText = "Select UserName, UserNum From Users Where Inactive = 0 Order By Username ASC"
      daUsers.Fill(DsUsers1)
      If DsUsers1.Tables(0).Rows.Count > 0 Then
         ddUsers.SelectedIndex = 0
      End If

   End Sub

   Public Sub AddInvoiceNumToInvoiceNumArraylist(ByVal InvoiceNum As Integer)

      Try
         mary_InvoiceNums.Add(InvoiceNum)

      Catch ex As Exception
         Throw ex
      End Try

   End Sub

#End Region


    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdApply.Click
        Me.Cursor = Cursors.WaitCursor
        Dim result As DialogResult = MessageBox.Show("Are you sure you want to assign a collection rep to the selected Invoices?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = Windows.Forms.DialogResult.Yes Then
            Dim oInvoice As New IG_Invoice
            ' One UpdateCollectionRep call per queued number; with an empty list nothing is
            ' updated, and the form closes whether the user answered Yes or No.
            For Each transactionNum As Integer In mary_InvoiceNums
                oInvoice.UpdateCollectionRep(transactionNum, CInt(ddUsers.SelectedValue))
            Next
            oInvoice = Nothing
        End If
        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub
End Class
