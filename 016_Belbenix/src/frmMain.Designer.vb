Partial Class frmMain
    Inherits WC_WindowsForm

    Friend WithEvents MailingLabelsAvery5160ByAffiliationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailingLabelsAvery5160AllMembersWithAddressTypeParameterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailingLabelsAvery5160AffiliationCodeParameterAndAddressTypeParameterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailingLabelsAvery5160ByCategoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailingLabelsAvery5160AllMembersWithMainContactsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailingLabelsAvery5160AllMembersAndAllPrimaryRelationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailingLabelsAvery5160AllProfilesWhoReceiveCommunicationToMembersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailingLabelsAvery5160InvoiceCreationBatchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailingLabelsAvery5160NewMembersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailingLabelsAvery5160RenewedMembersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailingLabelsAvery5160ActivityRecordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DroppedMemberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenewedMembersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvoiceCreationBatchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PastDueInvoicesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnvelopesByAffiliationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnvelopesByProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProspectsAndMainProfilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FakeInvoiceForProspectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfileChangeRequestsFromWebToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemberReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListingsByCategoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListingsByMemberTabularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListingsByMemberPrintOnlyTabularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListingsByMemberWebOnlyTabularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListingsSetToExpireToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewMembersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewMembersLettersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemberAnniversariesByMonthToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemberAnniversariesByMonthToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemberJoinedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemberDroppedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemberRenewedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
