' Menu handlers for the invoice browser that act on the rows selected in dgInvoices. Most handlers
' read each selected row's InvoiceNum and then either pass the numbers to an IG_Invoice
' flag-setting method or load them into a dialog form before showing it. The payment and tax
' handlers also look up the full record in DsInvoicesAndProfiles1 and query the database through
' IG_Data to filter the invoices. EmailSelectedInvoices turns the selection into contact addresses
' through GetInvoiceContactEmails and fills the mailer's recipient grid. Every handler catches
' failures, records them through IG_Error and shows the message instead of rethrowing.
Imports Belbenix.Mail

Partial Public Class frmInvoiceBrowser
    Inherits WC_WindowsForm

#Region " Windows Form Designer generated code "

#End Region
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click

        ' The wait cursor is set outside the Try and reset after End Try, so both the success path
        ' and the handled-error path restore the default cursor.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' An empty selection is not rejected. The empty list is still passed on, and the
            ' confirmation message still appears.
            Dim arrInvoiceNumbers As New ArrayList
            For Each dtr As Xceed.Grid.DataRow In dgInvoices.DataRows
                If dtr.IsSelected Then
                    ' CInt throws on a null or non-numeric cell. The Catch below then logs the
                    ' failure and reports it.
                    arrInvoiceNumbers.Add(CInt(CType(dtr, Xceed.Grid.CellRow).Cells("InvoiceNum").Value))
                End If
            Next
            Dim invoice As New IG_Invoice
            ' False turns off the payment link for the selected invoices, as the confirmation text
            ' below states.
            invoice.SetInvoiceNotificatioShowPayLinkValue(arrInvoiceNumbers, False)
            MessageBox.Show("Invoices flagged NOT toShow a payment link in the notification message.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        Catch ex As Exception
            ' The shared error block stamps the current time as a string and adds the
            ' application's user name and catalog. It then copies the exception details and the
            ' form name, stores the record, and shows the message. The exception is not rethrown,
            ' so execution continues to the cursor reset.
            Dim objError As New Belbenix.IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            ' InnerException is copied only when one exists. Otherwise that property is left
            ' unset.
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim arrInvoiceNumbers As New ArrayList
            For Each dtr As Xceed.Grid.DataRow In dgInvoices.DataRows
                If dtr.IsSelected Then
                    arrInvoiceNumbers.Add(CInt(CType(dtr, Xceed.Grid.CellRow).Cells("InvoiceNum").Value))
                End If
            Next
            Dim objInvoice As New IG_Invoice
            ' True sets the flag that disables members-only access while these invoices are
            ' unpaid.
            objInvoice.SetInvoiceNotificationDisableAccessValue(arrInvoiceNumbers, True)
            MessageBox.Show("Invoices flagged to disable members only access if unpaid.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Catch ex As Exception
            Dim objError As New Belbenix.IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim arrInvoiceNumbers As New ArrayList
            For Each dtr As Xceed.Grid.DataRow In dgInvoices.DataRows
                If dtr.IsSelected Then
                    arrInvoiceNumbers.Add(CInt(CType(dtr, Xceed.Grid.CellRow).Cells("InvoiceNum").Value))
                End If
            Next
            Dim objInvoice As New IG_Invoice
            ' False is the counterpart of the handler above and clears the access-disable flag for
            ' the selection.
            objInvoice.SetInvoiceNotificationDisableAccessValue(arrInvoiceNumbers, False)
            MessageBox.Show("Invoices flagged to NOT disable members only access if unpaid.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Catch ex As Exception
            Dim objError As New Belbenix.IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' The dialog gets its invoice numbers one at a time through AddInvoiceNum before it is
            ' shown. It opens even when no rows are selected.
            Dim frmSentInvoices As New frmInvoiceFlagAsSent2

            For Each dtr As Xceed.Grid.DataRow In dgInvoices.DataRows
                If dtr.IsSelected Then
                    frmSentInvoices.AddInvoiceNum(CInt(CType(dtr, Xceed.Grid.CellRow).Cells("InvoiceNum").Value))
                End If
            Next
            frmSentInvoices.ShowDialog()
        Catch ex As Exception
            Dim objError As New Belbenix.IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message)
        End Try

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click

        ' The cursor is not changed here, because the handler spends its time in a modal dialog.
        Try
            Dim frmDateUpdate As New frmInvoiceDateDueUpdate
            Dim blnSelectionMade As Boolean = False

            For Each dtr As Xceed.Grid.DataRow In dgInvoices.DataRows
                If dtr.IsSelected Then
                    frmDateUpdate.AddInvoiceNumber(CType(CType(dtr, Xceed.Grid.CellRow).Cells("InvoiceNum").Value, Integer))
                    blnSelectionMade = True
                End If
            Next

            ' The dialog is shown only when at least one row was selected. With no selection, the
            ' handler does nothing and shows no message.
            If blnSelectionMade Then
                ' The success message depends on the dialog returning OK, so cancelling it shows
                ' nothing.
                If frmDateUpdate.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    MessageBox.Show("Invoice Date Dues Updated.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                End If
            End If
        Catch ex As Exception
            Dim objError As New Belbenix.IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim arrInvoiceNums As New ArrayList
            Dim arrItemNums As New ArrayList
            Dim frmAutoGeneratePayment As New frmInvoiceAutoGeneratePayment
            ' The target dataset is emptied first so that only rows imported below reach the
            ' payment form.
            frmAutoGeneratePayment.DsInvoicesAndProfiles1.Clear()

            'Build list of selected invoice numbers.
            For Each dtr As Xceed.Grid.DataRow In dgInvoices.DataRows
                If dtr.IsSelected Then

                    ' Each selected grid row is matched against every row of the form's dataset by
                    ' comparing InvoiceNum as strings. This recovers the full record whatever
                    ' columns the grid shows. Each match also costs one database query in
                    ' InvoiceHasPayment.
                    For Each dtrInvoiceDataRows As DataRow In DsInvoicesAndProfiles1.Tables(0).Rows
                        If CType(dtr, Xceed.Grid.CellRow).Cells("InvoiceNum").Value.ToString = dtrInvoiceDataRows("InvoiceNum").ToString Then
                            ' Only invoices with no rows in InvoicePayments are kept. An invoice
                            ' with any payment at all is skipped.
                            If InvoiceHasPayment(dtrInvoiceDataRows) = False Then
                                ' ImportRow copies the source row's values into the payment form's
                                ' table. The browser's own dataset is left unchanged.
                                frmAutoGeneratePayment.DsInvoicesAndProfiles1.Tables(0).ImportRow(dtrInvoiceDataRows)
                                arrInvoiceNums.Add(CInt(dtrInvoiceDataRows("InvoiceNum")))
                            End If
                        End If
                    Next
                End If
            Next

            'Build the list of itemnums associated with the selected invoice numbers
            If arrInvoiceNums.Count > 0 Then

                Dim objData As New IG_Data("")
                ' The integer invoice numbers are joined into the IN list. This returns each item
                ' number that appears on any of the kept invoices once.
                objData.OpenDataReader("Select Distinct ItemNum From InvoiceLineItem Where InvoiceNum in (" & objData.ConvertArraylistToCommaSeperatedString(arrInvoiceNums) & ")")
                Do While objData.DataReader.Read
                    arrItemNums.Add(objData.DataReader.GetInt32(0))
                Loop
                ' The reader is closed and the data object disposed before a new IG_Data is opened
                ' for the package query.
                objData.CloseDataReader()
                objData.Dispose()

                'Build list of distinct accounting package IDs
                Dim objPackageIDData As New IG_Data("")
                objPackageIDData.OpenDataReader("Select Distinct AccountingPackageID From RevenueItems Where ItemNum in (" & objData.ConvertArraylistToCommaSeperatedString(arrItemNums) & ")")

                Do While objPackageIDData.DataReader.Read
                    ' Every distinct accounting package ID is handed to the payment form. A
                    ' package ID of 0 also sets IncludeNone.
                    frmAutoGeneratePayment.AddAccountingPackageIDs(objPackageIDData.DataReader.GetInt32(0))
                    If objPackageIDData.DataReader.GetInt32(0) = 0 Then
                        frmAutoGeneratePayment.IncludeNone = True
                    End If
                Loop

                objPackageIDData.CloseDataReader()
                objPackageIDData.Dispose()

                ' Package info is requested only after all IDs and IncludeNone have been set, and
                ' before the dialog opens.
                frmAutoGeneratePayment.GetAccountingPackageInfo()


                frmAutoGeneratePayment.ShowDialog()
            Else
                ' This message is reached when no selected invoice survived the no-payment filter,
                ' including when nothing was selected.
                MessageBox.Show("Please select invoices with outstanding balances that do not have any payments.", "Notice", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Catch ex As Exception
            Dim objError As New Belbenix.IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Returns True when InvoicePayments holds at least one row whose InvoiceNumber equals the
    ''' row's InvoiceNum. For example, a count of 2 gives True and a count of 0 gives False.
    ''' </summary>
    Private Function InvoiceHasPayment(ByVal row As DataRow) As Boolean

        Dim blnFound As Boolean = False
        Try
            Dim objData As New IG_Data("")
            Dim intCnt As Integer = objData.ExecuteScalarCommand("Select Count(*) from InvoicePayments Where InvoiceNumber = " & CInt(row("InvoiceNum")).ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing)
            objData.Dispose()
            If intCnt > 0 Then blnFound = True

        Catch ex As Exception
            ' Rethrowing with Throw ex sends the failure to the calling handler's Catch, which
            ' logs it. The reported stack trace then begins at this method.
            Throw ex
        End Try

        Return blnFound

    End Function
    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            Dim arrInvoiceNums As New ArrayList
            Dim frmAddTax As New frmInvoiceAddTax
            ' intRecordCnt counts the invoices that passed both checks, so it always equals
            ' arrInvoiceNums.Count.
            Dim intRecordCnt As Integer = 0

            'Clear out the temporary dataset
            frmAddTax.DsInvoicesAndProfiles1.Clear()

            'Build list of selected invoice numbers.
            For Each dtr As Xceed.Grid.DataRow In dgInvoices.DataRows
                If dtr.IsSelected Then

                    'Go back and get the full record from the actually dataset so we don't have to worry about which columns we are
                    'returning at various location in the grid.
                    For Each dtrInvoiceDataRows As DataRow In DsInvoicesAndProfiles1.Tables(0).Rows

                        ' Because And does not short-circuit, Posted is converted for every
                        ' scanned row, not only for the matching one. A Posted value of 0 marks an
                        ' invoice as unposted and eligible.
                        If CType(dtr, Xceed.Grid.CellRow).Cells("InvoiceNum").Value.ToString = dtrInvoiceDataRows("InvoiceNum").ToString And CInt(dtrInvoiceDataRows("Posted")) = 0 Then
                            'Make sure this invoice has taxable line items
                            Dim objTaxData As New IG_Data("")
                            ' This runs one count query per matching invoice, counting its line
                            ' items where Taxable = 1.
                            Dim intTaxCNT As Integer = objTaxData.ExecuteScalarCommand("Select Count(*) from InvoiceLineItem Where Taxable = 1 And InvoiceNum = " & CInt(dtrInvoiceDataRows("InvoiceNum")).ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing)
                            ' An unposted invoice with no taxable line items is left out of the
                            ' tax form.
                            If intTaxCNT > 0 Then
                                frmAddTax.DsInvoicesAndProfiles1.Tables(0).ImportRow(dtrInvoiceDataRows)
                                arrInvoiceNums.Add(CInt(dtrInvoiceDataRows("InvoiceNum")))
                                intRecordCnt += 1
                            End If
                        End If
                    Next
                End If
            Next

            If intRecordCnt > 0 Then

                Dim objData As New IG_Data("")
                ' Top 1 without an ordering returns one package ID from all line items of the kept
                ' invoices. If those invoices span several packages, only one of them reaches the
                ' form.
                frmAddTax.AccountingPackageID = objData.ExecuteScalarCommand("Select Top 1 RevenueItems.AccountingPackageID From RevenueItems, InvoiceLineItem Where RevenueItems.ItemNum = InvoiceLineItem.ItemNum And InvoiceLineItem.InvoiceNum In (" & objData.ConvertArraylistToCommaSeperatedString(arrInvoiceNums) & ")", IG_Data.ExpectedType.NumberType, Nothing, Nothing)
                frmAddTax.ShowDialog()

            Else
                ' This is shown when no selected invoice is both unposted and carrying taxable
                ' items.
                MessageBox.Show("No eligible invoices selected.  Invoices need to be unposted and have taxable line items.", "Notice", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If

        Catch ex As Exception
            Dim objError As New Belbenix.IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Adds each number to lstInvoiceNumbers unless IndexOf already finds it. Each add happens
    ''' before the next check, so a number repeated in the input is added only once.
    ''' </summary>
    Public Sub AddInvoiceNumbers(ByRef invoiceNums As List(Of Integer))
        For Each invoiceNum As Integer In invoiceNums
            If lstInvoiceNumbers.Items.IndexOf(invoiceNum) < 0 Then
                lstInvoiceNumbers.Items.Add(invoiceNum)
            End If
        Next invoiceNum
    End Sub

    ''' <summary>
    ''' Collects the selected invoices, resolves one contact address per profile, and opens the
    ''' mailer with those recipients. When bolRespectPreferredBillingMethod is True, only rows whose
    ''' lower-cased PreferredBillingMethod equals const_PbmBothString or const_PbmEmailString are
    ''' included.
    ''' </summary>
    Private Function EmailSelectedInvoices(Optional ByVal bolRespectPreferredBillingMethod As Boolean = False)

        Try

            ' With no selected rows, nothing is built and no mailer opens.
            If dgInvoices.SelectedRows.Count > 0 Then
                Dim frmEmail As New frmMailer
                ' Despite its name, this string collects invoice numbers, not email addresses. It
                ' becomes the IN list for GetInvoiceContactEmails.
                Dim strProfileEmails As String = ""

                For Each dtr As Xceed.Grid.DataRow In dgInvoices.DataRows
                    If dtr.IsSelected Then
                        If Not bolRespectPreferredBillingMethod OrElse {const_PbmBothString, const_PbmEmailString}.Contains(CType(dtr, Xceed.Grid.CellRow).Cells("PreferredBillingMethod").Value.ToString.ToLower) Then
                            ' The first number is written without a separator, and later ones are
                            ' appended after ", ". For example, selecting invoices 12 and 15 gives
                            ' "12, 15".
                            If strProfileEmails.Trim = "" Then
                                strProfileEmails = CInt(CType(dtr, Xceed.Grid.CellRow).Cells("InvoiceNum").Value).ToString
                            Else
                                strProfileEmails += ", " & CInt(CType(dtr, Xceed.Grid.CellRow).Cells("InvoiceNum").Value).ToString
                            End If
                        End If
                    End If
                Next

                Dim DtEmails As DataTable = GetInvoiceContactEmails(strProfileEmails)

                Dim DtDestinations As New DataTable
                DtDestinations.Columns.Add("ProfileName")
                DtDestinations.Columns.Add("Email")
                DtDestinations.Columns.Add("ProfileID", Type.GetType("System.Int32"))

                For Each DrProfile As DataRow In DtEmails.Rows

                    ' Each later non-blank column overwrites the earlier choice. The precedence is
                    ' therefore InvoiceAttentionEmail, then AttentionEmail, then MainContactEmail,
                    ' then ProfileEmail. For example, a ProfileEmail of a and an AttentionEmail of
                    ' b yields b. When all four are blank, the address stays empty.
                    Dim strEmailAddress As String = ""
                    If DrProfile!ProfileEmail.ToString.Trim <> "" Then
                        strEmailAddress = DrProfile!ProfileEmail.ToString.Trim
                    End If

                    If DrProfile!MainContactEmail.ToString.Trim <> "" Then
                        strEmailAddress = DrProfile!MainContactEmail.ToString.Trim
                    End If

                    If DrProfile!AttentionEmail.ToString.Trim <> "" Then
                        strEmailAddress = DrProfile!AttentionEmail.ToString.Trim
                    End If

                    If DrProfile!InvoiceAttentionEmail.ToString.Trim <> "" Then
                        strEmailAddress = DrProfile!InvoiceAttentionEmail.ToString.Trim
                    End If

                    Dim DrNewProfile As DataRow = DtDestinations.NewRow
                    DrNewProfile!ProfileName = DrProfile!ProfileName.ToString
                    DrNewProfile!Email = strEmailAddress
                    DrNewProfile!ProfileID = CInt(DrProfile!ProfileID)
                    DtDestinations.Rows.Add(DrNewProfile)

                Next

                ' ToTable with distinct set to True collapses rows that share the same name, email
                ' and ID. The query can return one row per billing on the invoice's line items, so
                ' a profile repeats only when its chosen address differs between rows.
                DtDestinations = DtDestinations.DefaultView.ToTable(True, New String() {"ProfileName", "Email", "ProfileID"})

                For Each DrProfile As DataRow In DtDestinations.Rows
                    ' Each destination becomes a row in the mailer's To grid with email on, fax
                    ' off and an empty fax number. EndEdit commits the new row.
                    Dim dgRowTo As Xceed.Grid.DataRow = frmEmail.dgTo.DataRows.AddNew()
                    CType(dgRowTo, Xceed.Grid.CellRow).Cells("ProfileName").Value = DrProfile.Item("ProfileName")
                    CType(dgRowTo, Xceed.Grid.CellRow).Cells("SendEmail").Value = True
                    CType(dgRowTo, Xceed.Grid.CellRow).Cells("SendFax").Value = False
                    CType(dgRowTo, Xceed.Grid.CellRow).Cells("Email").Value = DrProfile.Item("Email")
                    CType(dgRowTo, Xceed.Grid.CellRow).Cells("Fax").Value = ""
                    CType(dgRowTo, Xceed.Grid.CellRow).Cells("ProfileID").Value = DrProfile.Item("ProfileID")
                    CType(dgRowTo, Xceed.Grid.CellRow).EndEdit()
                Next

                frmEmail.WindowState = FormWindowState.Maximized
                ' The mailer opens maximized under the same MDI parent as this browser.
                frmEmail.MdiParent = MdiParent
                frmEmail.ShowInSelvaTix()

            End If
        Catch objException As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = objException.StackTrace
            objError.ErrorMessage = objException.Message
            If Not objException.InnerException Is Nothing Then objError.InnerException = objException.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(objException.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function
    ''' <summary>
    ''' strInvoiceNumbers is inserted into the IN clause exactly as given, so callers pass a
    ''' comma-separated list of integers. The result has one row per distinct combination of the
    ''' selected columns. ISNULL turns a missing contact into ''. The main contact is the first
    ''' related profile with MainContact = 1. The attention email comes from the line item's
    ''' billing, and only when its BillingID is above 0. The invoice attention email comes from
    ''' Invoice.CommunicateWithProfileID.
    ''' </summary>
    Private Function GetInvoiceContactEmails(ByVal strInvoiceNumbers As String) As DataTable

        Dim DoDataObject As New IG_Data("")
        Dim DtInvoiceEmails As New DataTable
        Dim strSQL As String
        strSQL = "Select Distinct ProfileOuter.ReportName as ProfileName, ProfileOuter.ProfileID as ProfileID, ProfileOuter.Email as ProfileEmail, ISNULL((Select Top 1 ProfileMain.ProfileID From ProfileRelations Inner Join Profile ProfileMain On ProfileRelations.RelProfileID = ProfileMain.ProfileID Where ProfileRelations.ProfileID = ProfileOuter.ProfileID and MainContact = 1), '') as MainContactProfileID, ISNULL((Select Top 1 ProfileMain.Email From ProfileRelations Inner Join Profile ProfileMain On ProfileRelations.RelProfileID = ProfileMain.ProfileID Where ProfileRelations.ProfileID = ProfileOuter.ProfileID and MainContact = 1), '') as MainContactEmail, ISNULL((Select Top 1 ProfileAttention.ProfileID From Profile ProfileAttention Inner Join Billing on Billing.CommunicateWithProfileID = ProfileAttention.ProfileID Where Billing.BillingID = InvoiceLineItem.BillingID and InvoiceLineItem.BillingID > 0), '') as AttentionProfileID, ISNULL((Select Top 1 ProfileAttention.Email From Profile ProfileAttention Inner Join Billing on Billing.CommunicateWithProfileID = ProfileAttention.ProfileID Where Billing.BillingID = InvoiceLineItem.BillingID and InvoiceLineItem.BillingID > 0), '') as AttentionEmail, Invoice.CommunicateWithProfileID as InvoiceAttentionProfileID , ISNULL((Select Top 1 ProfileInvoiceAttention.Email From Profile ProfileInvoiceAttention Where ProfileInvoiceAttention.ProfileID = Invoice.CommunicateWithProfileID), '') as InvoiceAttentionEmail From Profile ProfileOuter Inner Join Invoice on Invoice.ProfileID = ProfileOuter.ProfileID Inner Join InvoiceLineItem on Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum Where InvoiceLineItem.InvoiceNum in (" & strInvoiceNumbers & ")"
        ' The filled table's column names come from the SQL aliases. EmailSelectedInvoices reads
        ' ProfileName, ProfileID, ProfileEmail, MainContactEmail, AttentionEmail and
        ' InvoiceAttentionEmail from it.
        DoDataObject.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(DtInvoiceEmails)

        Return DtInvoiceEmails
    End Function

End Class
