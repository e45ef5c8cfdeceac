' Wires up the main application menu: two recursive walks over the menu tree, a toggle for one
' entry, and a long list of click handlers. The metadata walk replaces plain-text headers that
' match a report's menu text with bound header and tooltip controls. It then collapses any branch
' left with no visible menu-item children. The security walk calls SetSecurity on every nested
' WC_MenuItem, parent before child. Most click handlers do one of three things: delegate to
' WC_WPFCommands, open a newly built form as a workspace tab, or request a report by file name
' through WC_WPFApplicationHelper.GetReport; one handler runs a confirmed database update behind a
' wait cursor and progress bar.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input

Partial Public Class ucMainMenu
    Inherits BeltaNo.WC_UserControl

    ''' <summary>
    ''' Walks a menu item and its descendants depth-first. It swaps a matching text header for a
    ''' report header control, then collapses the item if none of its menu-item children are
    ''' visible. Everything below, including the recursion and the hiding, only runs when the item's
    ''' header is a String at the moment of the call. An item whose header is already an element,
    ''' such as one converted by an earlier pass, is skipped together with its whole subtree.
    ''' </summary>
    Private Sub LoopThruMenuItemsToApplyReportMetaData(ByVal Menu As BeltaNo.WC_MenuItem)

        Dim i As Integer
        ' For Each loop variable. It walks every entry of the report metadata collection, and the
        ' loop does not exit early on a match.
        Dim obj_ReportMeta As WelviNo.WC_ReportMeta
        ' New header and tooltip instances are created for every match because a WPF element can
        ' have only one logical parent, so one control cannot be shared by several menu items.
        Dim ReportMenuHeader As ucReportMenuHeader
        Dim ucMenuItemToolTip As ucMenuReportToolTip

        ' This type test runs once. If the loop below replaces the header with a control, the
        ' recursion and visibility steps after it still run for this item, because the test is not
        ' repeated.
        If TypeOf Menu.Header Is String Then

            'If the .Header is a string and it corresponds to a value in one of the ReportMets
            'then replace the .Header with a control and the .Tooltip with a control
            For Each obj_ReportMeta In mobj_ReportsMetaCollection
                ' The comparison ignores case and surrounding spaces on both sides, so a header of
                ' " Member Roster " matches a CurrentMenuText of "member roster". The loop keeps
                ' going after a match, and by then Header holds a control. Later entries are
                ' therefore compared against that control's ToString result rather than the
                ' original text.
                If obj_ReportMeta.CurrentMenuText.ToLower.Trim = Menu.Header.ToString.ToLower.Trim Then

                    'Create the Header
                    ReportMenuHeader = New ucReportMenuHeader

                    'Set the ToolTip
                    ucMenuItemToolTip = New ucMenuReportToolTip

                    'Apply the Data Context
                    ReportMenuHeader.DataContext = obj_ReportMeta
                    ' Header and tooltip share the same metadata object as DataContext, so any
                    ' bindings declared inside those controls read the same report's properties.
                    ucMenuItemToolTip.DataContext = obj_ReportMeta

                    'Apply to the menu
                    Menu.Header = ReportMenuHeader
                    ' Once Header holds an element it is no longer a String, which is what makes
                    ' later calls skip this item. The show duration set next is in milliseconds,
                    ' so 100000 keeps the tooltip open for 100 seconds.
                    Menu.ToolTip = ucMenuItemToolTip

                    'Set to show longer ~ default is 5 seconds
                    ToolTipService.SetShowDuration(Menu, 100000)

                End If
            Next

            'Loop thru submenus
            For i = 0 To Menu.Items.Count - 1
                ' Only WC_MenuItem children are descended into. Separators or other elements in
                ' Items are skipped, and so is anything nested under them.
                If TypeOf Menu.Items(i) Is BeltaNo.WC_MenuItem Then
                    ' Items(i) is typed Object, so passing it to the WC_MenuItem parameter relies
                    ' on an implicit conversion that the TypeOf test guarantees. Children are
                    ' fully processed before this item's visibility is decided. A child collapsed
                    ' by its own recursive call therefore already counts as not visible in the
                    ' check below.
                    LoopThruMenuItemsToApplyReportMetaData(Menu.Items(i))
                End If
            Next

            'If this item has children
            If Menu.HasItems Then
                ' Starts True and is cleared by the first menu-item child found Visible. Example:
                ' children that are Collapsed, Hidden and Collapsed leave it True, so the parent
                ' is collapsed. One Visible child among them keeps the parent shown.
                ' Non-WC_MenuItem children never clear it, so an item whose only children are
                ' separators is collapsed too.
                Dim ShouldBeInvisible As Boolean = True

                'Loop thru menu items
                For i = 0 To Menu.Items.Count - 1
                    'Check if it is a menu item
                    If TypeOf Menu.Items(i) Is BeltaNo.WC_MenuItem Then
                        'If it is not Invisible then don't hide  this menu item
                        If Menu.Items(i).visibility = System.Windows.Visibility.Visible Then
                            ' Visibility.Hidden counts as not visible here, just like Collapsed;
                            ' only Visible keeps the parent. The lower-case member name works
                            ' because the item comes back as Object, and VB resolves the
                            ' late-bound Visibility property without regard to case.
                            ShouldBeInvisible = False
                        End If
                    End If
                Next

                ' Collapsed is used instead of Hidden so the empty branch takes no space in its
                ' menu. Nothing here ever sets an item back to Visible, so a collapsed parent
                ' stays collapsed until some other code shows it.
                If ShouldBeInvisible Then
                    Menu.Visibility = Windows.Visibility.Collapsed
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Calls SetSecurity on the given item, then on each WC_MenuItem descendant in pre-order, so a
    ''' parent is handled before its children. Unlike the metadata walk, this visits items whatever
    ''' their header type. Like it, the walk does not go through children that are not WC_MenuItem.
    ''' </summary>
    Private Sub LoopThruMenuItemsToApplySecurity(ByVal Menu As BeltaNo.WC_MenuItem)

        Dim i As Integer

        Menu.SetSecurity()

        For i = 0 To Menu.Items.Count - 1
            If TypeOf Menu.Items(i) Is BeltaNo.WC_MenuItem Then
                ' Recursion depth equals the nesting depth of the menu. Each level relies on the
                ' same Object-to-WC_MenuItem conversion, which the TypeOf test just above guards.
                LoopThruMenuItemsToApplySecurity(Menu.Items(i))
            End If
        Next

    End Sub

    ''' <summary>
    ''' Shows or removes the class type codes menu entry. False uses Collapsed rather than Hidden,
    ''' so the removed entry also gives up its space in the menu.
    ''' </summary>
    Public Sub ShowQboDesktopRevenueClassTypeCodesMenuItem(ByVal Show As Boolean)

        If Show = True Then
            mnuClassTypeCodesToolStripMenuItem.Visibility = Windows.Visibility.Visible
        Else
            mnuClassTypeCodesToolStripMenuItem.Visibility = Windows.Visibility.Collapsed
        End If

    End Sub

    ''' <summary>
    ''' Each handler is bound through its Handles clause to a field named after the menu element.
    ''' Renaming the element therefore means updating the clause, or the code will not compile. The
    ''' profile handlers that follow ignore sender and e and simply forward to WC_WPFCommands.
    ''' </summary>
    Private Sub SelectProfilesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSelectProfilesToolStripMenuItem.Click
        WC_WPFCommands.Profile_FindProfiles()
    End Sub

    Private Sub CreateaNewProfileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCreateaNewProfileToolStripMenuItem.Click
        WC_WPFCommands.Profile_NewProfile()
    End Sub

    Private Sub NewOrganizationProfileWizardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNewOrganizationProfileWizardToolStripMenuItem.Click
        WC_WPFCommands.Profile_NewOrganizationWizard()
    End Sub

    Private Sub mnuAddAMemberToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAddAMemberToolStripMenuItem.Click
        ' Nothing is passed as the only argument; the prospect handler below passes Nothing to its
        ' command the same way.
        WC_WPFCommands.Profile_AddAMember(Nothing)
    End Sub

    Private Sub mnuAddAProspectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAddAProspectToolStripMenuItem.Click
        WC_WPFCommands.Profile_AddAProspect(Nothing)
    End Sub

    Private Sub DropMembersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuDropMembersToolStripMenuItem.Click
        ' The relative route is a string literal handed to the back-office viewer. A wrong route
        ' is only noticed when the page is loaded, not at compile time.
        WC_WPFCommands.WebBrowsing_ViewWebPageInBackOfficeSpaApp("/profiles/drop-members")
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then runs UpdateAddressInherency while a progress bar is shown. The
    ''' wait cursor is set before the question, so it covers the dialog as well as the update. It is
    ''' reset by the single assignment at the end of the method.
    ''' </summary>
    Private Sub UpdateAddressInheritenceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuUpdateAddressInheritenceToolStripMenuItem.Click

        Dim UpdateInheritenceQuestion As String
        Dim ProgressBar As Belbenix.IG_ProgressBar

        ' Set ahead of the dialog so the busy cursor shows for the whole operation. A No answer
        ' skips the update but still reaches the reset below.
        Me.Cursor = Cursors.Wait

        UpdateInheritenceQuestion = "Are you sure you want to update all the inherited addresses in your database?"

        'Ask them if they want to update
        If WC_WPFDisplayMessage.DisplayYesNoQuestion(UpdateInheritenceQuestion, Nothing) = MessageBoxResult.Yes Then

            'Open a progress bar
            ProgressBar = New Belbenix.IG_ProgressBar

            'Show the pregress bar
            ProgressBar.ShowProgressBar()

            'Do Updates
            Try

                'Update Inheritence
                Dim ProfileAddressManager = New BelreNo.WC_ProfileAddressManager()

                ' Runs on the UI thread inside the click handler, so the window stays busy until
                ' it returns. No progress callback is passed, so the progress bar is only opened
                ' before the call and closed after it.
                ProfileAddressManager.UpdateAddressInherency()

            Catch ex As Exception
                ' Passes the exception on to the caller. The Finally block runs first, so the
                ' progress bar still closes. The cursor reset after End If is skipped when an
                ' exception leaves this method.
                Throw ex
            Finally
                'Close the progress bar
                ProgressBar.CloseProgressBar()
            End Try

        End If

        ' Reached after a No answer and after an update that completes without an exception.
        Me.Cursor = Cursors.Arrow


    End Sub


    Private Sub ProfileChangeRequestsFromWebToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProfileChangeRequestsFromWebToolStripMenuItem.Click
        WC_WPFCommands.Profile_ViewProfileChangeRequests_Unprocessed()
    End Sub

    ''' <summary>
    ''' Unlike the handler above, this calls the legacy variant of the unprocessed change-request
    ''' view; both take no arguments.
    ''' </summary>
    Private Sub mnuLegacyProfileChangeRequestsFromWebToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuLegacyProfileChangeRequestsFromWebToolStripMenuItem.Click
        WC_WPFCommands.Profile_ViewLegacyProfileChangeRequests_Unprocessed()
    End Sub

    Private Sub FrontDeskReferralsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuFrontDeskReferralsToolStripMenuItem.Click
        ' The address is built by appending the front-desk page path to the secure folder path
        ' from a new WC_SystemURLManager. The fragment supplies its own leading slash. The empty
        ' string and the four Booleans after it are passed positionally as written.
        WC_WPFCommands.WebBrowsing_ViewWebPageInApplication(New BelreNo.WC_SystemURLManager().GetWCPagesV12FolderPath_Secure() & "/WebClient/profile/frontdesk/index.aspx", "", False, False, True, True)
    End Sub

    Private Sub SelectContactsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSelectContactsToolStripMenuItem.Click
        WC_WPFCommands.Contact_FindContacts()
    End Sub

    Private Sub CreateNewContactToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCreateNewContactToolStripMenuItem.Click
        ' A new form instance is built on every click and passed to AddWorkspaceTab with False and
        ' two empty strings. Every workspace-tab handler in this file repeats that same argument
        ' pattern, so a change to AddWorkspaceTab's signature affects all of them.
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmContactsInsert(), False, "", "")
    End Sub

    Private Sub SelectSalesOpportunitiesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSelectSalesOpportunitiesToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmSalesOpportunityBrowser, False, "", "")
    End Sub

    Private Sub CreateNewSalesOpportunitiesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCreateNewSalesOpportunitiesToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmSalesOpportunityInsert, False, "", "")
    End Sub

    Private Sub SelectTasksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSelectTasksToolStripMenuItem.Click
        WC_WPFCommands.Task_FindTask()
    End Sub

    Private Sub CreateANewTaskToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCreateANewTaskToolStripMenuItem.Click
        ' The literal 0 is passed unchanged to Task_NewTask; the find handler above takes no
        ' argument.
        WC_WPFCommands.Task_NewTask(0)
    End Sub

    Private Sub SelectProjectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSelectProjectToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmProjectBrowser, False, "", "")
    End Sub

    Private Sub CreateNewProjectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCreateNewProjectToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmProjectInsert, False, "", "")
    End Sub

    Private Sub ProjectTemplatesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProjectTemplatesToolStripMenuItem.Click
        ' Project templates get their own workspace tab, separate from the project browser and
        ' insert forms opened by the two handlers above.
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmProjectTemplate, False, "", "")
    End Sub

    Private Sub SelectEventsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSelectEventsToolStripMenuItem.Click
        WC_WPFCommands.Event_FindEvents()
    End Sub

    Private Sub CreateNewEventsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCreateNewEventsToolStripMenuItem.Click
        WC_WPFCommands.Event_NewEvent()
    End Sub

    Private Sub EventRequestCommunityEventsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuEventRequestCommunityEventsToolStripMenuItem.Click
        ' Community event requests open a dedicated form directly, unlike the two event handlers
        ' above, which go through WC_WPFCommands.
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmEventsHT, False, "", "")
    End Sub

    Private Sub SelectCommitteesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSelectCommitteesToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmCommitteeBrowser, False, "", "")
    End Sub

    Private Sub CreateNewCommitteeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCreateNewCommitteeToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmCommitteeInsert, False, "", "")
    End Sub

    Private Sub SelectInvoicesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSelectInvoicesToolStripMenuItem.Click
        WC_WPFCommands.Invoice_FindInvoices()
    End Sub

    Private Sub CreateANewInvoiceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCreateANewInvoiceToolStripMenuItem.Click
        WC_WPFCommands.Invoice_NewInvoice()
    End Sub

    Private Sub AUtoGenerateInvoicesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAUtoGenerateInvoicesToolStripMenuItem.Click
        ' Auto-generation and import go through WC_WPFCommands, like finding and creating
        ' invoices. The one-time invoice and billing-change screens below open forms directly.
        WC_WPFCommands.Invoice_AutoGenerateInvoices()
    End Sub

    Private Sub ImportInvoicesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuImportInvoiceToolStripMenuItem.Click
        WC_WPFCommands.Invoice_ImportInvoices()
    End Sub

    Private Sub mnuAdjustmentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAdjustmentToolStripMenuItem.Click
        ' Adjustments start from a wizard command rather than from a form built here.
        WC_WPFCommands.Adjustments_AdjustmentWizard()
    End Sub

    Private Sub GenerateOneTimeInvoiceForMultipleProfilesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuGenerateOneTimeInvoiceForMultipleProfilesToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmInvoicesInsert, False, "", "")
    End Sub

    Private Sub AutoIncreaseDecreaseBillingItemsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAutoIncreaseDecreaseBillingItemsToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmBillingChanges, False, "", "")
    End Sub

    Private Sub PricingCalculationsWebToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPricingCalculationsWebToolStripMenuItem.Click
        ' Pricing calculations are reached through a command instead of a form opened in this
        ' file.
        WC_WPFCommands.RevenueItems_GoToPricingCalculationWeb()
    End Sub

    Private Sub CursorSystemWindowsFormsCursorsWaitCursorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCursorSystemWindowsFormsCursorsWaitCursorToolStripMenuItem.Click
        ' Despite the handler and field names, this opens the invoice write-off form. Go by the
        ' form type when looking for the write-off menu entry.
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmInvoiceWriteOff, False, "", "")
    End Sub

    Private Sub NewAutomaticRevenueCalculationARCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNewAutomaticRevenueCalculationARCToolStripMenuItem.Click
        ' Creating and editing these calculations use two different forms: the insert form here,
        ' the main form in the next handler.
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmARCInsert, False, "", "")
    End Sub

    Private Sub EditAutomaticRevenueCalculationARCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuEditAutomaticRevenueCalculationARCToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmARCMain, False, "", "")
    End Sub

    Private Sub PostInvoicesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPostInvoicesToolStripMenuItem.Click
        ' Invoices, payments, unapplied payments and adjustments each have their own selection
        ' form for posting. Posting all transactions goes through the command in the handler that
        ' follows them.
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmSelectInvoices, False, "", "")
    End Sub

    Private Sub PostInvoicePaymentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPostInvoicePaymentsToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmSelectPayments, False, "", "")
    End Sub

    Private Sub PostUnappliedPaymentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPostUnappliedPaymentsToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmSelectUnappliedPayments, False, "", "")
    End Sub

    Private Sub PostAdjustmentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPostAdjustmentsToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmSelectAdjustments, False, "", "")
    End Sub

    Private Sub PostTransactionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPostTransactionsToolStripMenuItem.Click
        WC_WPFCommands.Transaction_PostTransactions()
    End Sub

    Private Sub DeleteBatchEntriesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuDeleteBatchEntriesToolStripMenuItem.Click
        ' Batch deletion opens its form straight away. No confirmation is asked here, unlike the
        ' address inheritance update above.
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmDeleteBatch, False, "", "")
    End Sub

    Private Sub FlagInvoiceBatchAsSentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuFlagInvoiceBatchAsSentToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmInvoiceFlagAsSent, False, "", "")
    End Sub

    Private Sub CreditCardPaymentProcessingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCreditCardPaymentProcessingToolStripMenuItem.Click
        ' Credit card payment processing opens its own workspace form; no data is passed in from
        ' the menu.
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmCreditCardPayments, False, "", "")
    End Sub

    Private Sub SelectPledgrCampaigeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSelectPledgrCampaigeToolStripMenuItem.Click
        ' Handler and field names keep their spelling as declared. The Handles clause must match
        ' the field name exactly, including any misspelling.
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmPledgeCampaignBrowser, False, "", "")
    End Sub

    Private Sub CreateANewPledgeCampaignToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCreateANewPledgeCampaignToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmPledgeCampaignInsert, False, "", "")
    End Sub

    Private Sub ProfileCoreDataSheetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProfileCoreDataSheetToolStripMenuItem.Click
        ' Every report handler from here to the end passes a report file name and an empty second
        ' argument to GetReport. The names are string literals, so a renamed or misspelt report
        ' file is not caught at compile time. It only fails when its menu item is clicked.
        WC_WPFApplicationHelper.GetReport("Profiles_ProfileDataSheet.rpt", "")
    End Sub

    Private Sub ProfileFullInvolvementToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProfileFullInvolvementToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Profiles_ProfileInvolvement.rpt", "")
    End Sub

    Private Sub ProfileByAffiliationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProfileByAffiliationToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Profiles_ProfilesByAffiliation.rpt", "")
    End Sub

    Private Sub ProfileAffiliationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProfileAffiliationsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Profile_AffiliationGroup.rpt", "")
    End Sub

    Private Sub ProfileAffiliationTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProfileAffiliationTypeToolStripMenuItem.Click
        ' This report file uses its own AffCode_ prefix instead of the Profile or Profiles
        ' prefixes around it; the literal is passed as written.
        WC_WPFApplicationHelper.GetReport("AffCode_AffiliationType.rpt", "")
    End Sub

    Private Sub ProfileAddressesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProfileAddressesToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Profiles_ProfileAddresses.rpt", "")
    End Sub

    Private Sub ProfileRelationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProfileRelationsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Profiles_ProfileRelations.rpt", "")
    End Sub

    Private Sub ProfileByStateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProfileByStateToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Profiles_ProfilesByState.rpt", "")
    End Sub

    Private Sub MailingLabelsAvery5160ByAffiliationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMailingLabelsAvery5160ByAffiliationToolStripMenuItem.Click
        ' The label reports run from here through the activity-records labels and share the
        ' MailingLabels_ prefix. Each menu item maps to exactly one label layout file.
        WC_WPFApplicationHelper.GetReport("MailingLabels_Avery5160.rpt", "")
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuToolStripMenuItem1.Click
    End Sub

    Private Sub MailingLabelsAvery5160AllMembersWithAddressTypeParameterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMailingLabelsAvery5160AllMembersWithAddressTypeParameterToolStripMenuItem.Click
        ' The address type parameter named in the menu is not supplied here; only the file name
        ' and an empty string are passed.
        WC_WPFApplicationHelper.GetReport("MailingLabels_Avery5160MembersWithAddressTypeParam.rpt", "")
    End Sub

    Private Sub MailingLabelsAvery5160AffiliationCodeParameterAndAddressTypeParameterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMailingLabelsAvery5160AffiliationCodeParameterAndAddressTypeParameterToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("MailingLabels_Avery5160AffiliationWithAddressTypeParam.rpt", "")
    End Sub

    Private Sub MailingLabelsAvery5160ByCategoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMailingLabelsAvery5160ByCategoryToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("MailingLabels_Avery5160MembersbyCategory.rpt", "")
    End Sub

    Private Sub MailingLabelsAvery5160AllMembersWithMainContactsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMailingLabelsAvery5160AllMembersWithMainContactsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("MailingLabels_Avery5160AllMembersAndMainContacts.rpt", "")
    End Sub

    Private Sub MailingLabelsAvery5160AllMembersAndAllPrimaryRelationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMailingLabelsAvery5160AllMembersAndAllPrimaryRelationsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("MailingLabels_Avery5160AllMembersAndPrimaryRelations.rpt", "")
    End Sub

    Private Sub MailingLabelsAvery5160AllProfilesWhoReceiveCommunicationToMembersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMailingLabelsAvery5160AllProfilesWhoReceiveCommunicationToMembersToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("MailingLabels_Avery5160AllProfilesWhoReceiveCommunicationFromMembers.rpt", "")
    End Sub

    Private Sub MailingLabelsAvery5160InvoiceCreationBatchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMailingLabelsAvery5160InvoiceCreationBatchToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("MailingLabels_Avery5160InvoiceCreationBatch.rpt", "")
    End Sub

    Private Sub MailingLabelsAvery5160NewMembersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMailingLabelsAvery5160NewMembersToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("MailingLabels_Avery5160NewMembers.rpt", "")
    End Sub

    Private Sub MailingLabelsAvery5160RenewedMembersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMailingLabelsAvery5160RenewedMembersToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("MailingLabels_Avery5160RenewedMembers.rpt", "")
    End Sub

    Private Sub MailingLabelsAvery5160ActivityRecordsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMailingLabelsAvery5160ActivityRecordsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("MailingLabels_Avery5160MemberActivity.rpt", "")
    End Sub

    Private Sub NewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNewToolStripMenuItem.Click
        ' The generic handler name hides which export runs: this requests the new-members mailing
        ' export, the first of the MailingExport_ group.
        WC_WPFApplicationHelper.GetReport("MailingExport_NewMembers.rpt", "")
    End Sub

    Private Sub DroppedMemberToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuDroppedMemberToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("MailingExport_DroppedMembers.rpt", "")
    End Sub

    Private Sub RenewedMembersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuRenewedMembersToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("MailingExport_RenewedMembers.rpt", "")
    End Sub

    Private Sub InvoiceCreationBatchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuInvoiceCreationBatchToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("MailingExport_InvoiceCreationBatch.rpt", "")
    End Sub

    Private Sub PastDueInvoicesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPastDueInvoicesToolStripMenuItem.Click
        ' The past-due export is the last of the MailingExport_ files; the envelope reports that
        ' follow use Profiles_ names.
        WC_WPFApplicationHelper.GetReport("MailingExport_PastDueInvoices.rpt", "")
    End Sub

    Private Sub EnvelopesByAffiliationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuEnvelopesByAffiliationToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Profiles_Envelopes.rpt", "")
    End Sub

    Private Sub EnvelopesByProfileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuEnvelopesByProfileToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Profiles_EnvelopesByProfile.rpt", "")
    End Sub

    Private Sub ProspectsAndMainProfilesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProspectsAndMainProfilesToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Prospects_ProspectMainProfile.rpt", "")
    End Sub

    Private Sub FakeInvoiceForProspectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuFakeInvoiceForProspectToolStripMenuItem.Click
        ' The file name decides the report: this menu item requests Prospective_Invoice.rpt.
        WC_WPFApplicationHelper.GetReport("Prospective_Invoice.rpt", "")
    End Sub

    Private Sub ProfileChangeRequestsFromWebToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuProfileChangeRequestsFromWebToolStripMenuItem1.Click
        ' This second profile change requests handler, with the 1 suffix, prints a report. The
        ' earlier handler of the same base name opens the unprocessed list through WC_WPFCommands
        ' instead.
        WC_WPFApplicationHelper.GetReport("Profile_ProfileChangeRequests.rpt", "")
    End Sub

    Private Sub ListingsByCategoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuListingsByCategoryToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Members_ListingsByCategory.rpt", "")
    End Sub

    Private Sub ListingsByMemberTabularToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuListingsByMemberTabularToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Members_ListingsByMemberTabular.rpt", "")
    End Sub

    Private Sub ListingsByMemberPrintOnlyTabularToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuListingsByMemberPrintOnlyTabularToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Members_ListingsByMemberTabularPrintOnly.rpt", "")
    End Sub

    Private Sub ListingsByMemberWebOnlyTabularToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuListingsByMemberWebOnlyTabularToolStripMenuItem.Click
        ' The tabular listing variants differ only by file suffix: none, PrintOnly and WebOnly,
        ' each its own report file.
        WC_WPFApplicationHelper.GetReport("Members_ListingsByMemberTabularWebOnly.rpt", "")
    End Sub

    Private Sub ListingsSetToExpireToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuListingsSetToExpireToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Listings_to_Expire.rpt", "")
    End Sub

    Private Sub NewMembersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNewMembersToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Members_NewMembers_ByDate.rpt", "")
    End Sub

    Private Sub NewMembersLettersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNewMembersLettersToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Member_NewMemberLetter.rpt", "")
    End Sub

    Private Sub MemberAnniversariesByMonthToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMemberAnniversariesByMonthToolStripMenuItem.Click
        ' Despite the anniversaries name, this handler requests the annual billings report. The
        ' anniversaries report belongs to the handler with the 1 suffix just below.
        WC_WPFApplicationHelper.GetReport("Member_AnnualBillings.rpt", "")
    End Sub

    Private Sub MemberAnniversariesByMonthToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuMemberAnniversariesByMonthToolStripMenuItem1.Click
        WC_WPFApplicationHelper.GetReport("Member_MemberAnniversaries.rpt", "")
    End Sub

    Private Sub MemberJoinedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMemberJoinedToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Member_MemberJoined.rpt", "")
    End Sub

    Private Sub MemberDroppedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMemberDroppedToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Member_MemberDropped.rpt", "")
    End Sub

    Private Sub MemberRenewedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMemberRenewedToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Member_MemberRenewed.rpt", "")
    End Sub

    Private Sub MemberActivityToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMemberActivityToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Member_MemberActivity.rpt", "")
    End Sub

    Private Sub MemberRetentionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMemberRetentionToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Member_RetentionReport.rpt", "")
    End Sub

    Private Sub MemberRosterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMemberRosterToolStripMenuItem.Click
        ' Besides the file name, only an empty string is passed, so no as-of date comes from this
        ' handler.
        WC_WPFApplicationHelper.GetReport("Member_RosterAsOfDate.rpt", "")
    End Sub

    Private Sub MembersAndMainProfilesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembersAndMainProfilesToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Member_MemberMainProfile.rpt", "")
    End Sub

    Private Sub MemberProspectLetterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMemberProspectLetterToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Member_MemberProspectLetter.rpt", "")
    End Sub

    Private Sub MemberInformationUpdateFormLetterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMemberInformationUpdateFormLetterToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Member_UpdateInformationForm.rpt", "")
    End Sub

    Private Sub MembersWithNumberOfEmployeesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembersWithNumberOfEmployeesToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Members_MemberWithNumberofEmployees.rpt", "")
    End Sub

    Private Sub MembersAndAllProfilesWhoReceiveCommunicationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembersAndAllProfilesWhoReceiveCommunicationToolStripMenuItem.Click
        ' Mixed Member_ and Members_ prefixes in this section are passed as written; each must
        ' match its report file exactly.
        WC_WPFApplicationHelper.GetReport("Member_MembersAndRelatedProfilesWhoReceiveCommunication.rpt", "")
    End Sub

    Private Sub CategoriesAndKeywordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCategoriesAndKeywordToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Member_CategoriesKeywords.rpt", "")
    End Sub

    Private Sub ReferralsByDateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuReferralsByDateToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Members_ReferralsByDate.rpt", "")
    End Sub

    Private Sub ReferralsByTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuReferralsByTypeToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Member_ReferralByType.rpt", "")
    End Sub

    Private Sub DirectoryExportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuDirectoryExportToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Member_Directory_Export.rpt", "")
    End Sub

    Private Sub MemberDuesPercentagesByNumberOfEmployeesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMemberDuesPercentagesByNumberOfEmployeesToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Member_MemberDues_Percent_by_FTE_Chart.rpt", "")
    End Sub

    Private Sub ExecutiveSummaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuExecutiveSummaryToolStripMenuItem.Click
        ' The executive summary starts the Referral_ group of reports, which runs down to the
        ' statements report further below.
        WC_WPFApplicationHelper.GetReport("Referral_Executive_Summary.rpt", "")
    End Sub

    Private Sub ReferralsByDateRangeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuReferralsByDateRangeToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Referral_DateRange.rpt", "")
    End Sub

    Private Sub TopCategoriesReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTopCategoriesReportToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Referral_TopCategories.rpt", "")
    End Sub

    Private Sub TopReferralsByTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTopReferralsByTypeToolStripMenuItem.Click
        ' The handler name says by type, but the file requested is Referral_TopMembers.rpt; the
        ' file name decides what opens.
        WC_WPFApplicationHelper.GetReport("Referral_TopMembers.rpt", "")
    End Sub

    Private Sub TopNKeywordsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTopNKeywordsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Referral_TopNKeywords.rpt", "")
    End Sub

    Private Sub Top150DisplayedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTop150DisplayedToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Referral_Top150Displayed.rpt", "")
    End Sub

    Private Sub Top150ClickedOnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTop150ClickedOnToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Referral_Top150Clicked.rpt", "")
    End Sub

    Private Sub Top150EMailedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTop150EMailedToolStripMenuItem.Click
        ' The hyphen is part of the file name exactly as passed.
        WC_WPFApplicationHelper.GetReport("Referral_Top150E-Mailed.rpt", "")
    End Sub

    Private Sub Top150FrontMappedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTop150FrontMappedToolStripMenuItem.Click
        ' The front-mapped menu item requests Referral_Top150Mapped.rpt.
        WC_WPFApplicationHelper.GetReport("Referral_Top150Mapped.rpt", "")
    End Sub

    Private Sub Top150FrontDeskReferralsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTop150FrontDeskReferralsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Referral_Top150FrontDesk.rpt", "")
    End Sub

    Private Sub MembersOnlyLoginsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembersOnlyLoginsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Referral_MembersOnlyLogins.rpt", "")
    End Sub

    Private Sub SuccessfulSearchesByDateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSuccessfulSearchesByDateToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Referral_SuccessfulSearches.rpt", "")
    End Sub

    Private Sub SdsdToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuSdsdToolStripMenuItem1.Click
        ' The handler name is no guide here: this requests the unsuccessful searches report.
        WC_WPFApplicationHelper.GetReport("Referral_UnsuccessfulSearches.rpt", "")
    End Sub

    Private Sub SuccessfulSearchesByDateToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuSuccessfulSearchesByDateToolStripMenuItem1.Click
        ' This second successful searches handler, with the 1 suffix, requests the statements
        ' report, not a search report.
        WC_WPFApplicationHelper.GetReport("Referral_ReportForStatements.rpt", "")
    End Sub

    Private Sub ContactListingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuContactListingToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Contacts_ContactListing.rpt", "")
    End Sub

    Private Sub ContactSinceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuContactSinceToolStripMenuItem.Click
        ' The contact reports mix Contacts_ and Contact_ prefixes; each literal is passed as
        ' written.
        WC_WPFApplicationHelper.GetReport("Contact_ContactsSince.rpt", "")
    End Sub

    Private Sub MembersProspectsContactsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembersProspectsContactsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Contact_MemberOrProspect.rpt", "")
    End Sub

    Private Sub SalesProspectsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSalesProspectsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Contacts_SalesProspect.rpt", "")
    End Sub

    Private Sub TaskListingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTaskListingToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Tasks_TaskList.rpt", "")
    End Sub

    Private Sub TasksByProfileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTasksByProfileToolStripMenuItem.Click
        ' Only the file name is given, so no profile is passed in from the menu for this report.
        WC_WPFApplicationHelper.GetReport("Tasks_ProfileTasks.rpt", "")
    End Sub

    Private Sub ProjectStatusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProjectStatusToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Projects_ProjectStatus.rpt", "")
    End Sub

    Private Sub ProjectBudgetVsActualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProjectBudgetVsActualToolStripMenuItem.Click
        ' The budget-versus-actual report is the second of the two Projects_ reports.
        WC_WPFApplicationHelper.GetReport("Projects_ProjectBudgetVsActual.rpt", "")
    End Sub

    Private Sub PrintableCalenderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPrintableCalenderToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Events_MenuPrintableCalendar.rpt", "")
    End Sub

    Private Sub EventAttendeesByDateRangeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuEventAttendeesByDateRangeToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Events_EventsAndAttendess.rpt", "")
    End Sub

    Private Sub AttendeeRosterForSingleEventToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAttendeeRosterForSingleEventToolStripMenuItem.Click
        ' No event is passed from here, only the file name and an empty string, so this handler
        ' names no event for the single-event roster.
        WC_WPFApplicationHelper.GetReport("Events_AttendeeList.rpt", "")
    End Sub

    Private Sub EventSignUpInformationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuEventSignUpInformationToolStripMenuItem.Click
        ' This last handler follows the same pattern as every report entry: one literal file name
        ' and an empty second argument.
        WC_WPFApplicationHelper.GetReport("Events_EventsSignUpsAndAttendence.rpt", "")
    End Sub


End Class
