' Handles the main window's reporting, tool, messaging and web-portal menu commands. Most report
' items put up a wait cursor, pass a fixed .rpt file name to GetReport, and then restore the
' default cursor. GetReport forwards the name to the application helper. Tool items build a new
' child form, maximize it, make this window its MDI parent and show it. The report download screen
' is shown instead as an owned window, and the upload screen as a modal dialog. Web items load
' settings with IG_Configuration.GetConfigData, join its WebRoot with mstr_WebsiteRootFolder and a
' page path, and start the result as a process; one of them launches a browser executable by name
' and logs failures through IG_Error.
Imports WC_Comm

Imports System.Drawing.Printing

Imports System.IO

Imports BelreNo

Imports WelviNo
Imports Belbenix.Controls.Utility.Forms

Partial Public Class frmMain

    Inherits WC_WindowsForm

#Region "REPORTING - USER LIST"
    ''' <summary>
    ''' GetReport runs on the UI thread. The wait cursor set first therefore stays on this form
    ''' until the call returns, and then the next line restores the default; most report handlers
    ''' below use this same bracket.
    ''' </summary>
    Private Sub CreditCardTransactionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreditCardTransactionsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' Only the report file name is passed, so SelectionCriteria takes its empty-string
        ' default. No handler in this file passes criteria.
        GetReport("Revenue_CreditCardTransactions.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Top20ProfilesByPaymentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Top20ProfilesByPaymentsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' The file name is a plain string with no check that the file exists; GetReport receives
        ' it exactly as written.
        GetReport("Revenue_Top20Profiles.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub HoldingTankPaymentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoldingTankPaymentsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_HTPayments.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub StatementAllProfilesWithOpenInvoicesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatementAllProfilesWithOpenInvoicesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' This file is the all-profiles statement. The next handler opens a separate statement
        ' file rather than passing criteria to this one.
        GetReport("Revenue_Statement.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub StatementByProfileIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatementByProfileIDToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' No profile ID is sent with the call, even though the file name ends in ProfileIDParam;
        ' the call has the same one-argument form as every other report here.
        GetReport("Revenue_StatementProfileIDParam.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub TransactionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransactionsToolStripMenuItem.Click
        Try
            GetReport("Revenue_Transactions.rpt")
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub TransactionsByDebitCreditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransactionsByDebitCreditToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' This file and the batch-posting file in the next handler differ only in name; both go
        ' through the same GetReport path.
        GetReport("Revenue_DebitCreditTransactions.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub TransactionsPostedByDebitCreditByBatchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransactionsPostedByDebitCreditByBatchToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_DebitCreditTransactionsByBatchPosting.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub AllTransactionsForAProfileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllTransactionsForAProfileToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' Report names here carry several prefixes: Revenue_, Profile_, Members_, Member_,
        ' Referral_, Events_, AffCode_, Web_, Survey_, Admin_ and Audit_. A new menu item must use
        ' the exact file name, not one built from a neighbour's pattern.
        GetReport("Profile_AllTransactions.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub AdjustmentsByTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdjustmentsByTypeToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' The casing of "AdjustmentsbyType" is passed as written; GetReport gets the literal
        ' string.
        GetReport("Revenue_AdjustmentsbyType.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub RevenueByTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RevenueByTypeToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            GetReport("Revenue_RevenueByType.rpt")
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub DuesVsNonDuesRevenueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DuesVsNonDuesRevenueToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_DuesVsNonDues.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub DuesBilledAndPaidByDueDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DuesBilledAndPaidByDueDateToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_DuesBilledAndPaid.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub TwoYearComparisonOfRevenueInvoicedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TwoYearComparisonOfRevenueInvoicedToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' The two-year comparison is selected by file name alone; no year range is passed from
        ' this form.
        GetReport("Revenue_TwoYearInvoiceComparison.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub BatchByPaymentTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchByPaymentTypeToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_BatchPayment.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub BatchByProductToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchByProductToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_BatchProduct.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub InvoicesBilledAndPaidByMonthToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvoicesBilledAndPaidByMonthToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_InvoicesBilledAndPaidByMonth.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub NewMemberIncomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewMemberIncomeToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_NewMemberIncome.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub DeferredRevenueRecognitionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeferredRevenueRecognitionToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' This is the plain recognition file. The next two handlers open separate files for
            ' the invoice-based and payment-based variants.
            GetReport("Revenue_RevenueRecognition.rpt")
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub DeferredRevenueRecognitionInvoiceBasedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeferredRevenueRecognitionInvoiceBasedToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' The invoice-based menu item maps to the file ending in AcrualBasis.
        GetReport("Revenue_RevenueRecognitionWithCurrentMonthRecognizedAmountAcrualBasis.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub DeferredRevenueRecognitionPaymentBasedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeferredRevenueRecognitionPaymentBasedToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' The payment-based menu item maps to the file ending in CashBasis. Swapping these two
        ' strings would swap what the two menu items open.
        GetReport("Revenue_RevenueRecognitionWithCurrentMonthRecognizedAmountCashBasis.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SalesByUserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesByUserToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_SalesByUser.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ProfilesAndRevenueItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfilesAndRevenueItemsToolStripMenuItem.Click
        Try
            GetReport("Revenue_RevenueTypeAndProfileCrossTab.rpt")
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub PledgeCampaignTotalsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PledgeCampaignTotalsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_PledgeCampaignTotals.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub PledgesAndInvoicesPaymentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PledgesAndInvoicesPaymentsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_PledgesAndInvoices.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ListingByCategoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListingByCategoryToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' Listings reports use the plural Members_ prefix. The member reports in the next handlers
        ' use Member_, so the prefix cannot be taken from one group for the other.
        GetReport("Members_ListingsByCategory.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ListingsByMemberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListingsByMemberToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Members_ListingsByMemberTabular.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub MembersAndMainProfileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MembersAndMainProfileToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Member_MemberMainProfile.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub MembersAndAllProfileSetToReceiveCommunicationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MembersAndAllProfileSetToReceiveCommunicationToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Member_MembersAndRelatedProfilesWhoReceiveCommunication.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub CategoriesAndKeywordsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CategoriesAndKeywordsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Member_CategoriesKeywords.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub MembersOnlyPasswordsWebPortalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MembersOnlyPasswordsWebPortalToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' This same file is also opened by WebPortalPasswordsToolStripMenuItem further down. Both
        ' menu items show identical output.
        GetReport("Admin_WebPortalPasswords.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub UnsuccessfullSearchesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnsuccessfullSearchesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Referral_UnsuccessfulSearches.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ExecutiveSummaryReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecutiveSummaryReportToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Referral_Executive_Summary.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ReferralsByDateToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReferralsByDateToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        ' The menu item name ends in 1. The Handles clause binds this handler to that exact
        ' control name.
        GetReport("Referral_DateRange.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub TopCategoriesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopCategoriesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Referral_TopCategories.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub TopReferralsByTypeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopReferralsByTypeToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Referral_TopMembers.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub TopNKeywordsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopNKeywordsToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Referral_TopNKeywords.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' The five Top150 handlers from here on differ only in the file suffix: Displayed, Clicked,
    ''' E-Mailed, Mapped and FrontDesk. Each one opens its own file.
    ''' </summary>
    Private Sub Top150MembersDisplayedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Top150MembersDisplayedToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Referral_Top150Displayed.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Top150MembersClickedOnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Top150MembersClickedOnToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Referral_Top150Clicked.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Top150MembersEmailedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Top150MembersEmailedToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' The hyphen in "E-Mailed" is part of the file name and is passed through unchanged.
        GetReport("Referral_Top150E-Mailed.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Top150MembersMappedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Top150MembersMappedToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Referral_Top150Mapped.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Top150MembersFrontDeskToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Top150MembersFrontDeskToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Referral_Top150FrontDesk.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SuccessfulSearchesByDateToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuccessfulSearchesByDateToolStripMenuItem2.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Referral_SuccessfulSearches.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub MembersOnlyLoginsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MembersOnlyLoginsToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Referral_MembersOnlyLogins.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub TopLogoLinkMembersReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopLogoLinkMembersReportToolStripMenuItem.Click
    End Sub
    Private Sub EventAttendeesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EventAttendeesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' The name is passed exactly as spelled here and must match the report file on disk letter
        ' for letter.
        GetReport("Events_EventsAndAttendess.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub MonthlyCalendarSessionsOnlyReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub NameBadgesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameBadgesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' The badge layout is fixed by which file is named. A different badge stock would need a
        ' different file name here.
        GetReport("Events_NameBadge_Avery5383.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub EventSignUpInformationToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EventSignUpInformationToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Events_EventsSignUpsAndAttendence.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub EventsDisplayedToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EventsDisplayedToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Events_EventsDisplayed.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub HoldingTankSignUpsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoldingTankSignUpsToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Events_HTSignUpsAndAttendees.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub InvoicesByEventIDToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvoicesByEventIDToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        ' This event-related item opens a Revenue_ prefixed file, while the surrounding event
        ' handlers use Events_ files.
        GetReport("Revenue_InvoicesEventIDParam.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub DailyCalendarSessionsOnlyReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub AffiliationTypesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AffiliationTypesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' Affiliation types use the AffCode_ prefix, which no other handler in this file uses.
        GetReport("AffCode_AffiliationType.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SurveyResultsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SurveyResultsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' Survey results come from a Web_ file, while responses by profile in the next handler
        ' come from a Survey_ file.
        GetReport("Web_SurveyResults.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SurveyResponsesByProfileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SurveyResponsesByProfileToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Survey_SurveyResponses.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub UsersLoggedInToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsersLoggedInToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Admin_UsersLoggedIn.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub FinancialTransactionAuditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinancialTransactionAuditToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Audit_FinancialAuditTrailByDate.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub AuditTrailHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuditTrailHistoryToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Audit_AuditTrailByDate.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub AuditTrailForSpecifiedProfileIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuditTrailForSpecifiedProfileIDToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Audit_ProfileAuditTrailByDate.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SystemUsersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemUsersToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Admin_SystemUsers.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub UserRoleRightsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserRoleRightsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Admin_RoleSecurityRights.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub WebPortalPasswordsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebPortalPasswordsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' This opens the same file as the members-only passwords item above, so changing either
        ' string splits or merges what the two menu items show.
        GetReport("Admin_WebPortalPasswords.rpt")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub CustomReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomReportsToolStripMenuItem.Click
        Try
            ' The filter has two entries. The first, .rpt only, is the default until the user
            ' switches to all files.
            OpenFileDialog1.Filter = "Report files (*.rpt)|*.rpt|All files (*.*)|*.*"
            ' Multiselect is off, so only one report file can be picked, and FileName holds a
            ' single path.
            OpenFileDialog1.Multiselect = False
            ' Application.StartupPath is already a String, so ToString returns the same text. The
            ' backslash-led "Reports\Custom" is joined directly onto it, giving that folder under
            ' the executable's startup folder.
            OpenFileDialog1.InitialDirectory = Application.StartupPath.ToString & "\Reports\Custom"
            ' The DialogResult from ShowDialog is not read. Accepting a file raises FileOk, which
            ' OpenFileDialog1_FileOk below handles; cancelling raises no FileOk.
            OpenFileDialog1.ShowDialog()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The dialog raises this event when the user accepts a file, before the dialog closes.
    ''' e.Cancel is left unset, so the dialog closes normally, and the chosen path is available as
    ''' OpenFileDialog1.FileName.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Try
            Me.Cursor = Cursors.WaitCursor
            Try
            Catch ex As Exception
                Throw ex
            End Try
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub SummaryStatisticsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SummaryStatisticsToolStripMenuItem.Click
        ' A new instance is constructed on each click; this handler does not look for an existing
        ' window to reuse.
        Dim l_frmSummaryStatistics As New frmSummaryStatistics
        ' WindowState is set to Maximized before the form is parented and shown, so it opens
        ' filling the MDI client area of this window.
        l_frmSummaryStatistics.WindowState = FormWindowState.Maximized
        ' MdiParent = Me needs this form to be an MDI container. The child then lives inside this
        ' window and closes with it.
        l_frmSummaryStatistics.MdiParent = Me
        ' ShowInSelvaTix is called after WindowState and MdiParent are set; the other MDI tools in
        ' this file follow the same order.
        l_frmSummaryStatistics.ShowInSelvaTix()
    End Sub
    Private Sub QueryToolToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QueryToolToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' This follows the same create, maximize, parent and show order as the summary statistics
        ' form, with a wait cursor around it.
        Dim l_frmQueryTool As New frmQueryTool
        l_frmQueryTool.WindowState = FormWindowState.Maximized
        l_frmQueryTool.MdiParent = Me
        l_frmQueryTool.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SQLWriterToolToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SQLWriterToolToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' A separate form type from the query tool above, shown the same way as an MDI child.
        Dim l_frmSQLQueryTool As New frmSQLQueryTool
        l_frmSQLQueryTool.WindowState = FormWindowState.Maximized
        l_frmSQLQueryTool.MdiParent = Me
        l_frmSQLQueryTool.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ReportWriterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportWriterToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Try
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub DataDictionaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataDictionaryToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' This also opens as a new maximized MDI child on each click.
        Dim l_frmDataDictionary As New frmDataDictionary
        l_frmDataDictionary.WindowState = FormWindowState.Maximized
        l_frmDataDictionary.MdiParent = Me
        l_frmDataDictionary.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub DownloadLatestReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadLatestReportsToolStripMenuItem.Click
        Dim l_frmReportDownload As frmReportDownload
        Me.Cursor = Cursors.WaitCursor
        Try
            ' This form is not made an MDI child. AddOwnedForm makes it an owned top-level window,
            ' which stays above this form and is minimized and closed along with it.
            l_frmReportDownload = New frmReportDownload
            ' Normal window state is used here instead of Maximized, because this window floats
            ' over the main form rather than filling it.
            l_frmReportDownload.WindowState = FormWindowState.Normal
            Me.AddOwnedForm(l_frmReportDownload)
            l_frmReportDownload.ShowInSelvaTix()
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub UploadCustomReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadCustomReportToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' The upload screen is shown with ShowDialog, which blocks until the user closes it. The
        ' default cursor on this form is therefore restored only after the dialog is dismissed.
        Dim l_frmReportsUpload As New frmReportsUpload
        l_frmReportsUpload.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub
#End Region

    Private Sub BelbeNixMessengerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BelbeNixMessengerToolStripMenuItem.Click
    End Sub
    Private Sub SendMassCommunicationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendMassCommunicationToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim l_frmMailer As New frmMailer
        l_frmMailer.WindowState = FormWindowState.Maximized
        l_frmMailer.MdiParent = Me
        ' This child is shown with the plain Form.Show rather than ShowInSelvaTix, which every
        ' other MDI tool in this file uses.
        l_frmMailer.Show()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub MessageStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MessageStatusToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' This follows the same maximized MDI-child pattern as the other tools, with
        ' ShowInSelvaTix rather than the plain Show used for the mailer above.
        Dim l_frmMessageStatus As New frmMessageStatus
        l_frmMessageStatus.WindowState = FormWindowState.Maximized
        l_frmMessageStatus.MdiParent = Me
        l_frmMessageStatus.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SendFaxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendFaxToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' The fax sender and the fax status screen in the next handler are separate forms, each
        ' created fresh and parented to this window.
        Dim l_frmFax As New frmFax
        l_frmFax.WindowState = FormWindowState.Maximized
        l_frmFax.MdiParent = Me
        l_frmFax.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub FaxStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FaxStatusToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim l_frmFaxStatus As New frmFaxStatus
        l_frmFaxStatus.WindowState = FormWindowState.Maximized
        l_frmFaxStatus.MdiParent = Me
        l_frmFaxStatus.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub IntegratingWebComponentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntegratingWebComponentsToolStripMenuItem.Click
        ' GetConfigData is called before WebRoot is read. Every web handler in this file keeps
        ' that order.
        Dim l_IG_configuration As New IG_Configuration
        Dim strInlineFrames As String
        l_IG_configuration.GetConfigData()
        ' Nothing is inserted between WebRoot and mstr_WebsiteRootFolder. Those two values must
        ' join correctly by themselves, and only the page part supplies its own leading slash.
        strInlineFrames = l_IG_configuration.WebRoot & Me.mstr_WebsiteRootFolder & "/SampleInlineFrameLinks.aspx"
        ' The composed address goes straight to Process.Start. The returned process is not kept,
        ' and there is no Try block here, so a start failure leaves the handler as an exception.
        System.Diagnostics.Process.Start(strInlineFrames)
        ' Setting the variable to Nothing only drops this local reference; the object is reclaimed
        ' by garbage collection like any other.
        l_IG_configuration = Nothing
    End Sub
    Private Sub MemberListingGenericToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemberListingGenericToolStripMenuItem.Click
        Dim l_IG_configuration As New IG_Configuration
        Dim str_strArgs As String
        Dim l_ProcessSI As ProcessStartInfo = New ProcessStartInfo
        Dim l_Process As Process

        l_IG_configuration.GetConfigData()
        ' Unlike the other web handlers, this one starts a named browser executable and passes the
        ' page address as its argument, instead of starting the address itself.
        l_ProcessSI.FileName = "IExplore.exe"
        ' With UseShellExecute on, the executable name is resolved by the shell rather than as a
        ' path. ErrorDialog, set below, also relies on shell execution.
        l_ProcessSI.UseShellExecute = True
        l_ProcessSI.CreateNoWindow = True
        ' ErrorDialog asks the system to show its own error dialog if the program cannot be
        ' started; this is separate from the message boxes in the Catch blocks.
        l_ProcessSI.ErrorDialog = True
        ' The address is wrapped in "~~" markers that the next line turns into quotes. For
        ' example, "~~X~~" becomes X enclosed in double quotes, so an address containing spaces
        ' stays one command-line argument.
        str_strArgs = "~~" & l_IG_configuration.WebRoot & Me.mstr_WebsiteRootFolder & "/WCPages/WCDirectory/DirectoryStartPage.aspx~~"
        ' Chr(34) is the double-quote character, and Replace swaps every "~~" occurrence for it.
        ' Both ends of the address are therefore quoted.
        l_ProcessSI.Arguments = Replace(str_strArgs, "~~", Chr(34))
        Try
            l_Process = Process.Start(l_ProcessSI)
            ' The configuration reference is cleared only on this success path; the Catch blocks
            ' leave it set.
            l_IG_configuration = Nothing
        Catch ex As System.ComponentModel.Win32Exception
            ' The message shown depends on NativeErrorCode. Each variant includes the file name
            ' and the quoted arguments so the user can see exactly what was attempted.
            Select Case ex.NativeErrorCode
                ' Code 2 is reported under the "File Not Found" heading this code gives it.
                Case 2
                    MessageBox.Show("File Not Found:" & Environment.NewLine &
                                    "File:  " & l_ProcessSI.FileName & Environment.NewLine &
                                    "Args:  " & l_ProcessSI.Arguments & Environment.NewLine &
                                    ex.Message, "Message", MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                ' Code 5 is reported under the "Security Exception" heading.
                Case 5
                    MessageBox.Show("Security Exception:" & Environment.NewLine &
                                    "File:  " & l_ProcessSI.FileName & Environment.NewLine &
                                    "Args:  " & l_ProcessSI.Arguments & Environment.NewLine &
                                    ex.Message, "Message", MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                ' Any other native code shows the same details without a heading line.
                Case Else
                    MessageBox.Show("File:  " & l_ProcessSI.FileName & Environment.NewLine &
                                    "Args:  " & l_ProcessSI.Arguments & Environment.NewLine &
                                    ex.Message, "Message", MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
            End Select
        Catch ex As Exception
            ' Only errors that are not Win32Exception are written to the error log; the Win32
            ' cases above just show a message box.
            Dim l_ErrorLog As IG_Error

            l_ErrorLog = New IG_Error
            ' The timestamp is the current local time, converted to text in the current culture's
            ' format.
            l_ErrorLog.ErrorDate = Date.Now.ToString
            ' The user name and database name come from the shared application instance, so the
            ' log entry records who was signed in and against which catalog.
            l_ErrorLog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            l_ErrorLog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            l_ErrorLog.StackTrace = ex.StackTrace
            l_ErrorLog.ErrorMessage = ex.Message
            ' The inner exception is copied only when present, since calling ToString on Nothing
            ' would raise a new exception inside this Catch block.
            If Not ex.InnerException Is Nothing Then
                l_ErrorLog.InnerException = ex.InnerException.ToString
            End If
            ' FormName records this form's Name, so log entries can be traced back to the screen
            ' that raised them.
            l_ErrorLog.FormName = Me.Name
            ' RecordError is called before the message box, so the entry is written even if the
            ' user never dismisses the box.
            l_ErrorLog.RecordError()
            MessageBox.Show("File:  " & l_ProcessSI.FileName & Environment.NewLine &
                            "Args:  " & l_ProcessSI.Arguments & Environment.NewLine &
                                    ex.Message, "Message", MessageBoxButtons.OK,
                            MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' This and the following web handlers repeat the configuration-then-address pattern, changing
    ''' only the page path.
    ''' </summary>
    Private Sub BrowseWebPortalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseWebPortalToolStripMenuItem.Click
        Dim l_IG_configuration As New IG_Configuration
        Dim strBrowseWebPortal As String
        l_IG_configuration.GetConfigData()
        ' The portal start page lives under WCPages/WCPortal; only this path segment differs from
        ' the other handlers.
        strBrowseWebPortal = l_IG_configuration.WebRoot & Me.mstr_WebsiteRootFolder & "/WCPages/WCPortal/PortalStartPage.aspx"
        System.Diagnostics.Process.Start(strBrowseWebPortal)
        l_IG_configuration = Nothing
    End Sub
    Private Sub SurveyListingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SurveyListingToolStripMenuItem.Click
        Dim l_IG_configuration As New IG_Configuration
        Dim str_ViewSurveys As String
        l_IG_configuration.GetConfigData()
        ' The survey list page is opened the same way, with the address built from WebRoot, the
        ' site folder and the page path.
        str_ViewSurveys = l_IG_configuration.WebRoot & Me.mstr_WebsiteRootFolder & "/WCPages/WCSurveys/SurveyList.aspx"
        System.Diagnostics.Process.Start(str_ViewSurveys)
        l_IG_configuration = Nothing
    End Sub
    Private Sub FrontDeskReferralsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrontDeskReferralsToolStripMenuItem1.Click
        Dim l_IG_configuration As New IG_Configuration
        Dim str_ViewFrontDeskQueue As String
        l_IG_configuration.GetConfigData()
        ' The front-desk page path is joined onto the same WebRoot and site folder prefix as the
        ' other web items.
        str_ViewFrontDeskQueue = l_IG_configuration.WebRoot & Me.mstr_WebsiteRootFolder & "/WCPages/WCFrontDesk/FrontDesk.aspx"
        System.Diagnostics.Process.Start(str_ViewFrontDeskQueue)
        l_IG_configuration = Nothing
    End Sub
    Private Sub EventsListingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EventsListingToolStripMenuItem.Click
        Dim l_IG_configuration As New IG_Configuration
        Dim str_EventsListing As String
        l_IG_configuration.GetConfigData()
        ' The events start page path follows the same WCPages layout as the directory, portal and
        ' survey pages.
        str_EventsListing = l_IG_configuration.WebRoot & Me.mstr_WebsiteRootFolder & "/WCPages/WCEvents/EventsStartPage.aspx"
        System.Diagnostics.Process.Start(str_EventsListing)
        l_IG_configuration = Nothing
    End Sub

    Private Sub NewsSearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewsSearchToolStripMenuItem.Click
        Dim l_IG_configuration As New IG_Configuration
        Dim str_NewsSearch As String
        l_IG_configuration.GetConfigData()
        ' The two news handlers share the WCNews folder and differ only in the page name that ends
        ' the address.
        str_NewsSearch = l_IG_configuration.WebRoot & Me.mstr_WebsiteRootFolder & "/WCPages/WCNews/NewsSearchStart.aspx"
        System.Diagnostics.Process.Start(str_NewsSearch)
        l_IG_configuration = Nothing
    End Sub
    Private Sub NewsListingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewsListingToolStripMenuItem.Click
        Dim l_IG_configuration As New IG_Configuration
        Dim str_NewsListing As String
        l_IG_configuration.GetConfigData()
        ' This opens the listing page in the same WCNews folder as the search page above.
        str_NewsListing = l_IG_configuration.WebRoot & Me.mstr_WebsiteRootFolder & "/WCPages/WCNews/NewsListingStart.aspx"
        System.Diagnostics.Process.Start(str_NewsListing)
        l_IG_configuration = Nothing
    End Sub
    Private Sub WebFilesManagerToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Opens a report by its .rpt file name through the WPF main window's application helper
    ''' (late bound, as every other call from these screens into the WPF application).
    ''' </summary>
    Public Sub GetReport(ByVal ReportName As String, Optional ByVal SelectionCriteria As String = "")
        ' Both arguments are forwarded unchanged, so a call that passes only ReportName sends an
        ' empty string as SelectionCriteria.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject.GetReport(ReportName, SelectionCriteria)
    End Sub

End Class
