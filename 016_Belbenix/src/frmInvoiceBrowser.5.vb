' Builds an invoice-number filter from the rows selected in the invoice grid and opens an invoice
' report with that filter, and handles the links that print, email or route the selected invoices
' by each row's preferred billing method. The preferred-billing link scans the selection to decide
' which passes to run, then calls PrintSelectedInvoices and EmailSelectedInvoices with filtering
' on. Both link handlers show a wait cursor and refuse to run when nothing is selected.
Imports BelreNo

Partial Public Class frmInvoiceBrowser
  Inherits WC_WindowsForm

#Region "Constants"
#End Region

#Region "Methods"
  ''' <summary>
  ''' When the flag is False every selected row is included; when True only selected rows whose
  ''' lower-cased PreferredBillingMethod equals the Both or Print constant are included. The
  ''' function returns Nothing on success and on error alike.
  ''' </summary>
  Public Function PrintSelectedInvoices(Optional ByVal bolRespectPreferredBillingMethod As Boolean = False) As Object
    Try
      Dim strWhereClause As String = ""

      For Each row As Xceed.Grid.DataRow In dgInvoices.DataRows
        If row.IsSelected AndAlso (Not bolRespectPreferredBillingMethod OrElse {const_PbmBothString, const_PbmPrintString}.Contains(row.Cells("PreferredBillingMethod").Value.ToString().ToLower())) Then
          If strWhereClause.Trim() = "" Then
            ' Each invoice number goes through CInt, so only integer text enters the list;
            ' selected invoices 101 and 105 give "101,105".
            strWhereClause = CInt(row.Cells("InvoiceNum").Value).ToString()
          Else
            strWhereClause = strWhereClause & "," & CInt(row.Cells("InvoiceNum").Value).ToString()
          End If
        End If
      Next

      ' With that list the filter becomes " Invoice.InvoiceNum in (101,105)".
      strWhereClause = " Invoice.InvoiceNum in (" & strWhereClause & ")"

      Dim aryParameters As New ArrayList()
      Dim strReportPath As String = "\Reports\Revenue_InvoicesWhereClauseParam.rpt"
      ' The array has three slots (indexes 0 to 2): the parameter name, an empty second value, and
      ' the filter text.
      Dim aryParameter(2) As Object
      aryParameter(0) = "WhereClause"
      aryParameter(1) = ""
      aryParameter(2) = strWhereClause
      aryParameters.Add(aryParameter)

      WC_WindowsFormApplication.GetWPFCommandObject().Report_ViewReport(strReportPath, aryParameters)
    Catch ex As Exception
      ' Any failure is recorded with the user, database and form name before the message is shown
      ' to the user.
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
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

    Return Nothing
  End Function
#End Region

#Region "Events"
  Private Sub lnkEmailSelectedInvoices_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEmailSelectedInvoices.LinkClicked
    Cursor = Cursors.WaitCursor

    If dgInvoices.SelectedRows.Count = 0 Then
      MessageBox.Show("No invoices selected.")
    Else
      EmailSelectedInvoices(False)
    End If

    Cursor = Cursors.Default
  End Sub

  Private Sub lnkPrintSelectedInvoices_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPrintSelectedInvoices.LinkClicked
    Cursor = Cursors.WaitCursor

    If dgInvoices.SelectedRows.Count = 0 Then
      MessageBox.Show("No invoices selected.")
    Else
      PrintSelectedInvoices(False)
    End If

    Cursor = Cursors.Default
  End Sub

  Private Sub lnkPreferredBillingMethod_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPreferredBillingMethod.LinkClicked
    Cursor = Cursors.WaitCursor

    If dgInvoices.SelectedRows.Count = 0 Then
      MessageBox.Show("No invoices selected.")
    Else
      Dim boolEverythingHasBeenEmailed As Boolean = False
      Dim boolEverythingHasBeenPrinted As Boolean = False
      Dim boolSomeInvoicesRequireSpecialHandling As Boolean = False
      ' Each flag becomes True once any selected row matches, so the flags mean "at least one row"
      ' despite their names. The loop stops early when all three are set.
      For Each row In dgInvoices.SelectedRows
        boolEverythingHasBeenEmailed = boolEverythingHasBeenEmailed OrElse {const_PbmBothString, const_PbmEmailString}.Contains(row.Cells("PreferredBillingMethod").Value.ToString().ToLower())
        boolEverythingHasBeenPrinted = boolEverythingHasBeenPrinted OrElse {const_PbmBothString, const_PbmPrintString}.Contains(row.Cells("PreferredBillingMethod").Value.ToString().ToLower())
        boolSomeInvoicesRequireSpecialHandling = boolSomeInvoicesRequireSpecialHandling OrElse Not {const_PbmBothString, const_PbmEmailString, const_PbmPrintString}.Contains(row.Cells("PreferredBillingMethod").Value.ToString().ToLower())

        If boolEverythingHasBeenEmailed AndAlso boolEverythingHasBeenPrinted AndAlso boolSomeInvoicesRequireSpecialHandling Then
          Exit For
        End If
      Next

      Dim message As New System.Text.StringBuilder()

      ' The print pass runs before the email pass, and each pass re-reads the selection with
      ' filtering on.
      If boolEverythingHasBeenPrinted Then
        PrintSelectedInvoices(True)
        message.AppendLine("All selected invoices with a preferred billing method of ""Print"" or ""Both"" have been loaded in a new window to print." + vbCrLf)
      End If

      If boolEverythingHasBeenEmailed Then
        EmailSelectedInvoices(True)
        message.AppendLine("All selected invoices with a preferred billing method of ""Email"" or ""Both"" have been loaded in the Mass Communicator to send an email message." + vbCrLf)
      End If

      If boolSomeInvoicesRequireSpecialHandling Then
        message.AppendLine("All selected invoices with a preferred billing method of ""Special Handling"" will not be printed or emailed.")
      End If

      ' Every row's method is either one of the three constants or not, so with at least one
      ' selected row at least one flag is set and this message is always shown.
      If message.Length > 0 Then
        Dim icon = MessageBoxIcon.Information
        Dim caption = "Success"

        MessageBox.Show(message.ToString(), caption, MessageBoxButtons.OK, icon)
      End If
    End If

    Cursor = Cursors.Default
  End Sub
#End Region

End Class
