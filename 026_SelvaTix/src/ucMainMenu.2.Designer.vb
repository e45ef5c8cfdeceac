Partial Class ucMainMenu
    Inherits BeltaNo.WC_UserControl

    Friend WithEvents mnuNewAutomaticRevenueCalculationARCToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuEditAutomaticRevenueCalculationARCToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents sepEditAutomaticRevenueCalculationARC As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuCreateANewPaymentToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuCreditCardProcessingToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuRevenueCreditCardTransactionsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents sepCreateANewPayment As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuPostInvoicesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuPostInvoicePaymentsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuPostUnappliedPaymentsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuPostAdjustmentsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents sepPostAdjustments As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuPostTransactionsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents sepPostTransactions As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuToolStripMenuItem9 As BeltaNo.WC_MenuItem
    Friend WithEvents sepViewPostedTransactions As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuRevenueRecognitionToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuAccrualRevenueRecognitionSummaryToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents sepAccrualRevenueRecognitionSummary As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuBatchEntryAdminToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuDeleteBatchEntriesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuFlagInvoiceBatchAsSentToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents sepFlagInvoiceBatchAsSent As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuCreditCardPaymentProcessingToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuManualRefundProcessingToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuArbExpirations As BeltaNo.WC_MenuItem
    Friend WithEvents sepManualRefundProcessing As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuSelectPledgrCampaigeToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuCreateANewPledgeCampaignToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents sepRevenueHelp As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuRevenueHelpToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuReportsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuProfileReportsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuProfileListingToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuStatusSummaryToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuProfileCoreDataSheetToolStripMenuItem As BeltaNo.WC_MenuItem
End Class
