' Builds and runs the start-up form's tab strip and task grids. AddReportsToUsersDashBoard strips
' every tab after the first two. It then re-adds the membership and financial dashboard tabs the
' user's role may see, plus one tab or link for each of the user's DashboardReports rows.
' TabControl1_SelectTabChanged fills those tabs only when they are selected: it refreshes an
' embedded dashboard form or builds a report viewer from a path stored in a hidden TextBox. The
' remaining handlers act on the selected rows of the dgTasks, dgTaskHours and dgAssociatedTasks
' grids, and most record failures through IG_Error before showing the message to the user.
Imports Belbenix.WC_WindowsFormApplication
Imports Xceed.Grid
Imports ElsaRo
Imports BelreNo

Partial Public Class frmStartUp
    Inherits WC_WindowsForm

    'For adding dashboard tabs
    Public Sub AddReportsToUsersDashBoard()
        ' Rebuilds the dynamic tabs from scratch, so calling it again replaces them rather than
        ' adding duplicates. Tabs at index 0 and 1 are kept because the selection handler treats
        ' those two indexes as fixed pages. Any failure is rethrown as a new plain Exception whose
        ' message starts with "Error loading dashboard reports." followed by the original message,
        ' so callers receive only the message text and not the original exception type.
        Try
            ' Used only for the DashboardReports query further down, and disposed once the reader
            ' loop has finished.
            Dim objIGData As New IG_Data("")
            Dim i As Integer = 0
            Dim arRemoveTabs As New ArrayList

            ' Removal takes two passes: pages are collected here and removed in the next loop. The
            ' For bound is evaluated once, so removing pages inside this loop would shrink the
            ' collection under a fixed upper index. With five tabs, indexes 2, 3 and 4 are
            ' collected and indexes 0 and 1 stay.
            For i = 0 To TabControl1.TabPages.Count - 1
                If i > 1 Then
                    arRemoveTabs.Add(TabControl1.TabPages(i))
                End If
            Next
            ' The counter is reused to walk the collected list. Each Remove is given the page
            ' object itself, so the shifting indexes inside TabControl1 do not matter.
            i = 0
            Do While i <= arRemoveTabs.Count - 1
                TabControl1.TabPages.Remove(arRemoveTabs(i))
                i += 1
            Loop

            Dim objTabPage As TabPage
            Dim intTab As Integer

            Dim objUserSecurity As New IG_UserSecurity()
            Dim intAccessLevel As Integer

            ' A positive access level for the current role shows the tab, and zero or less hides
            ' it. The security element name is passed exactly as written, leading spaces included.
            intAccessLevel = objUserSecurity.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Dashboard - Membership")
            If intAccessLevel > 0 Then 'ReadOnly 2/10/2011
                Dim tbCurrentTab3 As New TabPage()
                ' The name contains "WebDashboard". The selection handler checks for that text,
                ' upper-cased, to decide whether to refresh the embedded form instead of loading a
                ' report.
                tbCurrentTab3.Name = "tpWebDashboard1"
                tbCurrentTab3.Text = "Membership Dashboard"

                Dim ufCurrentDashboard0 As New frmDashboardWebBrowser
                ' The page address is the application's web root, then mstr_WebsiteRootFolder,
                ' then a fixed relative path to the membership summary page.
                ufCurrentDashboard0.URL = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCDashboards/Membership/Membership_Summary.aspx"
                ufCurrentDashboard0.FormBorderStyle = FormBorderStyle.None
                ufCurrentDashboard0.Dock = DockStyle.Fill
                ' A Form can only be parented inside another control once TopLevel is False. With
                ' no border and Dock Fill it becomes the tab's only child, and the selection
                ' handler relies on that when it casts Controls(0).
                ufCurrentDashboard0.TopLevel = False
                ufCurrentDashboard0.Parent = tbCurrentTab3
                TabControl1.TabPages.Add(tbCurrentTab3)
                ufCurrentDashboard0.Show()
            End If

            ' Same pattern as the membership tab, with its own security element, tab name and page
            ' path.
            intAccessLevel = objUserSecurity.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Dashboard - Financial")
            If intAccessLevel > 0 Then
                Dim tbCurrentTab1 As New TabPage()
                tbCurrentTab1.Name = "tpWebDashboard2"
                tbCurrentTab1.Text = "Financial Dashboard"

                Dim ufCurrentDashboard1 As New frmDashboardWebBrowser
                ufCurrentDashboard1.URL = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCDashboards/Revenue/BillingSummary.aspx"
                ufCurrentDashboard1.FormBorderStyle = FormBorderStyle.None
                ufCurrentDashboard1.Dock = DockStyle.Fill
                ufCurrentDashboard1.TopLevel = False
                ufCurrentDashboard1.Parent = tbCurrentTab1
                TabControl1.TabPages.Add(tbCurrentTab1)

                ufCurrentDashboard1.Show()
            End If


            ''Load individually list these web links
            objTabPage = New TabPage
            ' intTab is the running vertical position in pixels on the Web Links page. The heading
            ' sits at y=25, and each link goes 25 below the current value, which then grows by 25,
            ' so links land at y=50, 75, 100 and so on.
            intTab = 25
            ' AutoScroll lets the Web Links page scroll once the stacked links run past its
            ' visible height.
            objTabPage.AutoScroll = True

            objTabPage.Text = "Web Links"
            Dim objLnkLinks As LinkLabel

            ' Rows come back ordered by TabPosition, so the user's tabs and links appear in that
            ' order after the two dashboard tabs. Columns are read by ordinal: 0 tab name, 1 path,
            ' 2 IsWebPage, 3 PassUserNum, 4 OpenInBrowser.
            objIGData.OpenDataReader("Select TabName, ReportPath, IsWebPage, PassUserNum, OpenInBrowser From DashboardReports Where UserNum = " & WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString() & " Order By TabPosition ASC")
            Do While objIGData.DataReader.Read()
                Dim strName As String = objIGData.DataReader.GetString(0)
                Dim strPath As String = objIGData.DataReader.GetString(1)

                ' When IsWebPage is false, the path is treated as a report for a WPF viewer. The
                ' viewer is not built here; it is built the first time the tab is selected.
                If objIGData.DataReader.GetBoolean(2) = False Then  'This is a windows form
                    Dim newTab As New TabPage
                    newTab.Text = strName

                    ' The hidden TextBox carries the report path to the selection handler, which
                    ' scans the tab's controls for a TextBox and reads its trimmed Text.
                    Dim hiddenText As New TextBox
                    hiddenText.Text = strPath
                    hiddenText.Visible = False
                    TabControl1.TabPages.Add(newTab)
                    newTab.Controls.Add(hiddenText)

                    ' The ElementHost starts with no Child. A Nothing Child tells the selection
                    ' handler that the report viewer still has to be built.
                    Dim ehCurrentReportViewer As New System.Windows.Forms.Integration.ElementHost
                    ehCurrentReportViewer.Dock = DockStyle.Fill
                    newTab.Controls.Add(ehCurrentReportViewer)
                Else  'this is a web page-ASPX,HTML,etc

                    Dim strLinkPath As String = strPath
                    If strLinkPath.ToLower().Trim().StartsWith("http://") = False And _
                        strLinkPath.ToLower().Trim().StartsWith("https://") = False Then
                        strLinkPath = "http://" & strLinkPath
                    End If

                    ' When PassUserNum is set, the current user's number is appended as a UserNum
                    ' parameter. It is joined with an ampersand if the path already has a query
                    ' string, and with a question mark otherwise. For user 42, "page.aspx?x=1"
                    ' becomes "page.aspx?x=1&UserNum=42", and "page.aspx" becomes
                    ' "page.aspx?UserNum=42".
                    If objIGData.DataReader.GetBoolean(3) = True Then
                        If strLinkPath.Contains("?") = True Then
                            strLinkPath = strLinkPath & "&UserNum=" & WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString()
                        Else
                            strLinkPath = strLinkPath & "?UserNum=" & WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString()
                        End If
                    End If

                    ' When OpenInBrowser is false, a WebBrowser is embedded in a new tab and
                    ' starts navigating at once, unlike report tabs, which load on selection. When
                    ' it is true, a link is added to the shared Web Links page and opens the
                    ' address outside the application.
                    If objIGData.DataReader.GetBoolean(4) = False Then    '<<New tab and webbrowser routine
                        Dim newTab As New TabPage
                        newTab.Text = strName
                        TabControl1.TabPages.Add(newTab)
                        Dim wbCurrentWebPage As New System.Windows.Forms.WebBrowser
                        wbCurrentWebPage.Dock = DockStyle.Fill
                        wbCurrentWebPage.Navigate(strLinkPath)
                        newTab.Controls.Add(wbCurrentWebPage)
                    Else

                        ' The Web Links page and its heading are created only when the first
                        ' browser link appears, so users with no such rows get no empty tab. The
                        ' page takes its place in the tab order where that first link's row falls.
                        If TabControl1.TabPages.Contains(objTabPage) = False Then
                            Dim objLblLink As Label

                            objLblLink = New Label
                            objLblLink.AutoSize = True
                            objLblLink.Text = "Web Links"
                            objLblLink.Location = New System.Drawing.Point(25, intTab)
                            objTabPage.Controls.Add(objLblLink)
                            TabControl1.TabPages.Add(objTabPage)

                        End If
                        objLnkLinks = New LinkLabel
                        objLnkLinks.Location = New System.Drawing.Point(30, intTab + 25)
                        objLnkLinks.AutoSize = True

                        objLnkLinks.Text = strName
                        ' The final address, with scheme and any UserNum parameter applied, is
                        ' kept in Tag for BrowserReportLinkClicked to read back.
                        objLnkLinks.Tag = strLinkPath

                        objTabPage.Controls.Add(objLnkLinks)

                        ' The handler is attached to Click, not LinkClicked, once for each new
                        ' LinkLabel.
                        AddHandler objLnkLinks.Click, AddressOf BrowserReportLinkClicked
                        intTab = intTab + 25
                    End If

                End If
            Loop
            objIGData.CloseDataReader()

            objIGData.Dispose()
            ' If the page was added, it stays referenced by TabControl1; clearing the local only
            ' drops this method's reference.
            objTabPage = Nothing


        Catch exError As Exception
            Throw New Exception("Error loading dashboard reports.  " & exError.Message)
        End Try

    End Sub
    Private Sub BrowserReportLinkClicked(sender As Object, e As EventArgs)
        ' Passes the address stored in the clicked link's Tag to Process.Start, which opens it
        ' with the shell's default handler for that scheme. A failure is recorded through IG_Error
        ' with the user name, database, stack trace, inner exception and form name, then shown in
        ' a message box instead of being rethrown.
        Try

            Dim lnkCurrentLink As LinkLabel
            lnkCurrentLink = CType(sender, LinkLabel)
            Dim strPath As String = lnkCurrentLink.Tag.ToString
            System.Diagnostics.Process.Start(strPath)

        Catch ex As Exception
            Dim objError As IG_Error

            objError = New IG_Error()
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                If ex.InnerException Is Nothing = False Then
                    objError.InnerException = ex.InnerException.ToString()
                End If
            End If

            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub TabControl1_SelectTabChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Index 0 reloads the task grid through GetTasks, and index 1 points WebBrowser1 at the
        ' client start page. Every later tab is either a dashboard to refresh or a report to build
        ' on its first visit.
        Try
            If TabControl1.SelectedIndex <= 1 Then
                If TabControl1.SelectedIndex = 0 Then
                    GetTasks()
                Else
                    Dim objWelraNoUtilities As New IG_WelraNoUtilities
                    Dim objEncryption As New IG_Encryption
                    ' The client profile ID is passed through IG_Encryption.Encrypt before going
                    ' into the PID parameter, so the page receives the encrypted string and not
                    ' the raw number.
                    Dim intClientProfileID As Integer = objWelraNoUtilities.GetClientWelraNoProfileID
                    Dim strClientProfileID As String = objEncryption.Encrypt(intClientProfileID.ToString())

                    Dim strURL As String = "http://clientportal.example/CALLANIX/External/WCPages/WCTasks/ClientStart.aspx?PID=" & strClientProfileID

                    WebBrowser1.Navigate(strURL)
                End If
            Else
                ' Dashboard tabs are recognised by name alone, and the cast expects the embedded
                ' frmDashboardWebBrowser to be Controls(0), as AddReportsToUsersDashBoard leaves
                ' it. Web-page tabs and the Web Links page take the Else branch, but they hold
                ' neither a TextBox nor an ElementHost, so both loops do nothing for them.
                If TabControl1.SelectedTab.Name.ToUpper.Trim.Contains("WEBDASHBOARD") Then
                    Dim objFrmBrowser As frmDashboardWebBrowser
                    objFrmBrowser = CType(TabControl1.SelectedTab.Controls(0), frmDashboardWebBrowser)
                    objFrmBrowser.Refresh()
                Else
                    Dim objControl As Control
                    Dim strReportPath As String = ""
                    ' If a tab held several TextBoxes, the last one found would win; report tabs
                    ' built above hold exactly one.
                    For Each objControl In TabControl1.SelectedTab.Controls
                        If TypeOf (objControl) Is TextBox Then
                            strReportPath = CType(objControl, TextBox).Text.Trim
                        End If
                    Next

                    For Each objControl In TabControl1.SelectedTab.Controls
                        If TypeOf (objControl) Is System.Windows.Forms.Integration.ElementHost Then
                            Dim ehFrame As System.Windows.Forms.Integration.ElementHost
                            ehFrame = CType(objControl, System.Windows.Forms.Integration.ElementHost)
                            ' The viewer is created only while Child is still Nothing, so
                            ' returning to a tab keeps the report already loaded instead of
                            ' rebuilding it from the stored path.
                            If ehFrame.Child Is Nothing Then
                                ehFrame.Child = GetWPFCommandObject.Report_GetWPFViewer(strReportPath)
                            End If
                        End If
                    Next
                End If

            End If
        Catch ex As Exception

            Throw ex
        End Try

    End Sub

    Private Sub lnkMangageDashboardReports_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMangageDashboardReports.LinkClicked
        ' Opens frmDashboardReports for the current user number as a maximized child of this
        ' form's MDI parent, through ShowInSelvaTix.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dlgDashboardReports As New frmDashboardReports
            dlgDashboardReports.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
            dlgDashboardReports.WindowState = FormWindowState.Maximized
            dlgDashboardReports.MdiParent = Me.MdiParent
            dlgDashboardReports.ShowInSelvaTix()
        Catch ex As Exception

            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        Try
            ' Hands the dgTasks grid itself to IG_ExcelExport, which builds the Excel file from
            ' it.
            Dim objExcel As New IG_ExcelExport
            objExcel.CreateExcelFileFromXceedGrid(dgTasks)
        Catch ex As Exception

            Throw ex
        End Try
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        ' This loop does not stop at the first match. With three selected rows, the insert dialog
        ' opens three times in turn, once per TaskId, and the grids are not reloaded afterwards.
        Dim drSelectedCustomer As Xceed.Grid.DataRow
        For Each drSelectedCustomer In Me.dgTasks.DataRows
            If CType(drSelectedCustomer, Xceed.Grid.Row).IsSelected Then
                Dim dlgTaskHours As New frmTaskUserTime
                dlgTaskHours.EditMode = frmTaskUserTime.TaskUserTimeEditMode.Insert
                dlgTaskHours.TaskID = CType(drSelectedCustomer, CellRow).Cells("TaskId").Value

                If dlgTaskHours.ShowDialog() = DialogResult.OK Then
                    MessageBox.Show("Task Hours Added.")
                End If
            End If
        Next
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Me.Cursor = Cursors.WaitCursor
        ' Opens a new frmTasksInsert, maximized, under this form's MDI parent through
        ' ShowInSelvaTix.
        Dim dlgAddTask As New frmTasksInsert

        dlgAddTask.MdiParent = Me.MdiParent
        dlgAddTask.WindowState = FormWindowState.Maximized
        dlgAddTask.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        ' Opens an insert dialog for the task of the first selected row in dgTaskHours and reloads
        ' through GetTasks after OK. The inner Catch records and shows errors from that work; the
        ' outer Catch only sees anything thrown outside it.
        Try
            Dim drSelectedCustomer As Xceed.Grid.DataRow

            Try
                For Each drSelectedCustomer In Me.dgTaskHours.DataRows
                    If CType(drSelectedCustomer, Xceed.Grid.Row).IsSelected Then
                        Dim dlgTaskHours As New frmTaskUserTime
                        dlgTaskHours.EditMode = frmTaskUserTime.TaskUserTimeEditMode.Insert
                        dlgTaskHours.TaskID = CType(drSelectedCustomer, CellRow).Cells("TasksUserTime_TaskID").Value

                        If dlgTaskHours.ShowDialog() = DialogResult.OK Then
                            MessageBox.Show("Task Hours Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            GetTasks()

                        End If

                        ' Exit For runs whether or not the dialog returned OK, so only the first
                        ' selected row is ever used.
                        Exit For
                    End If
                Next
            Catch ex As Exception
                Dim objError As IG_Error

                objError = New IG_Error()
                objError.ErrorDate = Date.Now.ToString
                objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                objError.StackTrace = ex.StackTrace
                objError.ErrorMessage = ex.Message

                If Not ex.InnerException Is Nothing Then
                    If ex.InnerException Is Nothing = False Then
                        objError.InnerException = ex.InnerException.ToString()
                    End If
                End If

                objError.FormName = Me.Name
                objError.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        Catch ex As Exception
            Dim objError As IG_Error

            objError = New IG_Error()
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If

            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        ' Update mode needs both the task ID and the TasksUserTime ID of the row. Only the first
        ' selected row is edited, and the grids reload after OK.
        Try
            Dim drSelectedCustomer As Xceed.Grid.DataRow
            For Each drSelectedCustomer In Me.dgTaskHours.DataRows
                If CType(drSelectedCustomer, Xceed.Grid.Row).IsSelected Then
                    Dim dlgTaskHours As New frmTaskUserTime
                    dlgTaskHours.EditMode = frmTaskUserTime.TaskUserTimeEditMode.Update
                    dlgTaskHours.TaskID = CType(drSelectedCustomer, CellRow).Cells("TasksUserTime_TaskID").Value
                    dlgTaskHours.ID = CType(drSelectedCustomer, CellRow).Cells("TasksUserTime_ID").Value
                    If dlgTaskHours.ShowDialog() = DialogResult.OK Then
                        MessageBox.Show("Task Hours Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        GetTasks()
                    End If
                    Exit For
                End If
            Next
        Catch ex As Exception
            Dim objError As IG_Error

            objError = New IG_Error()
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If

            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        ' Asks for confirmation once, then deletes only the first selected row's entry, identified
        ' by its TasksUserTime ID and task ID. It confirms the deletion and reloads through
        ' GetTasks. Answering No changes nothing.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objResults As DialogResult
            objResults = MessageBox.Show("Are you sure you want to delete the selected Task Hours?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If objResults = System.Windows.Forms.DialogResult.Yes Then
                Dim drSelectedCustomer As Xceed.Grid.DataRow

                For Each drSelectedCustomer In Me.dgTaskHours.DataRows
                    If CType(drSelectedCustomer, Xceed.Grid.Row).IsSelected Then
                        Dim objTaskUserTime As New IG_TasksUserTime

                        objTaskUserTime.ID = CType(drSelectedCustomer, Xceed.Grid.CellRow).Cells("TasksUserTime_ID").Value
                        objTaskUserTime.TaskID = CType(drSelectedCustomer, Xceed.Grid.CellRow).Cells("TasksUserTime_TaskID").Value
                        objTaskUserTime.DeleteTasksUserTime()
                        MessageBox.Show("Task Hours Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        GetTasks()

                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            Dim objError As IG_Error

            objError = New IG_Error()
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If

            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdTaskHoursRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTaskHoursRefresh.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only the hours grid is reloaded here, through GetTaskHours. Errors are recorded and
            ' shown, then the cursor returns to default.
            GetTaskHours()
        Catch ex As Exception
            Dim objError As New IG_Error()
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If

            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)


        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Every selected hours row is passed to IG_Task.AddTaskToTaskMainForm with its task ID
            ' and True, using a fresh IG_Task per row. Unlike the dialogs above, all selected rows
            ' are processed.
            Dim drSelectedCustomer As Xceed.Grid.DataRow
            For Each drSelectedCustomer In Me.dgTaskHours.DataRows
                If CType(drSelectedCustomer, Xceed.Grid.Row).IsSelected Then
                    Dim objTask As New IG_Task

                    objTask.AddTaskToTaskMainForm(CType(drSelectedCustomer, CellRow).Cells("TasksUserTime_TaskID").Value, True)
                    objTask = Nothing
                End If
            Next
        Catch ex As Exception
            Dim objError As New IG_Error()
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If

            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub lnkExecutiveSummary_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Shows frmMembershipDistributionDashboard modally, so the wait cursor stays until that
        ' dialog closes.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dlgMembershipSummary As New frmMembershipDistributionDashboard
            dlgMembershipSummary.ShowDialog()

        Catch ex As Exception
            Dim objError As New IG_Error()
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If

            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default

    End Sub


    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        ' Same as MenuItem7 but over dgAssociatedTasks: one insert dialog per selected row, with
        ' every selected row processed.
        Dim drSelectedCustomer As Xceed.Grid.DataRow
        For Each drSelectedCustomer In Me.dgAssociatedTasks.DataRows
            If CType(drSelectedCustomer, Xceed.Grid.Row).IsSelected Then
                Dim dlgTaskHours As New frmTaskUserTime
                dlgTaskHours.EditMode = frmTaskUserTime.TaskUserTimeEditMode.Insert
                dlgTaskHours.TaskID = CType(drSelectedCustomer, CellRow).Cells("TaskId").Value

                If dlgTaskHours.ShowDialog() = DialogResult.OK Then
                    MessageBox.Show("Task Hours Added.")
                End If
            End If
        Next
    End Sub

    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        Dim drSelectedCustomer As Xceed.Grid.DataRow
        ' One IG_Task instance is reused for every selected row of dgAssociatedTasks, and each
        ' row's TaskId is passed with True.
        Dim objTask As New IG_Task
        For Each drSelectedCustomer In Me.dgAssociatedTasks.DataRows
            If CType(drSelectedCustomer, Xceed.Grid.Row).IsSelected Then
                objTask.AddTaskToTaskMainForm(CType(drSelectedCustomer, CellRow).Cells("TaskId").Value, True)
            End If
        Next
        objTask = Nothing
    End Sub

    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        ' Reloads the task grids on demand.
        GetTasks()
    End Sub

    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        ' Selected rows are handled in grid order. The first selected row whose ProfileID is zero
        ' or less shows a message and leaves the whole handler, so later selected rows are
        ' skipped, though earlier ones were already opened. With rows having ProfileIDs 7, 0 and 9
        ' all selected, only profile 7 opens.
        Dim objProfile As New IG_Profile
        Dim drSelectedCustomer As Xceed.Grid.DataRow
        For Each drSelectedCustomer In Me.dgAssociatedTasks.DataRows
            If CType(drSelectedCustomer, Xceed.Grid.Row).IsSelected Then
                If CInt(CType(drSelectedCustomer, CellRow).Cells("ProfileID").Value) > 0 Then
                    objProfile.AddProfileToProfileMainForm(CType(drSelectedCustomer, CellRow).Cells("ProfileID").Value, True, -1)
                Else
                    MessageBox.Show("There is no Profile associated with the selected task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
        Next
        objProfile = Nothing
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        Me.Cursor = Cursors.WaitCursor
        ' Same as MenuItem8: opens a maximized frmTasksInsert under the MDI parent.
        Dim dlgAddTask As New frmTasksInsert

        dlgAddTask.MdiParent = Me.MdiParent
        dlgAddTask.WindowState = FormWindowState.Maximized
        dlgAddTask.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        ' For each selected row, the assigned user's Email is looked up by the row's UserNum, and
        ' a mailto address is built with the task ID in both subject and body. It is handed to
        ' Process.Start so the default mail client opens a draft; two selected rows open two
        ' drafts.
        Try
            Dim drSelectedCustomer As Xceed.Grid.DataRow
            For Each drSelectedCustomer In Me.dgAssociatedTasks.DataRows
                If CType(drSelectedCustomer, Xceed.Grid.Row).IsSelected Then
                    Dim objData As New IG_Data("")
                    ' ExecuteScalarCommand is asked for a string result, and ToString is applied
                    ' to whatever it returns.
                    Dim strUserEmail As String = objData.ExecuteScalarCommand("Select Email From Users Where Usernum = " & CInt(CType(drSelectedCustomer, CellRow).Cells("UserNum").Value).ToString(), IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString()

                    Dim strTaskid As String = CType(drSelectedCustomer, CellRow).Cells("TaskId").Value.ToString
                    Dim strProject As String = ""

                    Dim strURL As String = "mailto:" & strUserEmail & "?subject=TaskID " & strTaskid & " status update request&body=Could you please provide a status update for taskid " & strTaskid & "?"
                    Process.Start(strURL)
                End If
            Next
        Catch ex As Exception
            Dim objError As New IG_Error()
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If

            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
