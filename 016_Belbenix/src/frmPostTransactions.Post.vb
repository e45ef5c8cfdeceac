' Turns the rows left in the transaction grid's table into WC_TransactionDetail objects.
' WC_TransactionManager converts them into transaction lines and posts them in one database
' transaction. The screen then switches to its posted state through mbol_TransactionsPosted, which
' cmdReport_Click reads to choose between the Excel export and the batch report. When journal
' entries are wanted and a package is chosen, ExportJournalEntries reads the journal-entry grid
' separately, groups its rows by apply date and sends one entry per date. Its returned sentence is
' appended to the final message.
Imports BelreNo
Imports WelviNo

''' <summary>
''' Posting for the Post Transactions screen: the rows left in the grid become transaction details and are
''' posted under the batch through WC_TransactionManager.PostTransactions (as 013 WC_PostTransactionsViewModel
''' posts them); the summary journal entries then go to a Microsoft Dynamics GP, QuickBooks or Intacct package.
''' </summary>
Partial Public Class frmPostTransactions

    ''' <summary>The "Show xml sent to MDGP" choice applies only when journal entries go to a GP package.</summary>
    Private Sub SetAccountingPackageSpecificUIDisplay()
        ' Stays False when nothing is selected or the package ID is 0 or less, which hides the
        ' checkbox.
        Dim bolGP As Boolean = False
        If ddAccountingPackage.SelectedItem IsNot Nothing Then
            Dim accountingPackageID As Integer = CInt(CType(ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID"))
            If accountingPackageID > 0 Then
                bolGP = (mobj_AP.GetAccountingPackageDataRow(accountingPackageID).PackageType = 2)
            End If
        End If
        chkShowMDGPXML.Visible = bolGP
        ' Unchecking keeps a hidden box from triggering the XML display during export.
        If Not bolGP Then chkShowMDGPXML.Checked = False
    End Sub

    Private Sub PostTransactionsAndExportToAccountingSoftware()
        Dim strBatch As String = txtBatch.Text.Trim
        ' A selected package is required here; an ID of 0 still posts but skips the journal-entry
        ' export.
        Dim accountingPackageID As Integer = CInt(CType(ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID"))

        Dim objDetails As New List(Of WC_TransactionDetail)
        For Each drTransaction As DataRow In DsTransactions1.Tables(0).Rows
            ' Rows removed from the grid are Deleted in the table, and reading their fields would
            ' throw, so they are skipped.
            If drTransaction.RowState = DataRowState.Deleted Then Continue For
            Dim objDetail As New WC_TransactionDetail
            objDetail.TranType = drTransaction("TranType").ToString
            objDetail.TranID = CInt(drTransaction("TranID"))
            ' Invoice and payment header numbers are set only when present, so a null column
            ' leaves the detail's default.
            If Not IsDBNull(drTransaction("InvoiceNum")) Then objDetail.InvoiceNum = CInt(drTransaction("InvoiceNum"))
            If Not IsDBNull(drTransaction("PaymentHeaderID")) Then objDetail.PaymentHeaderID = CInt(drTransaction("PaymentHeaderID"))
            objDetail.ApplyDate = CDate(drTransaction("ApplyDate"))
            objDetail.TranAmount = CDbl(drTransaction("TranAmount"))
            objDetail.TranCode = drTransaction("TranCode").ToString
            objDetail.DebitAccount = drTransaction("DebitAccount").ToString
            objDetail.CreditAccount = drTransaction("CreditAccount").ToString
            objDetail.DebitAccountDescr = drTransaction("DebitAccountDescr").ToString
            objDetail.CreditAccountDescr = drTransaction("CreditAccountDescr").ToString
            objDetail.Descr = drTransaction("Descr").ToString
            objDetail.AccountingPackageID = accountingPackageID
            objDetails.Add(objDetail)
        Next

        Dim objTransactionManager As New WC_TransactionManager
        ' Details are converted into transaction lines before any connection is opened.
        Dim objLines As List(Of WC_Transaction) = objTransactionManager.GetTransactionsFromTransactionDetail(objDetails)

        Dim objData As New WC_Data
        objData.Connection.Open()
        ' All lines post inside one transaction on the WC_Data connection; the commit happens only
        ' if PostTransactions returns normally.
        Dim objTransaction As SqlClient.SqlTransaction = objData.Connection.BeginTransaction()
        Try
            objTransactionManager.PostTransactions(objLines, strBatch, WC_ApplicationManager.ApplicationInstance.WC_Username, Date.Now, objData.Connection, objTransaction)
            objTransaction.Commit()
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
        Finally
            ' The connection is released whether posting committed or rolled back.
            objData.Dispose()
        End Try

        ' Disabling Post keeps the same rows from being posted twice; the flag switches cmdReport
        ' to the batch report.
        mbol_TransactionsPosted = True
        cmdPost.Enabled = False
        cmdReport.Text = "View Posting Report"
        cmdReport.Enabled = True
        lblStatus.Text = "Transactions posted in batch " & strBatch

        Dim strMessage As String = "The transactions are posted in batch " & strBatch & "."
        ' Every returned sentence starts with a space, so it reads as a continuation of the posted
        ' message.
        If chkCreateJE.Checked AndAlso accountingPackageID > 0 Then
            strMessage &= ExportJournalEntries(mobj_AP.GetAccountingPackageDataRow(accountingPackageID), strBatch)
        End If

        MessageBox.Show(strMessage, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Sends the summary journal entries to the package, one balanced entry for each apply date: Microsoft
    ''' Dynamics GP (PackageType 2) through IG_MicrosoftDynamics_GP, QuickBooks (PackageType 1) as a journal entry
    ''' through IG_QuickBooks, both as frmGLEntry does for a single entry, Intacct (PackageType 3) as a GL
    ''' transaction in the journal mapped to the package (ExternalSystemMap: AccountingPackage to IntacctJournal)
    ''' through TelviTo.WC_Intacct. Returns the line for the final message.
    ''' </summary>
    Private Function ExportJournalEntries(ByVal drAcctPackage As dsAccountingPackages.AccountingPackagesRow, ByVal strBatch As String) As String
        ' Collects distinct apply dates by date part, in grid order: rows dated on the morning of
        ' one day, at midnight that day, and on the next day give two dates.
        Dim alApplyDates As New ArrayList
        For Each drJE As Xceed.Grid.DataRow In dgJournalEntries.DataRows
            Dim dtApplyDate As Date = CDate(drJE.Cells("ApplyDate").Value).Date
            If Not alApplyDates.Contains(dtApplyDate) Then alApplyDates.Add(dtApplyDate)
        Next
        Dim strMemo As String = "SyvaTix Export Batch " & strBatch

        Select Case drAcctPackage.PackageType
            Case 2 ' GP
                Dim objGP As New IG_MicrosoftDynamics_GP(drAcctPackage.MDGP_ConnectionString)
                Dim strXML As String = ""
                ' The grid is rescanned for each date, so each row goes only into the entry for
                ' its own date.
                For Each dtApplyDate As Date In alApplyDates
                    For Each drJE As Xceed.Grid.DataRow In dgJournalEntries.DataRows
                        If CDate(drJE.Cells("ApplyDate").Value).Date <> dtApplyDate Then Continue For
                        objGP.AddGLLineItemNode(drJE.Cells("Account").Value.ToString, strBatch, CDbl(drJE.Cells("Debit").Value), CDbl(drJE.Cells("Credit").Value), strMemo, dtApplyDate)
                    Next
                    ' Lines added above become one GL entry for this date; the returned XML is
                    ' accumulated for the optional display.
                    strXML &= objGP.CreateGLEntry(strBatch, strMemo, dtApplyDate)
                Next
                If chkShowMDGPXML.Checked Then
                    MessageBox.Show(strXML, "XML sent to MDGP", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Return " Journal entries were created in Microsoft Dynamics GP."
            Case 1 ' QuickBooks
                Dim objQB As New IG_QuickBooks
                objQB.ConnectToQuickBooks(drAcctPackage.QB_ApplicationDirectory, drAcctPackage.QB_CompanyFile)
                Try
                    For Each dtApplyDate As Date In alApplyDates
                        ' Clearing before each date makes every request carry a single journal
                        ' entry; without it, earlier dates' entries would be sent again.
                        objQB.QBRequestMsgSet.ClearRequests()
                        Dim qbfcJournalEntryAdd As QBFC4Lib.IJournalEntryAdd = objQB.QBRequestMsgSet.AppendJournalEntryAddRq
                        qbfcJournalEntryAdd.TxnDate.SetValue(dtApplyDate)
                        ' RefNumber keeps the first 11 characters: batch "REV-BATCH-00017" becomes
                        ' "REV-BATCH-0".
                        qbfcJournalEntryAdd.RefNumber.SetValue(Microsoft.VisualBasic.Left(strBatch, 11))
                        qbfcJournalEntryAdd.Memo.SetValue(strMemo)
                        For Each drJE As Xceed.Grid.DataRow In dgJournalEntries.DataRows
                            If CDate(drJE.Cells("ApplyDate").Value).Date <> dtApplyDate Then Continue For
                            Dim strAccount As String = drJE.Cells("Account").Value.ToString
                            ' Amounts are rounded to cents and zero sides are skipped. A row with
                            ' debit 0.004 and credit 12.5 adds one credit line of 12.50; a row
                            ' with both sides non-zero adds two lines.
                            If Math.Round(CDbl(drJE.Cells("Debit").Value), 2) <> 0 Then
                                Dim qbfcJournalDebitLine As QBFC4Lib.IJournalDebitLine = qbfcJournalEntryAdd.ORJournalLineList.Append.JournalDebitLine
                                qbfcJournalDebitLine.AccountRef.FullName.SetValue(strAccount)
                                qbfcJournalDebitLine.Amount.SetValue(Math.Round(CDbl(drJE.Cells("Debit").Value), 2))
                                qbfcJournalDebitLine.Memo.SetValue(strMemo)
                            End If
                            If Math.Round(CDbl(drJE.Cells("Credit").Value), 2) <> 0 Then
                                Dim qbfcJournalCreditLine As QBFC4Lib.IJournalCreditLine = qbfcJournalEntryAdd.ORJournalLineList.Append.JournalCreditLine
                                qbfcJournalCreditLine.AccountRef.FullName.SetValue(strAccount)
                                qbfcJournalCreditLine.Amount.SetValue(Math.Round(CDbl(drJE.Cells("Credit").Value), 2))
                                qbfcJournalCreditLine.Memo.SetValue(strMemo)
                            End If
                        Next
                        ' Sends this date's entry before the next date's request is built.
                        objQB.GetQBRequest(QBFC4Lib.ENResponseType.rtJournalEntryAddRs)
                    Next
                Finally
                    ' Closes the session even when a request throws partway through the dates.
                    objQB.CloseQuickBooksConnection()
                End Try
                Return " Journal entries were created in QuickBooks."
            Case 3 ' Intacct
                ' The target journal comes from the mapping of this package ID to an Intacct
                ' journal ID. Without a mapping, nothing is sent and the returned sentence says
                ' so.
                Dim objJournal As WelviNo.WC_ExternalSystemMap = New WC_ExternalSystemMapManager().GetWCSystemMapFromWCID(drAcctPackage.AccountingPackageID, WelviNo.WC_ExternalSystemMap.WCIDTypeEnum.AccountingPackage, WelviNo.WC_ExternalSystemMap.ExternalIDTypeEnum.IntacctJournal)
                If objJournal Is Nothing OrElse String.IsNullOrEmpty(objJournal.ExternalID) Then
                    Return " No Intacct journal is set for " & drAcctPackage.Name & ", so no journal entries were sent to Intacct."
                End If
                Dim objIntacct As New TelviTo.WC_Intacct(drAcctPackage.Intacct_CustomerID, drAcctPackage.Intacct_UserID, drAcctPackage.Intacct_Password)
                Dim strErrors As String = ""
                For Each dtApplyDate As Date In alApplyDates
                    Dim objEntries As New List(Of TelviTo.Intacct.API21.glentry)
                    For Each drJE As Xceed.Grid.DataRow In dgJournalEntries.DataRows
                        If CDate(drJE.Cells("ApplyDate").Value).Date <> dtApplyDate Then Continue For
                        Dim strAccount As String = drJE.Cells("Account").Value.ToString
                        If Math.Round(CDbl(drJE.Cells("Debit").Value), 2) <> 0 Then
                            ' The amount is formatted with the invariant culture, so 1234.5
                            ' becomes "1234.50" with a period whatever the user's locale.
                            objEntries.Add(New TelviTo.Intacct.API21.glentry With {.trtype = "debit", .amount = Math.Round(CDbl(drJE.Cells("Debit").Value), 2).ToString("0.00", Globalization.CultureInfo.InvariantCulture), .glaccountno = strAccount, .memo = strMemo})
                        End If
                        If Math.Round(CDbl(drJE.Cells("Credit").Value), 2) <> 0 Then
                            objEntries.Add(New TelviTo.Intacct.API21.glentry With {.trtype = "credit", .amount = Math.Round(CDbl(drJE.Cells("Credit").Value), 2).ToString("0.00", Globalization.CultureInfo.InvariantCulture), .glaccountno = strAccount, .memo = strMemo})
                        End If
                    Next
                    ' An empty string means success. Errors are collected instead of thrown, so
                    ' one failing date does not stop the later dates.
                    Dim strError As String = objIntacct.CreateGLTransaction(objJournal.ExternalID, dtApplyDate, strMemo, strBatch, objEntries)
                    If strError <> "" Then strErrors &= " " & dtApplyDate.ToShortDateString & ": " & strError
                Next
                If strErrors <> "" Then Return " Intacct did not create every journal entry:" & strErrors
                Return " Journal entries were created in Intacct."
            Case Else
                ' Other package types still post; only the export is skipped.
                Return " This screen sends journal entries only to Microsoft Dynamics GP, QuickBooks and Intacct; none were sent to " & drAcctPackage.Name & "."
        End Select
    End Function

    ''' <summary>
    ''' Before posting, the detail transactions go to Excel; after posting, the debit/credit report of the
    ''' posting batch opens (the report 026's Post Transactions tab shows).
    ''' </summary>
    Private Sub cmdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The flag set after posting switches this button from the Excel export to the batch
            ' report.
            If Not mbol_TransactionsPosted Then
                Dim iex As New IG_ExcelExport
                iex.CreateExcelFileFromXceedGrid(Me.dgTransactions)
            Else
                Dim colParams As New ArrayList
                ' The same apply-date range the transactions were selected with (GetTransactions).
                Dim dtpStartDate As DateTime = CDate(dteTranStartDate.Value.ToShortDateString)
                ' The end bound is the day after the chosen end date, at midnight, so transactions
                ' at any time on the end date fall inside the range.
                Dim dtpEndDate As DateTime = CDate(dteTranEndDate.Value.AddDays(1).ToShortDateString)
                If chkShowAllUnpostedTransactions.Checked Then
                    ' Showing all unposted transactions widens the report's range to the same
                    ' fixed span used when selecting them.
                    dtpStartDate = New DateTime(1900, 1, 1)
                    dtpEndDate = New DateTime(2100, 1, 1)
                End If
                colParams.Add(New Object() {"BeginDate", "", dtpStartDate})
                colParams.Add(New Object() {"EndDate", "", dtpEndDate})
                colParams.Add(New Object() {"Batch", "", txtBatch.Text.Trim})
                WC_WindowsFormApplication.GetWPFCommandObject().Report_ViewReport("\Reports\Revenue_DebitCreditTransactionsByBatchPosting.rpt", colParams, False, 0, False, False, False)
            End If
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
