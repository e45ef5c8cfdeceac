Partial Class frmMain
    Inherits WC_WindowsForm

    Friend WithEvents PaymentsProcessedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UnappliedPaymentsReceivedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UnappliedPaymentsOutstandingToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PaymentsAndTheRevenueItemsTheyWereAppliedAgainstToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CashReceiptsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CreditCardTransactionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Top20ProfilesByPaymentsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HoldingTankPaymentsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StatementReportsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StatementAllProfilesWithOpenInvoicesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StatementByProfileIDToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TransactionsReportsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TransactionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TransactionsByDebitCreditToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TransactionsPostedByDebitCreditByBatchToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AllTransactionsForAProfileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AdjustmentsByTypeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RevenueByTypeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DuesVsNonDuesRevenueToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DuesBilledAndPaidByDueDateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TwoYearComparisonOfRevenueInvoicedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BatchByPaymentTypeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BatchByProductToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InvoicesBilledAndPaidByMonthToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NewMemberIncomeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DeferredRevenueRecognitionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DeferredRevenueRecognitionInvoiceBasedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DeferredRevenueRecognitionPaymentBasedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SalesByUserToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CrossTabToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProfilesAndRevenueItemsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PledgeReportsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PledgeCampaignTotalsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PledgesAndInvoicesPaymentsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WebReportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DirectoryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ListingByCategoryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ListingsByMemberToolStripMenuItem As ToolStripMenuItem

End Class
