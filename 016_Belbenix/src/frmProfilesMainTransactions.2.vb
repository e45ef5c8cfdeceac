' Handles the transaction-tab actions on a profile form. It emails a payment receipt and can log
' it as a contact, highlights grid rows, fills whichever pie chart matches the selected
' TabControl2 tab, builds the transaction summary list, and opens the invoice and
' unapplied-payment forms. Most handlers depend on the form's mint_ProfileID and on the selected
' dgTransactions row from GetSelectedTransactionGridRowIndex. Database reads send several SELECT
' statements in one batch through IG_Data and walk the result sets in order with a counter. The
' chart and summary code parse the aging text boxes (txtAge*), so those boxes must already hold
' numeric text.
Imports Xceed.Grid
Imports Xceed.Grid.Editors
Imports System.Text.RegularExpressions
Imports System.Data.SqlClient
Imports BelreNo
Imports WelviNo

Partial Public Class frmProfilesMainTransactions

	Inherits WC_WindowsForm

#Region "Transaction Context Menu Handlers"

	''' <summary>
	''' Reads the invoice number and amount from the selected transaction row, finds the invoice's
	''' email address and asks, through a contact-type dropdown, whether to log the receipt as a
	''' contact. The dialog opens before the address check, so a missing address is reported only
	''' after the user answers.
	''' </summary>
	Private Sub mnuSendReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSendReceipt.Click
		Dim con_manager As New WC_ContactManager
		Dim ctype_manager As New WC_ContactTypeManager
		Dim receiptMgr As New WC_ReceiptManager
		Dim rowIndex As Integer = GetSelectedTransactionGridRowIndex()

		Dim invoiceNum As Integer = dgTransactions.DataRows(rowIndex).Cells("InvoiceNum").Value
		Dim paymentAmount As Decimal = dgTransactions.DataRows(rowIndex).Cells("TranAmount").Value

		Dim emailUtility = New WC_EmailUtilities()
		Dim invoiceManager = New WC_InvoiceManager("")
		Dim emailAddress As String = invoiceManager.GetInvoiceEmail(invoiceNum)

		Dim contactTypes As List(Of WelviNo.WC_ContactType) = ctype_manager.GetContactTypes
		' Each contact type becomes a name/value pair for the dropdown, and "- None -" is passed
		' as its empty choice.
		Dim contactTypesList As List(Of WelviNo.WC_NameValue) = (From x In contactTypes Select x.ToNameValue).ToList
		Dim result As WelviNo.WC_DropDownDialogResults
		result = WC_WindowsFormApplication.GetWPFCommandObject.Dialogs_DropDownMessage("Would you like to create a Contact on the selected payment's profile tracking this email receipt?", "Send Receipt", contactTypesList, "- None -", "If yes, select the contact type and click Send Receipt & create Contact.", "If no, click Send Receipt & do not create Contact.", "Send Receipt & create Contact", "Send Receipt & do not create Contact", Me)

		If String.IsNullOrWhiteSpace(emailAddress) Then
			MessageBox.Show("Cannot send receipt, profile does not have a valid email address.",
							"Could not find Email",
							MessageBoxButtons.OK,
							MessageBoxIcon.Error)
		ElseIf {"Yes", "No"}.Contains(result.DialogResult) Then
			Dim payhdrid As Integer = dgTransactions.DataRows(rowIndex).Cells("PaymentHeaderID").Value
			Dim profileId As Integer = Me.mint_ProfileID

			Dim cfgMgr As New WC_ConfigSettingManager
			' These settings supply the subject, template body and sender address. FirstOrDefault
			' returns Nothing when a setting name is absent, and reading .SettingValue would then
			' throw.
			Dim cfgs As List(Of WelviNo.WC_ConfigSetting) = cfgMgr.GetConfigSettings(33, "", "", True, False, 0)

			Dim subject As String = cfgs.FirstOrDefault(Function(x) x.SettingName = "EmailSubject").SettingValue
			Dim body As String = cfgs.FirstOrDefault(Function(x) x.SettingName = "EmailBody").SettingValue
			Dim email As String = cfgs.FirstOrDefault(Function(x) x.SettingName = "FromEmailAddress").SettingValue

			Dim paymentAccountLast4 As String = receiptMgr.GetAccountLastFour(payhdrid)
			' The receipt generator takes a list, so the single invoice number is wrapped in a
			' one-element list, and the decimal amount is converted to Double for it.
			Dim paymentIdList As List(Of Integer) = {invoiceNum}.ToList()
			Dim emailBody As String = receiptMgr.GenerateReceiptString(paymentIdList, "", paymentAccountLast4, CDbl(paymentAmount))
			' Both the configured body and the generated receipt text are passed to SendEmail,
			' addressed to the invoice's email.
			emailUtility.SendEmail(emailAddress, "", subject, body, email, emailBody, True, "", "", "", "")

			' A contact is written only when the user chose "Yes" and the form holds a saved
			' profile (ID above zero). The contact stores the receipt text as its description, the
			' sender address as its subject and a fixed early reminder date.
			If result.DialogResult = "Yes" AndAlso profileId > 0 Then
				Dim contact As New WC_Contact With {
					.ChangedBy = WC_ApplicationManager.ApplicationInstance.Username,
					.ContactDate = Date.Now,
					.ContacteeEmail = emailAddress,
					.ContactType = result.SelectedValue,
					.DateCreated = Date.Now,
					.Descr = emailBody,
					.Subject = email,
					.ReminderDate = #1900-01-01#,
					.ProfileId = profileId
				}

				WC_ContactManager.Insert(contact, Nothing, Nothing)
			End If
		End If
	End Sub

	''' <summary>
	''' Colors a row gold when its adjusted amount due, rounded to cents, is above zero. For
	''' example, 0.004 rounds to 0.00 and stays uncolored, while 0.01 is colored. Any exception,
	''' such as CDec on a null cell, silently stops the loop, and rows colored before it keep their
	''' color.
	''' </summary>
	Private Sub FormatTransactionGrid()
		Try
			For Each drow As Xceed.Grid.DataRow In dgTransactions.DataRows
				' Skips rows where the column lookup gives Nothing.
				If drow.Cells("AdjustedLineItemAmountDue") IsNot Nothing Then
					If Decimal.Round(CDec(drow.Cells("AdjustedLineItemAmountDue").Value), 2) > 0 Then
						drow.BackColor = Color.Gold
					End If
				End If
			Next
		Catch ex As Exception
		End Try
	End Sub


#End Region

#Region "PopulateTransactionCharts"
	''' <summary>
	''' Fills only the chart of the currently selected TabControl2 page: page 0 shows payments for
	''' the last four calendar years, page 1 shows dues versus non-dues invoice amounts, and page 2
	''' shows the aging buckets. Any error is recorded through IG_Error and shown, and all three
	''' charts are then hidden.
	''' </summary>
	Public Sub PopulateTransactionCharts()

		Try

			Dim data As New IG_Data("")
			Dim sSQLText As String = ""

			If Me.TabControl2.SelectedIndex = 0 Then
				'declare dates for year comparison
				Dim iCurrentYear As Integer = Date.Now.Year
				Dim iPreviousYear As Integer = iCurrentYear - 1
				Dim iYearBeforePrevious As Integer = iCurrentYear - 2
				Dim iThreeYearsBack As Integer = iCurrentYear - 3

				'declare values to sum payments by year for last four years
				Dim decCurrentYearPmtTotal As Decimal = 0.0
				Dim decPreviousYearPmtTotal As Decimal = 0.0
				Dim decYearBeforePreviousPmtTotal As Decimal = 0.0
				Dim decThreeYearsBackPmtTotal As Decimal = 0.0


				' Four statements, each limited to one year, come back as four result sets in the
				' order current year, previous year, two back, three back. A year without payments
				' returns an empty set, so its total stays 0.
				sSQLText = "Select Sum(Amount), year(ApplyDate) as PaymentYear From InvoicePayments Where " & _
							"ProfileID = " & Me.mint_ProfileID.ToString & " and year(ApplyDate) = " & iCurrentYear.ToString & " Group By Year(ApplyDate); " & _
							"Select Sum(Amount), year(ApplyDate) as PaymentYear From InvoicePayments Where " & _
							"ProfileID = " & Me.mint_ProfileID.ToString & " and year(ApplyDate) = " & iPreviousYear.ToString & " Group By Year(ApplyDate); " & _
							"Select Sum(Amount), year(ApplyDate) as PaymentYear From InvoicePayments Where " & _
							"ProfileID = " & Me.mint_ProfileID.ToString & " and year(ApplyDate) = " & iYearBeforePrevious.ToString & "  Group By Year(ApplyDate); " & _
							"Select Sum(Amount), year(ApplyDate) as PaymentYear From InvoicePayments Where " & _
							"ProfileID = " & Me.mint_ProfileID.ToString & " and year(ApplyDate) = " & iThreeYearsBack.ToString & " Group By Year(ApplyDate)"

				Dim boolIteratePaymentSums As Boolean = True
				Dim iPmtSumCounter As Integer = 0

				data.OpenDataReader(sSQLText)
				' The counter names the result set being read. It advances once per set, and
				' NextResult returning False after the fourth set ends the loop.
				Do While boolIteratePaymentSums = True

					iPmtSumCounter += 1

					Do While data.DataReader.Read

						If iPmtSumCounter = 1 Then
							decCurrentYearPmtTotal = data.DataReader(0)
						End If

						If iPmtSumCounter = 2 Then
							decPreviousYearPmtTotal = data.DataReader(0)
						End If

						If iPmtSumCounter = 3 Then
							decYearBeforePreviousPmtTotal = data.DataReader(0)
						End If

						If iPmtSumCounter = 4 Then
							decThreeYearsBackPmtTotal = data.DataReader(0)
						End If

					Loop

					boolIteratePaymentSums = data.DataReader.NextResult

				Loop

				data.DataReader.Close()

				'fill arraylists to plot on pie chart
				Dim myXValues As New ArrayList
				Dim myYValues As New ArrayList

				' Labels and values are added oldest year first, with the current year last, so
				' each X value lines up with the Y value at the same position.
				myXValues.Add(iThreeYearsBack.ToString)
				myXValues.Add(iYearBeforePrevious.ToString)
				myXValues.Add(iPreviousYear.ToString)
				myXValues.Add(iCurrentYear.ToString)
				myYValues.Add(decThreeYearsBackPmtTotal)
				myYValues.Add(decYearBeforePreviousPmtTotal)
				myYValues.Add(decPreviousYearPmtTotal)
				myYValues.Add(decCurrentYearPmtTotal)
				Me.Chart1.Series("Default").Points.DataBindXY(myXValues, {myYValues})

			End If

			'Invoice Items
			If Me.TabControl2.SelectedIndex = 1 Then
				'select sum of revenue items that are dues vs nondues based on profile
				sSQLText = "select sum(Amount) as Amount, DuesType from Invoice " & _
							"Inner Join InvoiceLineItem on Invoice.InvoicenUm = InvoiceLineitem.InvoiceNum " & _
							"inner Join RevenueItems on InvoiceLineItem.ItemNum = RevenueItems.ItemNum " & _
							"WHERE Invoice.Profileid = " & Me.mint_ProfileID.ToString & " " & _
							"Group By DuesType "

				Dim lstXValues As New ArrayList
				Dim lstYValues As New ArrayList
				data.OpenDataReader(sSQLText)
				Dim decDuesVsNonDuesTotal As Decimal = 0.0

				Do While data.DataReader.Read

					If CBool(data.DataReader("DuesType")) = True Then
						lstXValues.Add("Dues")
						lstYValues.Add(data.DataReader("Amount"))
					End If

					If CBool(data.DataReader("DuesType")) = False Then
						lstXValues.Add("Non-Dues")
						lstYValues.Add(data.DataReader("Amount"))
					End If

					decDuesVsNonDuesTotal += CDec(data.DataReader("Amount"))

				Loop
				data.CloseDataReader()
				Me.Chart2.Series("Default").Points.DataBindXY(lstXValues, {lstYValues})

				'show dues vs nondues total
				Me.lblTotalDuesVsNonDues.Text = Format(decDuesVsNonDuesTotal, "0.00")

			End If

			'Tran Age
			If Me.TabControl2.SelectedIndex = 2 Then
				'fill arraylists to plot on pie chart
				Dim myXValues2 As New ArrayList
				Dim myYValues2 As New ArrayList
				myXValues2.Add("Cur")
				myXValues2.Add("30")
				myXValues2.Add("60")
				myXValues2.Add("90")
				myXValues2.Add("120+")
				myYValues2.Add(CDec(Me.txtAgeCurrent.Text))
				myYValues2.Add(CDec(Me.txtAge30.Text))
				myYValues2.Add(CDec(Me.txtAge60.Text))
				myYValues2.Add(CDec(Me.txtAge90.Text))
				myYValues2.Add(CDec(Me.txtAge120.Text))
				Me.Chart3.Series("Default").Points.DataBindXY(myXValues2, {myYValues2})

			End If

			data.Dispose()

		Catch ex As Exception

			Const sCaption As String = "Error"
			Dim cmdButtons As MessageBoxButtons = MessageBoxButtons.OK
			Dim theIcon As MessageBoxIcon = MessageBoxIcon.Error
			' The user sees the innermost exception, while the recorded error keeps the outer
			' message, the stack trace and any inner exception text.
			Dim exIE As Exception = ex.GetBaseException

			Dim anError As New IG_Error

			With anError
				.ErrorDate = Date.Now.ToString
				.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
				.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
				.StackTrace = ex.StackTrace
				.ErrorMessage = ex.Message
				If ex.InnerException IsNot Nothing Then
					.InnerException = ex.InnerException.ToString
				End If
				.FormName = Me.Name
				.RecordError()
			End With


			MessageBox.Show(exIE.ToString, sCaption, cmdButtons, theIcon)

			Me.Chart1.Visible = False
			Me.Chart2.Visible = False
			Me.Chart3.Visible = False

		End Try

	End Sub
#End Region

#Region "GetTranSummary"
	''' <summary>
	''' Fills rows 0 to 9 of lstvTranSummary. One batch of five statements supplies, in order: all
	''' payments in the last 365 days, dues payments, non-dues payments, payments since January 1,
	''' and the average days between due date and payment date. These go into decTranWriteOffs,
	''' decTranVoids, decTranNSFs, decYTDPayments and iNumTrans respectively.
	''' </summary>
	Public Sub GetTranSummary(ByVal iProfileID As Integer)

		Try

			Dim data As New IG_Data("")
			Dim sSQLText As String = ""
			Dim decTranWriteOffs As Decimal = 0.0
			Dim decTranVoids As Decimal = 0.0
			Dim decTranNSFs As Decimal = 0.0
			Dim decYTDPayments As Decimal = 0.0
			Dim decAvgDaysToPay As Decimal = 0.0
			Dim iNumTrans As Integer = 0

			' Both dates use the current culture's short date format inside quoted SQL literals,
			' and BETWEEN includes both ends.
			Dim sDateRange As String = " '" & Date.Now.AddDays(-365).ToShortDateString & "' AND '" & Date.Now.ToShortDateString & "'"

			sSQLText = "Select sum(Amount) from InvoicePayments Where ProfileID = " & iProfileID.ToString & " AND InvoicePayments.ApplyDate Between " & sDateRange
			sSQLText = sSQLText & "; Select sum(InvoicePayments.Amount) from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineitemID = InvoiceLineItem.LineItemID " & _
			"inner join RevenueItems On InvoiceLineItem.ItemNum = RevenueItems.Itemnum Where InvoicePayments.ProfileID = " & iProfileID.ToString & " AND RevenueItems.DuesType = 1 " & _
			" AND InvoicePayments.ApplyDate Between " & sDateRange
			sSQLText = sSQLText & "; Select sum(InvoicePayments.Amount) from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineitemID = InvoiceLineItem.LineItemID " & _
			"inner join RevenueItems On InvoiceLineItem.ItemNum = RevenueItems.Itemnum Where InvoicePayments.ProfileID = " & iProfileID.ToString & " AND RevenueItems.DuesType = 0 " & _
			" AND InvoicePayments.ApplyDate Between " & sDateRange
			sSQLText = sSQLText & "; Select sum(Amount) from InvoicePayments Where ProfileID = " & iProfileID.ToString & " AND  ApplyDate Between '01/01/" & Date.Now.Year.ToString & "' AND '" & Date.Now.ToShortDateString & "'"
			sSQLText = sSQLText & "; Select avg(DateDiff(Day,Invoice.DateDue,  InvoicePayments.PaymentDate)) From Invoice Inner Join InvoiceLineItem " & _
			"On Invoice.InvoiceNum = InvoiceLineitem.InvoiceNum Inner Join InvoicePayments On InvoiceLineItem.LineItemID = " & _
			"InvoicePayments.InvoiceLineItemID Where Invoice.ProfileID = " & iProfileID.ToString

			Dim boolIterateResultSets As Boolean = True
			Dim iResultSetCounter As Integer = 0


			data.OpenDataReader(sSQLText)
			Do While boolIterateResultSets = True
				iResultSetCounter += 1

				Do While data.DataReader.Read
					If iResultSetCounter = 1 Then
						' SUM or AVG over no rows returns one NULL row, so this check leaves the
						' default 0 in place.
						If data.DataReader.IsDBNull(0) = False Then
							decTranWriteOffs = data.DataReader(0)
						End If
					End If

					If iResultSetCounter = 2 Then
						If data.DataReader.IsDBNull(0) = False Then
							decTranVoids = data.DataReader(0)
						End If
					End If

					If iResultSetCounter = 3 Then
						If data.DataReader.IsDBNull(0) = False Then
							decTranNSFs = data.DataReader(0)
						End If
					End If

					If iResultSetCounter = 4 Then
						If data.DataReader.IsDBNull(0) = False Then
							decYTDPayments = data.DataReader(0)
						End If
					End If

					If iResultSetCounter = 5 Then
						If data.DataReader.IsDBNull(0) = False Then
							' The average of DateDiff is an integer. It is stored in iNumTrans and
							' shown in row 9 formatted as "0.00".
							iNumTrans = data.DataReader(0)
						End If
					End If

				Loop

				boolIterateResultSets = data.DataReader.NextResult

			Loop

			data.CloseDataReader()

			'Select sum of payments by year
			sSQLText = "Select Sum(Amount) From InvoicePayments Where " & _
						"ProfileID = " & Me.mint_ProfileID.ToString & " Group By Year(ApplyDate)"

			Dim iNumberOfYears As Integer = 0

			data.OpenDataReader(sSQLText)
			Do While data.DataReader.Read
				iNumberOfYears += 1
				' Sums each year's payment total into decAvgDaysToPay, then divides by the number
				' of years that had payments. For example, yearly totals of 300 and 500 give 800 /
				' 2 = 400, which appears in row 8.
				decAvgDaysToPay += CDec(data.DataReader(0))
			Loop

			data.CloseDataReader()

			If iNumberOfYears > 0 Then
				decAvgDaysToPay = decAvgDaysToPay / iNumberOfYears
			Else
				decAvgDaysToPay = 0.0
			End If

			' Row 0 copies the outstanding balance text. A negative balance tints the row and adds
			' an explanatory tooltip, while any other balance restores the window color and clears
			' the tooltip. An InvalidOperationException from SetToolTip is ignored.
			Me.lstvTranSummary.Items(0).SubItems(1).Text = Me.txtAgeTotalOutstandingBal.Text

			If CDec(Me.txtAgeTotalOutstandingBal.Text) < 0 Then
				Me.lstvTranSummary.Items(0).BackColor = System.Drawing.SystemColors.Info
				Dim strTip As String = "1 or more Invoices that make up the TOTAL OUTSTANDING INVOICES" & ControlChars.CrLf & _
					"appear to have a credit balance (less than 0)." & ControlChars.CrLf & _
					"Please examine these Invoices as this is often a sign that incomplete Adjustments have been applied."
				Try
					Me.ToolTip1.SetToolTip(Me.lstvTranSummary, strTip)
				Catch exi As InvalidOperationException
					'do nothing
				End Try
			Else
				Me.lstvTranSummary.Items(0).BackColor = System.Drawing.SystemColors.Window
				Try
					Me.ToolTip1.SetToolTip(Me.lstvTranSummary, "")
				Catch exi As InvalidOperationException
					'do nothing
				End Try
			End If

			Dim unapppayDAO As New IG_UnappliedPayment

			' Row 1 shows unapplied payments. Row 2 is row 0 minus row 1, parsed back from their
			' text; for example, 250.00 − 40.00 = 210.00. Row 3 is blanked, and row 7's label is
			' rewritten with the current year.
			Me.lstvTranSummary.Items(1).SubItems(1).Text = Format(unapppayDAO.GetUnappliedPaymentsForProfile(Me.mint_ProfileID), "0.00")
			unapppayDAO = Nothing

			Me.lstvTranSummary.Items(2).SubItems(1).Text = Format(CDec(Me.lstvTranSummary.Items(0).SubItems(1).Text) - CDec(Me.lstvTranSummary.Items(1).SubItems(1).Text), "0.00")
			Me.lstvTranSummary.Items(3).SubItems(1).Text = ""
			Me.lstvTranSummary.Items(4).SubItems(1).Text = Format(decTranWriteOffs, "0.00")
			Me.lstvTranSummary.Items(5).SubItems(1).Text = Format(decTranVoids, "0.00")
			Me.lstvTranSummary.Items(6).SubItems(1).Text = Format(decTranNSFs, "0.00")
			Me.lstvTranSummary.Items(7).SubItems(0).Text = "Total Payments Since 1/1/" & Date.Today.Year.ToString
			Me.lstvTranSummary.Items(7).SubItems(1).Text = Format(decYTDPayments, "0.00")
			Me.lstvTranSummary.Items(8).SubItems(1).Text = Format(decAvgDaysToPay, "0.00")
			Me.lstvTranSummary.Items(9).SubItems(1).Text = Format(iNumTrans, "0.00")

			data.Dispose()

		Catch ex As Exception

			' Rethrows to the caller. Using Throw ex restarts the stack trace at this method.
			Throw ex

		End Try

	End Sub
#End Region

#Region "Unapplied Payments"
	''' <summary>
	''' Opens the unapplied-payment insert form under the main MDI window for this profile, with a
	''' starting amount of 0.
	''' </summary>
	Private Sub mnuTranNewNewUnappliedPayment_Click(sender As System.Object, e As System.EventArgs) Handles mnuTranNewNewUnappliedPayment.Click
		Me.Cursor = Cursors.WaitCursor

		Dim unappPayManager As New IG_UnappliedPayment

		unappPayManager.OpenUnappliedPaymentInsertForm(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain"), Me.mint_ProfileID, 0.0)
		unappPayManager = Nothing

		Me.Cursor = Cursors.Default
	End Sub

	''' <summary>
	''' After confirmation, deletes the selected row's unapplied payment, using its TranID, on a
	''' dedicated connection inside a ReadUncommitted transaction. The transaction is committed on
	''' success or passed with the exception to IG_SQLTransaction.RollBackTransaction on failure.
	''' The profile's child records are reloaded either way.
	''' </summary>
	Private Sub mnuTranUPDUP_Click(sender As System.Object, e As System.EventArgs) Handles mnuTranUPDUP.Click
		Me.Cursor = Cursors.WaitCursor
		Try
			If GetSelectedTransactionGridRowIndex() >= 0 Then
				' The dialog result is compared through its text, so only the Yes button
				' continues.
				If MessageBox.Show("Are you sure you want to delete this unapplied payment?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
					Dim unapppayTransactionData As New IG_Data("")
					Dim unapppayTransaction As SqlTransaction

					unapppayTransactionData.Connection.Open()
					unapppayTransaction = unapppayTransactionData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
					Try
						Dim iUnapppayID As Integer = 0
						iUnapppayID = Me.dgTransactions.DataRows(GetSelectedTransactionGridRowIndex()).Cells("TranID").Value
						Dim unapppayDAO As New IG_UnappliedPayment
						unapppayDAO.UnappliedPaymentID = iUnapppayID
						unapppayDAO.DeleteUnappliedPayment(unapppayTransactionData.Connection, unapppayTransaction)
						unapppayTransaction.Commit()
						MessageBox.Show("Unapplied Payment Deleted", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
					Catch ex As Exception
						IG_SQLTransaction.RollBackTransaction(unapppayTransaction, ex)
					End Try
					unapppayTransactionData.Dispose()

					GetProfileChildRecords()
				End If
			End If

		Catch ex As Exception
			Throw ex
		End Try
		Me.Cursor = Cursors.Default
	End Sub

#End Region

#Region "Invoice"

	''' <summary>
	''' Opens the invoice editor maximized under the main MDI window in new-invoice mode, with this
	''' profile's ID filled in.
	''' </summary>
	Private Sub mnuTranNewNewInvoice_Click(sender As Object, e As System.EventArgs) Handles mnuTranNewNewInvoice.Click

		Me.Cursor = Cursors.WaitCursor

		Dim invoicemanager As New frmInvoicesMain
		invoicemanager.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
		invoicemanager.WindowState = FormWindowState.Maximized
		invoicemanager.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.NewInvoice
		invoicemanager.txtProfileID.Text = Me.mint_ProfileID.ToString
		invoicemanager.ShowInSelvaTix()


		Me.Cursor = Cursors.Default
	End Sub

	''' <summary>
	''' Serves both "View Invoice" menu items. It opens the invoice editor in edit mode with a query
	''' selecting the selected row's invoice number, and does nothing when no row is selected.
	''' </summary>
	Private Sub mnuTranILIViewInvoice_Click(sender As System.Object, e As System.EventArgs) Handles mnuTranILIViewInvoice.Click, mnuTranIPViewInvoice.Click

		Me.Cursor = Cursors.WaitCursor
		If GetSelectedTransactionGridRowIndex() >= 0 Then
			Dim invoicemanager As New frmInvoicesMain
			invoicemanager.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
			invoicemanager.WindowState = FormWindowState.Maximized
			invoicemanager.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
			invoicemanager.txtSQLText.Text = "Select * From Invoice Where InvoiceNum =" & CInt(Me.dgTransactions.DataRows(GetSelectedTransactionGridRowIndex()).Cells("InvoiceNum").Value).ToString
			invoicemanager.ShowInSelvaTix()

		End If
		Me.Cursor = Cursors.Default

	End Sub

#End Region


End Class
