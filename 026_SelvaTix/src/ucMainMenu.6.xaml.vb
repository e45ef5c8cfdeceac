' Click handlers for main-menu items, each turning one click into a single helper call without
' reading the sender or event arguments. Report items pass a .rpt file name to GetReport, form
' items build a new form for AddWorkspaceTab, and web items either build a full URL from mobj_URLs
' or pass a relative route to the back-office SPA viewer.
Imports System.Windows

Partial Public Class ucMainMenu
    Inherits BeltaNo.WC_UserControl

#Region "Menu Events (Partial)"

    Private Sub mnuNonDuesRevenueEngagementToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuNonDuesRevenueEngagementToolStripMenuItem.Click
        ' The report is chosen only by its .rpt file name; the second argument is an empty string
        ' here, as in the other report items.
        WC_WPFApplicationHelper.GetReport("Engagement_Non-Dues_Revenue.rpt", "")
    End Sub

    Private Sub mnuReferralRateEngagementToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuReferralRateEngagementToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Engagement_Referrals.rpt", "")
    End Sub

    Private Sub mnuCommitteeParticipationToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuCommitteeParticipationToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Engagement_Committees.rpt", "")
    End Sub

    Private Sub mnuCivicDataSyncToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuCivicDataSyncToolStripMenuItem.Click
        ' A new form object is built on every click, so repeated clicks never pass the same
        ' instance to AddWorkspaceTab.
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmCivic, False, "", "")
    End Sub

    Private Sub mnuBenefitTypesToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuBenefitTypesToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmBenefitTypeCodes, False, "", "")
    End Sub

    Private Sub mnuArbExpirations_Click(sender As Object, e As RoutedEventArgs) Handles mnuArbExpirations.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmArbExpirations, False, "", "")
    End Sub

    Private Sub mnuSendEmailFromWebMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuSendEmailFromWebMenuItem.Click
        WC_WPFCommands.SendEmailFromFromSPA()
    End Sub

    Private Sub mnuCopyMeSettingsToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuCopyMeSettingsToolStripMenuItem.Click
        ' The secure folder path is joined to a fixed page path whose query string selects the
        ' copyme setting group.
        Dim strview As String = mobj_URLs.GetWCPagesV12FolderPath_Secure() & "/webclient/belbenix/settings/Edit_Public.aspx?settinggroup=copyme&clientdisplay=true"
        ' ToLower applies to the whole URL, base path and query values alike, before the tab opens
        ' with the caption CopyMe Settings.
        WC_WPFApplicationHelper.AddWorkspaceWebClientTab(strview.ToLower, "CopyMe Settings", False, True)
    End Sub

    Private Sub mnuVoterVoiceSettings_Click(sender As Object, e As RoutedEventArgs) Handles mnuVoterVoiceSettings.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmVoterVoice, False, "", "")
    End Sub

    Private Sub mnuVoterVoiceSyncToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuVoterVoiceSyncToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmVoterVoiceSync, False, "", "")
    End Sub

    Private Sub mnuMailChimpSync_Click(sender As Object, e As RoutedEventArgs) Handles mnuMailChimpSync.Click
        ' No host is given here; the route string is passed as it is.
        WC_WPFCommands.WebBrowsing_ViewWebPageInBackOfficeSpaApp("/communications/mailchimp/sync")
    End Sub

    Private Sub mnuBrandingSettings_Click(sender As Object, e As RoutedEventArgs) Handles mnuBrandingSettings.Click
        WC_WPFCommands.WebBrowsing_ViewWebPageInBackOfficeSpaApp("/admin/settings/branding")
    End Sub

#End Region

End Class
