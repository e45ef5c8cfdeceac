' Manages a grid of stored credit card payments: it masks card numbers for display, saves edited
' rows, voids pending authorizations, opens the invoices for selected rows, and refunds selected
' payments. Grid rows read from and write to rows of DsCCPayments21. DecryptCreditCardNumbers
' writes masked numbers into the grid and then accepts changes, so SaveCreditCardChanges later
' sees only the user's own edits as Modified rows. After a save or a refund,
' GetCreditCardPayments, AddRefundDataToDataTable and AddVoidDataToDataTable run in that order to
' reload the grid and its refund and void data.
Imports BelreNo

Partial Public Class frmCreditCardPayments
    Inherits WC_WindowsForm

#Region "  Private Instance Objects  "
#End Region

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Looks up the payment's stored card number, then looks for an authorization TransactionKey
    ''' recorded for that same stored value. A non-empty key means an authorization is still
    ''' pending. The void goes through the gateway chosen in ddCCGateway, using that gateway's API
    ''' login and transaction key. The authorization rows are deleted only after VoidTransaction
    ''' returns, so a failed void rethrows and leaves the CC_Authorizations row in place.
    ''' </summary>
    Private Sub CheckForCCAuthorizationAndDeleteIt(row As Xceed.Grid.DataRow)
        Try
            Dim cardNum As String
            Dim objIG_Data As IG_Data = New IG_Data("")
            cardNum = objIG_Data.ExecuteScalarCommand("Select CardNum From CC_Payment Where CC_PaymentID = " & row.Cells("CC_PaymentID").Value.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
            Dim transactionKey As String
            ' Single quotes are doubled so the card number stays inside the SQL string literal.
            transactionKey = objIG_Data.ExecuteScalarCommand("Select TransactionKey From CC_Authorizations Where CardNum = '" & cardNum.Replace("'", "''") & "'", IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
            If transactionKey.Length > 0 Then
                '-- This Credit Card Number has not been settled yet.
                '-- So, it must first be voided.
                Dim objIG_AuthNet As IG_AuthNet = New IG_AuthNet
                Dim objIG_CCG As IG_CCGateway = New IG_CCGateway
                ' A gateway must be selected in ddCCGateway, because its CCGatewayID picks the
                ' credentials used for the void.
                Dim objCCG As dsCCGateways.CCGatewaysRow = objIG_CCG.GetCCGatewayDataRow(CType(CType(Me.ddCCGateway.SelectedItem, DataRowView).Item("CCGatewayID"), Integer))
                objIG_AuthNet.VoidTransaction(objCCG.AuthNet_APILogin, objCCG.AuthNet_APITranKey, transactionKey)
                objIG_Data.ExecuteDeleteCommand("Delete From CC_Authorizations Where CardNum = '" & cardNum.Replace("'", "''") & "'", Nothing, Nothing)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds a parenthesised list of the selected rows' InvoiceNum values for an IN clause. For
    ''' example, selected invoices 101 and 205 give "(101,205)". The values go in unquoted, so they
    ''' are treated as numbers.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Me.Cursor = Cursors.WaitCursor
        If dgCCPayments.DataRows.Count > 0 Then
            Dim mrow As Xceed.Grid.DataRow
            Dim sql As String
            sql = ""
            Dim row_count As Integer = 0
            For Each mrow In dgCCPayments.DataRows
                If mrow.IsSelected Then
                    row_count += 1
                    If row_count = 1 Then
                        sql = "(" & mrow.Cells("InvoiceNum").Value.ToString
                    Else
                        sql = sql & "," & mrow.Cells("InvoiceNum").Value.ToString
                    End If
                End If
            Next
            sql = sql & ")"
            Dim frm As New frmInvoicesMain
            frm.MdiParent = Me.ParentForm
            frm.WindowState = FormWindowState.Maximized
            frm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
            ' The filter query reaches frmInvoicesMain through txtSQLText before the form is shown
            ' as an MDI child.
            frm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in " & sql
            frm.ShowInSelvaTix()
        Else
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' For each grid row it counts matching CC_Authorizations, decrypts and masks the card number,
    ''' and locks the card and billing cells when an authorization exists. Rows whose Method is 1
    ''' are skipped entirely and keep their stored value. Any failure clears mbol_CardsAreDecrypted
    ''' and raises a single generic error.
    ''' </summary>
    Private Sub DecryptCreditCardNumbers()
        Try
            Dim objIGE As New IG_Encryption
            Dim objIG_Data As New IG_Data("")
            Dim objCCPayment As New IG_CCPayment
            Dim row_count As Integer
            For row_count = 0 To dgCCPayments.DataRows.Count - 1
                ' This count runs before the cell is overwritten with the masked number, so it
                ' matches on the encrypted value as it is stored in the database.
                Dim notRefunded As Integer = CType(objIG_Data.ExecuteScalarCommand("Select Count(*) From CC_Authorizations Where CardNum = '" & dgCCPayments.DataRows(row_count).Cells("CardNum").Value.ToString.Trim.Replace("'", "''") & "'", IG_Data.ExpectedType.NumberType, Nothing, Nothing), Integer)
                Dim method As Integer = CType(dgCCPayments.DataRows(row_count).Cells("Method").Value, Integer)
                Dim strCardNum As String = ""
                If method = 1 Then
                    '-- We want to leave off the last 4 digits of the paypoint authorization.
                    '-- It's not currently working. We think this is a bug in paypoint.
                Else
                    dgCCPayments.DataRows(row_count).BeginEdit()
                    strCardNum = objIGE.Decrypt(dgCCPayments.DataRows(row_count).Cells("CardNum").Value.ToString.Trim)
                    ' The grid shows only the HideCCNum result, never the full decrypted number.
                    dgCCPayments.DataRows(row_count).Cells("CardNum").Value = objCCPayment.HideCCNum(strCardNum)
                    ' Any authorization row for this card marks the payment as refunded or voided,
                    ' so its card and billing cells become read-only.
                    If notRefunded > 0 Then
                        '-- Refunded or Voided, read only.
                        dgCCPayments.DataRows(row_count).Cells("CardNum").ReadOnly = True
                        dgCCPayments.DataRows(row_count).Cells("CardType").ReadOnly = True
                        dgCCPayments.DataRows(row_count).Cells("NameOnCard").ReadOnly = True
                        dgCCPayments.DataRows(row_count).Cells("Address1").ReadOnly = True
                        dgCCPayments.DataRows(row_count).Cells("Address2").ReadOnly = True
                        dgCCPayments.DataRows(row_count).Cells("City").ReadOnly = True
                        dgCCPayments.DataRows(row_count).Cells("State").ReadOnly = True
                        dgCCPayments.DataRows(row_count).Cells("Zip").ReadOnly = True
                        dgCCPayments.DataRows(row_count).Cells("ZipExt").ReadOnly = True
                        dgCCPayments.DataRows(row_count).Cells("PIN").ReadOnly = True
                        dgCCPayments.DataRows(row_count).Cells("PhoneNum").ReadOnly = True
                        dgCCPayments.DataRows(row_count).Cells("ValidThrough").ReadOnly = True
                    End If
                    dgCCPayments.DataRows(row_count).EndEdit()
                End If
            Next
            ' The flag is set only after every row has been processed without an exception.
            mbol_CardsAreDecrypted = True
            ' Accepting changes resets row states so the masked values are not treated as user
            ' edits. Without this, every row would look Modified and SaveCreditCardChanges would
            ' rewrite all of them.
            Me.DsCCPayments21.Tables(0).AcceptChanges()
        Catch ex As Exception
            mbol_CardsAreDecrypted = False
            Throw New Exception("An error occurred trying to decrypt the credit card numbers.  You may not process any creditd cards.")
        End Try
    End Sub

    ''' <summary>
    ''' Writes back only grid rows whose source DataRow is Modified. One IG_CCPayment object is
    ''' reused for every row, and each property this method sets is reassigned per row before
    ''' UpdateCC_Payment is called.
    ''' </summary>
    Private Sub SaveCreditCardChanges()
        Try
            Dim objCCPayment As New IG_CCPayment
            For Each dr As Xceed.Grid.DataRow In dgCCPayments.DataRows
                ' Ending the grid edit pushes pending cell values into the source row, so RowState
                ' reflects them.
                dr.EndEdit()
                Dim drv As System.Data.DataRowView = dr.SourceObject
                If drv.Row.RowState = DataRowState.Modified Then
                    '-- Changes have been made.
                    drv.Row.EndEdit()
                    objCCPayment.Address1 = dr.Cells("Address1").Value.ToString
                    objCCPayment.Address2 = dr.Cells("Address2").Value.ToString
                    objCCPayment.Amount = CType(dr.Cells("Amount").Value, Decimal)
                    ' The grid's Zip cell maps to BillingZip.
                    objCCPayment.BillingZip = dr.Cells("Zip").Value.ToString

                    Dim objIG_Encryption As New IG_Encryption
                    Dim objIG_Data As New IG_Data("")
                    Dim cardNum As String
                    cardNum = objIG_Data.ExecuteScalarCommand("Select CardNum From CC_Payment Where CC_PaymentID = " & dr.Cells("CC_PaymentID").Value.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
                    ' The stored ciphertext is reloaded and decrypted for comparison. If the grid
                    ' still holds the same plain number, the stored ciphertext and old DateChanged
                    ' are kept.
                    If objIG_Encryption.Decrypt(cardNum) = dr.Cells("CardNum").Value.ToString Then
                        '-- This card num was not modified.
                        objCCPayment.CardNum = cardNum
                        objCCPayment.DateChanged = dr.Cells("DateChanged").Value.ToString
                    Else
                        '-- Encrypt it.
                        If dr.Cells("CardNum").Value.ToString.Contains("*") Then
                            '-- Leave the credit card number alone because it's masked.
                            objCCPayment.CardNum = cardNum
                            objCCPayment.DateChanged = dr.Cells("DateChanged").Value.ToString
                        Else
                            ' Only a genuinely new number is trimmed, encrypted, and given a fresh
                            ' DateChanged.
                            objCCPayment.CardNum = objIG_Encryption.Encrypt(dr.Cells("CardNum").Value.ToString.Trim)
                            objCCPayment.DateChanged = System.DateTime.Now.ToString()
                        End If
                    End If

                    objCCPayment.CardType = dr.Cells("CardType").Value.ToString
                    objCCPayment.CC_PaymentID = CType(dr.Cells("CC_PaymentID").Value, Integer)
                    ' The change is attributed to the current application user.
                    objCCPayment.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    objCCPayment.City = dr.Cells("City").Value.ToString
                    objCCPayment.State = dr.Cells("State").Value.ToString
                    objCCPayment.Country = dr.Cells("Country").Value.ToString
                    objCCPayment.NameOnCard = dr.Cells("NameOnCard").Value.ToString
                    objCCPayment.Notes = dr.Cells("Notes").Value.ToString
                    objCCPayment.PaymentDate = dr.Cells("PaymentDate").Value.ToString
                    objCCPayment.PaymentHeaderID = CType(dr.Cells("PaymentHeaderID").Value, Integer)
                    objCCPayment.PhoneNum = dr.Cells("PhoneNum").Value.ToString
                    objCCPayment.PIN = dr.Cells("PIN").Value.ToString
                    objCCPayment.ProfileID = CType(dr.Cells("ProfileID").Value, Integer)
                    objCCPayment.State = dr.Cells("State").Value.ToString
                    objCCPayment.ValidThrough = dr.Cells("ValidThrough").Value.ToString
                    objCCPayment.ZipExt = dr.Cells("ZipExt").Value.ToString
                    objCCPayment.UpdateCC_Payment()
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation it saves, then reloads the payments and their refund and void data, so
    ''' the grid shows what is stored.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click

        Dim result As DialogResult
        result = MessageBox.Show("Are you sure you want to save all your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If result = Windows.Forms.DialogResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Call SaveCreditCardChanges()
            Call GetCreditCardPayments()
            Call AddRefundDataToDataTable()
            Call AddVoidDataToDataTable()
            MessageBox.Show("Credit Card Records Updated", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Opens a fixed web page with the system's default URL handler.
    ''' </summary>
    Private Sub lnkTPN_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTPN.LinkClicked
        Try
            Dim url As String
            url = "https://lestat.processing.net/cgi-bin/vendortools/menu"
            System.Diagnostics.Process.Start(url)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Refunds the selected payments. Qualifying rows go into frmCreditCardRefunds. If that dialog
    ''' returns OK, the payment rows listed in mary_RefundedIDs and mary_NotRefundedIDs are deleted
    ''' inside one SQL transaction on SqlConnection1.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Try
            ' The dialog result is compared by its string name, "Yes".
            Dim result As String = MessageBox.Show("Are you sure you want to refund the selected Credit Card Payments?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
            If result = "Yes" Then
                Dim row_count As Integer
                row_count = 0
                Me.SqlConnection1.Open()
                ' Every delete shares this transaction, so they commit together or roll back
                ' together.
                Dim transaction As System.Data.SqlClient.SqlTransaction = Me.SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
                Try
                    Dim dt_NotRefunded As New DataTable
                    Dim frm As New frmCreditCardRefunds
                    frm.CreditCardRefundMode = frmCreditCardRefunds.CreditCardRefundModeEnum.CCPayments
                    Dim i As Integer = 0
                    Do Until row_count > dgCCPayments.DataRows.Count - 1
                        If dgCCPayments.DataRows(row_count).IsSelected Then
                            ' Only payments whose Method is 1 are considered for refund.
                            If CType(dgCCPayments.DataRows(row_count).Cells("Method").Value, Integer) = 1 Then
                                '-- Get the payment info.
                                For Each row As dsCCPayments2.CC_PaymentRow In DsCCPayments21.Tables(0).Rows
                                    ' A grid row can match several dataset rows by
                                    ' CC_TransactionID, and each match is checked on its own. For
                                    ' example, ID 42 matching one refunded row and one open row
                                    ' with Amount 10 adds only the open row, so i becomes 1.
                                    If CType(row("CC_TransactionID"), Integer) = CType(dgCCPayments.DataRows(row_count).Cells("CC_TransactionID").Value, Integer) Then
                                        ' A row qualifies only if it is not refunded, not voided,
                                        ' and has a positive amount. Rows with a zero or negative
                                        ' Amount are excluded.
                                        If CType(row("Refunded"), Integer) = 0 And CType(row("Voided"), Integer) = 0 And CType(row("Amount"), Decimal) > 0 Then
                                            frm.AddCCPaymentsRow(row)
                                            i = i + 1
                                        End If
                                    End If
                                Next
                            End If
                        End If
                        row_count = row_count + 1
                    Loop
                    ' The counter i decides whether there is anything to show. When it is 0, the
                    ' user is told and the method exits early.
                    If i > 0 Then
                        frm.ShowDialog()
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            Dim objIG_CCPayment As New IG_CCPayment

                            For Each iD As Integer In mary_RefundedIDs
                                objIG_CCPayment.CC_PaymentID = iD
                                ' IDs of 0 or less are skipped, while the ID is still assigned to
                                ' the object.
                                If iD > 0 Then
                                    objIG_CCPayment.DeleteCCPayment(Me.SqlConnection1, transaction) '-- Refunded successfully, so delete.
                                End If
                            Next

                            For Each idNotRefunded As Integer In mary_NotRefundedIDs
                                '-- Get the row.
                                For Each r As DataRow In DsCCPayments21.Tables(0).Rows
                                    If CType(r("CC_PaymentID"), Integer) = idNotRefunded Then
                                        dt_NotRefunded.ImportRow(r)
                                    End If
                                Next

                                ' Payments listed as not refunded are also deleted, using the same
                                ' transaction as the refunded ones.
                                If idNotRefunded > 0 Then
                                    objIG_CCPayment.CC_PaymentID = idNotRefunded
                                    objIG_CCPayment.DeleteCCPayment(Me.SqlConnection1, transaction)
                                End If
                            Next
                            ' The commit happens only after both delete loops finish. Any
                            ' exception before this point goes to the rollback below.
                            transaction.Commit()

                            If mary_NotRefundedIDs.Count > 0 Then
                            Else
                            End If

                        Else
                            MessageBox.Show("Refund cancelled.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Else
                        MessageBox.Show("You did not select any qualifying payments to refund.  Please note that you cannot refund already refunded payments, voided payments, or previous refund attempts.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If

                Catch ex As Exception
                    ' On any failure during collection, the dialog, or the deletes, the
                    ' transaction and the exception are passed to
                    ' IG_SQLTransaction.RollBackTransaction.
                    Call IG_SQLTransaction.RollBackTransaction(transaction, ex)
                Finally
                    ' The Finally block closes the connection after a commit, a rollback, or the
                    ' early Exit Sub.
                    If (Me.SqlConnection1.State = ConnectionState.Open) Then Call Me.SqlConnection1.Close()
                End Try
                ' The reload runs after an OK, a cancel, or a handled rollback. It does not run
                ' after the early exit for no qualifying rows.
                Call GetCreditCardPayments()
                Call AddRefundDataToDataTable()
                Call AddVoidDataToDataTable()
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Windows.Forms.Cursors.Default

    End Sub


End Class
