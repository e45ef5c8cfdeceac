' Menu-click handlers of the main MDI window, each of which opens a child form, a modal dialog, a
' report or an outside process. Most follow one pattern: set the wait cursor, create a form, make
' it maximized with this window as its MdiParent, call ShowInSelvaTix, then restore the default
' cursor. Report items instead pass a fixed .rpt file name to GetReport, so a new report needs
' only a new handler with a new file name. A few handlers do more: the demo setup runs cmd.exe
' commands in a fixed order, the encrypted-ID update asks first, the outside tool is downloaded on
' first use, and the live-support admin screen is gated on the current catalog name.
Imports BelreNo
Imports System.IO
Imports System.Net
Imports TeltaTia
Imports WelviNo
Imports SyvaLio

Partial Public Class frmMain
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Asks the application's internal service for a test address and hands it to the shell to
    ''' open.
    ''' </summary>
    Private Sub TestYourConnectionSpeedToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TestYourConnectionSpeedToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim bandWidthTestUrl = WC_WindowsFormApplication.ApplicationInstance.WCInternalService.GetBandWidthTestURL
            ' Process.Start given a URL string opens it with the system's default handler for that
            ' scheme and returns at once without waiting for the page.
            Process.Start(bandWidthTestUrl)
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Builds a demo copy of the application folder under the user's temp directory by running four
    ''' cmd.exe commands one after another, then puts a .lnk file on the desktop.
    ''' </summary>
    Private Sub CreateDemoDBToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CreateDemoDBToolStripMenuItem.Click
        Try
            Dim prc_CreateFolder As New Process
            Dim prc_CopyFiles As New Process
            Dim prc_DeleteLicKey As New Process
            Dim prc_CopyNewLicKeyToFile As New Process

            Dim str_AppPath As String = Application.StartupPath.ToString

            ' The %temp% token is not expanded here; it is passed as literal text and expanded by
            ' cmd.exe when each command runs, so it resolves to the temp folder of the user
            ' running the process.
            Dim str_DemoTempPath As String = "%temp%\WCDemo"

            'create folder
            Dim str_CreateFolder As String = "/C MD " & str_DemoTempPath
            ' Xcopy copies *.* from the spawned cmd's current directory, which it inherits from
            ' this application; /i treats the destination as a folder, /s and /e take subfolders
            ' including empty ones, /c keeps going past errors and /y overwrites without a prompt.
            Dim str_CopyFilesCmmand As String = "/C  Xcopy *.* " & str_DemoTempPath & " /i /s /e /c /y "

            'del old lic key
            Dim str_DeleteOldLicKey As String = "/C DEL " & str_DemoTempPath & "\LicKey.txt"

            'add new lic key to file
            Dim str_AddNewLicKey As String = "/C echo YOUR_DEMO_LICENSE_KEY >> " & str_DemoTempPath & "\LicKey.txt"

            'executes create temp folder
            prc_CreateFolder = System.Diagnostics.Process.Start("CMD.exe", str_CreateFolder)
            ' Each WaitForExit blocks until its command ends, so the steps run strictly in order;
            ' MD reports an error when the folder already exists, but no exit code is checked, so
            ' a second run goes on to the copy.
            prc_CreateFolder.WaitForExit()

            'executes copy files to temp folder
            prc_CopyFiles = System.Diagnostics.Process.Start("CMD.exe", str_CopyFilesCmmand)
            ' The copy has to finish before the delete, or a LicKey.txt copied from the source
            ' folder could arrive after the delete and receive the appended key.
            prc_CopyFiles.WaitForExit()

            'executes delete old lic key
            prc_DeleteLicKey = System.Diagnostics.Process.Start("CMD.exe", str_DeleteOldLicKey)
            ' The delete comes before the append because the next command uses >>; with the old
            ' file gone the result holds only the new key line, while a leftover file would keep
            ' its earlier contents above it.
            prc_DeleteLicKey.WaitForExit()

            'executes add new lic key to file
            prc_CopyNewLicKeyToFile = System.Diagnostics.Process.Start("CMD.exe", str_AddNewLicKey)
            ' Once this returns, the demo folder holds the copied files plus a LicKey.txt written
            ' by echo, ending in a line break.
            prc_CopyNewLicKeyToFile.WaitForExit()

            'create shortcut
            Dim str_desktop As String
            ' Resolves the current user's desktop folder, so the file lands on the desktop of
            ' whoever clicked the item.
            str_desktop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            ' The file name is fixed, so every run targets the same desktop entry.
            Dim S4 As New FileInfo(str_desktop & "\" & "Belbenix Connect Demo.lnk")
            ' FileInfo.Create makes the file, or truncates an existing one at that path to zero
            ' length.
            S4.Create()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub GetScreenShotToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GetScreenShotToolStripMenuItem.Click
        GetScreenShot(True)
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the about box closes, so the default cursor comes back only after
    ''' the user dismisses it.
    ''' </summary>
    Private Sub AboutBelbeNixToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutBelbeNixToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim dlg = New frmAbout()

        dlg.ShowDialog()

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens the survey browser as a maximized child inside this window.
    ''' </summary>
    Private Sub SurveyBrowserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SurveyBrowserToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frm_SurveyBrowser_WinForm = New frmSurveyBrowser
        ' WindowState is set before the form is shown so it opens maximized inside the parent
        ' instead of resizing afterwards.
        frm_SurveyBrowser_WinForm.WindowState = FormWindowState.Maximized
        ' Setting MdiParent before showing keeps the form inside this window's client area rather
        ' than as a separate top-level window.
        frm_SurveyBrowser_WinForm.MdiParent = Me
        frm_SurveyBrowser_WinForm.ShowInSelvaTix()

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Same child-form pattern, opening the survey insert screen.
    ''' </summary>
    Private Sub NewSurveyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewSurveyToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frm_SurveyInsert_WinForm = New frmSurveyInsert
        frm_SurveyInsert_WinForm.WindowState = FormWindowState.Maximized
        frm_SurveyInsert_WinForm.MdiParent = Me

        frm_SurveyInsert_WinForm.ShowInSelvaTix()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the payment insert form; the variable name says browser, but the object created is
    ''' frmPaymentInsert.
    ''' </summary>
    Private Sub CreateANewPaymentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateANewPaymentToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frm_PaymentBrowser_WinForm = New frmPaymentInsert()
        frm_PaymentBrowser_WinForm.WindowState = FormWindowState.Maximized
        frm_PaymentBrowser_WinForm.MdiParent = Me

        frm_PaymentBrowser_WinForm.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Report handlers differ only in the .rpt file name given to GetReport; the wait cursor wraps
    ''' the call because GetReport runs on the UI thread inside the click event.
    ''' </summary>
    Private Sub ByAffiliationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ByAffiliationToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("MailingExport_Affiliation.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the billings-by-month breakdown report file to GetReport.
    ''' </summary>
    Private Sub AnnualBillingsByAnchorMonthToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnnualBillingsByAnchorMonthToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Revenue_BillingsByMonthBreakdown.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the projected billings report file.
    ''' </summary>
    Private Sub ProjectedBillingsForAllMonthsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProjectedBillingsForAllMonthsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Revenue_ProjectedBillings.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the projected billings by revenue item report file.
    ''' </summary>
    Private Sub BillingsForAllMonthsByRevenueItemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BillingsForAllMonthsByRevenueItemToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Revenue_ProjectedBillingsByRevenueItem.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the new billing records report file.
    ''' </summary>
    Private Sub NewBillingRToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewBillingRToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Revenue_NewBillingRecords.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Another maximized child form, opened the same way as the survey screens.
    ''' </summary>
    Private Sub ExactTargetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExactTargetToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmExactTarget_WinForm = New frmExactTarget
        frmExactTarget_WinForm.WindowState = FormWindowState.Maximized
        frmExactTarget_WinForm.MdiParent = Me
        frmExactTarget_WinForm.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens an empty web content insert form, unlike the HTML handler below, which fills its text
    ''' box first.
    ''' </summary>
    Private Sub NewWebContentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewWebContentToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmWebContentInsert_WinForm = New frmWebContentInsert
        frmWebContentInsert_WinForm.WindowState = FormWindowState.Maximized
        frmWebContentInsert_WinForm.MdiParent = Me
        frmWebContentInsert_WinForm.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the web content browser as a maximized child.
    ''' </summary>
    Private Sub EditWebContentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditWebContentToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmWebContentBrowser_WinForm = New frmWebContentBrowser
        frmWebContentBrowser_WinForm.WindowState = FormWindowState.Maximized
        frmWebContentBrowser_WinForm.MdiParent = Me
        frmWebContentBrowser_WinForm.ShowInSelvaTix()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Passes the profile listing report file.
    ''' </summary>
    Private Sub ProfileListingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfileListingToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Profiles_ProfileListing.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Has no Handles clause here; the WebInputToolStripMenuItem handler below opens the same
    ''' frmWebInputBrowser form in the same way.
    ''' </summary>
    Private Sub ViewWebInputToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Me.Cursor = Cursors.WaitCursor

        Dim frm As New frmWebInputBrowser
        frm.WindowState = FormWindowState.Maximized
        frm.MdiParent = Me

        frm.ShowInSelvaTix()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The menu text speaks of a date range, but this handler passes only the file name; any range
    ''' must come from GetReport or the report.
    ''' </summary>
    Private Sub DirectIndirectReferralsByDateRangeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DirectIndirectReferralsByDateRangeToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referral_ReferralsByCategory.rpt")

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Passes the web input results report file.
    ''' </summary>
    Private Sub WebInputResultsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WebInputResultsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Web_WebInputResults.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the web content types form as a maximized child.
    ''' </summary>
    Private Sub WebContentTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WebContentTypesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmWebContentTypes_WinForm = New frmWebContentTypes
        frmWebContentTypes_WinForm.WindowState = FormWindowState.Maximized
        frmWebContentTypes_WinForm.MdiParent = Me
        frmWebContentTypes_WinForm.ShowInSelvaTix()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Passes the report of members without event sign-ups.
    ''' </summary>
    Private Sub MembersNotSigningUpForEventsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MembersNotSigningUpForEventsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Member_NoEventSignUps.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the membership directory report file.
    ''' </summary>
    Private Sub MembershipDirectoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MembershipDirectoryToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Member_MembershipDirectory.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the mailing-label report for event attendees.
    ''' </summary>
    Private Sub MailingLabelsForEventAttendeesByDateRagneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MailingLabelsForEventAttendeesByDateRagneToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("MailingLabels_Avery5160EventAttendeesbyDate.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The method name says ToolStripMenuItem4, but the Handles clause wires it to
    ''' BrowseWebContentComponentsToolStripMenuItem; ToolStripMenuItem4 itself is handled by
    ''' ToolStripMenuItem4_Click_1 further down.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles BrowseWebContentComponentsToolStripMenuItem.Click
        Dim config = New IG_Configuration
        config.GetConfigData()
        ' The address is plain concatenation with no separator added, so the parts must carry
        ' their own slashes: root R/ and folder F give
        ' R/F/WCPages/WCWebContent/WebContentListPage.aspx, opened with the default handler.
        System.Diagnostics.Process.Start(config.WebRoot + mstr_WebsiteRootFolder + "/WCPages/WCWebContent/WebContentListPage.aspx")
        config = Nothing
    End Sub

    ''' <summary>
    ''' Opens frmTemplateManager for the web files menu item, using the same maximized child
    ''' pattern.
    ''' </summary>
    Private Sub WebFilesManagerToolStrip_Click_1(sender As Object, e As EventArgs) Handles WebFilesManagerToolStrip.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmTemplateManager_WinForm = New frmTemplateManager
        frmTemplateManager_WinForm.WindowState = FormWindowState.Maximized
        frmTemplateManager_WinForm.MdiParent = Me
        frmTemplateManager_WinForm.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the referral report for an invoice batch.
    ''' </summary>
    Private Sub ReferralReportForInvoiceBatchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReferralReportForInvoiceBatchToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referral_ReportforInvoiceBatch.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the web content insert form with its HTML text box already filled.
    ''' </summary>
    Private Sub NewHTMLContentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewHTMLContentToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim HTMLContentInsertWindow = New frmWebContentInsert()
        ' The text box is filled from the value HTMLEditor_EditHTML returns, and this happens
        ' before the form is shown, so the user sees that HTML on opening.
        HTMLContentInsertWindow.txtHTML.Text = WC_WindowsFormApplication.GetWPFCommandObject().HTMLEditor_EditHTML


        HTMLContentInsertWindow.MdiParent = Me
        HTMLContentInsertWindow.WindowState = FormWindowState.Maximized
        HTMLContentInsertWindow.ShowInSelvaTix()

        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Passes the executive dashboard report file.
    ''' </summary>
    Private Sub ExecutiveDashboardSummaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExecutiveDashboardSummaryToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Executive_Dashboard.rpt")

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub DirectorySummaryOfDailySearchesToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Passes the successful searches report file.
    ''' </summary>
    Private Sub SuccessfullSearchesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SuccessfullSearchesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referral_SuccessfulSearches.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The menu says top 50, but the file passed is Referral_TopNKeywords.rpt and this handler
    ''' supplies no count.
    ''' </summary>
    Private Sub Top50KeywordsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Top50KeywordsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referral_TopNKeywords.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Exception reports follow: each passes one Exception_ or NonMembers file name, with nothing
    ''' else differing between handlers.
    ''' </summary>
    Private Sub MembersWithoutAMainContactToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MembersWithoutAMainContactToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Exception_MembersWithoutMainContact.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MembersWithoutAnActiveDuesBillingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MembersWithoutAnActiveDuesBillingToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Exception_MembersWithoutDuesBilling.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MembersWithoutAnActiveListingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MembersWithoutAnActiveListingToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Exception_MembersWithoutActiveListing.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MembersWithoutAnActiveWebListingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MembersWithoutAnActiveWebListingToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Exception_MembersWithoutWebListing.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the report comparing member-since and join dates.
    ''' </summary>
    Private Sub MembersWhoseMemberSinceDateJoinDateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MembersWhoseMemberSinceDateJoinDateToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Exception_MembersWithNonMatchingMemberSinceandJoinDates.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub NonMembersWITHActiveDuesBillingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NonMembersWITHActiveDuesBillingsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Exception_NonMembersWithDuesBilling.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the payment totals report file.
    ''' </summary>
    Private Sub PaymentTotalsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PaymentTotalsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Revenue_PaymentTotals.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rewrites every encrypted profile ID field, but only after the user confirms.
    ''' </summary>
    Private Sub UpdateEncryptedProfileIDsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateEncryptedProfileIDsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim rtnMsg As DialogResult
        rtnMsg = DialogResult.None
        rtnMsg = MessageBox.Show("Are you sure you want to update all Encrypted ProfileID fields?" _
                                 , "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Any answer other than Yes skips the update, and the cursor is still restored below.
        If rtnMsg = DialogResult.Yes Then
            ' The progress bar is shown before the long update starts and closed after the Try
            ' block whether the update worked or failed.
            Dim pBar As New IG_ProgressBar
            pBar.ShowProgressBar()


            Try
                Dim prof = New IG_Profile()
                prof.UpdateEncryptedProfileIDs()

                MessageBox.Show("Encrypted ProfileID Fields Updated.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                ' The error is shown and not rethrown, so execution always reaches
                ' CloseProgressBar on the next line.
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            pBar.CloseProgressBar()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Launches an outside executable kept next to the application, fetching it first when it is
    ''' missing.
    ''' </summary>
    Private Sub BreakOutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BreakOutToolStripMenuItem.Click

        Try

            Dim BreakOutap As String

            ' The path is the startup folder plus a fixed file name, so the tool is looked up in
            ' the install folder, not the current directory.
            BreakOutap = Application.StartupPath + "\BreakOut.exe"

            Dim finfo As New FileInfo(BreakOutap)
            Dim webReq As WebClient

            ' Download happens only when the file is absent; once it exists, later clicks run the
            ' local copy without contacting the server.
            If Not finfo.Exists Then
                webReq = New WebClient
                ' DownloadFile is synchronous, so the UI is blocked until the whole file is
                ' written to BreakOutap.
                webReq.DownloadFile("https://apps.vendor.example/BreakOut.exe", BreakOutap)
            End If

            ' Runs only after a successful download or when the file was already there; a failed
            ' download jumps to the Catch.
            System.Diagnostics.Process.Start(BreakOutap)

        Catch ex As Exception
            ' Failures are logged through IG_Error with time, user, database, stack trace and form
            ' name before the user sees a message.
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            ' InnerException is filled only when one exists; otherwise that field keeps whatever
            ' default IG_Error gives it.
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            ' The message joins a fixed heading, two blank lines and the exception text.
            MessageBox.Show("There was an error launching Break Out!" + vbNewLine + vbNewLine + ex.Message, _
                                "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the web input browser as a maximized child; the method name differs from the
    ''' WebInputToolStripMenuItem it handles.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles WebInputToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frm As New frmWebInputBrowser
        frm.WindowState = FormWindowState.Maximized
        frm.MdiParent = Me

        frm.ShowInSelvaTix()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The URL picker is shown without an MdiParent, so it opens as its own window rather than
    ''' inside this one.
    ''' </summary>
    Private Sub URLPickerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles URLPickerToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim dlg As New frmURLDialogPicker

        ' ShowAllURLS is set before showing so the picker starts with the full list.
        dlg.ShowAllURLS = True

        dlg.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles ToolStripMenuItem4 and opens frmEncode as a maximized child.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frm As New frmEncode
        frm.WindowState = FormWindowState.Maximized
        frm.MdiParent = Me

        frm.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the entity types form as a maximized child.
    ''' </summary>
    Private Sub EntityTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntityTypeToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmEntityTypes_DX = New frmEntityTypes
        frmEntityTypes_DX.WindowState = FormWindowState.Maximized
        frmEntityTypes_DX.MdiParent = Me

        frmEntityTypes_DX.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the affinity types form as a maximized child.
    ''' </summary>
    Private Sub AffinityTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AffinityTypesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmAffinityTypes_DX = New frmAffinityTypes
        frmAffinityTypes_DX.WindowState = FormWindowState.Maximized
        frmAffinityTypes_DX.MdiParent = Me

        frmAffinityTypes_DX.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the account code exceptions report file.
    ''' </summary>
    Private Sub AccountCodeExceptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AccountCodeExceptionsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Exception_AccountCodes.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the affinity member types form as a maximized child.
    ''' </summary>
    Private Sub AffinityMemberTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AffinityMemberTypeToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmAffinityMemberTypes_DX = New frmAffinityMemberTypes
        frmAffinityMemberTypes_DX.WindowState = FormWindowState.Maximized
        frmAffinityMemberTypes_DX.MdiParent = Me

        frmAffinityMemberTypes_DX.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the quick image form modally; the variable name says user role, but the object is
    ''' frmWebContentQuickImage.
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmUserRole As New frmWebContentQuickImage
        frmUserRole.ShowDialog()
        ' Close runs only after ShowDialog returns, once the dialog has been dismissed.
        frmUserRole.Close()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the coupon types form as a maximized child.
    ''' </summary>
    Private Sub CouponTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CouponTypesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmCouponTypes_WinForm = New frmCouponTypes
        frmCouponTypes_WinForm.WindowState = FormWindowState.Maximized
        frmCouponTypes_WinForm.MdiParent = Me
        frmCouponTypes_WinForm.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the cost center form as a maximized child.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmCostCenters As New frmCostCenter
        frmCostCenters.WindowState = FormWindowState.Maximized
        frmCostCenters.MdiParent = Me

        frmCostCenters.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens the transactions form as a maximized child.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frm_Transactions As New frmTransactions
        frm_Transactions.WindowState = FormWindowState.Maximized
        frm_Transactions.MdiParent = Me

        frm_Transactions.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the collections report file.
    ''' </summary>
    Private Sub CollectionsReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CollectionsReportToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Revenue_CollectionsReport.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the quick document form modally, then closes it once ShowDialog returns.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmUserRole As New frmWebContentQuickDocument
        frmUserRole.ShowDialog()
        frmUserRole.Close()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows database statistics modally; the default cursor returns only after the dialog closes.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmDBStats As New frmDatabaseStatistics
        frmDBStats.ShowDialog()
        frmDBStats.Close()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the anonymous web interest types form as a maximized child.
    ''' </summary>
    Private Sub AnnonymousWebInterestTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnnonymousWebInterestTypesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmAnnonymousWebInterests_WinForm = New frmAnnonymousWebInterestType
        frmAnnonymousWebInterests_WinForm.WindowState = FormWindowState.Maximized
        frmAnnonymousWebInterests_WinForm.MdiParent = Me
        frmAnnonymousWebInterests_WinForm.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the event history by type report file.
    ''' </summary>
    Private Sub EventHistoryByTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EventHistoryByTypeToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Events_EventTypeHistory.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the report of categories shown over a date range.
    ''' </summary>
    Private Sub CategoriesDisplayedByDateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CategoriesDisplayedByDateToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Referrals_SelectedCategoriesDateRange.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the sales opportunities created report file.
    ''' </summary>
    Private Sub SalesOpportunitiesCreatedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalesOpportunitiesCreatedToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor

        GetReport("SalesOpportunitiesCreated_DateRange.rpt")

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Passes the projected sales opportunities report file.
    ''' </summary>
    Private Sub SalesOpportunitiesProjectedRevenueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalesOpportunitiesProjectedRevenueToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("SalesOpportunitiesProjected.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the profile status summary report file.
    ''' </summary>
    Private Sub StatusSummaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StatusSummaryToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Profile_StatusSummary.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the live-support admin screen only when the current database catalog is one of two
    ''' fixed names; any other catalog gets a refusal message.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click_1(sender As Object, e As EventArgs) Handles LiveSupportAdminToolStripMenuItem.Click
        ' Trimming and upper-casing make the check ignore spaces and case: a catalog of " welrano
        ' " becomes WELRANO and passes.
        Dim dblevel = WC_ApplicationManager.ApplicationInstance.InitialCatalog.Trim.ToUpper()

        ' The If branch is empty; only the Else branch, reached when the name equals one of the
        ' two values, does work.
        If dblevel <> "WELRANO" AndAlso dblevel <> "CWTDB" Then

        Else
            Me.Cursor = Cursors.WaitCursor

            Dim objfrmLiveSupportAdmin As New frmLiveSupportAdmin

            objfrmLiveSupportAdmin.ShowInSelvaTix()

            Me.Cursor = Cursors.Default
            ' Exit Sub skips the refusal message below, which is reached only from the empty
            ' branch.
            Exit Sub
        End If

        MessageBox.Show("You cannot run this feature.")

    End Sub

    ''' <summary>
    ''' Opens the live-support form on its own, with no MdiParent and no catalog check.
    ''' </summary>
    Private Sub ToolStripMenuItem12_Click_1(sender As Object, e As EventArgs) Handles LiveSupportToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frm_LiveSupport As New frmLiveSupport

        frm_LiveSupport.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the project Gantt form as a maximized child.
    ''' </summary>
    Private Sub ProjectSummaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProjectSummaryToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmProjectGantt_WinForm As New frmProjectGantt
        frmProjectGantt_WinForm.WindowState = FormWindowState.Maximized
        frmProjectGantt_WinForm.MdiParent = Me

        frmProjectGantt_WinForm.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Passes the debit and credit transactions report for a selected account.
    ''' </summary>
    Private Sub PostedTransactionsForSelectedAccountToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PostedTransactionsForSelectedAccountToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Revenue_DebitCreditTransactionsForSelectedAccount.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the mailing export of members with main profiles.
    ''' </summary>
    Private Sub MembersAndMainProfilesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles MembersAndMainProfilesToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("MailingExport_MembersWithMainProfiles.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Asks for confirmation before opening an outside web page; No returns without doing anything.
    ''' </summary>
    Private Sub TaosEasterEggToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TaosEasterEggToolStripMenuItem.Click

        Dim dlgResult = MessageBox.Show("Welcome to Pat's Easter Egg!  " & _
                                        "Would you like to continue?", "Pat's Easter Egg", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

        If dlgResult = Windows.Forms.DialogResult.Yes Then
            ' Opens a fixed web page with the default browser.
            Process.Start("http://www.personal-site.example")
        End If

    End Sub

    ''' <summary>
    ''' Passes the member segmentation report file.
    ''' </summary>
    Private Sub MemberSegmentationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MemberSegmentationToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Member_SegmentationReport.rpt")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the member lifetime value report file.
    ''' </summary>
    Private Sub MemberLifetimeValueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MemberLifetimeValueToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        GetReport("Member_LifetimeValueReport.rpt")

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens a data sync form as a maximized child, in the same pattern as the e-commerce type
    ''' screens below.
    ''' </summary>
    Private Sub CapWizSyncToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CapWizSyncToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmCapWizData_WinForm = New frmCapWizData
        frmCapWizData_WinForm.WindowState = FormWindowState.Maximized
        frmCapWizData_WinForm.MdiParent = Me
        frmCapWizData_WinForm.ShowInSelvaTix()

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Opens the e-commerce item categories form as a maximized child.
    ''' </summary>
    Private Sub ECommerceItemCategoriesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ECommerceItemCategoriesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmeComCategories_DX = New frmeComCategories
        frmeComCategories_DX.WindowState = FormWindowState.Maximized
        frmeComCategories_DX.MdiParent = Me
        frmeComCategories_DX.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens the e-commerce item types form as a maximized child.
    ''' </summary>
    Private Sub ECommerceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ECommerceToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmeComItemTypes_DX = New frmeComItemType
        frmeComItemTypes_DX.WindowState = FormWindowState.Maximized
        frmeComItemTypes_DX.MdiParent = Me
        frmeComItemTypes_DX.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens the e-commerce shipping types form as a maximized child.
    ''' </summary>
    Private Sub ECommerceShippingTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ECommerceShippingTypesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmeComShippingTypes_DX = New frmeComShippingType
        frmeComShippingTypes_DX.WindowState = FormWindowState.Maximized
        frmeComShippingTypes_DX.MdiParent = Me
        frmeComShippingTypes_DX.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens the e-commerce option types form as a maximized child.
    ''' </summary>
    Private Sub ECommerceOptionTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ECommerceOptionTypesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmeComOptionTypes_DX = New frmeComOptionType
        frmeComOptionTypes_DX.WindowState = FormWindowState.Maximized
        frmeComOptionTypes_DX.MdiParent = Me
        frmeComOptionTypes_DX.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

End Class
