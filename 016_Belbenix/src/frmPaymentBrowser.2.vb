' Handles the payment browser form's menu, button and filter events around the payments grid.
' Sending receipts first asks, through a drop-down dialog, whether to log a contact. It then
' emails a receipt for each selected row, using the automatic-receipt config settings, and may
' insert a contact on the payment's profile. Errors are collected per invoice and summed up in one
' closing dialog. The filter checkboxes enable or disable their lists, and reset puts every filter
' back to its default. The optional revenue item action opens an edit dialog for one selected row,
' or schedules batch processing for the distinct invoices across several rows.
#Region " Imports "

Option Explicit On 

Imports BelreNo
Imports WelviNo

#End Region

Partial Public Class frmPaymentBrowser
    Inherits WC_WindowsForm

#Region " Menu Events "

#Region " Send Receipts "

    ''' <summary>
    ''' Nothing is sent until the user answers the dialog. Its DialogResult decides whether to send,
    ''' and its SelectedValue supplies the contact type used for any contact records.
    ''' </summary>
    Private Sub mnuSendReceipts_Click() Handles mnuSendReceipts.Click

        Me.Cursor = Cursors.WaitCursor

        Dim contactMgr As New WC_ContactManager
        Dim contactTypeMgr As New WC_ContactTypeManager

        Dim sentEmailProfiles As New List(Of Integer)
        Dim invoiceMgr As New WC_InvoiceManager("")
        Dim receiptMgr As New WC_ReceiptManager
        Dim EmailUtil As New WC_EmailUtilities
        Dim ResultsList As New List(Of WC_NameValue)
        Dim resultsCount As Integer

        Dim contactTypeList = contactTypeMgr.GetContactTypes()
        ' Each contact type becomes a name/value pair, with the description shown and the type
        ' code as the value, so SelectedValue later yields the code.
        Dim contactNameValues As List(Of WC_NameValue) = contactTypeList.Select(Function(x) New WC_NameValue(x.Descr, x.ContactType)).ToList
        Dim results As WC_DropDownDialogResults = CType(WC_WindowsFormApplication.GetWPFCommandObject.Dialogs_DropDownMessage("Would you like to create a Contact on the selected payments' profiles tracking this email receipt?",
                                                                                                   "Send Receipt",
                                                                                                   contactNameValues,
                                                                                                   "- None -",
                                                                                                   "If yes, select the contact type and click Send Receipt & create Contact.",
                                                                                                   "If no, click Send Receipt & do not create Contact.",
                                                                                                   "Send Receipt & create Contact",
                                                                                                   "Send Receipt & do not create Contact",
                                                                                                   Me), WC_DropDownDialogResults)

        ' Only a "Yes" or "No" answer goes on to send. Any other result skips the loop and both
        ' summary dialogs and just restores the cursor.
        If {"Yes", "No"}.Contains(results.DialogResult) Then
            For i = 0 To dgPayments.DataRows.Count - 1
                If dgPayments.DataRows.Item(i).IsSelected Then
                    Dim PaymentID As Integer = CType(dgPayments.DataRows.Item(i).Cells("InvoicePayments_PaymentHeaderID").Value, Integer)
                    Dim InvoiceNum As Integer = CType(dgPayments.DataRows.Item(i).Cells("Invoice_InvoiceNum").Value, Integer)
                    ' The recipient comes from the invoice, not the grid. Several selected rows on
                    ' the same invoice each look the address up and each send their own receipt.
                    Dim receiptEmail As String = invoiceMgr.GetInvoiceEmail(InvoiceNum)
                    Dim reportName As String = dgPayments.DataRows.Item(i).Cells("Profile_View_Profile_ReportName").Value
                    Dim amount As Double = CType(dgPayments.DataRows.Item(i).Cells("InvoicePayments_Amount").Value, Double)
                    Dim ProfileId As Integer = CType(dgPayments.DataRows(i).Cells("InvoicePayments_ProfileID").Value, Integer)

                    If Not sentEmailProfiles.Contains(PaymentID) Then
                        Dim settingMgr = New WC_ConfigSettingManager
                        ' The automatic-receipt settings are read again for every selected row, so
                        ' a setting changed mid-run can affect later rows.
                        Dim configSettings As List(Of WC_ConfigSetting) = settingMgr.GetConfigSettings(WC_ConfigSetting.SettingGroupEnum.AutomaticReceipts, "", "", True, False, 0)

                        ' Email_Subject is passed as the email title and Email_Subject2 as the
                        ' subject argument. Email_Subject2 is also what the contact record stores
                        ' as its Subject.
                        Dim receiptTitle As String = CType(configSettings.FirstOrDefault(Function(x) x.SettingName = WC_ConfigSetting.AutomaticReceiptsSettings.Email_Subject.ToString).SettingValue, String)
                        Dim receiptFrom As String = CType(configSettings.FirstOrDefault(Function(x) x.SettingName = WC_ConfigSetting.AutomaticReceiptsSettings.Email_From.ToString).SettingValue, String)
                        Dim receiptSubject As String = CType(configSettings.FirstOrDefault(Function(x) x.SettingName = WC_ConfigSetting.AutomaticReceiptsSettings.Email_Subject2.ToString).SettingValue, String)
                        Dim cardLast_4 As String = receiptMgr.GetAccountLastFour(PaymentID)
                        ' The receipt covers just this row's invoice, with the card's last four
                        ' digits and this row's amount, not the invoice total.
                        Dim receiptBody As String = receiptMgr.GenerateReceiptString({InvoiceNum}.ToList, "", cardLast_4, amount)

                        ' A failure in sending or in inserting the contact is caught and recorded
                        ' against the invoice number. The loop then moves on to the next selected
                        ' row.
                        Try
                            If Not String.IsNullOrWhiteSpace(receiptEmail) Then
                                EmailUtil.SendEmail(receiptEmail, "", receiptTitle, receiptSubject, receiptFrom,
                                                receiptBody, True, "", "", "", "")
                                ' A contact is written only when the user chose "Yes" and the row
                                ' has a positive profile id. Rows without a profile still get the
                                ' email.
                                If results.DialogResult = "Yes" AndAlso
                                ProfileId > 0 Then
                                    Dim newContact As New WC_Contact
                                    newContact.ChangedBy = WC_ApplicationManager.ApplicationInstance.Username
                                    newContact.ContactDate = Date.Now
                                    newContact.ContacteeEmail = receiptEmail
                                    newContact.ContactType = CType(results.SelectedValue, String)
                                    newContact.DateCreated = Date.Now
                                    newContact.Descr = receiptBody
                                    newContact.Subject = receiptSubject
                                    newContact.ReminderDate = New DateTime(1900, 1, 1)
                                    newContact.ProfileId = ProfileId
                                    newContact.TalkedWith = receiptEmail
                                    newContact.TalkedWithEmail = receiptEmail
                                    WC_ContactManager.Insert(newContact, Nothing, Nothing)
                                End If
                                ' The count goes up once per email sent, whether or not a contact
                                ' was created.
                                resultsCount += 1
                            Else
                                ' A blank address is raised as an exception so that it reaches the
                                ' same error list as send failures.
                                Throw New InvalidOperationException("No email address available")
                            End If
                        Catch ex As Exception
                            ResultsList.Add(New WC_NameValue(CStr(InvoiceNum), ex.Message))
                        End Try
                    End If
                End If

                Me.Cursor = Cursors.Default
            Next
            ' When any row failed, only the error list is shown and the success count is not
            ' reported. For example, with three rows selected and one invoice lacking an email,
            ' the dialog lists just that invoice and its message.
            If ResultsList.Any Then
                WC_WindowsFormApplication.GetWPFCommandObject.Dialogs_ScrollableMessageOK("Complete With Errors",
                                              String.Format("The following invoices could not have their invoices sent:{0}{1}", vbNewLine,
                                                            String.Join(ControlChars.CrLf, ResultsList.Select(Function(x) String.Format("{0}: {1}", x.Name, x.Value)))),
                                              "Done")
            Else
                ' The plural "s" is added only when more than one email went out. A count of 1
                ' reads "1 email.", and 0 (nothing selected) reads "0 email.".
                WC_WindowsFormApplication.GetWPFCommandObject.Dialogs_ScrollableMessageOK("Send Complete",
                           $"Successfully sent {resultsCount} email{CStr(IIf(resultsCount > 1, "s", ""))}.",
                           "Done")
            End If
        End If

        ' Restores the cursor on every path, including when the dialog was dismissed without "Yes"
        ' or "No".
        Me.Cursor = Cursors.Default

    End Sub
#End Region

#End Region

    ''' <summary>
    ''' Errors from SelectPayments are shown in a message box instead of escaping the handler, so
    ''' the cursor is restored whether or not the search fails.
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            SelectPayments()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Puts the filters back to their defaults: creation batch, unposted only, the first amount
    ''' comparison with amount 0, and no list selections. It then clears the loaded payment dataset.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        Me.chkRevItemFilter.Checked = False
        Me.chkPayTypeFilter.Checked = False
        Me.lstRevenueItems.ClearSelected()
        Me.lstPaymentTypes.ClearSelected()

        Me.rdoCreationBatch.Checked = True
        Me.rdoPostingBatch.Checked = False
        Me.lstBatchNumbers.Items.Clear()

        Me.ddChangedBy.Text = ""
        Me.ddSource.Text = ""

        Me.rdoUnposted.Checked = True
        Me.rdoPosted.Checked = False
        Me.rdoPostedOrUnposted.Checked = False

        Me.ddAmountCompare.SelectedIndex = 0
        Me.txtAmount.Text = "0"

        Me.chkCCOnly.Checked = False
        Me.lstCreditCardTypes.ClearSelected()

        DsPaymentSelector21.Clear()
    End Sub

    ''' <summary>
    ''' Turning the credit-card filter on also selects the first card type, so the enabled list
    ''' never starts with nothing selected.
    ''' </summary>
    Private Sub chkCCOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCCOnly.CheckedChanged
        If Me.chkCCOnly.Checked Then
            Me.lstCreditCardTypes.Enabled = True
            Me.lstCreditCardTypes.SelectedIndex = 0
        Else
            Me.lstCreditCardTypes.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only the Enabled state follows the checkbox. Items already selected stay selected while the
    ''' list is disabled and are cleared only by reset.
    ''' </summary>
    Private Sub chkRevItemFilter_CheckedChanged(sender As Object, e As EventArgs) Handles chkRevItemFilter.CheckedChanged
        If Me.chkRevItemFilter.Checked Then
            Me.lstRevenueItems.Enabled = True
        Else
            Me.lstRevenueItems.Enabled = False
        End If
    End Sub

    Private Sub chkPayTypeFilter_CheckedChanged(sender As Object, e As EventArgs) Handles chkPayTypeFilter.CheckedChanged
        If Me.chkPayTypeFilter.Checked Then
            Me.lstPaymentTypes.Enabled = True
        Else
            Me.lstPaymentTypes.Enabled = False
        End If
    End Sub

#Region " Menu Events "

#Region " Modify For Optional Rev Items "

    ''' <summary>
    ''' Two paths depending on the selection. Exactly one selected row opens the interactive modify
    ''' dialog for its invoice. Any other count is handled as a scheduled batch over distinct
    ''' invoices.
    ''' </summary>
    Private Sub mnuModifyForOptionalRevItems_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuModifyForOptionalRevItems.Click
        Dim client As New SyvaLio.WC_OptionalRevenueItemsClient
        Dim invoiceNumber As Object

        ' The loop finds the single selected row. The service call, passed True, decides whether
        ' its invoice's payments can be changed before the dialog is opened.
        If dgPayments.SelectedRows.Count = 1 Then
            For i As Integer = 0 To dgPayments.DataRows.Count - 1
                If dgPayments.DataRows.Item(i).IsSelected Then
                    invoiceNumber = dgPayments.DataRows.Item(i).Cells("Invoice_InvoiceNum").Value
                    If client.CanInvoicePaymentsHaveOptionalRevenueItemModifications(CType(invoiceNumber, Integer),
                                                                                         True) Then
                        Dim form As New frmOptionaRevItemModifyInvoice
                        ' Set before SetInvoice so that the dialog loads the invoice with its
                        ' payments included in the change.
                        form.IncludePaymentsInModification = True
                        form.SetInvoice(CInt(invoiceNumber))
                        form.ShowDialog()
                    Else
                        MessageBox.Show("Modifications cannot be made to this Payment because it is not related to any Related Revenue Items, or the associated Payment is posted.",
                                        "Message", MessageBoxButtons.OK,
                                        MessageBoxIcon.Error)
                    End If
                End If
            Next
        Else
            ' Invoice numbers are kept in selection order without duplicates. Rows on invoices 10,
            ' 10 and 12 give the list [10, 12].
            Dim distinctInvoiceNUmbers As New List(Of Integer)
            For Each row As Xceed.Grid.DataRow In dgPayments.DataRows
                If row.IsSelected Then
                    invoiceNumber = row.Cells("Invoice_InvoiceNum").Value
                    If Not distinctInvoiceNUmbers.Contains(CInt(invoiceNumber)) Then
                        distinctInvoiceNUmbers.Add(CInt(invoiceNumber))
                    End If
                End If
            Next
            ' With no selected rows the list stays empty, so nothing is scheduled and no message
            ' appears.
            If distinctInvoiceNUmbers.Any Then
                Dim revClient As New SyvaLio.Revenue.WC_RevenueClient
                revClient.ProcessOptionalRevenueItems(distinctInvoiceNUmbers)
                ' The message tells the user the work has been scheduled and that completion is
                ' reported by email, not in this form.
                MessageBox.Show("The invoice and payment modification process has been scheduled. You will receive and email notification when it is complete.",
                                "Message", MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
            End If

        End If
    End Sub

#End Region
#End Region

End Class
