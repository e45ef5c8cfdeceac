' Report launchers for the committee menu branch. Each click handler disables its own menu item
' and looks up a report definition by numeric ID. It then sends that definition, together with
' CurrentStartupForm, to the report service as an asynchronous launch request. Nothing here waits
' for the request to finish.
Imports Microsoft.Win32
Imports System.Windows
Imports MinoFen
Imports BeltaNo

Partial Public Class ucMainMenu
    Inherits WC_UserControl


#Region "Branch - Committees"
#Region "Branch - Committees - Reports"

  Private Sub CommitteeSummaryToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuCommitteeSummaryToolStripMenuItem.Click
    ' Disabling first stops repeat clicks from queuing a second request while the asynchronous
    ' call is outstanding, and this handler never turns the item back on.
    mnuCommitteeSummaryToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(461)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    ' This call passes no callback. The two meeting handlers below pass
    ' CallBack_LoadRptDesign_rpt_ShowFinancialReportBase.
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(492, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition))
  End Sub

  Private Sub CommitteeRosterToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuCommitteeRosterToolStripMenuItem.Click
    mnuCommitteeRosterToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(462)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(493, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition))
  End Sub

  Private Sub MeetingAttendanceSheetToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuMeetingAttendanceSheetToolStripMenuItem.Click
    mnuMeetingAttendanceSheetToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(465)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    ' The launch request ID (496) is a separate number from the definition ID (465), and both are
    ' passed through as written.
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(496, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub

  Private Sub CommitteeMeetingDetailsToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuCommitteeMeetingDetailsToolStripMenuItem.Click
    mnuCommitteeMeetingDetailsToolStripMenuItem.IsEnabled = False
    Dim oReportDefinition As BelreNo.cReportDefinition = BelreNo.GetReportDefinitionByID(463)
    Dim oPreviousStartupForm As StartupForm = Me.CurrentStartupForm
    service.ReportService.GetReportDataAsync(New cReportLaunchRequest(494, Me.CurrentStartupForm, oPreviousStartupForm, oReportDefinition), AddressOf CallBack_LoadRptDesign_rpt_ShowFinancialReportBase)
  End Sub
#End Region
#End Region

End Class
