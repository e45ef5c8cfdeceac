' Drives a WPF screen that previews accounting transactions for a date range, accounting package
' and transaction type, and then posts them as one batch. GetTransactionDetail loads synchronously
' on the UI thread: it asks the view model to populate data, then UpdateUI rebinds the grids,
' totals and Post button. Posting asks the user to confirm and packs the filter values into a
' list. A background worker then runs the view model's PostCommand, and its completion handler
' reports failures, runs post-processing and refreshes the UI. Two flags tie loading and posting
' together, and a delayed reassignment of Intacct values keeps the first detail rows displaying
' correctly.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input
Imports System.Windows.Threading
Imports SyvaLio
Imports ElsaRo
Imports BelreNo
Imports System.Windows.Controls
Imports TeltaTia
Imports Belbenix_Server
Imports System.Timers

''' <summary>
''' Every handler casts DataContext to WC_PostTransactionsViewModel, so that view model must already
''' be the DataContext when LoadedInitally fires.
''' </summary>
Public Class ucPostTransactions

    Inherits BeltaNo.WC_UserControl
    Dim mobj_BW1 As WC_WPFBackgroundWorker = Nothing

    ''' <summary>
    ''' Stays False until the first GetTransactionDetail gets through without an exception. While it
    ''' is False, the "no transactions" and invalid-account messages are suppressed, so the
    ''' automatic load on first display stays silent.
    ''' </summary>
    Dim mbol_InitialLoadComplete As Boolean = False
    ''' <summary>
    ''' Set when the user confirms a post. The next GetTransactionDetail sees it, requests a new
    ''' batch number and clears it, so a reload after posting starts a fresh batch.
    ''' </summary>
    Dim mbol_TransactionsPosted As Boolean = False


#Region "Constructors"

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs once when the control first loads. It defaults both date pickers to today, picks an
    ''' accounting package, does the first silent load, and only then wires up the change handlers.
    ''' </summary>
    Private Sub ucPostTransactions_LoadedInitally(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally
        Me.dteStartDate.SelectedValue = Date.Today
        Me.dteEndDate.SelectedValue = Date.Today


        Dim lobj_ViewModel As WC_PostTransactionsViewModel = CType(Me.DataContext, WC_PostTransactionsViewModel)

        Dim lobj_AccountingPackageMgr As New WC_AccountingPackageManager()
        ' If the manager returns no packages for these arguments, the first item of the view is
        ' selected; otherwise the second item is selected.
        If lobj_AccountingPackageMgr.GetAllAccountingPackages(False, "None").Count = 0 Then
            lobj_ViewModel.SelectedAccountingPackage = CType(lobj_ViewModel.AccountingPackageCollectionView.GetItemAt(0), WelviNo.WC_AccountingPackage)
        Else
            lobj_ViewModel.SelectedAccountingPackage = CType(lobj_ViewModel.AccountingPackageCollectionView.GetItemAt(1), WelviNo.WC_AccountingPackage)
        End If

        Me.GetTransactionDetail()

        ' This handler is attached only after the first load, so the package selection made above
        ' does not start a second load through it.
        AddHandler ddAccountingPackage.SelectionChanged, AddressOf ddAccountingPackage_SelectionChanged

        ' Lets changes to the Intacct department or location lists schedule the delayed refresh of
        ' detail rows.
        AddHandler lobj_ViewModel.PropertyChanged, AddressOf HandlePostTransactionPropertyChanged
    End Sub

#End Region

    ''' <summary>
    ''' Reloads preview data from the current filters and rebinds the screen. Errors are shown to
    ''' the user rather than rethrown, and the button and progress bar are restored after the try
    ''' block in every case.
    ''' </summary>
    Private Sub GetTransactionDetail()

        If (WC_WPFCommonDataManager.AtlasLite = False) Then
            WC_WPFApplicationHelper.ShowStatusProgressBar()
        End If

        btnLoadTransactions.IsEnabled = False

        ' Pumps pending UI work so the progress bar and disabled button appear before the blocking
        ' load begins.
        WC_WPFApplicationHelper.DoEvents()

        Try

            ' Unbinds both grids before the view model refills its collections. Any error from
            ' unbinding is ignored.
            Try : Me.dgTransactionSummary.ItemsSource = Nothing : Catch : End Try
            Try : Me.dgTransactionDetail.ItemsSource = Nothing : Catch : End Try

            Dim lobj_ViewModel As WC_PostTransactionsViewModel = CType(Me.DataContext, WC_PostTransactionsViewModel)

            ' A post happened since the last load, so the view model is asked for a new batch
            ' number before data is fetched.
            If mbol_TransactionsPosted = True Then
                lobj_ViewModel.GetNewBatchNumber()
                mbol_TransactionsPosted = False
            End If

            'populate the batch posting number if this is loading for the first time

            Dim lsdat_StartDate As Date
            Dim lsdat_EndDate As Date

            ' "All unposted" ignores the date pickers and uses a wide fixed range. The start moves
            ' up to the view model's lockout date when lockout is on, so locked periods are
            ' excluded.
            If Me.chkAllUnposted.IsChecked = True Then
                If lobj_ViewModel.LockoutTransactionDates = True Then
                    lsdat_StartDate = lobj_ViewModel.TransactionLockOutDate
                Else
                    lsdat_StartDate = #1/1/1900#
                End If

                lsdat_EndDate = #12/31/2999#

            Else

                lsdat_StartDate = dteStartDate.SelectedValue
                lsdat_EndDate = dteEndDate.SelectedValue
            End If

            ' The package's selected value is cast to an integer ID. The transaction type
            ' dropdown's value goes in as the fourth argument of PopulateTransactionData.
            Dim lint_PackageID As Integer = CType(Me.ddAccountingPackage.SelectedValue, Integer)
            Dim lstr_PackageName As String = CType(Me.ddTranType.SelectedValue, String)

            ' Runs before PopulateTransactionData, so the QuickBooks Online form elements are
            ' filled or cleared before the data is loaded.
            Me.LoadQuickBooksOnlineFormElementIfNecessary()

            lobj_ViewModel.PopulateTransactionData(lsdat_StartDate, lsdat_EndDate, lint_PackageID, lstr_PackageName)

            If WC_WPFCommonDataManager.AtlasLite = False Then
                WC_WPFApplicationHelper.StopStatusProgressBar()
            End If

            btnLoadTransactions.IsEnabled = True


            ' Assigns the same view model back to DataContext before UpdateUI reads it again.
            Me.DataContext = lobj_ViewModel
            Me.UpdateUI()

            ' Messages appear only on reloads after the first. An empty result takes priority over
            ' the account-validity check.
            If mbol_InitialLoadComplete = True Then
                If lobj_ViewModel.TransactionDetailCollectionView.Count = 0 Then


                    WC_WPFDisplayMessage.DisplayInformationMessage("There are no transactions for your selection.")


                ElseIf (lobj_ViewModel.AllTransactionsHaveValidAccountNumbers = False) Then

                    WC_WPFDisplayMessage.DisplayInformationMessage("At least one of the transactions you are trying to post has a blank debit or credit account, or the account is not tied to the current accounting package.  To post, all transactions MUST have valid account numbers associated with them.  To edit or remove transactions from this posting batch, click View Journal Entry Details. To prevent this issue in the future, go to Admin > Manage Codes > Revenue Codes and ensure all Revenue Items, Payment Types, and Adjustment Types have valid debit and credit accounts assigned.")

                End If
            End If

            'If this is the initial load we always want to show the journal entry summary grid so all filtering is clear
            If lobj_ViewModel.TransactionDetailCollectionView.Count = 0 Then
                Me.grdDetailTransactions.Visibility = Windows.Visibility.Collapsed
                Me.grdSummaryTransactions.Visibility = Windows.Visibility.Hidden
            Else
                Me.grdDetailTransactions.Visibility = Windows.Visibility.Collapsed
                Me.grdSummaryTransactions.Visibility = Windows.Visibility.Visible
            End If


            ' Reached only if nothing above threw, so a failed first load keeps later loads silent
            ' too.
            mbol_InitialLoadComplete = True

        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex)
        End Try

        btnLoadTransactions.IsEnabled = True
        WC_WPFApplicationHelper.StopStatusProgressBar()

    End Sub

    ''' <summary>
    ''' Returns True only for Service transactions. Every other transaction type is filtered out.
    ''' </summary>
    Private Function TransactionFilter(obj As WelviNo.WC_Transaction) As Boolean
        If obj.TranType = WelviNo.WC_Transaction.TransactionType.Service Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub btnLoadTransactions_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnLoadTransactions.Click
        Me.GetTransactionDetail()
    End Sub


    ''' <summary>
    ''' Asks the user to confirm, disables the filters and buttons, and hands the post to a
    ''' background worker. Controls are re-enabled in BW2_Completed.
    ''' </summary>
    Private Sub btnPost_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnPost.Click

        Dim lstr_ConfirmationMessage As String = "Are you sure you want to post these transactions?"

        Dim lobj_CurrentAccountingPackage As WelviNo.WC_AccountingPackage = CType(Me.ddAccountingPackage.SelectedItem, WelviNo.WC_AccountingPackage)

        Try
            ' For package type 4, the prompt names the company. This happens only after the
            ' renew-or-authorize helper returns True; any error there cancels the post before the
            ' prompt appears.
            If lobj_CurrentAccountingPackage.PackageType = 4 Then
                If WC_WPFCommands.RenewOrAuthorizeQuickBooksOnlineIfNeccessary(lobj_CurrentAccountingPackage.AccountingPackageID) = True Then

                    Dim lobj_QBOCompanyInfo As QuickBooksOnline.Dto.CompanyInfoDto = WC_QuickBooksOnlineHelper.GetCompanies(lobj_CurrentAccountingPackage.AccountingPackageID)

                    lstr_ConfirmationMessage = String.Format("Are you sure you want to post these transactions to {0}?", lobj_QBOCompanyInfo.CompanyName)
                End If
            End If
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex)
            Return
        End Try

        If WC_WPFDisplayMessage.DisplayYesNoQuestion(lstr_ConfirmationMessage) = MessageBoxResult.Yes Then

            btnPost.IsEnabled = False
            btnLoadTransactions.IsEnabled = False
            Me.ddAccountingPackage.IsEnabled = False
            Me.ddTranType.IsEnabled = False

            ' Set before the worker starts, so the next load asks for a new batch number even if
            ' posting later fails.
            mbol_TransactionsPosted = True
            Dim lobj_ViewModel As WC_PostTransactionsViewModel = CType(Me.DataContext, WC_PostTransactionsViewModel)

            If lobj_ViewModel.TransactionsHavAssignedAccountNumbers() = False Then
                WC_WPFDisplayMessage.DisplayYesNoQuestion("1 or more transactions do not have assigned account numbers.  Please assign account numbers to all transactions.")
                Return
            End If

            WC_WPFApplicationHelper.ShowStatusProgressBar()

            Dim lobj_BW2 As New WC_WPFBackgroundWorker

            AddHandler lobj_BW2.DoWork, AddressOf BW2_DoWork
            AddHandler lobj_BW2.ProgressChanged, AddressOf BW2_ProgressChanged
            AddHandler lobj_BW2.RunWorkerCompleted, AddressOf BW2_Completed

            If lobj_BW2.IsBusy = False Then

                'Get the date range to pass
                Dim StartDate As Date
                Dim EndDate As Date

                ' This wide range is used only for the worker's argument list. BW2_DoWork reads
                ' the dates but passes only the package to PostCommand.
                If Me.chkAllUnposted.IsChecked = True Then
                    StartDate = #1/1/1900#
                    EndDate = #12/31/9999#
                Else

                    StartDate = dteStartDate.SelectedValue
                    EndDate = dteEndDate.SelectedValue
                End If

                'Create the list of objects to pass
                Dim lobj_list As New List(Of Object)
                lobj_list.Add(StartDate)
                lobj_list.Add(EndDate)
                lobj_list.Add(Me.ddAccountingPackage.SelectedItem)
                lobj_list.Add(Me.ddTranType.SelectedValue)
                lobj_list.Add(lobj_ViewModel)

                lobj_BW2.RunWorkerAsync(lobj_list)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It executes the view model's PostCommand with the selected
    ''' package.
    ''' </summary>
    Private Sub BW2_DoWork(sender As Object, e As DoWorkEventArgs)
        Dim lobj_List As List(Of Object) = e.Argument

        Dim StartDate As Date = CDate(lobj_List(0))
        Dim EndDate As Date = CDate(lobj_List(1))
        Dim lobj_AccountingPackage As WelviNo.WC_AccountingPackage = CType(lobj_List(2), WelviNo.WC_AccountingPackage)
        Dim lstr_TranType As String = CStr(lobj_List(3))
        Dim lobj_ViewModel As WC_PostTransactionsViewModel = CType(lobj_List(4), WC_PostTransactionsViewModel)

        ' The result is set before the command runs so BW2_Completed can read the view model. If
        ' Execute throws, the exception arrives as e.Error instead, and the Result is not read.
        e.Result = lobj_ViewModel
        lobj_ViewModel.PostCommand.Execute(lobj_AccountingPackage)
    End Sub

    Private Sub BW2_ProgressChanged(sender As Object, e As ProgressChangedEventArgs)
    End Sub

    ''' <summary>
    ''' Back on the UI thread, it restores the filter controls and stops the progress bar. It then
    ''' reports the outcome, runs post-processing only on success, detaches its handlers and
    ''' refreshes the UI.
    ''' </summary>
    Private Sub BW2_Completed(sender As Object, e As RunWorkerCompletedEventArgs)

        WC_WPFApplicationHelper.StopStatusProgressBar()

        btnLoadTransactions.IsEnabled = True
        Me.ddAccountingPackage.IsEnabled = True
        Me.ddTranType.IsEnabled = True

        ' After a worker error, Post is re-enabled so the user can retry. After success it stays
        ' disabled until a reload recomputes CanPost.
        If e.Error Is Nothing = False Then
            btnPost.IsEnabled = True
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error)
        Else
            btnPost.IsEnabled = False

            Dim lobj_ViewModel As WC_PostTransactionsViewModel = CType(e.Result, WC_PostTransactionsViewModel)
            If (Not lobj_ViewModel.FailedToPostTransactionSummaries Is Nothing) AndAlso lobj_ViewModel.FailedToPostTransactionSummaries.Any() Then

                ' Placeholders: 0 is the failed summary count, 1 the plural suffix, 2 the currency
                ' total of failed credit amounts, 3 a line break, 4 the failed detail count and 5
                ' its suffix. For example, 1 failed summary gives "summary" and 3 give
                ' "summaries".
                Dim transactionSummaryMessage As String = "{0} transaction summar{1} failed. The total amount is {2:c}.{3}{4} tranaction detail{5} failed.{3}Export the grids as reports to Excel and save them. Refer to the error message to correct the reason for the failure. Click the ""Preview Transactions"" button to reload the failed transactions and try to repost again."
                Dim message As String = String.Format(transactionSummaryMessage, lobj_ViewModel.FailedToPostTransactionSummaries.Count, If(lobj_ViewModel.FailedToPostTransactionSummaries.Count = 1, "y", "ies"), lobj_ViewModel.FailedToPostTransactionSummaries.Sum(Function(x) x.Transaction.CreditAmount), vbCrLf, lobj_ViewModel.FailedToPostTransactions.Count, If(lobj_ViewModel.FailedToPostTransactions.Count = 1, "", "s"))


                WC_WPFDisplayMessage.DisplayErrorMessage(New Exception(), message)

            Else
                WC_WPFDisplayMessage.DisplayInformationMessage("Transactions for Batch " & lobj_ViewModel.BatchPostingNumber & " have been posted.")
            End If
        End If

        Try
            ' Post-processing runs only when the worker had no error, including when some
            ' summaries failed. Its exceptions are shown rather than rethrown.
            If e.Error Is Nothing Then

                'Post it and process it
                CType(e.Result, WC_PostTransactionsViewModel).ProcessAfterPosting()

            End If
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex)
        End Try

        ' Removing the handlers from this worker means it no longer holds references back into
        ' this control.
        Dim lobj_BW As WC_WPFBackgroundWorker = CType(sender, WC_WPFBackgroundWorker)

        RemoveHandler lobj_BW.DoWork, AddressOf BW2_DoWork
        RemoveHandler lobj_BW.ProgressChanged, AddressOf BW2_ProgressChanged
        RemoveHandler lobj_BW.RunWorkerCompleted, AddressOf BW2_Completed

        Me.UpdateUI()
    End Sub

    ''' <summary>
    ''' Before posting, exports the detail grid to Excel. After posting, opens the batch report for
    ''' the date range and batch number.
    ''' </summary>
    Private Sub cmdReport_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnPostingReport.Click
        Try
            Dim lobj_ViewModel = CType(Me.DataContext, WC_PostTransactionsViewModel)

            'Report functionality depends on whether the transactions are posted
            If lobj_ViewModel.TransactionsPosted = False Then

                'If transactions are not yet posted, the detail grid is the one to be reported
                Me.grdSummaryTransactions.Visibility = Windows.Visibility.Collapsed
                ' The detail grid is shown and the UI is pumped so it is rendered before export.
                ' Then the summary view is restored.
                Me.grdDetailTransactions.Visibility = Windows.Visibility.Visible

                WC_WPFApplicationHelper.DoEvents()

                BeltaNo.WC_GridView.ExportGridViewDataAsExcelFile(Me.dgTransactionDetail)

                'Return to original state
                Me.grdSummaryTransactions.Visibility = Windows.Visibility.Visible
                Me.grdDetailTransactions.Visibility = Windows.Visibility.Collapsed

            Else
                'If transactions are posted, call the post transaction by batch and account number report
                Dim lcol_Params As New ArrayList

                'First, add the report path
                Dim lstr_Path As String = "\Reports\Revenue_DebitCreditTransactionsByBatchPosting.rpt"

                'Add the start date parameter
                Dim lobj_StartDate(2) As Object
                lobj_StartDate(0) = "BeginDate"
                lobj_StartDate(1) = ""
                lobj_StartDate(2) = CDate(dteStartDate.SelectedValue.Value.ToShortDateString)
                lcol_Params.Add(lobj_StartDate)

                'Add the end date parameter
                Dim lobj_EndDate(2) As Object
                lobj_EndDate(0) = "EndDate"
                lobj_EndDate(1) = ""
                ' The end parameter is one day later than the selected end date. For example,
                ' selecting the 5th sends the 6th.
                lobj_EndDate(2) = CDate(dteEndDate.SelectedValue.Value.AddDays(1).ToShortDateString)
                lcol_Params.Add(lobj_EndDate)

                'Add the batch parameter
                Dim lobj_Batch(2) As Object
                lobj_Batch(0) = "Batch"
                lobj_Batch(1) = ""
                lobj_Batch(2) = lobj_ViewModel.BatchPostingNumber
                lcol_Params.Add(lobj_Batch)

                'Now view the report
                WC_WPFCommands.Report_ViewReport(lstr_Path, lcol_Params, False, 0, False, False, False)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub Account_SelectionChanged(sender As Object, e As SelectionChangedEventArgs)
        UpdateUI()
    End Sub

    Private Sub IntacctDropdown_SelectionChanged(sender As Object, e As SelectionChangedEventArgs)
        UpdateUI()
    End Sub

    ''' <summary>
    ''' Only refreshes the Post button's enabled state from CanPost, and does nothing when there is
    ''' no DataContext.
    ''' </summary>
    Private Sub ddIntacctJournal_SelectionChanged(sender As Object, e As SelectionChangedEventArgs)
        If Not Me.DataContext Is Nothing Then
            Dim modPostTransactions As WC_PostTransactionsViewModel = CType(Me.DataContext, WC_PostTransactionsViewModel)
            btnPost.IsEnabled = modPostTransactions.CanPost
        End If
    End Sub

    ''' <summary>
    ''' Asks the view model to rebuild its detail collection view, then rebinds both grids and
    ''' refreshes the totals, batch number, Post button and report button text from it.
    ''' </summary>
    Private Sub UpdateUI()

        Dim lobj_ViewModel As WC_PostTransactionsViewModel = CType(Me.DataContext, WC_PostTransactionsViewModel)
        lobj_ViewModel.SetTransactionDetailCollectionViewSource()

        Me.dgTransactionDetail.ItemsSource = lobj_ViewModel.TransactionDetailCollectionView
        ' Sort descriptions are cleared first so repeated calls do not stack duplicates.
        lobj_ViewModel.TransactionCollectionView.SortDescriptions.Clear()

        Dim lobj_SortAccount As New SortDescription
        Dim lobj_SortClass As New SortDescription
        Dim lobj_SortQBOClass As New SortDescription
        Dim lobj_SortValidity As New SortDescription
        Dim lobj_SortPlaceOfService As New SortDescription
        Dim lobj_SortErrMsg As New SortDescription

        lobj_SortAccount.Direction = ListSortDirection.Ascending
        lobj_SortAccount.PropertyName = "Account"

        lobj_SortValidity.Direction = ListSortDirection.Ascending
        lobj_SortValidity.PropertyName = "ApplyDate"

        lobj_SortClass.Direction = ListSortDirection.Ascending
        lobj_SortClass.PropertyName = "ClassType"

        lobj_SortQBOClass.Direction = ListSortDirection.Ascending
        lobj_SortQBOClass.PropertyName = "QboClassId"

        lobj_SortPlaceOfService.Direction = ListSortDirection.Ascending
        lobj_SortPlaceOfService.PropertyName = "State"

        lobj_SortErrMsg.Direction = ListSortDirection.Ascending
        lobj_SortErrMsg.PropertyName = "ErrorMessage"

        ' Order of addition sets sort priority: account first, then class type, then QboClassId,
        ' then apply date.
        lobj_ViewModel.TransactionCollectionView.SortDescriptions.Add(lobj_SortAccount)
        lobj_ViewModel.TransactionCollectionView.SortDescriptions.Add(lobj_SortClass)
        lobj_ViewModel.TransactionCollectionView.SortDescriptions.Add(lobj_SortQBOClass)
        lobj_ViewModel.TransactionCollectionView.SortDescriptions.Add(lobj_SortValidity)

        Me.dgTransactionSummary.ItemsSource = lobj_ViewModel.TransactionSummaryCollectionView
        ' The three totals are shown as currency using the "c" format.
        Me.lblTotalTransactions.Content = lobj_ViewModel.TotalTransactions.ToString("c")
        Me.lblTotalDebits.Content = lobj_ViewModel.TotalDebits.ToString("c")
        Me.lblTotalCredits.Content = lobj_ViewModel.TotalCredits.ToString("c")
        Me.lblBatchNumber.Content = lobj_ViewModel.BatchPostingNumber
        Me.btnPost.IsEnabled = lobj_ViewModel.CanPost
        Me.btnPostingReport.Content = lobj_ViewModel.PostingReportCommandText


    End Sub

    Private Sub imgHelp_MouseDown(sender As Object, e As MouseButtonEventArgs) Handles imgHelp.MouseDown
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser("http://support.example/default.asp?id=323&SID=&Lang=1")
    End Sub


    ''' <summary>
    ''' Action index 1 removes every selected detail row from the batch, then refreshes totals and
    ''' grids.
    ''' </summary>
    Private Sub dgTransactionDetailActions_ExecuteAction(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles dgTransactionDetailActions.ExecuteAction

        Dim lint_SelectedIndex As Integer = dgTransactionDetailActions.SelectedActionItemIndex

        If lint_SelectedIndex = 1 Then
            'remove transactions
            Dim lobj_ViewModel As WC_PostTransactionsViewModel = CType(Me.DataContext, WC_PostTransactionsViewModel)
            ' Selected rows are collected first and removed afterwards, so the view is not changed
            ' while it is being enumerated.
            Dim lobj_list As New List(Of WelviNo.WC_TransactionDetail)
            For Each lobj_Transaction As WelviNo.WC_TransactionDetail In lobj_ViewModel.TransactionDetailCollectionView
                If lobj_Transaction.ObjectIsSelected = True Then
                    lobj_list.Add(lobj_Transaction)
                End If
            Next

            lobj_ViewModel.RemoveTransactions(lobj_list)

            Me.UpdateUI()
        End If

    End Sub

    Private Sub lnkViewDetailTransactions_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles lnkViewDetailTransactions.Click
        Me.grdSummaryTransactions.Visibility = Windows.Visibility.Collapsed
        Me.grdDetailTransactions.Visibility = Windows.Visibility.Visible

        ' Opening the detail view also re-applies the Intacct department and location values on
        ' the first rows.
        Me.TriggerPropertyChangeOnIntacctDropdownValues()
    End Sub

    Private Sub lnkReturnToSummaryJE_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles lnkReturnToSummaryJE.Click
        Me.grdSummaryTransactions.Visibility = Windows.Visibility.Visible
        Me.grdDetailTransactions.Visibility = Windows.Visibility.Collapsed

    End Sub

    ''' <summary>
    ''' Any package change reloads the preview immediately.
    ''' </summary>
    Private Sub ddAccountingPackage_SelectionChanged(sender As System.Object, e As System.Windows.Controls.SelectionChangedEventArgs)
        Me.GetTransactionDetail()
    End Sub

#Region "Transaction Detail Refresh"

    ' This fixes the issue outlined here:
    '
    ' ^SC-5508
    '
    ' For some catching up had to be done in the viewmodels-this re-triggers the value changed code. Looks like
    ' since everything is tied to the dictionary on the Transaction object, there's a potential that the viewmodels can contain altered
    ' data. With a refresh of the transaction detail collection, everything is back in sync.
    '
    ' Users will see a refresh of the detail collection. Rows may be opaque for a few moments.

    'Add the PropertyChanged event handler to your View Model.
    'This is called any time any of the properties changed.

    Public Sub HandlePostTransactionPropertyChanged(sender As Object, e As PropertyChangedEventArgs)
        ' try to update the departments after CQ is initly loaded and user loads Intacct department values
        ' dynamically
        If e.PropertyName = "IntacctDepartments" OrElse e.PropertyName = "IntacctLocations" Then

            ' wrap hack in a timer 
            Dim lobj_Timer As New Timers.Timer(500) With {.AutoReset = False, .Enabled = True}
            ' Elapsed fires on a thread-pool thread, so the refresh is queued to the UI
            ' dispatcher. AutoReset False makes it fire once, 500 ms after the list change.
            AddHandler lobj_Timer.Elapsed, Sub()
                                               Me.Dispatcher.BeginInvoke(Sub() TriggerPropertyChangeOnIntacctDropdownValues())
                                           End Sub
            lobj_Timer.Start()
        End If

    End Sub
    ''' <summary>
    ''' Clears and restores the Intacct department and location on the first detail rows. Summary
    ''' recalculation is suppressed between the two calls so these temporary blank values do not
    ''' change totals.
    ''' </summary>
    Private Sub TriggerPropertyChangeOnIntacctDropdownValues()

        Dim lobj_ViewModel As WC_PostTransactionsViewModel = CType(Me.DataContext, WC_PostTransactionsViewModel)
        If lobj_ViewModel.TransactionDetailCollectionView IsNot Nothing Then

            lobj_ViewModel.SupressRecalculatingTransactionSummary(True)
            ' update the first rows to correct display values
            Dim lint_Index As Integer = 0
            For Each transactionDetail As WelviNo.WC_TransactionDetail In lobj_ViewModel.TransactionDetailCollectionView
                ' The check happens before the increment, so indexes 0 through 10 are processed:
                ' at most 11 rows.
                If lint_Index > 10 Then
                    Exit For
                Else
                    Dim str_Dept As String = transactionDetail.IntacctDepartmentID
                    Dim str_Loc As String = transactionDetail.IntacctLocationID
                    ' Setting a blank value and then the original value forces a change for each
                    ' property, even though the final value is the same.
                    transactionDetail.IntacctDepartmentID = ""
                    transactionDetail.IntacctLocationID = ""
                    transactionDetail.IntacctDepartmentID = str_Dept
                    transactionDetail.IntacctLocationID = str_Loc
                    lint_Index += 1
                End If
            Next
            lobj_ViewModel.SupressRecalculatingTransactionSummary(False)
        End If

    End Sub

#End Region
#Region "QuickBooks Online"


    ''' <summary>
    ''' Fills the QuickBooks Online form elements only when the package type is QuickBooks Online
    ''' and renewal or authorization succeeds. Otherwise the elements are cleared. AndAlso means
    ''' authorization is attempted only for that package type.
    ''' </summary>
    Private Sub LoadQuickBooksOnlineFormElementIfNecessary()
        Dim lobj_ViewModel As WC_PostTransactionsViewModel = CType(Me.DataContext, WC_PostTransactionsViewModel)

        If lobj_ViewModel.AccountingPackageTypeIsQuickbooksOnline AndAlso WC_WPFCommands.RenewOrAuthorizeQuickBooksOnlineIfNeccessary(lobj_ViewModel.SelectedAccountingPackage.AccountingPackageID) = True Then
            lobj_ViewModel.PopulateQuickBooksOnlineFormElements()
        Else
            lobj_ViewModel.ClearQuickBooksOnlineFormElements()
        End If

    End Sub

#End Region
End Class
