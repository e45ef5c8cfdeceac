' The legacy main window's menu: each item runs the command that the WPF main menu (026 ucMainMenu)
' runs for the same item, reached late-bound through WC_WindowsFormApplication as 016 reaches 026 elsewhere.
Partial Public Class frmMain

    ''' <summary>
    ''' GetWPFCommandObject is called again on every click, so the handler keeps no reference to the
    ''' command object; the invoice generation runs through Invoice_AutoGenerateInvoices on that
    ''' object.
    ''' </summary>
    Private Sub AUtoGenerateInvoicesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AUtoGenerateInvoicesToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFCommandObject().Invoice_AutoGenerateInvoices()
    End Sub

    Private Sub AccountCodesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AccountCodesToolStripMenuItem.Click

        ' Each click builds a new frmAccountCodes and passes it to AddWorkspaceTab with False and
        ' two empty strings, the argument set most code-list screens in this file use, so a second
        ' click hands over a second instance.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmAccountCodes, False, "", "")
    End Sub

    Private Sub AddressTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddressTypeToolStripMenuItem.Click

        ' Same pattern as the account codes item: a fresh frmAddressTypeCodes goes to
        ' AddWorkspaceTab with False, "" and "".
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmAddressTypeCodes, False, "", "")
    End Sub

    Private Sub AdjustmentTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdjustmentTypesToolStripMenuItem.Click

        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmAdjustmentTypeCodes, False, "", "")
    End Sub

    Private Sub AffiliationTypesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AffiliationTypesToolStripMenuItem1.Click

        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmAffCodeTypes, False, "", "")
    End Sub

    Private Sub AffiliationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AffiliationsToolStripMenuItem.Click

        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmAffCodes, False, "", "")
    End Sub

    Private Sub AlertBrowserToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AlertBrowserToolStripMenuItem1.Click
        ' AddWorkspaceTab gets the form alone here. In this file only the alert, article, banner
        ' ad, coupon and business connect screens use this one-argument call; every other tab
        ' passes three more arguments.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmAlertsBrowser)
    End Sub

    Private Sub ArticleBrowserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArticleBrowserToolStripMenuItem.Click
        ' Same one-argument call as the alert browser, with a new frmArticlesBrowser on each
        ' click.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmArticlesBrowser)
    End Sub

    Private Sub ArticleTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArticleTypesToolStripMenuItem.Click

        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmArticleTypeCodes, False, "", "")
    End Sub

    Private Sub AssociationInfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AssociationInfoToolStripMenuItem.Click

        ' Association info is shown through the command object's
        ' AssociationInfo_ViewAssociationInfo, not through a form created here.
        WC_WindowsFormApplication.GetWPFCommandObject().AssociationInfo_ViewAssociationInfo()
    End Sub

    Private Sub AutoIncreaseDecreaseBillingItemsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoIncreaseDecreaseBillingItemsToolStripMenuItem.Click
        ' The form type is qualified with Belbenix here and in several handlers below. The
        ' instance still goes to AddWorkspaceTab with the same False, "", "" arguments as the
        ' unqualified code screens.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmBillingChanges, False, "", "")
    End Sub

    Private Sub BannerAdsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BannerAdsToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmBannerAds)
    End Sub

    Private Sub BustOutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BustOutToolStripMenuItem.Click

    End Sub

    Private Sub CategoryCodesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CategoryCodesToolStripMenuItem.Click

        ' A new frmCategoryCodes on each click, with the usual three extra arguments.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmCategoryCodes, False, "", "")
    End Sub

    Private Sub ConnectionManagerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConnectionManagerToolStripMenuItem.Click

        ' The connection manager screen is a workspace tab like the code lists, not a modal
        ' dialog.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmConnections, False, "", "")
    End Sub

    Private Sub CouponsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CouponsToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmCoupons)
    End Sub

    Private Sub CreateANewInvoiceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateANewInvoiceToolStripMenuItem.Click
        ' A new invoice goes through the command object's Invoice_NewInvoice. The one-time invoice
        ' item further down opens frmInvoicesInsert directly instead.
        WC_WindowsFormApplication.GetWPFCommandObject().Invoice_NewInvoice()
    End Sub

    Private Sub CreateANewPledgeCampaignToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateANewPledgeCampaignToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmPledgeCampaignInsert, False, "", "")
    End Sub

    Private Sub CreateANewTaskToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateANewTaskToolStripMenuItem.Click
        ' Task_NewTask is the only command call in this file that takes a single number, here 0.
        ' It is passed through unchanged.
        WC_WindowsFormApplication.GetWPFCommandObject().Task_NewTask(0)
    End Sub

    Private Sub CreateNewCommitteeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateNewCommitteeToolStripMenuItem.Click
        ' Committee, contact, project and sales opportunity creation open their insert forms as
        ' tabs, while profiles, events, invoices and tasks are created through command object
        ' calls.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmCommitteeInsert, False, "", "")
    End Sub

    Private Sub CreateNewContactToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateNewContactToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmContactsInsert(), False, "", "")
    End Sub

    Private Sub CreateNewEventsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateNewEventsToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFCommandObject().Event_NewEvent()
    End Sub

    Private Sub CreateNewProjectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateNewProjectToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmProjectInsert, False, "", "")
    End Sub

    Private Sub CreateNewSalesOpportunitiesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateNewSalesOpportunitiesToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmSalesOpportunityInsert, False, "", "")
    End Sub

    Private Sub CreatePortalLoginsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreatePortalLoginsToolStripMenuItem.Click

        ' The wait cursor is set before the question is asked, so it shows while the dialog is
        ' open and during the assignment. Both the Yes and No paths reach the reset at the end.
        Me.Cursor = Cursors.WaitCursor

        ' This base question is always shown; the note below is only appended to it.
        Dim message As String = "Are you sure you want to assign logins to all Profiles without one?"

        ' GetWindowsFormChild looks the open form up by the name string "frmProfilesMain". If that
        ' form's name changes, the note stops appearing, but the question is still asked and the
        ' assignment still runs.
        If WC_WindowsFormApplication.GetWPFApplicationHelperObject().GetWindowsFormChild("frmProfilesMain") IsNot Nothing Then
            ' Example: with the Profile Browser open, the box shows the question, one blank line,
            ' and then the note, because two vbNewLine values are inserted between them.
            message = message & vbNewLine & vbNewLine & "Note: it is recommended that you close the Profile Browser window before creating portal logins."
        End If

        ' Only a Yes answer runs the assignment. Any other result skips straight to restoring the
        ' cursor.
        If MessageBox.Show(message, "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim objProfile As IG_Profile

            objProfile = New IG_Profile

            ' The string returned by AssignPortalLoginsToAllProfilesWithoutOne becomes the message
            ' text, so whatever summary that method builds is exactly what the user sees. The call
            ' runs on the UI thread, and the window does not respond until it returns.
            Windows.Forms.MessageBox.Show(objProfile.AssignPortalLoginsToAllProfilesWithoutOne(),
                        "Message", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)

        End If

        ' Puts the default cursor back after either answer once the message box, if any, has been
        ' closed.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CreateaNewProfileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateaNewProfileToolStripMenuItem.Click
        ' Profile creation is delegated to the command object's Profile_NewProfile rather than to
        ' a form created here.
        WC_WindowsFormApplication.GetWPFCommandObject().Profile_NewProfile()
    End Sub

    Private Sub CreditCardPaymentProcessingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreditCardPaymentProcessingToolStripMenuItem.Click
        ' Credit card payment processing opens as a new frmCreditCardPayments tab.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmCreditCardPayments, False, "", "")
    End Sub

    Private Sub CursorSystemWindowsFormsCursorsWaitCursorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CursorSystemWindowsFormsCursorsWaitCursorToolStripMenuItem.Click
        ' Whatever the item's name, a click opens a new frmInvoiceWriteOff in a workspace tab.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmInvoiceWriteOff, False, "", "")
    End Sub

    Private Sub DeleteBatchEntriesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteBatchEntriesToolStripMenuItem.Click
        ' Batch deletion is a new frmDeleteBatch tab with the usual extra arguments.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmDeleteBatch, False, "", "")
    End Sub

    Private Sub DownloadCoreDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DownloadCoreDataToolStripMenuItem.Click

        ' The "Download Core Data" item opens frmBackUp.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmBackUp, False, "", "")
    End Sub

    Private Sub EditAutomaticRevenueCalculationARCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditAutomaticRevenueCalculationARCToolStripMenuItem.Click
        ' Editing ARC opens frmARCMain, while the new ARC item below opens frmARCInsert.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmARCMain, False, "", "")
    End Sub

    Private Sub EncryptionToolToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EncryptionToolToolStripMenuItem.Click

        ' The encryption tool is a workspace tab built from a new frmEncryption.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmEncryption, False, "", "")
    End Sub

    Private Sub EventRequestCommunityEventsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EventRequestCommunityEventsToolStripMenuItem.Click
        ' Community event requests open frmEventsHT; new events go through Event_NewEvent instead.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmEventsHT, False, "", "")
    End Sub

    Private Sub EventTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EventTypesToolStripMenuItem.Click

        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmEventTypeCodes, False, "", "")
    End Sub

    Private Sub FlagInvoiceBatchAsSentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FlagInvoiceBatchAsSentToolStripMenuItem.Click
        ' Flagging an invoice batch as sent is its own screen, frmInvoiceFlagAsSent.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmInvoiceFlagAsSent, False, "", "")
    End Sub

    Private Sub FrontDeskReferralsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FrontDeskReferralsToolStripMenuItem.Click
        ' The address is the secure V12 folder path with "/WebClient/profile/frontdesk/index.aspx"
        ' appended directly. The literal supplies the leading slash, so a folder path that already
        ' ends in a slash would yield a double slash. The empty string and four Booleans are
        ' passed to WebBrowsing_ViewWebPageInApplication unchanged.
        WC_WindowsFormApplication.GetWPFCommandObject().WebBrowsing_ViewWebPageInApplication(New BelreNo.WC_SystemURLManager().GetWCPagesV12FolderPath_Secure() & "/WebClient/profile/frontdesk/index.aspx", "", False, False, True, True)
    End Sub

    Private Sub GenerateOneTimeInvoiceForMultipleProfilesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenerateOneTimeInvoiceForMultipleProfilesToolStripMenuItem.Click
        ' The one-time invoice for multiple profiles opens frmInvoicesInsert directly rather than
        ' calling Invoice_NewInvoice.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmInvoicesInsert, False, "", "")
    End Sub

    Private Sub GetQuickReportNameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GetQuickReportNameToolStripMenuItem.Click

        ' The IG_QuickReports instance lives only for this click; both names shown below come from
        ' it.
        Dim objQuickReports As IG_QuickReports

        objQuickReports = New IG_QuickReports

        ' The first name comes from GetQuickReportPathWithUserName with the selected workspace
        ' form and the current WC_Username. The second comes from GetQuickReportPathNoUserName
        ' with the selected form only. Both are computed while the message string is built, before
        ' the box appears, so they describe the same selected tab.
        MessageBox.Show("User Specific Quick Report Name:" & vbNewLine & objQuickReports.GetQuickReportPathWithUserName(WC_WindowsFormApplication.GetWPFApplicationHelperObject().GetSelectedWorkspaceWindowsForm, BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username) & vbNewLine & vbNewLine & "General Quick Report Name:" & vbNewLine & objQuickReports.GetQuickReportPathNoUserName(WC_WindowsFormApplication.GetWPFApplicationHelperObject().GetSelectedWorkspaceWindowsForm), "Quick Report Filename")
    End Sub

    Private Sub LostReasonCodesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LostReasonCodesToolStripMenuItem.Click

        ' Lost reason codes, probability codes and source codes are separate sales-opportunity
        ' code screens, each opened as a new tab.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmSalesOpportunityLostReasonCodes, False, "", "")
    End Sub

    Private Sub MailMergeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MailMergeToolStripMenuItem.Click

        ' frmMailMerge opens as a workspace tab through the same AddWorkspaceTab call as the code
        ' screens.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmMailMerge, False, "", "")
    End Sub

    Private Sub MailingLabelsAvery5160AffiliationCodeParameterAndAddressTypeParameterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MailingLabelsAvery5160AffiliationCodeParameterAndAddressTypeParameterToolStripMenuItem.Click
        ' Each Mailing Labels item passes only a report file name and an empty second argument to
        ' GetReport. The file name is the only thing that tells the label reports apart, so it
        ' must match the report file exactly.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().GetReport("MailingLabels_Avery5160AffiliationWithAddressTypeParam.rpt", "")
    End Sub

    Private Sub MailingLabelsAvery5160AllMembersWithAddressTypeParameterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MailingLabelsAvery5160AllMembersWithAddressTypeParameterToolStripMenuItem.Click
        ' The all-members label report with an address type parameter, opened the same way as its
        ' neighbours.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().GetReport("MailingLabels_Avery5160MembersWithAddressTypeParam.rpt", "")
    End Sub

    Private Sub MailingLabelsAvery5160ByAffiliationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MailingLabelsAvery5160ByAffiliationToolStripMenuItem.Click
        ' "By Affiliation" uses MailingLabels_Avery5160.rpt, the one label file name here that
        ' carries no filter suffix.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().GetReport("MailingLabels_Avery5160.rpt", "")
    End Sub

    Private Sub MailingLabelsAvery5160ByCategoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MailingLabelsAvery5160ByCategoryToolStripMenuItem.Click
        ' The by-category label report uses the MembersbyCategory file name with a lowercase "by",
        ' and GetReport receives that spelling as it stands.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().GetReport("MailingLabels_Avery5160MembersbyCategory.rpt", "")
    End Sub

    Private Sub ManageUsersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManageUsersToolStripMenuItem.Click

        ' User management is reached through Users_ManageUsers on the command object, not through
        ' a form created here.
        WC_WindowsFormApplication.GetWPFCommandObject().Users_ManageUsers()
    End Sub

    Private Sub MemberSourceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MemberSourceToolStripMenuItem.Click

        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmMemberSourceCodes, False, "", "")
    End Sub

    Private Sub NewAlertToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewAlertToolStripMenuItem.Click
        ' A new frmAlertsInsert goes to the one-argument AddWorkspaceTab, like the alert browser.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmAlertsInsert)
    End Sub

    Private Sub NewArticleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewArticleToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmArticlesInsert)
    End Sub

    Private Sub NewAutomaticRevenueCalculationARCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewAutomaticRevenueCalculationARCToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmARCInsert, False, "", "")
    End Sub

    Private Sub NewOrganizationProfileWizardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewOrganizationProfileWizardToolStripMenuItem.Click
        ' The organization profile wizard is started by Profile_NewOrganizationWizard, not through
        ' a form created here.
        WC_WindowsFormApplication.GetWPFCommandObject().Profile_NewOrganizationWizard()
    End Sub

    Private Sub OptionalRevenueItemsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OptionalRevenueItemsToolStripMenuItem.Click

        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmRevenueItemsOptionalCodes, False, "", "")
    End Sub

    Private Sub PaymentSourcesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PaymentSourcesToolStripMenuItem.Click

        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmPaymentSourceCodes, False, "", "")
    End Sub

    Private Sub PaymentTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PaymentTypesToolStripMenuItem.Click

        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmPaymentTypeCodes, False, "", "")
    End Sub

    Private Sub PhoneTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PhoneTypeToolStripMenuItem.Click

        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmPhoneTypeCodes, False, "", "")
    End Sub

    Private Sub PledgeCampaignTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PledgeCampaignTypesToolStripMenuItem.Click

        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmPledgeCampaignTypeCodes, False, "", "")
    End Sub

    Private Sub PledgeLevelsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PledgeLevelsToolStripMenuItem.Click

        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmPledgeLevelCodes, False, "", "")
    End Sub

    Private Sub PostAdjustmentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PostAdjustmentsToolStripMenuItem.Click
        ' Each posting item (adjustments, invoice payments, invoices, unapplied payments) opens
        ' its own Belbenix selection form. Transactions use frmPostTransactions unqualified.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmSelectAdjustments, False, "", "")
    End Sub

    Private Sub PostInvoicePaymentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PostInvoicePaymentsToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmSelectPayments, False, "", "")
    End Sub

    Private Sub PostInvoicesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PostInvoicesToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmSelectInvoices, False, "", "")
    End Sub

    Private Sub PostTransactionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PostTransactionsToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmPostTransactions, False, "", "")
    End Sub

    Private Sub PostUnappliedPaymentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PostUnappliedPaymentsToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmSelectUnappliedPayments, False, "", "")
    End Sub

    Private Sub ProbabilityCodesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProbabilityCodesToolStripMenuItem.Click

        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmSalesOpportunityProbabilityCodes, False, "", "")
    End Sub

    Private Sub ProfileAddressesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfileAddressesToolStripMenuItem.Click
        ' The profile reports follow the label items: a file name plus an empty second argument
        ' passed to GetReport.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().GetReport("Profiles_ProfileAddresses.rpt", "")
    End Sub

    Private Sub ProfileAffiliationByRangeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfileAffiliationByRangeToolStripMenuItem.Click
        ' No report of this name stands in the repository: the name follows its neighbours'; GetReport opens it from the
        ' Reports folder once frmReportDownload has brought it down.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().GetReport("Profile_AffiliationByRange.rpt", "")
    End Sub

    Private Sub ProfileAffiliationTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfileAffiliationTypeToolStripMenuItem.Click
        ' The report file names use three different prefixes (AffCode_, Profile_ and Profiles_),
        ' and each must be given exactly as written.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().GetReport("AffCode_AffiliationType.rpt", "")
    End Sub

    Private Sub ProfileAffiliationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfileAffiliationsToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().GetReport("Profile_AffiliationGroup.rpt", "")
    End Sub

    Private Sub ProfileByAffiliationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfileByAffiliationToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().GetReport("Profiles_ProfilesByAffiliation.rpt", "")
    End Sub

    Private Sub ProfileByStateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfileByStateToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().GetReport("Profiles_ProfilesByState.rpt", "")
    End Sub

    Private Sub ProfileChangeRequestsFromWebToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfileChangeRequestsFromWebToolStripMenuItem.Click
        ' Only the unprocessed change requests are requested, through
        ' Profile_ViewProfileChangeRequests_Unprocessed.
        WC_WindowsFormApplication.GetWPFCommandObject().Profile_ViewProfileChangeRequests_Unprocessed()
    End Sub

    Private Sub ProfileCoreDataSheetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfileCoreDataSheetToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().GetReport("Profiles_ProfileDataSheet.rpt", "")
    End Sub

    Private Sub ProfileFullInvolvementToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfileFullInvolvementToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().GetReport("Profiles_ProfileInvolvement.rpt", "")
    End Sub

    Private Sub ProfileRelationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfileRelationsToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().GetReport("Profiles_ProfileRelations.rpt", "")
    End Sub

    Private Sub ProfileStatusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfileStatusToolStripMenuItem.Click

        ' The "Profile Status" item opens frmMemberTypeCodes.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmMemberTypeCodes(), False, "", "")
    End Sub

    Private Sub ProjectTemplatesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProjectTemplatesToolStripMenuItem.Click
        ' Project templates open frmProjectTemplate; new projects use frmProjectInsert and
        ' browsing uses frmProjectBrowser.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmProjectTemplate, False, "", "")
    End Sub

    Private Sub ReferralTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReferralTypeToolStripMenuItem.Click

        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmReferralTypeCodes, False, "", "")
    End Sub

    Private Sub RelationTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelationTypeToolStripMenuItem.Click

        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmRelationTypeCodes, False, "", "")
    End Sub

    Private Sub RevenueItemsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RevenueItemsToolStripMenuItem.Click

        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmRevenueItemCodes, False, "", "")
    End Sub

    Private Sub SelectCommitteesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectCommitteesToolStripMenuItem.Click
        ' Committees, pledge campaigns, projects and sales opportunities are selected in browser
        ' forms opened as tabs. Contacts, events, invoices, profiles and tasks are found through
        ' command object calls.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmCommitteeBrowser, False, "", "")
    End Sub

    Private Sub SelectContactsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectContactsToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFCommandObject().Contact_FindContacts()
    End Sub

    Private Sub SelectEventsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectEventsToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFCommandObject().Event_FindEvents()
    End Sub

    Private Sub SelectInvoicesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectInvoicesToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFCommandObject().Invoice_FindInvoices()
    End Sub

    Private Sub SelectPledgrCampaigeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectPledgrCampaigeToolStripMenuItem.Click
        ' The handler and the menu field keep the spelling SelectPledgrCampaige. The Handles
        ' clause must name the field exactly, so a rename has to change both.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmPledgeCampaignBrowser, False, "", "")
    End Sub

    Private Sub SelectProfilesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectProfilesToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFCommandObject().Profile_FindProfiles()
    End Sub

    Private Sub SelectProjectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectProjectToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmProjectBrowser, False, "", "")
    End Sub

    Private Sub SelectSalesOpportunitiesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectSalesOpportunitiesToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New Belbenix.frmSalesOpportunityBrowser, False, "", "")
    End Sub

    Private Sub SelectTasksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectTasksToolStripMenuItem.Click
        ' Task_FindTask is singular, unlike the other Find commands; it is called as the command
        ' object names it.
        WC_WindowsFormApplication.GetWPFCommandObject().Task_FindTask()
    End Sub

    Private Sub SourceCodesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SourceCodesToolStripMenuItem.Click

        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmSalesOpportunitySourceCodes, False, "", "")
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' "Mailing Labels" only holds the label reports: a click opens its list.
        ToolStripMenuItem1.ShowDropDown()
    End Sub

    Private Sub UpdateAddressInheritenceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateAddressInheritenceToolStripMenuItem.Click

        Dim UpdateInheritenceQuestion As String
        Dim ProgressBar As Belbenix.IG_ProgressBar

        ' The wait cursor is set before the question, so it also shows while the dialog waits for
        ' an answer.
        Me.Cursor = Cursors.WaitCursor

        ' The question is fixed text; there is no note like the one in the portal login handler.
        UpdateInheritenceQuestion = "Are you sure you want to update all the inherited addresses in your database?"

        'Ask them if they want to update
        If MessageBox.Show(UpdateInheritenceQuestion, "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            'Open a progress bar
            ProgressBar = New Belbenix.IG_ProgressBar

            'Show the pregress bar
            ProgressBar.ShowProgressBar()

            'Do Updates
            Try

                'Update Inheritence
                Dim ProfileAddressManager = New BelreNo.WC_ProfileAddressManager()

                ' UpdateAddressInherency does the work in one call; this handler passes it nothing
                ' and reads nothing back.
                ProfileAddressManager.UpdateAddressInherency()

            Catch ex As Exception
                ' The exception goes on to the caller, but only after the Finally block has closed
                ' the progress bar.
                Throw ex
            Finally
                'Close the progress bar
                ProgressBar.CloseProgressBar()
            End Try

        End If

        ' Restores the cursor after a No answer or after the update has returned.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub UpdateMailMergeTemplatesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateMailMergeTemplatesToolStripMenuItem.Click
        ' frmMailMergeDownload ("Mail Merge Templates To Download") is the screen this item names.
        Dim frm As New frmMailMergeDownload
        ' ShowDialog makes the template download screen modal, and the handler returns only after
        ' it is closed. This differs from the items that open a workspace tab.
        frm.ShowDialog()
    End Sub

    Private Sub UserDashboardReportsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UserDashboardReportsToolStripMenuItem.Click

        ' Dashboard reports open frmDashboardReports as a tab; viewing the dashboard itself goes
        ' through Dashboard_ViewDashboard below.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmDashboardReports, False, "", "")
    End Sub

    Private Sub UserRolesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UserRolesToolStripMenuItem.Click

        ' User roles open frmUserRoleQuickTasks with explicit empty parentheses, which is the same
        ' as the parameterless constructor the other handlers use.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmUserRoleQuickTasks(), False, "", "")
    End Sub

    Private Sub HTMLEditorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HTMLEditorToolStripMenuItem.Click
        ' Opens the HTML editor on its own; the HTML written there is not placed anywhere.
        WC_WindowsFormApplication.GetWPFCommandObject().HTMLEditor_EditHTML()
    End Sub

    Private Sub BusinessConnectRequestsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BusinessConnectRequestsToolStripMenuItem.Click
        ' Business connect requests use the one-argument AddWorkspaceTab call.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmBusinessConnect)
    End Sub

    ' Items that the WPF main menu handles and that had no handler here: each runs the WPF menu's command for it.
    Private Sub ApplicationSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApplicationSettingsToolStripMenuItem.Click
        ' Settings and web preferences are workspace tabs built from new frmSettings and
        ' frmWebPreferences instances.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmSettings, False, "", "")
    End Sub

    Private Sub WebPreferencesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WebPreferencesToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmWebPreferences, False, "", "")
    End Sub

    Private Sub CommitteeTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CommitteeTypesToolStripMenuItem.Click
        ' Committee, contact, activity, project and task type codes each open their own code-list
        ' form with False, "", "".
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmCommitteeTypeCodes, False, "", "")
    End Sub

    Private Sub ContactTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContactTypeToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmContactTypeCodes, False, "", "")
    End Sub

    Private Sub MemberActivityCodesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MemberActivityCodesToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmActivityTypeCodes, False, "", "")
    End Sub

    Private Sub ProjectTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProjectTypeToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmProjectTypeCodes, False, "", "")
    End Sub

    Private Sub TaskTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TaskTypeToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmTaskTypeCodes, False, "", "")
    End Sub

    Private Sub NewCustomFieldToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewCustomFieldToolStripMenuItem.Click
        ' New custom fields are entered in frmCustomFieldInsert; existing ones are managed in
        ' frmCustomFieldsMain.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmCustomFieldInsert, False, "", "")
    End Sub

    Private Sub ModifyCustomFieldsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModifyCustomFieldsToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmCustomFieldsMain, False, "", "")
    End Sub

    Private Sub OpenQuickReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenQuickReportToolStripMenuItem.Click
        Dim objQuickReports As New IG_QuickReports
        ' OpenQuickReport receives the form selected in the workspace and the logged-in
        ' WC_Username. This is the same pair used for the user-specific name that the quick report
        ' name item displays.
        objQuickReports.OpenQuickReport(WC_WindowsFormApplication.GetWPFApplicationHelperObject().GetSelectedWorkspaceWindowsForm(), BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username)
    End Sub

    Private Sub ViewMyDashboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewMyDashboardToolStripMenuItem.Click
        ' The dashboard is opened by Dashboard_ViewDashboard on the command object.
        WC_WindowsFormApplication.GetWPFCommandObject().Dashboard_ViewDashboard()
    End Sub

    Private Sub CloseAllWindowsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseAllWindowsToolStripMenuItem.Click
        ' RemoveAllWorkSpaceTabs closes the workspace tabs in one call; no confirmation is asked
        ' here.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().RemoveAllWorkSpaceTabs()
    End Sub

    Private Sub ChangeYourPasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeYourPasswordToolStripMenuItem.Click
        Dim frm As New frmChangeUserPassword
        ' Password changes run in a modal dialog, so the main window waits until it closes.
        frm.ShowDialog()
    End Sub

    Private Sub TraceRouteTroubleshooterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TraceRouteTroubleshooterToolStripMenuItem.Click
        ' As the WPF top navigation's item: a console that traces the route to the application's host.
        Dim myProcess As New ProcessStartInfo()
        ' The path to cmd.exe in the system directory is wrapped in double quotes, so spaces in
        ' the path cannot split it. FileName is assigned before the Try block so the error message
        ' can show it.
        myProcess.FileName = """" + Environment.SystemDirectory + "\cmd.exe" + """"
        Try
            ' UseShellExecute must be True for ErrorDialog to take effect. With both set, a start
            ' failure can show the system's own error dialog.
            myProcess.UseShellExecute = True
            myProcess.ErrorDialog = True
            ' /k keeps the console open after tracert finishes so the user can read the hops.
            ' Double quotes are stripped from Host before it is quoted again. Example: host
            ' server01 gives the arguments /k tracert "server01".
            myProcess.Arguments = "/k tracert """ & Replace(BelreNo.WC_ApplicationManager.ApplicationInstance.Host, """", "") & """"
            ' Process.Start returns without waiting for the console, so the main window stays
            ' usable while the trace runs.
            Process.Start(myProcess)
        Catch ex As Exception
            ' Any exception from setting up or starting the process is shown with the cmd.exe path
            ' and the exception message.
            MessageBox.Show("File:  " + myProcess.FileName & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Window > Window Layout: the main window is an MDI container (frmMain.15.designer.vb).
    Private Sub CascadeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CascadeToolStripMenuItem.Click
        ' LayoutMdi arranges the open MDI child windows in overlapping cascade order.
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        ' Tiles the open MDI child windows using the horizontal tiling layout.
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TileVerticalToolStripMenuItem.Click
        ' Tiles the open MDI child windows using the vertical tiling layout, the counterpart of
        ' the horizontal item above.
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

End Class
