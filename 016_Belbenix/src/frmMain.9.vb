' Handles the main window's menu items and link labels, each of which opens a screen, a report, a
' dialog or a web page. Most screen handlers build a new form, make it a maximized MDI child of
' this window and pass it to ShowInSelvaTix. Report items hand a .rpt file name to GetReport. Web
' items either pass the address to Process.Start or load it into a frmWebBrowser child. Handlers
' that wrap their work in Try fill an IG_Error record from the exception and from the current user
' and catalog on WC_ApplicationManager.ApplicationInstance, call RecordError, then show a message;
' the quick-task text box and link both end in ViewQuickTask.
Imports BelreNo

Partial Class frmMain
    Inherits WC_WindowsForm

#Region "Declarations"
#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' The invoice message dialog is opened modally only when IG_WelraNoUtilities reports that the
    ''' client has such messages; otherwise a message box says there is nothing to view. This
    ''' handler never changes the cursor, so the check runs with the normal pointer.
    ''' </summary>
    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click

        Try
            Dim clsCorpUtil As New IG_WelraNoUtilities
            If clsCorpUtil.ClientHasInvoiceMessages() Then
                Dim IDiag As New frmPELNOVELDialog
                IDiag.ShowDialog()
            Else
                MessageBox.Show("There are no messages to view.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ECommerceItemsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ECommerceItemsToolStripMenuItem.Click
        ' The wait cursor covers both building the form and showing it. It goes back to the
        ' default once ShowInSelvaTix returns.
        Cursor = Cursors.WaitCursor
        Dim EcomBrowser As New frmEComBrowser
        EcomBrowser.WindowState = FormWindowState.Maximized
        ' WindowState and MdiParent are both set before ShowInSelvaTix, so the child is shown
        ' maximized inside this window's client area. The other screen handlers in this form
        ' follow the same order.
        EcomBrowser.MdiParent = Me
        EcomBrowser.ShowInSelvaTix()
        Cursor = Cursors.Default
    End Sub

    Private Sub ECommerceTransactionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ECommerceTransactionsToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        ' A new form instance is built on every click, and nothing in this handler looks for one
        ' that is already open; any reuse is up to ShowInSelvaTix.
        Dim eCTrans As New frmeComTransactions
        eCTrans.WindowState = FormWindowState.Maximized
        eCTrans.MdiParent = Me
        eCTrans.ShowInSelvaTix()
        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' This handler is bound to BrowseeCommerceToolStripMenuItem, whatever its name says. The
    ''' address joins WebRoot, the mstr_WebsiteRootFolder field and the fixed listing-page path with
    ''' no separator added, so the first two parts must already carry whatever slashes the address
    ''' needs.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles BrowseeCommerceToolStripMenuItem.Click
        Dim clsConfig As New IG_Configuration
        ' WebRoot is read only after GetConfigData has loaded the configuration into this new
        ' IG_Configuration object.
        clsConfig.GetConfigData()
        ' Process.Start receives the address itself, so the page opens in the system's handler for
        ' web addresses, outside this application, rather than in a frmWebBrowser child.
        Process.Start(clsConfig.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCEcommerce/eComListPage.aspx")
        clsConfig = Nothing
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        ' The send-email form is shown modally, so this handler does not return until that form
        ' closes.
        Dim se As New frmSendEmail()
        se.ShowDialog()
    End Sub

    ''' <summary>
    ''' Unlike the screen handlers, the report explorer gets Normal window state and no MdiParent,
    ''' so nothing here makes it a maximized child of this window.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click_2(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        Cursor = Cursors.WaitCursor
        Dim ReportExplorer As New frmReportExplorer()
        ReportExplorer.WindowState = FormWindowState.Normal
        ReportExplorer.ShowInSelvaTix()
        Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem14.Click
        Cursor = Cursors.WaitCursor
        Try

            ' Explorer is started with the application's startup folder as its only argument,
            ' which opens a window on the folder the running program was launched from.
            Dim psi As New ProcessStartInfo("explorer")
            Dim dirData As String = Application.StartupPath
            psi.Arguments = dirData
            Process.Start(psi)

        Catch ex As Exception
            ' On failure, an IG_Error record is filled with the current time, the signed-in user
            ' name and the database catalog from the application instance, the exception's message
            ' and stack trace, and this form's Name. RecordError then stores it before the user
            ' sees the message.
            Dim ierr As New IG_Error
            ierr.ErrorDate = DateTime.Now.ToString
            ierr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ierr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ierr.StackTrace = ex.StackTrace
            ierr.ErrorMessage = ex.Message
            ' The inner exception is copied only when present, because calling ToString on a
            ' Nothing inner exception would throw a second exception inside the catch block.
            If Not ex.InnerException Is Nothing Then ierr.InnerException = ex.InnerException.ToString
            ierr.FormName = Name
            ierr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        ' The cursor is reset after the Try block, so it returns to default on both the success
        ' path and the error path.
        Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        ' This address uses the application instance's WebRoot, where the e-commerce browse
        ' handler loads WebRoot from IG_Configuration. Both insert mstr_WebsiteRootFolder before
        ' the page path.
        Process.Start(WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCWebStats/WebStats.aspx")
    End Sub

    Private Sub ExternalWebServiceUsersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExternalWebServiceUsersToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Dim WebServiceAccess As New frmWebServiceAccess()
        ' The wait cursor stays set on this form for as long as the modal dialog is open, because
        ' ShowDialog blocks until the dialog closes.
        WebServiceAccess.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    Private Sub ECommerceImportTrackingNumbersToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ECommerceImportTrackingNumbersToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Dim eCTransTracking As New frmeComTrackingNumberImport
        eCTransTracking.WindowState = FormWindowState.Maximized
        eCTransTracking.MdiParent = Me
        eCTransTracking.ShowInSelvaTix()
        Cursor = Cursors.Default
    End Sub


    Private Sub MemberCountsAsOfSpecifiedDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemberCountsAsOfSpecifiedDateToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        ' Report handlers pass only a .rpt file name to GetReport, and the wait cursor covers the
        ' whole call, including loading and showing the report.
        GetReport("Member_CountAsOfDate.rpt")
        Cursor = Cursors.Default
    End Sub

    Private Sub SingleEventSurveyResponsesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SingleEventSurveyResponsesToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        GetReport("Events_SurveyResponses.rpt")
        Cursor = Cursors.Default
    End Sub

    Private Sub SalesFunnelByIndividualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesFunnelByIndividualToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        GetReport("Sales_FunnelbyIndividual.rpt")
        Cursor = Cursors.Default
    End Sub

    Private Sub NewSinceStartDateBySalespersonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewSinceStartDateBySalespersonToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        GetReport("Sales_OpportunitiesNewSinceStartingDatebySalesperson.rpt")
        Cursor = Cursors.Default
    End Sub

    Private Sub SalesProspectsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesProspectsToolStripMenuItem1.Click
        Cursor = Cursors.WaitCursor
        GetReport("Sales_Prospects.rpt")
        Cursor = Cursors.Default
    End Sub

    Private Sub BelbeNixNewsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BelbeNixNewsToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim clsCorpUtil As New IG_WelraNoUtilities
            ' The news dialog is built only when HasBelbenixNewsItemsToDisplay(True) returns True;
            ' the other branch shows an information message and opens nothing.
            If clsCorpUtil.HasBelbenixNewsItemsToDisplay(True) Then
                Dim diag As New frmBelbenixDialog
                ' The flag is set before ShowInSelvaTix, so it is already in place when the
                ' dialog opens from this menu.
                diag.OverrideDoNoShowSettingFlag = True
                diag.ShowInSelvaTix()
            Else
                MessageBox.Show("There is no current Belbenix News to display.", "message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception

            ' A failure of the news check or of opening the dialog is recorded through IG_Error in
            ' the same way as the other handlers in this form.
            Dim ierr As New IG_Error
            ierr.ErrorDate = DateTime.Now.ToString
            ierr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ierr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ierr.StackTrace = ex.StackTrace
            ierr.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then ierr.InnerException = ex.InnerException.ToString
            ierr.FormName = Name
            ierr.RecordError()

            ' The catch shows the same text as the no-items branch, so the user cannot tell a
            ' failed check from having no news; only the IG_Error record tells them apart.
            MessageBox.Show("There is no current Belbenix News to display.", "message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

        Cursor = Cursors.Default
    End Sub

    Private Sub ReceivesCommunicationToMembersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceivesCommunicationToMembersToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        GetReport("MailingExport_ProfilesWhoReceiveCommunicationToMembers.rpt")
        Cursor = Cursors.Default
    End Sub

    Private Sub AccrualRevenueRecognitionSummaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AccrualRevenueRecognitionSummaryToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        ' The revenue recognition screen opens as a maximized child like the other screens, with a
        ' wait cursor around the construction and the ShowInSelvaTix call.
        Dim RevenueRecognitionApp As New frmRevenueRecognition
        RevenueRecognitionApp.WindowState = FormWindowState.Maximized
        RevenueRecognitionApp.MdiParent = Me
        RevenueRecognitionApp.ShowInSelvaTix()
        Cursor = Cursors.Default
    End Sub

    Private Sub BannerTypesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BannerTypesToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Dim bannertypes As New frmBannerTypes
        bannertypes.WindowState = FormWindowState.Maximized
        bannertypes.MdiParent = Me
        bannertypes.ShowInSelvaTix()
        Cursor = Cursors.Default
    End Sub

    Private Sub UserDepartmentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserDepartmentsToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Dim deptartments As New frmDepartmentCodes
        deptartments.WindowState = FormWindowState.Maximized
        deptartments.MdiParent = Me
        deptartments.ShowInSelvaTix()
        Cursor = Cursors.Default
    End Sub

    Private Sub lnkKnowledgeBase_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkKnowledgeBase.LinkClicked
        Cursor = Cursors.WaitCursor
        Try

            ' The URL is set before ShowInSelvaTix so the embedded browser has it when the form
            ' is shown.
            Dim wb As New frmWebBrowser
            ' In the embedded-browser handlers, MdiParent is assigned before WindowState, the
            ' reverse of the screen handlers. Either way, both are set before ShowInSelvaTix runs.
            wb.MdiParent = Me
            wb.WindowState = FormWindowState.Maximized
            wb.URL = "http://support.productdesk.example"
            wb.ShowInSelvaTix()

        Catch ex As Exception
            Dim ierr As New IG_Error
            ierr.ErrorDate = DateTime.Now.ToString
            ierr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ierr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ierr.StackTrace = ex.StackTrace
            ierr.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then ierr.InnerException = ex.InnerException.ToString
            ierr.FormName = Name
            ierr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Cursor = Cursors.Default
    End Sub

    Private Sub lnkTrainingVideos_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTrainingVideos.LinkClicked
        Cursor = Cursors.WaitCursor
        Try
            ' The training site goes through Process.Start to the system's handler, not into a
            ' frmWebBrowser child. A failure to start it is logged and reported like the other
            ' link errors.
            Process.Start("http://www.traininghub.example")

        Catch ex As Exception
            Dim ierr As New IG_Error
            ierr.ErrorDate = DateTime.Now.ToString
            ierr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ierr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ierr.StackTrace = ex.StackTrace
            ierr.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then ierr.InnerException = ex.InnerException.ToString
            ierr.FormName = Name
            ierr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Cursor = Cursors.Default
    End Sub

    Private Sub lnkRefreshMyNavigation_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRefreshMyNavigation.LinkClicked
        Cursor = Cursors.WaitCursor
        Try
            ' GetCommonTaskItems is run again on demand from this link. Any exception it raises is
            ' logged and shown, and the cursor is restored in every case.
            GetCommonTaskItems()
        Catch ex As Exception
            Dim ierr As New IG_Error
            ierr.ErrorDate = DateTime.Now.ToString
            ierr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ierr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ierr.StackTrace = ex.StackTrace
            ierr.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then ierr.InnerException = ex.InnerException.ToString
            ierr.FormName = Name
            ierr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub lnkSupportCaseHistory_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSupportCaseHistory.LinkClicked
        Cursor = Cursors.WaitCursor
        Try
            Dim corpUtil As New IG_WelraNoUtilities
            Dim enc As New IG_Encryption
            Dim pid As String
            ' The profile ID from GetClientWelraNoProfileID is converted to a string, passed
            ' through IG_Encryption.Encrypt, and the result is appended as is to the PID query
            ' parameter. The support-request handler below builds its PID the same way and differs
            ' only in the page.
            pid = enc.Encrypt(corpUtil.GetClientWelraNoProfileID.ToString)

            Dim url As String = "http://corp.productdesk.example/CALLANIX/External/WCPages/WCTasks/ProfileActivityBoard.aspx?PID=" & pid


            ' The activity board loads inside the application as a maximized frmWebBrowser child,
            ' so it stays within this window rather than opening in an outside browser.
            Dim wb As New frmWebBrowser
            wb.MdiParent = Me
            wb.WindowState = FormWindowState.Maximized
            wb.URL = url
            wb.ShowInSelvaTix()
        Catch ex As Exception
            Dim ierr As New IG_Error
            ierr.ErrorDate = DateTime.Now.ToString
            ierr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ierr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ierr.StackTrace = ex.StackTrace
            ierr.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then ierr.InnerException = ex.InnerException.ToString
            ierr.FormName = Name
            ierr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub lnkSupportRequest_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSupportRequest.LinkClicked
        Cursor = Cursors.WaitCursor
        Try

            Dim corpUtil As New IG_WelraNoUtilities
            Dim enc As New IG_Encryption
            Dim pid As String
            ' The PID is derived in the same way as for the case-history link, so for a given
            ' client profile both pages receive the same encrypted value.
            pid = enc.Encrypt(corpUtil.GetClientWelraNoProfileID.ToString)

            Dim url As String = "http://corp.productdesk.example/CALLANIX/External/WCPages/WCTasks/TaskInsert.aspx?PID=" & pid

            Dim wb As New frmWebBrowser
            wb.MdiParent = Me
            wb.WindowState = FormWindowState.Maximized
            wb.URL = url
            wb.ShowInSelvaTix()
        Catch ex As Exception
            Dim ierr As New IG_Error
            ierr.ErrorDate = DateTime.Now.ToString
            ierr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ierr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ierr.StackTrace = ex.StackTrace
            ierr.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then ierr.InnerException = ex.InnerException.ToString
            ierr.FormName = Name
            ierr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub SeeLatestEnhancementsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeeLatestEnhancementsToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Try

            ' The same address is written out separately in the release-notes link handler, so
            ' changing one literal leaves the other unchanged.
            Dim url As String = "http://www.vendorsite.example/vs/customersupport/notifications/index.asp"

            Dim wb As New frmWebBrowser
            wb.MdiParent = Me
            wb.WindowState = FormWindowState.Maximized
            wb.URL = url
            wb.ShowInSelvaTix()
        Catch ex As Exception
            Dim ierr As New IG_Error
            ierr.ErrorDate = DateTime.Now.ToString
            ierr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ierr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ierr.StackTrace = ex.StackTrace
            ierr.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then ierr.InnerException = ex.InnerException.ToString
            ierr.FormName = Name
            ierr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub lnkLatestReleaseNotes_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLatestReleaseNotes.LinkClicked
        Cursor = Cursors.WaitCursor
        Try
            Dim url As String = "http://www.vendorsite.example/vs/customersupport/notifications/index.asp"

            Dim wb As New frmWebBrowser
            wb.MdiParent = Me
            wb.WindowState = FormWindowState.Maximized
            wb.URL = url
            wb.ShowInSelvaTix()
        Catch ex As Exception
            Dim ierr As New IG_Error
            ierr.ErrorDate = DateTime.Now.ToString
            ierr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ierr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ierr.StackTrace = ex.StackTrace
            ierr.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then ierr.InnerException = ex.InnerException.ToString
            ierr.FormName = Name
            ierr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub SyvaTixHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SyvaTixHelpToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Try

            ' The help address is held in a local string and then loaded into a frmWebBrowser
            ' child. The knowledge-base link assigns its address straight to the URL property
            ' instead.
            Dim url As String = "http://support.productdesk.example/"

            Dim wb As New frmWebBrowser
            wb.MdiParent = Me
            wb.WindowState = FormWindowState.Maximized
            wb.URL = url
            wb.ShowInSelvaTix()
        Catch ex As Exception
            Dim ierr As New IG_Error
            ierr.ErrorDate = DateTime.Now.ToString
            ierr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ierr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ierr.StackTrace = ex.StackTrace
            ierr.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then ierr.InnerException = ex.InnerException.ToString
            ierr.FormName = Name
            ierr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub BudgetTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BudgetTypesToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Dim bgtCode As New frmBudgetTypeCodes
        bgtCode.WindowState = FormWindowState.Maximized
        bgtCode.MdiParent = Me
        bgtCode.ShowInSelvaTix()
        Cursor = Cursors.Default
    End Sub

    Private Sub BudgetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BudgetToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Dim bgt As New frmBudget
        bgt.WindowState = FormWindowState.Maximized
        bgt.MdiParent = Me
        bgt.ShowInSelvaTix()
        Cursor = Cursors.Default
    End Sub

    Private Sub ListingTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListingTypesToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Dim lsts As New frmListingTypeCodes
        lsts.WindowState = FormWindowState.Maximized
        lsts.MdiParent = Me
        lsts.ShowInSelvaTix()
        Cursor = Cursors.Default
    End Sub

    Private Sub AccountsReceivableSummaryByProfileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountsReceivableSummaryByProfileToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        ' The accounts receivable report follows the same GetReport pattern as the other report
        ' items, keyed only by its .rpt file name.
        GetReport("Revenue_AccountsReceivableSummarybyProfile.rpt")
        Cursor = Cursors.Default
    End Sub

    Private Sub BelbeNixCommunityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BelbeNixCommunityToolStripMenuItem.Click
        Try
            ' IExplore.exe is started by name, with the community address as its argument. This
            ' item therefore depends on that program being found on the system, unlike the
            ' handlers that pass only an address to Process.Start.
            Process.Start("IExplore.exe", "http://www.usercommunity.example")
        Catch exp As Exception
            ' The exception is thrown again rather than recorded through IG_Error, so it leaves
            ' this click handler, and no message box from this form is shown.
            Throw exp
        End Try
    End Sub

    Private Sub URLTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles URLTypeToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Dim bannertypes As New frmURLTypeCodes
        bannertypes.WindowState = FormWindowState.Maximized
        bannertypes.MdiParent = Me
        bannertypes.ShowInSelvaTix()
        Cursor = Cursors.Default
    End Sub

    Private Sub ProjectStatusToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectStatusToolStripMenuItem1.Click

        Cursor = Cursors.WaitCursor
        ' The project status codes screen opens as a maximized MDI child in the same order as the
        ' other code-table screens.
        Dim statustypes As New frmProjectStatusCodes
        statustypes.WindowState = FormWindowState.Maximized
        statustypes.MdiParent = Me
        statustypes.ShowInSelvaTix()
        Cursor = Cursors.Default

    End Sub

    Private Sub WidgetTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WidgetTypeToolStripMenuItem.Click

        Cursor = Cursors.WaitCursor
        Dim widgettypes As New frmWidgetTypeCodes
        widgettypes.WindowState = FormWindowState.Maximized
        widgettypes.MdiParent = Me
        widgettypes.ShowInSelvaTix()
        Cursor = Cursors.Default

    End Sub

    Private Sub WebTemplateManagerBETAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebTemplateManagerBETAToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        ' This item opens frmTemplateManager2 as a maximized child, using the same sequence as the
        ' other screens.
        Dim TemplateManager As New frmTemplateManager2
        TemplateManager.WindowState = FormWindowState.Maximized
        TemplateManager.MdiParent = Me
        TemplateManager.ShowInSelvaTix()
        Cursor = Cursors.Default

    End Sub
    Private Sub ToolStripMenuItem5_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click

        Cursor = Cursors.WaitCursor
        ' The community and blog addresses are WebRoot plus a fixed path, without
        ' mstr_WebsiteRootFolder in between, unlike the e-commerce and web stats addresses.
        Dim url As String = WC_ApplicationManager.ApplicationInstance.WebRoot & "/community/default.aspx"
        Process.Start(url)
        Cursor = Cursors.Default

    End Sub
    Private Sub ViewBlogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewBlogToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Dim url As String = WC_ApplicationManager.ApplicationInstance.WebRoot & "/blog/default.aspx"
        Process.Start(url)
        Cursor = Cursors.Default
    End Sub

    Private Sub PopulateUsersToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles PopulateUsersToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        ' Although bound to PopulateUsersToolStripMenuItem, this handler only opens the
        ' frmManageCommunity screen; it does no population work itself.
        Dim cm As New frmManageCommunity
        cm.WindowState = FormWindowState.Maximized
        cm.MdiParent = Me
        cm.ShowInSelvaTix()
        Cursor = Cursors.Default
    End Sub

    Private Sub VirtualURLManagementToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VirtualURLManagementToolStripMenuItem1.Click
        Cursor = Cursors.WaitCursor

        Dim diag As New frmVirtualURLs
        diag.WindowState = FormWindowState.Maximized
        diag.MdiParent = Me
        diag.ShowInSelvaTix()

        Cursor = Cursors.Default
    End Sub
    Private Sub DomainManagementToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DomainManagementToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Dim ed As New frmEntityDomains
        ed.WindowState = FormWindowState.Maximized
        ed.MdiParent = Me
        ed.ShowInSelvaTix()
        Cursor = Cursors.Default
    End Sub
    Private Sub AdCampaignsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdCampaignsToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Dim adcamp As New frmAdCampaign
        adcamp.WindowState = FormWindowState.Maximized
        adcamp.MdiParent = Me
        adcamp.ShowInSelvaTix()
        Cursor = Cursors.Default
    End Sub

    Private Sub AdCampaignTypesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdCampaignTypesToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Dim adCampType As New frmAdCampaignType
        adCampType.WindowState = FormWindowState.Maximized
        adCampType.MdiParent = Me
        adCampType.ShowInSelvaTix()
        Cursor = Cursors.Default

    End Sub

    Private Sub AdCampaignAgreementTypesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdCampaignAgreementTypesToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Dim AdCampAggType As New frmAdAgreementType
        AdCampAggType.WindowState = FormWindowState.Maximized
        AdCampAggType.MdiParent = Me
        AdCampAggType.ShowInSelvaTix()
        Cursor = Cursors.Default
    End Sub

    Private Sub ManualRefundProcessingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManualRefundProcessingToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        ' The manual refund screen opens as a maximized child with the same wait-cursor and
        ' ShowInSelvaTix sequence as the other screens.
        Dim rfunds As New frmCreditCardManualRefunds
        rfunds.WindowState = FormWindowState.Maximized
        rfunds.MdiParent = Me
        rfunds.ShowInSelvaTix()
        Cursor = Cursors.Default
    End Sub

#End Region


    Private Sub txtQuickTaskId_MouseEnter(sender As Object, e As EventArgs) Handles txtQuickTaskId.MouseEnter
        ' The box is cleared every time the pointer enters it, so text typed earlier is lost if
        ' the pointer leaves and returns before ViewQuickTask runs.
        txtQuickTaskId.Text = ""
    End Sub

    Private Sub lnkQuickTaskView_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkQuickTaskView.LinkClicked
        ' The link and the Enter key both call ViewQuickTask, so reading the task id and opening
        ' the task happen in one place.
        ViewQuickTask()
    End Sub

    Private Sub txtQuickTaskId_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQuickTaskId.KeyDown
        ' Only Enter starts the lookup; every other key reaches the text box as normal input.
        If e.KeyCode = Keys.Enter Then
            ViewQuickTask()
        End If
    End Sub

End Class
