' Menu click handlers for the revenue, accounts receivable, unapplied payment and invoice report
' branches. Each report handler disables the clicked menu item and fetches a report definition by
' numeric ID. The single-event handlers also add a where-clause filter at that point. The handler
' then captures CurrentStartupForm as the previous form. Finally it passes a cReportLaunchRequest
' to service.ReportService.GetReportDataAsync along with
' CallBack_LoadRptDesign_rpt_ShowFinancialReportBase. Each handler pairs its definition ID with a
' separate launch request ID. The two badge printing handlers instead open a label form modally
' and touch no report state.
Imports Microsoft.Win32
Imports System.Windows
Imports MinoFen
Imports WelviNo
Imports BeltaNo

Partial Public Class ucMainMenu
  Inherits WC_UserControl

#Region "Branch - Revenue"
#Region "Branch - Revenue - Single Event"
  Private Sub SIngleEventRevenueDetailToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuSIngleEventRevenueDetailToolStripMenuItem.Click
    ' Disabled before the asynchronous call so repeat clicks cannot queue a second request, and
    ' nothing in this handler re-enables it.
    mnuSIngleEventRevenueDetailToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(475)
    ' The filter is attached to the definition object before the launch request is built, so the
    ' request carries the EVT_EventID condition. All four single-event handlers pass the literal 1
    ' as the value.
    BelreNo.AddWhereClauseFilterToReportDefinition(oReportDefinition, "EVT_EventID", 1)
    ' Read just before the request is built, so the current and previous form arguments both come
    ' from the same CurrentStartupForm property.
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    ' Definition 475 goes out under launch ID 485.
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(485, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

  ''' <summary>
  ''' Same filtered flow as the revenue detail handler, using definition 476 and launch ID 486.
  ''' </summary>
  Private Sub SingleEventSponsorshipDetailsToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuSingleEventSponsorshipDetailsToolStripMenuItem.Click
    mnuSingleEventSponsorshipDetailsToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(476)
    BelreNo.AddWhereClauseFilterToReportDefinition(oReportDefinition, "EVT_EventID", 1)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(486, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

  ''' <summary>
  ''' Uses definition 508 and launch ID 518, outside the 475 to 490 numbers of the other
  ''' single-event handlers. It follows the same filter step.
  ''' </summary>
  Private Sub SingleEventSurveyResponsesToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuSingleEventSurveyResponsesToolStripMenuItem.Click
    mnuSingleEventSurveyResponsesToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(508)
    BelreNo.AddWhereClauseFilterToReportDefinition(oReportDefinition, "EVT_EventID", 1)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(518, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

  ''' <summary>
  ''' Same filtered path, with definition 480 and launch ID 490.
  ''' </summary>
  Private Sub Top5SponsorsToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuTop5SponsorsToolStripMenuItem.Click
    mnuTop5SponsorsToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(480)
    BelreNo.AddWhereClauseFilterToReportDefinition(oReportDefinition, "EVT_EventID", 1)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(490, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub
#End Region
#Region "Branch - Revenue - Badge and Name Tag Printing"
  ''' <summary>
  ''' Opens the label printing form modally. ShowDialog blocks this handler until the form closes,
  ''' and this handler does not disable its menu item the way the report handlers do.
  ''' </summary>
  Private Sub NameBadgesAvery5383ToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuNameBadgesAvery5383ToolStripMenuItem.Click
    Dim frmPrintAvery5383Labels As New frmPrintAvery5383Labels
    frmPrintAvery5383Labels.ShowDialog()
  End Sub

  ''' <summary>
  ''' Same modal pattern as the 5383 handler, with its own form type. A new form instance is created
  ''' on every click.
  ''' </summary>
  Private Sub NameBadgesAvery5395ToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuNameBadgesAvery5395ToolStripMenuItem.Click
    Dim frmPrintAvery5395Labels As New frmPrintAvery5395Labels
    frmPrintAvery5395Labels.ShowDialog()
  End Sub
#End Region
#Region "Branch - Revenue - Holding Tank"
  Private Sub HoldingTankSignupsToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuHoldingTankSignupsToolStripMenuItem.Click
    mnuHoldingTankSignupsToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(50)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    ' The launch ID comes from the enum member RevenueReportFormID.Setup rather than a numeric
    ' literal. Definition 50 is sent unfiltered.
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(RevenueReportFormID.Setup, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub
#End Region

#End Region

#Region "Branch - AR Reports"
  ''' <summary>
  ''' The accounts receivable handlers add no where-clause, so each definition is sent exactly as
  ''' fetched.
  ''' </summary>
  Private Sub AccountsReceivableSummaryToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuAccountsReceivableSummaryToolStripMenuItem.Click
    mnuAccountsReceivableSummaryToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(438)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    ' Definition 438 pairs with launch ID 442. Later in this file, 442 is also used as a
    ' definition ID for the date-range invoice report, so the two kinds of ID must not be mixed up
    ' when editing.
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(442, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

  Private Sub AccountsReceivableSummaryByProfileToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuAccountsReceivableSummaryByProfileToolStripMenuItem.Click
    mnuAccountsReceivableSummaryByProfileToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(439)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(443, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

  Private Sub AgingOverviewToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuAgingOverviewToolStripMenuItem.Click
    mnuAgingOverviewToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(440)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(444, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

  Private Sub AgingByProfileToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuAgingByProfileToolStripMenuItem.Click
    mnuAgingByProfileToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(441)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(445, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

  ''' <summary>
  ''' Definitions 473 and 474 serve the two revenue-item aging variants, with launch IDs 483 and
  ''' 484.
  ''' </summary>
  Private Sub AgingByRevenueItemAllOpenInvoicesToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuAgingByRevenueItemAllOpenInvoicesToolStripMenuItem.Click
    mnuAgingByRevenueItemAllOpenInvoicesToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(473)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(483, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

  Private Sub AgingByRevenueItemAsOfSpecifiedDateToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuAgingByRevenueItemAsOfSpecifiedDateToolStripMenuItem.Click
    mnuAgingByRevenueItemAsOfSpecifiedDateToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(474)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(484, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

  Private Sub AgingDetailsToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuAgingDetailsToolStripMenuItem.Click
    mnuAgingDetailsToolStripMenuItem.IsEnabled = False
    ' Definition 489, launch ID 499.
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(489)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(499, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

  Private Sub CollectionsReportToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuCollectionsReportToolStripMenuItem.Click
    mnuCollectionsReportToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(519)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    ' Definition 519 pairs with launch ID 529, an offset of ten. The offset varies across the file
    ' (438 pairs with 442, for example), so read each pair from its own handler.
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(529, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

#End Region

#Region "Branch - Unapplied Payments"
  ''' <summary>
  ''' The unapplied-payment handlers follow the same unfiltered sequence. Definitions 450 and 456
  ''' map to launch IDs 454 and 460.
  ''' </summary>
  Private Sub PrePaysToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuPrePaysToolStripMenuItem.Click
    mnuPrePaysToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(450)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(454, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

  Private Sub UnappliedPaymentsOutstandingToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuUnappliedPaymentsOutstandingToolStripMenuItem.Click
    mnuUnappliedPaymentsOutstandingToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(456)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(460, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

#End Region

#Region "Branch - Invoice Reports"
#Region "Branch - Invoice Reports - Open Invoices"

  ''' <summary>
  ''' The invoice report handlers also send their definitions without any filter.
  ''' </summary>
  Private Sub InvoicesByDateRangeToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuInvoicesByDateRangeToolStripMenuItem.Click
    mnuInvoicesByDateRangeToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(442)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(446, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

  Private Sub InvoicesByCreationBatchToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuInvoicesByCreationBatchToolStripMenuItem.Click
    mnuInvoicesByCreationBatchToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(443)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(447, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

  Private Sub InvoicesByPostingBatchToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuInvoicesByPostingBatchToolStripMenuItem.Click
    mnuInvoicesByPostingBatchToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(444)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    ' Definition 444 is also loaded by the invoice-number handler below. Editing that definition
    ' affects both requests.
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(448, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

  Private Sub InvoicesByInvoiceNumberToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuInvoicesByInvoiceNumberToolStripMenuItem.Click
    mnuInvoicesByInvoiceNumberToolStripMenuItem.IsEnabled = False
    ' Loads the same definition 444 as the posting-batch handler. The two requests differ only in
    ' their launch IDs, 448 and 449.
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(444)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(449, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

  Private Sub InvoicesByEventIDToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuInvoicesByEventIDToolStripMenuItem.Click
    mnuInvoicesByEventIDToolStripMenuItem.IsEnabled = False
    ' Definition 453 with launch ID 457. Unlike the single-event handlers, no EVT_EventID filter
    ' is added before launch.
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(453)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(457, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

#End Region

#End Region

End Class
