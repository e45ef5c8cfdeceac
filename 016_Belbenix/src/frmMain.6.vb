' Links each report menu item on the main form to a fixed report file. Every Click handler in this
' part of frmMain does three things in order: it sets the form's cursor to the wait cursor, passes
' one literal .rpt file name to the form's GetReport member, and sets the cursor back to the
' default once that call returns. No handler reads its sender or event arguments. The only state
' the handlers share is the form's Cursor property, so they can run in any order and any number of
' times. Each handler is bound to its menu item only by its Handles clause, so renaming a menu
' item in the designer means renaming the event it names here.
Imports System.Data.SqlClient
Imports Belbenix.WC_Globals
Imports System.IO
Imports Belbenix.WC_Core
Imports Belbenix.AssociationMC
Imports Belbenix.BusEntMC
Imports Belbenix.ConsToolSvrMC
Imports Belbenix.ContactsMC
Imports Belbenix.EventsMC
Imports Belbenix.MemberMC
Imports Belbenix.ProfilesMC
Imports Belbenix.ReferralsMC
Imports Belbenix.TasksMC
Imports Belbenix.WebRegistrationMC

Partial Public Class frmMain
    Inherits WC_WindowsForm


#Region "Reports"


#Region "Mailing Labels"

    ' member bill profiles and main contacts
#Region "AllMembersWithMainContactsToolStripMenuItem_Click"
    ''' <summary>
    ''' The Handles clause binds this to the labels item for all members with main contacts. The
    ''' wait cursor is set before GetReport so it shows for the whole call, and the default cursor
    ''' comes back only after GetReport returns.
    ''' </summary>
    Private Sub MailingLabelsAvery5160AllMembersWithMainContactsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailingLabelsAvery5160AllMembersWithMainContactsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("MailingLabels_Avery5160AllMembersAndMainContacts.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

    ' members bill profile and primary relation contacts
#Region "MailingLabelsAvery5160AllMembersAndAllPrimaryRelationsToolStripMenuItem"
    ''' <summary>
    ''' Same three steps as the main-contacts label handler. Only the file name differs, and it
    ''' names primary relations instead of main contacts.
    ''' </summary>
    Private Sub MailingLabelsAvery5160AllMembersAndAllPrimaryRelationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailingLabelsAvery5160AllMembersAndAllPrimaryRelationsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("MailingLabels_Avery5160AllMembersAndPrimaryRelations.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "MailingLabelsAvery5160AllProfilesWhoReceiveCommunicationToMembersToolStripMenuItem_Click"
    ''' <summary>
    ''' The menu item name says communication "To" members while the file name says "From" members.
    ''' GetReport receives the string exactly as written, so the file name, not the menu text,
    ''' decides which report opens.
    ''' </summary>
    Private Sub MailingLabelsAvery5160AllProfilesWhoReceiveCommunicationToMembersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailingLabelsAvery5160AllProfilesWhoReceiveCommunicationToMembersToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("MailingLabels_Avery5160AllProfilesWhoReceiveCommunicationFromMembers.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "MailingLabelsAvery5160InvoiceCreationBatchToolStripMenuItem_Click"
    ''' <summary>
    ''' Label counterpart of InvoiceCreationBatchToolStripMenuItem_Click further down, which passes
    ''' the MailingExport_ file for the same batch instead of this MailingLabels_ one.
    ''' </summary>
    Private Sub MailingLabelsAvery5160InvoiceCreationBatchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailingLabelsAvery5160InvoiceCreationBatchToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("MailingLabels_Avery5160InvoiceCreationBatch.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "MailingLabelsAvery5160NewMembersToolStripMenuItem_Click"
    ''' <summary>
    ''' Label counterpart of NewToolStripMenuItem_Click under Mailing Export, which passes
    ''' MailingExport_NewMembers.rpt.
    ''' </summary>
    Private Sub MailingLabelsAvery5160NewMembersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailingLabelsAvery5160NewMembersToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("MailingLabels_Avery5160NewMembers.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Mailings, Labels"


    ' renewed members
#Region "NewMembersToolStripMenuItem_Click"
    ''' <summary>
    ''' The surrounding region is titled NewMembers, but the handler is bound to the renewed-members
    ''' labels item. The blank lines after the cursor reset do nothing.
    ''' </summary>
    Private Sub MailingLabelsAvery5160RenewedMembersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailingLabelsAvery5160RenewedMembersToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("MailingLabels_Avery5160RenewedMembers.rpt")
        Me.Cursor = Cursors.Default


    End Sub
#End Region

    ' member activity
#Region "MailingLabelsAvery5160ActivityRecordsToolStripMenuItem"
    ''' <summary>
    ''' Bound to the activity-records labels item. Its file name says MemberActivity, which sets it
    ''' apart from Member_MemberActivity.rpt used by the Members menu.
    ''' </summary>
    Private Sub MailingLabelsAvery5160ActivityRecordsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailingLabelsAvery5160ActivityRecordsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("MailingLabels_Avery5160MemberActivity.rpt")
        Me.Cursor = Cursors.Default


    End Sub
#End Region

#End Region


#End Region

#End Region

#Region "MAILINGS"

#Region "Mailing Export"

#Region "Mailing Export, NewMCmbers"

    ''' <summary>
    ''' The generically named NewToolStripMenuItem is the Mailing Export entry for new members.
    ''' Renaming the menu item would break this Handles clause, because nothing else ties the two
    ''' together.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("MailingExport_NewMembers.rpt")
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Mailing Export, NewMCmbers"

    ''' <summary>
    ''' The region title repeats the new-members title, but this handler is bound to the
    ''' dropped-member item and passes the dropped-members export file.
    ''' </summary>
    Private Sub DroppedMemberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DroppedMemberToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("MailingExport_DroppedMembers.rpt")
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Mailing Export, Renewed MCmbers"

    ''' <summary>
    ''' Export counterpart of the renewed-members label handler. The two use different files,
    ''' MailingExport_ here and MailingLabels_ there.
    ''' </summary>
    Private Sub RenewedMembersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenewedMembersToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("MailingExport_RenewedMembers.rpt")
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Mailing Export, InvoicCreationBatch MCmbers"

    ''' <summary>
    ''' Export counterpart of MailingLabelsAvery5160InvoiceCreationBatchToolStripMenuItem_Click.
    ''' Both cover an invoice creation batch but pass different report files.
    ''' </summary>
    Private Sub InvoiceCreationBatchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvoiceCreationBatchToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("MailingExport_InvoiceCreationBatch.rpt")
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Mailing Export, InvoicCreationBatch MCmbers"

    ''' <summary>
    ''' The region title repeats the invoice-creation-batch wording, but the handler is bound to the
    ''' past-due invoices item and passes the past-due export file.
    ''' </summary>
    Private Sub PastDueInvoicesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PastDueInvoicesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("MailingExport_PastDueInvoices.rpt")
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#End Region

#End Region

#Region "PROFILES"

#Region "Profiles, EnvelopeByAffiliation"

    ' Profiles, EnvelopeByAffiliation
    Private Sub EnvelopesByAffiliationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnvelopesByAffiliationToolStripMenuItem.Click
        ' Envelopes grouped by affiliation come from Profiles_Envelopes.rpt, the file without a
        ' suffix. The by-profile variant below adds ByProfile to the name.
        Me.Cursor = Cursors.WaitCursor
        GetReport("Profiles_Envelopes.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Profiles, EnvelopeByProfile"

    ' Profiles, EnvelopeByProfile
    Private Sub EnvelopesByProfileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnvelopesByProfileToolStripMenuItem.Click
        ' Same cursor wrapping as the affiliation envelope handler. The only difference is the
        ' ByProfile file name.
        Me.Cursor = Cursors.WaitCursor
        GetReport("Profiles_EnvelopesByProfile.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#End Region

#Region "PROSPECTS"

#Region "Prospects, Prospects and Main Profiles"

    ' Prospects, Prospects and Main Profiles
    Private Sub ProspectsAndMainProfilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProspectsAndMainProfilesToolStripMenuItem.Click
        ' Under the PROSPECTS region. The file name uses the Prospects_ prefix, unlike the handler
        ' below.
        Me.Cursor = Cursors.WaitCursor
        GetReport("Prospects_ProspectMainProfile.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region


#Region "Prospective, FakeInvoiceForProspect"

    ' Prospective, FakeInvoiceForProspect
    Private Sub FakeInvoiceForProspectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FakeInvoiceForProspectToolStripMenuItem.Click
        ' The file name starts with Prospective_, not Prospects_ as in the handler above, so a
        ' search for report files by prefix will not find the two together.
        Me.Cursor = Cursors.WaitCursor
        GetReport("Prospective_Invoice.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#End Region


#Region "PROFILE CHANGE REQUESTS FROM WEB"
#Region "Profile Change Requests From Web"
    ''' <summary>
    ''' Bound to ProfileChangeRequestsFromWebToolStripMenuItem1, the menu item whose name ends in 1.
    ''' The file name uses the singular Profile_ prefix.
    ''' </summary>
    Private Sub ProfileChangeRequestsFromWebToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileChangeRequestsFromWebToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Profile_ProfileChangeRequests.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#End Region

#Region "MEMBERS"

#Region "Listing, ListingsByCategory"

    ' Listings, ListingsByCategory
    Private Sub ListingsByCategoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListingsByCategoryToolStripMenuItem.Click
        ' First of the Members listing reports. Like the other listing handlers, it sends a
        ' Members_ prefixed file name.
        Me.Cursor = Cursors.WaitCursor
        GetReport("Members_ListingsByCategory.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Listing, ListingsByMemberTabular"

    ' Listings, ListingsByMemberTabular
    Private Sub ListingsByMemberTabularToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListingsByMemberTabularToolStripMenuItem.Click
        ' Tabular listing by member. The print-only and web-only variants below reuse this base
        ' name with a suffix added.
        Me.Cursor = Cursors.WaitCursor
        GetReport("Members_ListingsByMemberTabular.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Listings, ListingsByMemberPrintOnlyTabular"

    ''' <summary>
    ''' Me.GetReport names the same member of frmMain as the unqualified GetReport calls elsewhere,
    ''' so the two forms of the call behave the same.
    ''' </summary>
    Private Sub ListingsByMemberPrintOnlyTabularToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListingsByMemberPrintOnlyTabularToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        ' The PrintOnly suffix is part of the file name string and must match the report file
        ' exactly, character for character.
        Me.GetReport("Members_ListingsByMemberTabularPrintOnly.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Listings, ListingsByMemberWebOnlyTabular"

    ''' <summary>
    ''' Web-only sibling of the print-only tabular handler. Only the suffix of the file name
    ''' differs.
    ''' </summary>
    Private Sub ListingsByMemberWebOnlyTabularToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListingsByMemberWebOnlyTabularToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Me.GetReport("Members_ListingsByMemberTabularWebOnly.rpt")

        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "Listings, ListingsSetToExpire"

    ' Listings, ListingsSetToExpire
    Private Sub ListingsSetToExpireToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListingsSetToExpireToolStripMenuItem.Click
        ' Sits in the Members group, but its file name Listings_to_Expire.rpt does not follow the
        ' Members_ prefix or the capitalization pattern of its neighbours.
        Me.Cursor = Cursors.WaitCursor
        GetReport("Listings_to_Expire.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region
#Region "New members"
    ''' <summary>
    ''' The file name ends in _ByDate, which sets it apart from the MailingExport_ and
    ''' MailingLabels_ new-member files reached from other menus.
    ''' </summary>
    Private Sub NewMembersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewMembersToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Members_NewMembers_ByDate.rpt")

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "New Members and New Member letter"
    ''' <summary>
    ''' Singular Member_ prefix, unlike the plural Members_ prefix of the new-members handler just
    ''' above.
    ''' </summary>
    Private Sub NewMembersLettersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewMembersLettersToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Member_NewMemberLetter.rpt")

        Me.Cursor = Cursors.Default
    End Sub
#End Region



#Region "Member Anniversaries By Month"
    ' Member Anniversaries By Month
    Private Sub MemberAnniversariesByMonthToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemberAnniversariesByMonthToolStripMenuItem.Click

        ' Bound to the anniversaries-by-month item, but the file it passes is
        ' Member_AnnualBillings.rpt. The file name, not the item or comment, decides the report
        ' shown.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Member_AnnualBillings.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Member Anniversaries By Month 1"
    ' Member Anniversaries By Month
    Private Sub MemberAnniversariesByMonthToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemberAnniversariesByMonthToolStripMenuItem1.Click

        ' Bound to MemberAnniversariesByMonthToolStripMenuItem1, the item whose name ends in 1.
        ' This handler, not the one above, passes the anniversaries file.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Member_MemberAnniversaries.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region


#Region "Member Joined"
    Private Sub MemberJoinedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemberJoinedToolStripMenuItem.Click

        ' Same cursor wrapping as its neighbours. The joined report has no counterpart under
        ' Mailing Export or Mailing Labels, unlike the dropped and renewed reports.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Member_MemberJoined.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Member Dropped"
    Private Sub MemberDroppedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemberDroppedToolStripMenuItem.Click

        ' Members-menu report for dropped members. The Mailing Export menu reaches
        ' MailingExport_DroppedMembers.rpt through a separate handler.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Member_MemberDropped.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Member Renewed"
    ' Member Renewed
    Private Sub MemberRenewedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemberRenewedToolStripMenuItem.Click

        ' Members-menu report for renewed members. Separate from the renewed-member labels and
        ' export files used by the mailing handlers.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Member_MemberRenewed.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Member Activity"
    ' Member Activity
    Private Sub MemberActivityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemberActivityToolStripMenuItem.Click

        ' Passes Member_MemberActivity.rpt. The labels menu uses
        ' MailingLabels_Avery5160MemberActivity.rpt for activity records instead.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Member_MemberActivity.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Member Retention Report"
    ' Member Retention Report
    Private Sub MemberRetentionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemberRetentionToolStripMenuItem.Click

        ' Retention report. Like every handler here, it passes no parameters, so anything the
        ' report needs must be obtained by GetReport or by the report itself.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Member_RetentionReport.rpt")

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Members_MemberMainProfile"
    ' Members and Main Profiles
    Private Sub MembersAndMainProfilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MembersAndMainProfilesToolStripMenuItem.Click

        ' Members with their main profiles. This is the Members-menu counterpart of
        ' Prospects_ProspectMainProfile.rpt under PROSPECTS.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Member_MemberMainProfile.rpt")

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "MembersProspectLetter"
    ' Member, new prospect letter
    Private Sub MemberProspectLetterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemberProspectLetterToolStripMenuItem.Click

        ' Listed under Members, but the file name refers to a prospect letter. It is separate from
        ' the prospect reports under PROSPECTS.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Member_MemberProspectLetter.rpt")

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "MemberUpdate"
    ' Member, update member info 
    Private Sub MemberInformationUpdateFormLetterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemberInformationUpdateFormLetterToolStripMenuItem.Click

        ' The menu item is the information-update form letter. The file name calls it an
        ' UpdateInformationForm.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Member_UpdateInformationForm.rpt")

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Members with number of employees"
    ' Members with number of employees
    Private Sub MembersWithNumberOfEmployeesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MembersWithNumberOfEmployeesToolStripMenuItem.Click

        ' Plural Members_ prefix, matching the listing handlers rather than the Member_ reports
        ' around it. The word "of" in Numberof is lowercase in the file name string.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Members_MemberWithNumberofEmployees.rpt")

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Members and all their related Profiles who receive communications"
    ' Members and all their related Profiles who receive communications
    Private Sub MembersAndAllProfilesWhoReceiveCommunicationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MembersAndAllProfilesWhoReceiveCommunicationToolStripMenuItem.Click

        ' Members-menu version of the communication list. The labels menu has its own file for
        ' profiles who receive communication.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Member_MembersAndRelatedProfilesWhoReceiveCommunication.rpt")

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Member, Categories and Keywords"
    ''' <summary>
    ''' The menu item name uses the singular Keyword while the file name uses Keywords. The file
    ''' name string alone selects the report.
    ''' </summary>
    Private Sub CategoriesAndKeywordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CategoriesAndKeywordToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Member_CategoriesKeywords.rpt")

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Member, Referrals By Date"
    ' Member, Referrals By Date
    Private Sub ReferralsByDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReferralsByDateToolStripMenuItem.Click

        ' Referrals by date sit in the Members region and use the Members_ prefix, while most
        ' other referral handlers pass Referral_ files.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Members_ReferralsByDate.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Member, Referral by Type"
    Private Sub ReferralsByTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReferralsByTypeToolStripMenuItem.Click

        ' Uses the singular Member_ prefix, unlike the Members_ prefix of the referrals-by-date
        ' handler just above.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Member_ReferralByType.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Directory,Directory Export"
    Private Sub DirectoryExportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DirectoryExportToolStripMenuItem.Click

        ' Directory export is listed under Members and its file uses the Member_ prefix, separate
        ' from the Mailing Export handlers.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Member_Directory_Export.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region


#Region "Member Dues Percentages By Number Of Employees"
    ''' <summary>
    ''' The menu text spells out number of employees, while the file name uses the shorter form
    ''' shown. It also carries a _Chart suffix that no other file here has.
    ''' </summary>
    Private Sub MemberDuesPercentagesByNumberOfEmployeesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemberDuesPercentagesByNumberOfEmployeesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Member_MemberDues_Percent_by_FTE_Chart.rpt")
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Referrals,ExecutiveSummary"
    ' Referrals, Executive Summary
    Private Sub ExecutiveSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecutiveSummaryToolStripMenuItem.Click

        ' First of the Referral_ prefixed reports that follow inside the MEMBERS region.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referral_Executive_Summary.rpt")

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Referrals,ReferralsByDateRange"
    ' Referrals, Lisitngs By Date Range
    Private Sub ReferralsByDateRangeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReferralsByDateRangeToolStripMenuItem.Click

        ' The comment above says listings, but the handler is bound to the referrals-by-date-range
        ' item and passes Referral_DateRange.rpt.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referral_DateRange.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Referral, TopCategories Report"
    ' Referral, Top Categories Report
    Private Sub TopCategoriesReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopCategoriesReportToolStripMenuItem.Click

        ' Top categories report. The three top-N handlers that follow share this region and the
        ' same cursor wrapping.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referral_TopCategories.rpt")

        Me.Cursor = Cursors.Default
    End Sub


    ' Referral, Top Referrals by Type
    Private Sub TopReferralsByTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopReferralsByTypeToolStripMenuItem.Click

        ' Bound to the top-referrals-by-type item, but the file it passes is
        ' Referral_TopMembers.rpt.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referral_TopMembers.rpt")

        Me.Cursor = Cursors.Default
    End Sub


    ' Referral, Top N Keywords 
    Private Sub TopNKeywordsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopNKeywordsToolStripMenuItem.Click

        ' Top N keywords. The count N is not passed from here, since GetReport receives only the
        ' file name.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referral_TopNKeywords.rpt")

        Me.Cursor = Cursors.Default
    End Sub


    ' Referral, Top 150 Displayed
    Private Sub Top150DisplayedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Top150DisplayedToolStripMenuItem.Click

        ' First of the Top150 family. Each member of the family differs only in the word after
        ' Top150 in the file name.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referral_Top150Displayed.rpt")

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Top 150, Referals by name, Top150Clicked"
    ' Referral, Referals By Name, Top150Clicked
    Private Sub Top150ClickedOnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Top150ClickedOnToolStripMenuItem.Click

        ' Top150 family, clicked variant. It has its own region, separate from the displayed
        ' variant above.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referral_Top150Clicked.rpt")

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Top 150, Referrals By Name Top150Emailed, "
    ' Referral, Referals By Name, Top150Emailed
    Private Sub Top150EMailedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Top150EMailedToolStripMenuItem.Click

        ' The file name contains a hyphen in E-Mailed, and it must match the report file name
        ' exactly, unlike the menu item name, which has none.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referral_Top150E-Mailed.rpt")

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Top 150, Referrals by Name Top150 Mapped"
    ' Referral, Referals by Name, Top150 Mapped
    Private Sub Top150FrontMappedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Top150FrontMappedToolStripMenuItem.Click

        ' The handler name says FrontMapped, but it passes the Mapped file. The front-desk variant
        ' below has its own handler.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referral_Top150Mapped.rpt")

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Top150FrontDeskReferralsToolStripMenuItem"

    ' Referral, Referals by Name, Top150 FrontDesk
    Private Sub Top150FrontDeskReferralsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Top150FrontDeskReferralsToolStripMenuItem.Click

        ' Front-desk variant of the Top150 family. It is bound to
        ' Top150FrontDeskReferralsToolStripMenuItem.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referral_Top150FrontDesk.rpt")

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Members Only Logins"
    ' Referral, Members Only Logins
    Private Sub MembersOnlyLoginsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MembersOnlyLoginsToolStripMenuItem.Click

        ' Members-only logins report. It uses the Referral_ prefix even though the menu item name
        ' says nothing about referrals.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referral_MembersOnlyLogins.rpt")

        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "SuccessfulSearchesByDate"
    ' Referral, Successful Searches By Date
    Private Sub SuccessfulSearchesByDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuccessfulSearchesByDateToolStripMenuItem.Click

        ' Successful searches by date. The Statistics handler bound to
        ' SuccessfulSearchesByDateToolStripMenuItem1 further down passes a different file.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referral_SuccessfulSearches.rpt")

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Statistics, Unsuccessful Searches by Date"
    ' Statistics, Unsuccessful Searches By Date
    Private Sub SdsdToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SdsdToolStripMenuItem1.Click

        ' Bound to SdsdToolStripMenuItem1, whose name carries no meaning. The file it passes is
        ' the unsuccessful-searches report.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referral_UnsuccessfulSearches.rpt")

        Me.Cursor = Cursors.Default
    End Sub
#End Region

    ' Statistics, Report for Statements
    Private Sub SuccessfulSearchesByDateToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuccessfulSearchesByDateToolStripMenuItem1.Click

        ' Bound to SuccessfulSearchesByDateToolStripMenuItem1, but it passes
        ' Referral_ReportForStatements.rpt, not a searches report. The file name decides what
        ' opens.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referral_ReportForStatements.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "CONTACTS"

    Private Sub ContactListingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactListingToolStripMenuItem.Click


        ' Contacts group. This file uses the plural Contacts_ prefix, while the next two handlers
        ' use the singular Contact_.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Contacts_ContactListing.rpt")

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ContactSinceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactSinceToolStripMenuItem.Click

        ' Contacts since a given point. The starting point is not passed from here, since
        ' GetReport receives only the file name.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Contact_ContactsSince.rpt")

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub MembersProspectsContactsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MembersProspectsContactsToolStripMenuItem.Click

        ' Contacts for a member or prospect, with the singular Contact_ prefix, like the handler
        ' above.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Contact_MemberOrProspect.rpt")

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub SalesProspectsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesProspectsToolStripMenuItem.Click

        ' Sales prospects use the plural Contacts_ prefix, like the contact listing handler at the
        ' top of this group.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Contacts_SalesProspect.rpt")

        Me.Cursor = Cursors.Default
    End Sub

#End Region


#Region "TASKS"
    Private Sub TaskListingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskListingToolStripMenuItem.Click

        ' Task listing. Both task handlers pass Tasks_ files and follow the same cursor wrapping.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Tasks_TaskList.rpt")

        Me.Cursor = Cursors.Default

    End Sub

    ' Tasks, Tasks by Profile
    Private Sub TasksByProfileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TasksByProfileToolStripMenuItem.Click

        ' Me.GetReport here is the same call as the unqualified GetReport in the task listing
        ' handler above.
        Me.Cursor = Cursors.WaitCursor

        Me.GetReport("Tasks_ProfileTasks.rpt")

        Me.Cursor = Cursors.Default

    End Sub
#End Region

#Region "PROJECTS"
    ' PROJECTS, PROJECT STATUS
    Private Sub ProjectStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectStatusToolStripMenuItem.Click
        ' Project handlers keep the cursor change, the call and the reset on consecutive lines
        ' with no blank lines between.
        Me.Cursor = Cursors.WaitCursor
        Me.GetReport("Projects_ProjectStatus.rpt")
        Me.Cursor = Cursors.Default
    End Sub

    ' PROJECTS, PROJECT BUDGET VS ACTUAL
    Private Sub ProjectBudgetVsActualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectBudgetVsActualToolStripMenuItem.Click
        ' Budget versus actual for projects. It differs from the status handler above only in the
        ' file name.
        Me.Cursor = Cursors.WaitCursor
        Me.GetReport("Projects_ProjectBudgetVsActual.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "EVENTS"
    ' EVENTS, PrintableCalender
    Private Sub PrintableCalenderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintableCalenderToolStripMenuItem.Click


        ' The menu item is spelled Calender, while the file name spells it Calendar. The file name
        ' is what GetReport receives.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Events_MenuPrintableCalendar.rpt")

        Me.Cursor = Cursors.Default

    End Sub

    ' EVENTS, Event Attendees by Date Range
    Private Sub EventAttendeesByDateRangeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EventAttendeesByDateRangeToolStripMenuItem.Click

        ' Attendees by date range. The file name string must keep its exact spelling for GetReport
        ' to find the same file.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Events_EventsAndAttendess.rpt")

        Me.Cursor = Cursors.Default

    End Sub


    ' EVENTS, Attendee Roster for a Single Event
    Private Sub AttendeeRosterForSingleEventToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttendeeRosterForSingleEventToolStripMenuItem.Click

        ' Roster for a single event. Selecting the event is not done here, since no event
        ' identifier is passed to GetReport.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Events_AttendeeList.rpt")

        Me.Cursor = Cursors.Default

    End Sub


    ' EVENTS, EventSignUpInformation
    Private Sub EventSignUpInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EventSignUpInformationToolStripMenuItem.Click

        ' Sign-up information. The file name string must match the report file exactly, including
        ' its spelling of attendance.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Events_EventsSignUpsAndAttendence.rpt")

        Me.Cursor = Cursors.Default

    End Sub

    ' EVENTS, EventsDisplayed
    Private Sub EventsDisplayedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EventsDisplayedToolStripMenuItem.Click

        ' Events displayed. Same three-step pattern as the other EVENTS handlers.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Events_EventsDisplayed.rpt")

        Me.Cursor = Cursors.Default

    End Sub


    ' EVENTS, Table Assignments
    Private Sub TableAssignmentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TableAssignmentsToolStripMenuItem.Click

        ' Table assignments for an event. The file name is the only event-specific input.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Events_TableAssignments.rpt")

        Me.Cursor = Cursors.Default

    End Sub

    ' EVENTS, Sponsorship History
    Private Sub SponsorshipHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SponsorshipHistoryToolStripMenuItem.Click

        ' Sponsorship history. The single-event sponsorship details handler below passes a
        ' different file.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Events_SponsorshipHistory.rpt")

        Me.Cursor = Cursors.Default

    End Sub

    ' EVENTS, Single Event Revenue Detail
    Private Sub SIngleEventRevenueDetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SIngleEventRevenueDetailToolStripMenuItem.Click

        ' The handler name keeps the capitalization SIngle. The file it passes is
        ' Events_RevenueDetails.rpt.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Events_RevenueDetails.rpt")

        Me.Cursor = Cursors.Default

    End Sub


    ' EVENTS, Single Event Sponsorship Details
    Private Sub SingleEventSponsorshipDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SingleEventSponsorshipDetailsToolStripMenuItem.Click

        ' Single-event sponsorship details. The file name string must be kept exactly as spelled
        ' to reach the same report file.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Events_EventSponsorhips.rpt")

        Me.Cursor = Cursors.Default

    End Sub

    ' EVENTS, Top5Sponsors
    Private Sub Top5SponsorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Top5SponsorsToolStripMenuItem.Click

        ' Top sponsors. The count is part of the file name, not a value passed in.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Events_Top5_Sponsors.rpt")

        Me.Cursor = Cursors.Default

    End Sub

    ' EVENTS, Name Badges
    Private Sub NameBadgesAvery5383ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameBadgesAvery5383ToolStripMenuItem.Click

        ' Name badges. Two handlers exist, and the number in each menu item name matches the
        ' number in the file it passes.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Events_NameBadge_Avery5383.rpt")

        Me.Cursor = Cursors.Default

    End Sub

    ' EVENTS, Name Badges
    Private Sub NameBadgesAvery5395ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameBadgesAvery5395ToolStripMenuItem.Click

        ' Second name-badge handler. It differs from the one above only in the sheet number inside
        ' the file name.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Events_NameBadge_Avery5395.rpt")

        Me.Cursor = Cursors.Default

    End Sub


    ' EVENTS, Holding Tank
    Private Sub HoldingTankSignupsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoldingTankSignupsToolStripMenuItem.Click

        ' Bound to the holding-tank sign-ups item. The file name uses the short form HT, and only
        ' the file name decides the report.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Events_HTSignUpsAndAttendees.rpt")

        Me.Cursor = Cursors.Default

    End Sub
#End Region

#Region "COMMITTEES "

    ' COMMITTEES , CommitteeSummary
    Private Sub CommitteeSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommitteeSummaryToolStripMenuItem.Click

        ' First of the four COMMITTEES handlers. All pass Committees_ prefixed files.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Committees_CommitteeSummary.rpt")

        Me.Cursor = Cursors.Default

    End Sub

    ' COMMITTEES , CommitteeRoster
    Private Sub CommitteeRosterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommitteeRosterToolStripMenuItem.Click

        ' Committee roster. The menu item name says CommitteeRoster, while the file is
        ' Committees_Roster.rpt.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Committees_Roster.rpt")

        Me.Cursor = Cursors.Default

    End Sub


    ' COMMITTEES , MeetingAttendanceSheet
    Private Sub MeetingAttendanceSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeetingAttendanceSheetToolStripMenuItem.Click

        ' Attendance sheet for a meeting. No meeting is selected here before GetReport is called.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Committees_AttendanceSheet.rpt")

        Me.Cursor = Cursors.Default

    End Sub

    ' COMMITTEES , Committee Meeting Details
    Private Sub CommitteeMeetingDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommitteeMeetingDetailsToolStripMenuItem.Click

        ' Committee meeting details. It differs from the attendance sheet handler only in the file
        ' name.
        Me.Cursor = Cursors.WaitCursor

        GetReport("Committees_MeetingDetails.rpt")

        Me.Cursor = Cursors.Default

    End Sub
#End Region

#Region "REVENUE"
#Region "Accounts Receivable Summary"
    ''' <summary>
    ''' First of the REVENUE handlers. Every one of them passes a Revenue_ prefixed file.
    ''' </summary>
    Private Sub AccountsReceivableSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountsReceivableSummaryToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_AccountsReceivableSummary.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Aging Summary Overview"
    ''' <summary>
    ''' Aging overview. The next three aging handlers each pass a different Revenue_AgingSummary
    ''' file.
    ''' </summary>
    Private Sub AgingOverviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgingOverviewToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_AgingSummaryOverview.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Aging Summary"
    ''' <summary>
    ''' Bound to the aging-by-profile item, but the file is simply Revenue_AgingSummary.rpt, with no
    ''' profile suffix.
    ''' </summary>
    Private Sub AgingByProfileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgingByProfileToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_AgingSummary.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Aging Summary By Revenue Item (all open invoices)"
    ''' <summary>
    ''' Aging by revenue item across all open invoices. The as-of-date variant below passes a longer
    ''' file name.
    ''' </summary>
    Private Sub AgingByRevenueItemAllOpenInvoicesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgingByRevenueItemAllOpenInvoicesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_AgingSummaryByRevItem.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Aging Summary By Revenue Item (As of specified date)"
    ''' <summary>
    ''' As-of-date variant of the aging by revenue item. The date is not passed from here.
    ''' </summary>
    Private Sub AgingByRevenueItemAsOfSpecifiedDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgingByRevenueItemAsOfSpecifiedDateToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_AgingSummaryByRevenueItemWithAsOfDate.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Aging Details"
    ''' <summary>
    ''' Aging details. The file name ends in Report, unlike the other aging files.
    ''' </summary>
    Private Sub AgingDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgingDetailsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_AgingDetailsReport.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "PrePays"
    ''' <summary>
    ''' Prepays report. Same cursor wrapping as the rest of REVENUE.
    ''' </summary>
    Private Sub PrePaysToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrePaysToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_PrePays.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Unapplied Revenue Report (UnappliedPayments - Outstanding.rpt)"
    ''' <summary>
    ''' Passes the same file as UnappliedPaymentsOutstandingToolStripMenuItem1_Click below, so two
    ''' menu items open the same report.
    ''' </summary>
    Private Sub UnappliedPaymentsOutstandingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnappliedPaymentsOutstandingToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_UnappliedPaymentsOutstanding.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Invoices- By Date Range (Invoices_Date_Range.rpt)"
    ''' <summary>
    ''' The region title names Invoices_Date_Range.rpt, but the string actually passed is
    ''' Revenue_InvoicesByDateRange.rpt.
    ''' </summary>
    Private Sub InvoicesByDateRangeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvoicesByDateRangeToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_InvoicesByDateRange.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Invoices- By Creation Batch (InvoicesBatchCreation_Param.rpt)"
    ''' <summary>
    ''' Invoices by creation batch. The batch is not chosen here, and only the file name reaches
    ''' GetReport.
    ''' </summary>
    Private Sub InvoicesByCreationBatchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvoicesByCreationBatchToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_InvoicesBatchCreationParam.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Invoices- By Posting Batch (InvoicesBatchPosting_Param.rpt)"
    ''' <summary>
    ''' Invoices by posting batch. It differs from the creation-batch handler only in the word
    ''' Posting in the file name.
    ''' </summary>
    Private Sub InvoicesByPostingBatchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvoicesByPostingBatchToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_InvoicesBatchPostingParam.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Single Invoices- By Invoice Number (InvoicesInvoiceNum_Param.rpt)"
    ''' <summary>
    ''' Single invoice by number. No invoice number is passed from this handler.
    ''' </summary>
    Private Sub InvoicesByInvoiceNumberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvoicesByInvoiceNumberToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_InvoicesInvoiceNumParam.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Invoices- By Event ID (InvoicesEventID_Param.rpt)"
    ''' <summary>
    ''' Invoices by event. The event identifier is not supplied by this code.
    ''' </summary>
    Private Sub InvoicesByEventIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvoicesByEventIDToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_InvoicesEventIDParam.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Open Invoices by Aging period (OpenInvoices.rpt)"
    ''' <summary>
    ''' Open invoices grouped by aging period. The profile-specific version follows.
    ''' </summary>
    Private Sub OpenInvoicesByAgingPeriodToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenInvoicesByAgingPeriodToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_OpenInvoices.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "All open Invoices by ProfileID (OpenInvoicesProfileIDParam.rpt)"
    ''' <summary>
    ''' Open invoices for one profile. The profile is not passed from here, since GetReport receives
    ''' only the file name.
    ''' </summary>
    Private Sub OpenInvoicesByProfileIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenInvoicesByProfileIDToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_OpenInvoicesProfileIDParam.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "InvoiceCreationLog - Auto Generate Log"
    ''' <summary>
    ''' Invoice creation log. The file name says ByBatch, while the menu item name says
    ''' AutoGenerateLog.
    ''' </summary>
    Private Sub InvoiceCreationLogAutoGenerateLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvoiceCreationLogAutoGenerateLogToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_InvoiceCreationLogByBatch.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Payment Listing By Date"
    ''' <summary>
    ''' Payment listing by date. The file name leaves out ByDate and is Revenue_PaymentListing.rpt.
    ''' </summary>
    Private Sub PaymentListingByDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentListingByDateToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_PaymentListing.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Payments Processed (PaymentsProcessed.rpt)"
    ''' <summary>
    ''' Payments processed. Same three-step pattern as the other revenue handlers.
    ''' </summary>
    Private Sub PaymentsProcessedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentsProcessedToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_PaymentsProcessed.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Unapplied Payments Received (UnappliedPayments.rpt)"
    ''' <summary>
    ''' Unapplied payments received. The outstanding variant has two menu items, the one above and
    ''' the one that follows.
    ''' </summary>
    Private Sub UnappliedPaymentsReceivedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnappliedPaymentsReceivedToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_UnappliedPayments.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Unapplied Payments Outstanding (UnappliedPayments - Outstanding.rpt)"
    ''' <summary>
    ''' Bound to UnappliedPaymentsOutstandingToolStripMenuItem1 and passes the same file as
    ''' UnappliedPaymentsOutstandingToolStripMenuItem_Click. Changing one file name without the
    ''' other would make the two items open different reports.
    ''' </summary>
    Private Sub UnappliedPaymentsOutstandingToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnappliedPaymentsOutstandingToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_UnappliedPaymentsOutstanding.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Payments and the revenue items they were applied against"
    ''' <summary>
    ''' The long menu item name is repeated almost word for word in the file name string, which must
    ''' match the report file exactly.
    ''' </summary>
    Private Sub PaymentsAndTheRevenueItemsTheyWereAppliedAgainstToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentsAndTheRevenueItemsTheyWereAppliedAgainstToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_PaymentsAndTheRevenueItemsTheyWereAppliedAgainst.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Cash Receipts"
    ''' <summary>
    ''' Last REVENUE handler. The menu item says receipts, while the file name uses the singular
    ''' Revenue_CashReceipt.rpt.
    ''' </summary>
    Private Sub CashReceiptsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CashReceiptsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        GetReport("Revenue_CashReceipt.rpt")
        Me.Cursor = Cursors.Default
    End Sub
#End Region


#End Region

End Class
