' Hosts the screen for previewing, checking and submitting a batch of billing records for
' automatic invoice generation, with all data and rules held in a WC_AutoGenerateInvoicesViewModel
' that must be the DataContext. The usual path is: Preview loads the generate queue into
' grdInvoices, refresh and summary re-validate it, the user removes or reviews rows, and
' GenerateBatch validates the inputs and hands the selected DataSet to the internal web service
' asynchronously. An error-review mode toggles one shared filter on the grid so that only rows
' with auto-generate notes show. Grid actions and button handlers open profiles, billings,
' invoices, reports or a mailer for the selected rows, usually wrapped in the status progress bar.
Imports System.ComponentModel
Imports System.Net.Http
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports ElsaRo
Imports BelreNo.ws_WCInternalService
Imports System.Text
Imports BeltaNo
Imports BelreNo
Imports System.Data
Imports Telerik.Windows.Data
Imports System.IO

Public Class ucAutoGenerateInvoices

    Private mint_LastRunBackgroundWorkerID As Integer = 0
    ''' <summary>
    ''' Holds the DataSet last sent for generation, taken from vm.SelectedInvoicesDataSet in
    ''' GenerateBatch after GenerateInvoicesCommand has run.
    ''' </summary>
    Private mds_GenerateQueue As New DataSet
    ''' <summary>
    ''' Read only by Do_ViewProfiles: while False, an empty grid selection is rejected with a
    ''' warning before any profile lookup is attempted.
    ''' </summary>
    Private mbol_OnReviewScreen As Boolean = False
    ''' <summary>
    ''' A single filter instance is kept so that ErrorToggle can remove exactly the descriptor it
    ''' added; a newly built descriptor would not match on Remove.
    ''' </summary>
    Dim m_FilterErrorOnly As New FilterDescriptor()

#Region "Constructors and Finalizers"
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()


    End Sub
#End Region

#Region "   USER CONTROL EVENTS"
    Private Const mstr_MessageTitle As String = "Auto Generate Invoices"
    ''' <summary>
    ''' Shown by cmdPreviewInvoices_Click only when a queue is already loaded and not yet generated,
    ''' because a new preview rebuilds the queue.
    ''' </summary>
    Private Const mstr_PreviewMessage As String = "You have chosen to re-load billing data and any changes you have made to the billing preview grid below will be lost. Are you sure want to Preview invoices to be created?"
    ''' <summary>
    ''' Checks the DataContext before anything touches it, so every later CType or DirectCast to the
    ''' view model in this control can assume the type is correct.
    ''' </summary>
    Private Sub ucAutoGenerateInvoices_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.LoadedInitally

        If Me.DataContext Is Nothing Then
            Throw New Exception("The control data context must be set to a class inheriting from WC_ViewModelBase")
        End If

        'cast the datacontext to the appropriate type
        If TypeOf Me.DataContext Is WC_AutoGenerateInvoicesViewModel = False Then
            Throw New Exception("The control expects a datacontext of type WC_AutoGenerateInvoicesViewModel")
        End If

        Dim vm = DirectCast(Me.DataContext, WC_AutoGenerateInvoicesViewModel)
        ' Reassigns the same object already held by DataContext; the cast above is what confirms
        ' the type.
        Me.DataContext = vm

        vm.InitializeViewModel()
        ' Starts the revenue item combo on its first entry after the view model has filled its
        ' lists.
        cmbRevenueItem.SelectedIndex = 0

        'Create the error toggle filter
        m_FilterErrorOnly.Member = "HasAutoGenerateNotes"
        m_FilterErrorOnly.Value = "True"
        m_FilterErrorOnly.IsCaseSensitive = False
        m_FilterErrorOnly.Operator = FilterOperator.IsEqualTo


    End Sub
    Private Sub ucAutoGenerateInvoices_UnLoaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.Unloaded

        ' Disposes the view model when the control unloads, so the view model should not be used
        ' after this point.
        Dim vm = DirectCast(Me.DataContext, WC_AutoGenerateInvoicesViewModel)
        vm.Dispose()

    End Sub
    ''' <summary>
    ''' Maps the numeric value of the chosen action item to a routine; for example, value 4 removes
    ''' the selected rows. Any value outside 1 to 9 does nothing.
    ''' </summary>
    Private Sub grdInvoicesActions_ExecuteAction(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles grdInvoicesActions.ExecuteAction
        Select Case CInt(grdInvoicesActions.SelectedActionItem.Value)

            Case 1 'Select All
                Do_SelectAll()
            Case 2 ' View Profile(s)
                Do_ViewProfiles()
            Case 3 ' Report Selected billing items
                Report_SelectedBillingItems()
            Case 4 'Remove Selected
                Do_RemoveSelected()
            Case 5 'View Bill Manually profiles
                Do_ViewBillManuallyProfiles()
            Case 6 'Report Bill Manually profiles
                Report_BillingManuallyItems()
            Case 7 'Remove All Bill Manually
                Do_RemoveAllManualBilling()
            Case 8 'Send Mass Communication
                Do_SendMassCommunication()
            Case 9 'Copy
                Do_CopySelectedCells()
        End Select
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        WC_WPFApplicationHelper.ShowStatusProgressBar()
        ' Pumps pending UI work so the progress bar is drawn before the blocking validation call
        ' runs.
        WC_WPFApplicationHelper.DoEvents()

        Dim vm As WC_AutoGenerateInvoicesViewModel = CType(Me.DataContext, WC_AutoGenerateInvoicesViewModel)

        'Refresh from db
        vm.ValidateInvoiceBatch(True)

        ' If the user is reviewing errors and validation now reports none while rows remain, the
        ' toggle leaves review mode so the full grid shows again.
        If vm.IsErrorReview = True And (vm.ErrorCount = 0 And vm.GenerateQueue.Count > 0) Then ErrorToggle()

        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        WC_WPFApplicationHelper.RemoveWorkSpaceTab()
    End Sub
    Private Sub CleanUp(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.OnWorkspaceClosing


    End Sub
    Private Sub txtApplyYear_PreviewTextInput(ByVal sender As System.Object, ByVal e As System.Windows.Input.TextCompositionEventArgs)
        ' Rejects each typed chunk that contains any non-numeric character. GenerateBatch still
        ' re-parses the year, because this handler only screens typed input.
        If WC_TextUtilities.IsOnlyNumericCharacters(e.Text) = False Then
            e.Handled = True
        End If
    End Sub
    Private Sub cmdPreviewInvoices_Click(ByVal sender As System.Object, ByVal e As RoutedEventArgs)
        WC_WPFApplicationHelper.ShowStatusProgressBar()

        Dim vm As WC_AutoGenerateInvoicesViewModel = CType(Me.DataContext, WC_AutoGenerateInvoicesViewModel)
        ' A confirmation is required only when a previewed queue exists and has not been
        ' generated. Answering No leaves the current grid and any edits in place, but the margin
        ' is still reset below.
        If vm.GenerateQueue.Count > 0 And vm.IsGenerated = False Then
            Dim iResult As MessageBoxResult = WC_WPFDisplayMessage.DisplayYesNoQuestion(mstr_PreviewMessage, mstr_MessageTitle)
            If iResult = Windows.MessageBoxResult.Yes Then GetInvoicesPreview()
        Else
            GetInvoicesPreview()
        End If

        SetErrorToggleMargin()
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub
    Private Sub GetInvoicesPreview()

        Dim vm As WC_AutoGenerateInvoicesViewModel = CType(Me.DataContext, WC_AutoGenerateInvoicesViewModel)

        vm.GetInvoicesPreview()

        ' The default sort is reapplied only when the preview returned rows. An empty result just
        ' informs the user and leaves the grid's descriptors untouched.
        If vm.GenerateQueue.Count > 0 Then

            'Clear the sort descriptors so the default sort so the user the sort is dierty
            grdInvoices.SortDescriptors.Clear()
            'Set default sort
            Dim sortProfileID As New SortDescriptor
            With sortProfileID
                .Member = "ProfileASF"
                .SortDirection = System.ComponentModel.ListSortDirection.Ascending
            End With
            grdInvoices.SortDescriptors.Add(sortProfileID)

        Else

            WC_WPFDisplayMessage.DisplayInformationMessage("No billing records found that match your selections", mstr_MessageTitle)

        End If


    End Sub
    Private Sub cmdGenerateInvoices_Click(ByVal sender As System.Object, ByVal e As RoutedEventArgs)
        WC_WPFApplicationHelper.ShowStatusProgressBar()

        ' The count guard means a click with an empty queue does nothing, so GenerateBatch's "none
        ' valid" message appears only when GenerateBatch is called directly.
        If CType(Me.DataContext, WC_AutoGenerateInvoicesViewModel).GenerateQueue.Count > 0 Then GenerateBatch()

        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub
    Private Sub cmdSummary_Click(ByVal sender As System.Object, ByVal e As RoutedEventArgs)
        WC_WPFApplicationHelper.ShowStatusProgressBar()

        Dim vm As WC_AutoGenerateInvoicesViewModel = CType(Me.DataContext, WC_AutoGenerateInvoicesViewModel)
        ' Unlike btnRefresh_Click, this validates without the True argument. The view model
        ' reports any problems itself; this code only adds a message when ErrorCount is zero.
        vm.ValidateInvoiceBatch()

        If vm.ErrorCount = 0 Then WC_WPFDisplayMessage.DisplayInformationMessage("There are no anticipated issues with the currently selected batch.", mstr_MessageTitle)

        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub
    Private Sub lnkErrorToggle_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        ErrorToggle()
    End Sub
    Private Sub imgErrorToggle_Click(ByVal sender As Object, ByVal e As RoutedEventArgs)
        'Check to see if enabled first
        If CType(Me.DataContext, WC_AutoGenerateInvoicesViewModel).IsGenerateEnabled = True Then ErrorToggle()
    End Sub
    ''' <summary>
    ''' Flips IsErrorReview and adds or removes the shared error filter on grdInvoices to match. The
    ''' link margin set inside the branch is overwritten by SetErrorToggleMargin at the end, so the
    ''' final margin always follows the new review state.
    ''' </summary>
    Private Sub ErrorToggle()
        Dim Vm As WC_AutoGenerateInvoicesViewModel = CType(Me.DataContext, WC_AutoGenerateInvoicesViewModel)
        If Vm.IsErrorReview = True Then
            Vm.IsErrorReview = False
            grdInvoices.FilterDescriptors.Remove(m_FilterErrorOnly)
        Else
            Vm.IsErrorReview = True
            grdInvoices.FilterDescriptors.Add(m_FilterErrorOnly)

            lnkErrorToggle.Margin = New Thickness(22, 0, 0, 2)

        End If

        'Scroll into view to the 1st highlighted row in the grid
        If grdInvoices.SelectedItems.Count > 0 Then grdInvoices.ScrollIntoView(grdInvoices.SelectedItems(0))

        SetErrorToggleMargin()

    End Sub
    ''' <summary>
    ''' Puts the link at a left margin of 2 while reviewing errors and 22 otherwise, with a bottom
    ''' margin of 5 in both cases.
    ''' </summary>
    Private Sub SetErrorToggleMargin()
        If DirectCast(Me.DataContext, WC_AutoGenerateInvoicesViewModel).IsErrorReview Then
            lnkErrorToggle.Margin = New Thickness(2, 0, 0, 5)
        Else
            lnkErrorToggle.Margin = New Thickness(22, 0, 0, 5)
        End If
    End Sub
    Private Sub cmdViewInvoice_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        WC_WPFApplicationHelper.ShowStatusProgressBar()

        Dim vm As WC_AutoGenerateInvoicesViewModel = CType(Me.DataContext, WC_AutoGenerateInvoicesViewModel)

        Dim billingVm As New WC_BillingAutoGenViewModel
        ' The clicked link button's DataContext is the grid row's view model, so the instance
        ' created with New above is replaced at once.
        billingVm = CType(CType(sender, WC_LinkButton).DataContext, WC_BillingAutoGenViewModel)

        Dim invoiceNumbers As New List(Of Int32)
        invoiceNumbers = billingVm.InvoiceNumbers

        ' Exactly one invoice opens directly; two or more open a lookup list; an empty list shows
        ' a warning instead.
        If invoiceNumbers.Count = 1 Then
            WC_WPFCommands.Invoice_ViewInvoice(invoiceNumbers(0))
        ElseIf invoiceNumbers.Count > 1 Then
            WC_WPFCommands.Invoice_LookUpInvoices(invoiceNumbers)
        Else
            WC_WPFDisplayMessage.DisplayWarningMessage("No related invoices could be found.", mstr_MessageTitle)
        End If

        WC_WPFApplicationHelper.StopStatusProgressBar()

    End Sub

    Private Sub cmdViewBilling_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        WC_WPFApplicationHelper.ShowStatusProgressBar()

        Dim vm As WC_AutoGenerateInvoicesViewModel = CType(Me.DataContext, WC_AutoGenerateInvoicesViewModel)

        Dim billingVm As New WC_BillingAutoGenViewModel
        billingVm = CType(CType(sender, WC_LinkButton).DataContext, WC_BillingAutoGenViewModel)

        Dim BillingIDs As New List(Of Int32)
        BillingIDs = billingVm.BillingIDs

        ' With zero or one billing ID, the row's own Billing.BillingID is opened, so a row with an
        ' empty BillingIDs list still opens its billing.
        If BillingIDs.Count > 1 Then
            WC_WPFCommands.Billing_ViewBillings(BillingIDs)
        Else
            WC_WPFCommands.Billing_ViewBilling(billingVm.Billing.BillingID)
        End If

        WC_WPFApplicationHelper.StopStatusProgressBar()

    End Sub
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        WC_WPFApplicationHelper.ShowStatusProgressBar()

        Dim vm As WC_AutoGenerateInvoicesViewModel = CType(Me.DataContext, WC_AutoGenerateInvoicesViewModel)

        Dim billingVm As New WC_BillingAutoGenViewModel
        billingVm = CType(CType(sender, WC_LinkButton).DataContext, WC_BillingAutoGenViewModel)

        ' The view model removes the row itself. The error-review check that follows is the same
        ' one used after refresh and after bulk removal.
        vm.RemoveRecords(billingVm)

        If vm.IsErrorReview = True And (vm.ErrorCount = 0 And vm.GenerateQueue.Count > 0) Then ErrorToggle()

        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub
    ''' <summary>
    ''' Subscribes to the completion event, then starts the service call without waiting. The
    ''' information box therefore appears as soon as the request is queued, not when processing
    ''' finishes.
    ''' </summary>
    Private Sub SendOffBillingRecords(ByRef ds As DataSet)
        Dim vm As WC_AutoGenerateInvoicesViewModel = CType(Me.DataContext, WC_AutoGenerateInvoicesViewModel)

        Try
            Dim rand As New Random()
            ' Random.Next(50) yields an integer from 0 to 49, which is passed as the service
            ' call's final argument.
            Dim rndNumber As Integer = rand.Next(50)
            AddHandler WC_ApplicationManager.ApplicationInstance.WCInternalService.AutoGenerateInvoicesCompleted, AddressOf AutoGenerateInvoicesCompletedHandler
            ' Every setting for the run travels with the request: licence key, catalog, connection
            ' string, user, notification email, batch number, invoice date, run month, apply year,
            ' memo, and the duplicate-check flag for manual invoices.
            WC_ApplicationManager.ApplicationInstance.WCInternalService.AutoGenerateInvoicesAsync("evrator_request", ds, WC_ApplicationManager.ApplicationInstance.LicKey, WC_ApplicationManager.ApplicationInstance.InitialCatalog, vm.NotificationEmailAddress, WC_ApplicationManager.ApplicationInstance.WC_Username, WC_ApplicationManager.ApplicationInstance.ConnectionString, vm.CreationBatchNumber, vm.InvoiceDate, vm.SelectedRunMonth.MonthNumber, vm.ApplyYear, vm.Memo, vm.IncludeManualInvoicesInDuplicateCheck, rndNumber)
            MessageBox.Show("The Billing Items are being processed.  An email will be sent to " + vm.NotificationEmailAddress + " when they are complete.", mstr_MessageTitle, MessageBoxButton.OK, MessageBoxImage.Information)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    Private Sub AutoGenerateInvoicesCompletedHandler(ByVal sender As System.Object, ByVal e As BelreNo.ws_WCInternalService.AutoGenerateInvoicesCompletedEventArgs)
        ' Errors are shown only when present and when the message lacks "Request timed out."; any
        ' error with that text is silently ignored. The handler then unsubscribes itself, so one
        ' send's subscription is released per completion.
        If Not e.Error Is Nothing AndAlso Not e.Error.Message.Contains("Request timed out.") = True Then MessageBox.Show(e.Error.Message, "Auto Generate Invoices Error", MessageBoxButton.OK, MessageBoxImage.Information)
        RemoveHandler WC_ApplicationManager.ApplicationInstance.WCInternalService.AutoGenerateInvoicesCompleted, AddressOf AutoGenerateInvoicesCompletedHandler
    End Sub
    ''' <summary>
    ''' Public entry point for generation. It confirms with the user first, then validates the email
    ''' and apply year, and returns early on either failure without changing the view model.
    ''' </summary>
    Public Sub GenerateBatch()
        Dim iResult As MessageBoxResult
        Dim vm As WC_AutoGenerateInvoicesViewModel = CType(Me.DataContext, WC_AutoGenerateInvoicesViewModel)

        If vm.GenerateQueue.Count > 0 Then

            iResult = WC_WPFDisplayMessage.DisplayYesNoConfirmation("Are you sure you want to Auto Generate the invoices?", mstr_MessageTitle)

            If iResult = MessageBoxResult.Yes Then

                If WC_EmailUtilities.IsValidEmail(txtNotificationEmailAddress.Text) = False Then
                    WC_WPFDisplayMessage.DisplayWarningMessage("The email you entered is invalid.  Please enter a valid email address", mstr_MessageTitle)
                    Return
                End If

                Dim intApplyYear As Integer
                ' TryParse fails for empty or non-numeric text, and years below 1900 are rejected;
                ' for example "1899" and "abc" both produce the warning, while "2020" passes.
                If Not Integer.TryParse(txtApplyYear.Text, intApplyYear) OrElse intApplyYear < 1900 Then
                    WC_WPFDisplayMessage.DisplayWarningMessage("Please enter a valid apply year", mstr_MessageTitle)
                    Return
                End If


                ' GenerateInvoicesCommand must run before SelectedInvoicesDataSet is read, because
                ' that DataSet is what gets stored and sent.
                vm.GenerateInvoicesCommand()

                'Save the generate queue if successful to our private variable for potential CorrectionenQueue invoices
                mds_GenerateQueue = vm.SelectedInvoicesDataSet

                SendOffBillingRecords(mds_GenerateQueue)

                ' When ViewXML is set, the sent DataSet is also written as Billing.xml under the
                ' temp folder and opened through the shell with its associated program.
                If vm.ViewXML = True Then
                    vm.SelectedInvoicesDataSet.WriteXml(Path.GetTempPath & "\Billing.xml")
                    Process.Start(Path.GetTempPath & "\Billing.xml")
                End If

                ' Review mode is cleared in the view model only; the grid's error filter is not
                ' removed here.
                vm.IsErrorReview = False

            End If
        Else
            WC_WPFDisplayMessage.DisplayInformationMessage("None of the invoices are valid for AutoGeneration. Review potential invoice generation issues for more information.", mstr_MessageTitle)
        End If
    End Sub
    Private Sub Do_RemoveAllManualBilling()
        Dim vm As WC_AutoGenerateInvoicesViewModel = CType(Me.DataContext, WC_AutoGenerateInvoicesViewModel)
        vm.RemoveAllManualBilling()
        ' Re-validates after removal so that ErrorCount and the review state reflect the smaller
        ' queue.
        vm.ValidateInvoiceBatch()
        WC_WPFDisplayMessage.DisplayInformationMessage("All Bill Manually Items Removed", mstr_MessageTitle)
    End Sub

    Private Sub Do_RemoveAllManualBilling(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        Do_RemoveAllManualBilling()
    End Sub
    Private Sub Do_SendMassCommunication()
        WC_WPFApplicationHelper.ShowStatusProgressBar()
        ' Distinct profile IDs from the selected rows; for example, rows for profiles 4, 4 and 7
        ' give [4, 7].
        Dim lstProfile As List(Of Int32) = (From billing As WC_BillingAutoGenViewModel In grdInvoices.SelectedItems
                                            Select billing.Billing.ProfileID
                                            Distinct).ToList()


        Dim frmMailer As Belbenix.frmMailer

        If lstProfile.Count = 0 Then

            ShowMessage_SelectRow()

        Else
            frmMailer = New Belbenix.frmMailer

            ' Each Int32 profile ID is converted to a String as it is added to the mailer's
            ' recipient list.
            For Each profileID As String In lstProfile
                frmMailer.lstTOProfileIDs.Items.Add(profileID)
            Next

            ' Moves the list's selection forward one item after the IDs are loaded, before the
            ' mailer opens as a workspace tab.
            frmMailer.lstTOProfileIDs.SelectedIndex += 1

            WC_WPFApplicationHelper.AddWorkspaceTab(frmMailer)
        End If

        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub

    Private Sub Do_SendMassCommunication(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        WC_WPFApplicationHelper.ShowStatusProgressBar()
        Do_SendMassCommunication()
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub
    Private Sub Do_SelectAll()
        'Add select all to the grid
        grdInvoices.SelectAll()
    End Sub

    Private Sub Do_SelectAll(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        Do_SelectAll()
    End Sub
    Private Sub Do_RemoveSelected()
        Dim vm As WC_AutoGenerateInvoicesViewModel = CType(Me.DataContext, WC_AutoGenerateInvoicesViewModel)
        ' Casts every selected item to the row view model; the grid's items are expected to be
        ' WC_BillingAutoGenViewModel.
        Dim lstBilling As List(Of WC_BillingAutoGenViewModel) = (From billing As WC_BillingAutoGenViewModel In grdInvoices.SelectedItems
                                                                 Select billing).ToList()

        If lstBilling.Count = 0 Then
            WC_WPFDisplayMessage.DisplayInformationMessage("Please select 1 or more datarows in the grid", mstr_MessageTitle)
        Else
            vm.RemoveRecords(lstBilling)
        End If

        ' Runs even when nothing was selected, so review mode can also be left when errors are
        ' already zero.
        If vm.IsErrorReview = True And (vm.ErrorCount = 0 And vm.GenerateQueue.Count > 0) Then ErrorToggle()
    End Sub
    Private Sub Do_RemoveSelected(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        WC_WPFApplicationHelper.ShowStatusProgressBar()
        Do_RemoveSelected()
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub

    Private Sub Do_ViewProfiles()
        'Same as the view profiles on the main screen except that we need to pass all the profile numbers
        If grdInvoices.SelectedItems.Count = 0 And mbol_OnReviewScreen = False Then
            WC_WPFDisplayMessage.DisplayWarningMessage("Please select 1 or more datarows in the grid", mstr_MessageTitle)
            Return
        End If

        'Get the distinct profile numbers
        Dim lstProfileIDs As List(Of Int32) = (From myBilling As WC_BillingAutoGenViewModel In grdInvoices.SelectedItems
                                              Select myBilling.Billing.ProfileID).Distinct.ToList


        If lstProfileIDs.Count > 1 Then
            WC_WPFCommands.Profile_ViewProfiles(lstProfileIDs)
        ElseIf lstProfileIDs.Count = 1 Then
            WC_WPFCommands.Profile_ViewProfile(lstProfileIDs(0))
        Else
            ' Reached when the early check above was skipped and nothing is selected.
            ShowMessage_SelectRow()
        End If
    End Sub
    Private Sub Do_ViewProfiles(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        WC_WPFApplicationHelper.ShowStatusProgressBar()
        Do_ViewProfiles()
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub
    Private Sub Do_CopySelectedCells()
        If grdInvoices.CurrentCell IsNot Nothing Then
            ' Copies only when the current cell renders a TextBlock; other cell content such as
            ' checkboxes or templates is silently skipped.
            If grdInvoices.CurrentCell.Content.GetType Is GetType(TextBlock) Then
                Try
                    Clipboard.SetText(DirectCast(grdInvoices.CurrentCell.Content, TextBlock).Text)
                Catch ex As Exception
                    Throw ex
                End Try
            End If
        Else
            WC_WPFDisplayMessage.DisplayInformationMessage("Please select 1 or more cells in the grid", mstr_MessageTitle)
        End If
    End Sub

    Private Sub Do_CopySelectedCells(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        Do_CopySelectedCells()
    End Sub

    Private Sub Do_ViewBillManuallyProfiles()
        WC_WPFApplicationHelper.ShowStatusProgressBar()

        Dim vm As WC_AutoGenerateInvoicesViewModel = CType(Me.DataContext, WC_AutoGenerateInvoicesViewModel)
        Dim lstProfileIDs As New List(Of Int32)

        ' The view model decides which profiles count as bill-manually. One profile opens
        ' directly, several open a list, and none shows a message.
        lstProfileIDs = vm.GetBillManuallyProfiles

        If lstProfileIDs.Count = 1 Then
            'View Profile
            WC_WPFCommands.Profile_ViewProfile(lstProfileIDs(0))
        ElseIf lstProfileIDs.Count > 1 Then
            'View Profile(s)
            WC_WPFCommands.Profile_ViewProfiles(lstProfileIDs)
        Else
            WC_WPFDisplayMessage.DisplayInformationMessage("No profiles on the list are marked for manual billing.", mstr_MessageTitle)
        End If

        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub

    Private Sub Do_ViewBillManuallyProfiles(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        WC_WPFApplicationHelper.ShowStatusProgressBar()
        Do_ViewBillManuallyProfiles()
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub

    ''' <summary>
    ''' Shows the same bill-manually profile views as Do_ViewBillManuallyProfiles rather than a
    ''' report.
    ''' </summary>
    Private Sub Report_ViewBillManuallyProfiles()
        WC_WPFApplicationHelper.ShowStatusProgressBar()

        Dim vm As WC_AutoGenerateInvoicesViewModel = CType(Me.DataContext, WC_AutoGenerateInvoicesViewModel)
        Dim lstProfileIDs As New List(Of Int32)

        lstProfileIDs = vm.GetBillManuallyProfiles

        If lstProfileIDs.Count = 1 Then
            'View Profile
            WC_WPFCommands.Profile_ViewProfile(lstProfileIDs(0))
        ElseIf lstProfileIDs.Count > 1 Then
            'View Profile(s)
            WC_WPFCommands.Profile_ViewProfiles(lstProfileIDs)
        Else
            WC_WPFDisplayMessage.DisplayInformationMessage("No profiles on the list are marked for manual billing.", mstr_MessageTitle)
        End If

        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub
    Private Sub Report_ViewBillManuallyProfiles(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        WC_WPFApplicationHelper.ShowStatusProgressBar()
        Report_ViewBillManuallyProfiles()
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub
    ''' <summary>
    ''' Builds a comma-separated list of billing IDs and restricts the report to those IDs. For
    ''' example, IDs 5, 9 and 12 give the formula ({Billing.BillingID} in [5,9,12]). The caller must
    ''' supply a non-empty list, because an empty one yields "in []".
    ''' </summary>
    Public Sub Report_ListBillingItems(ByVal lstBilling As List(Of WC_BillingAutoGenViewModel))
        WC_WPFApplicationHelper.ShowStatusProgressBar()

        Dim sbList As New StringBuilder(1024)
        Dim j As Integer = 0

        For Each billing As WC_BillingAutoGenViewModel In lstBilling
            ' The counter j places a comma before every ID except the first.
            If j > 0 Then sbList.Append(",")
            sbList.Append(billing.Billing.BillingID)
            j = j + 1
        Next

        Dim strReportNamePath As String = "/Reports/private_Revenue_SelectedlBillingItems.rpt"
        Dim strSelectionFormulas As String = "({Billing.BillingID} in [" & sbList.ToString & "])"

        WC_WPFCommands.Report_ViewReport(strReportNamePath, strSelectionFormulas, False, 0, False)

        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub
    Public Sub Report_SelectedBillingItems()
        WC_WPFApplicationHelper.ShowStatusProgressBar()

        ' Only selected rows are reported, and the empty case returns before the ID list is built.
        Dim lstBilling As List(Of WC_BillingAutoGenViewModel) = (From billing As WC_BillingAutoGenViewModel In grdInvoices.SelectedItems
                                                                       Select billing).ToList

        If lstBilling.Count = 0 Then
            ShowMessage_SelectRow()
            Return
        End If

        Report_ListBillingItems(lstBilling)

    End Sub
    Public Sub ShowMessage_SelectRow()

        WC_WPFDisplayMessage.DisplayInformationMessage("Please select 1 or more datarows in the grid", mstr_MessageTitle)

    End Sub
    Public Sub Report_BillingManuallyItems()
        WC_WPFApplicationHelper.ShowStatusProgressBar()

        ' Reads grdInvoices.Items rather than SelectedItems, so it covers every row in the grid's
        ' current view, including any active error filter, whose Billing.BillManually is True.
        Dim lstBilling As List(Of WC_BillingAutoGenViewModel) = (From billing As WC_BillingAutoGenViewModel In grdInvoices.Items
                                                                       Where billing.Billing.BillManually = True
                                                                       Select billing).ToList

        If lstBilling.Count > 0 Then

            Dim sbList As New StringBuilder(1024)
            Dim j As Integer = 0

            For Each billing As WC_BillingAutoGenViewModel In lstBilling
                If j > 0 Then sbList.Append(",")
                sbList.Append(billing.Billing.BillingID)
                j = j + 1
            Next

            Dim strReportNamePath As String = "/Reports/private_Revenue_SelectedlBillingItems.rpt"
            ' Combines the ID list with manual-billing tests on both the billing and the profile;
            ' for IDs 5 and 9 each bracket holds [5,9].
            Dim strSelectionFormulas As String = "({Billing.BillingID} in [" & sbList.ToString & "] AND {Billing.BillManually} = True) OR ({Billing.BillingID} in [" & sbList.ToString & "] AND {Profile.BillManually}) = true"

            WC_WPFCommands.Report_ViewReport(strReportNamePath, strSelectionFormulas, False, 0, False)
        Else
            WC_WPFDisplayMessage.DisplayInformationMessage("No billing items on the list are marked for manual billing", mstr_MessageTitle)
        End If

        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub
    Private Sub Report_BillingManuallyItems(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        WC_WPFApplicationHelper.ShowStatusProgressBar()
        Report_BillingManuallyItems()
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub

    Public Sub Report_InvoiceCreationLogReport()
        WC_WPFApplicationHelper.ShowStatusProgressBar()

        Dim vm As WC_AutoGenerateInvoicesViewModel = CType(Me.DataContext, WC_AutoGenerateInvoicesViewModel)
        Dim paramFields As ArrayList = New ArrayList()
        Dim strReportNamePath As String = "\Reports\Revenue_InvoiceCreationLogByBatch.rpt"

        ' Each report parameter is an object array holding a name, an empty string and a value;
        ' here the value is the view model's CreationBatchNumber.
        paramFields.Add(New Object() {"Batch Number", String.Empty, vm.CreationBatchNumber})

        WC_WPFCommands.Report_ViewReport(strReportNamePath, paramFields, False, 0, False)

        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub
    Private Sub Report_InvoiceCreationLogReport(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        WC_WPFApplicationHelper.ShowStatusProgressBar()
        Report_InvoiceCreationLogReport()
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub
    ''' <summary>
    ''' Same parameter pattern as the creation log report, but the parameter is named "Batch" and
    ''' the report lists the invoices in that creation batch.
    ''' </summary>
    Public Sub Report_InvoiceByCreationBatchReport()
        WC_WPFApplicationHelper.ShowStatusProgressBar()

        Dim vm As WC_AutoGenerateInvoicesViewModel = CType(Me.DataContext, WC_AutoGenerateInvoicesViewModel)
        Dim paramFields As ArrayList = New ArrayList()
        Dim strReportNamePath As String = "\Reports\Revenue_InvoicesBatchCreationParam.rpt"

        paramFields.Add(New Object() {"Batch", String.Empty, vm.CreationBatchNumber})

        WC_WPFCommands.Report_ViewReport(strReportNamePath, paramFields, False, 0, False)

        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub
    Private Sub Report_InvoiceByCreationBatchReport(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        WC_WPFApplicationHelper.ShowStatusProgressBar()
        Report_InvoiceByCreationBatchReport()
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub
#End Region

End Class
