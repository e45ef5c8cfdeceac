' Shared command handlers that open report viewers, Windows Forms screens, WPF editor dialogs and
' web-client tabs from menu or grid actions. Most handlers bind a new view to a new view model
' through DataContext and pass it to WC_WPFApplicationHelper, which hosts it as a workspace tab or
' a dialog. The Windows Forms handlers find the main MDI form by name and either reuse an open
' child form or create a new one. Report_ViewReport hands its view model to
' Report_ViewReport_WPFViewer and, when the report is missing, calls Report_OpenReportDownload.
' The two scaling handlers share one marker file in the application directory, and the file's
' presence alone means scaling is on.
Imports BelreNo
Imports WelviNo
Imports MinoFen
Imports ElsaRo
Imports BeltaNo
Imports System.IO
Imports System.Windows

Partial Public Class WC_WPFCommands
    ''' <summary>
    ''' Builds a report view model from the arguments and shows it either as a workspace tab or in a
    ''' floating window. A ProfileID of 0 or less adds no profile. Each pick-list entry becomes a
    ''' report parameter, with its string values converted to objects before they are set.
    ''' </summary>
    Public Shared Sub Report_ViewReport(ReportPath As String,
                                        ParameterPickListValues As List(Of WC_ReportParameterPickList),
                                        SelectionCriteria As String,
                                        Optional ReportUsesSQLCommandInsteadOfATable As Boolean = False,
                                        Optional ProfileID As Integer = 0,
                                        Optional PrintDirectly As Boolean = False,
                                        Optional ShowInTab As Boolean = False,
                                        Optional IgnoreCustomDirectoryLocation As Boolean = False)
        Try
            ' This viewer is only used on the tab path. The floating-window path builds its own
            ' viewer in Report_ViewReport_WPFViewer.
            Dim Viewer = New ucReportViewer()
            Dim VM = New WC_ReportViewModel(ReportPath)
            VM.PrintDirectly = PrintDirectly
            VM.ReportUsesSQLCommandInsteadOfATable = ReportUsesSQLCommandInsteadOfATable
            VM.IgnoreCustomDirectoryLocation = IgnoreCustomDirectoryLocation
            VM.SelectionCriteria = SelectionCriteria
            If ProfileID > 0 Then
                VM.ProfileIDs.Add(ProfileID)
            End If
            ' ParameterPickListValues must not be Nothing, because For Each over Nothing throws
            ' and the catch below rethrows that error.
            For Each P In ParameterPickListValues
                VM.SetReportParameterSetterPickListValue(P.ParameterName, WC_ListHelper.ConvertListOfStringToListOfObject(P.ParameterPickListValues))
            Next
            If ShowInTab = True Then
                Viewer.DataContext = VM
                WC_WPFApplicationHelper.AddWorkspaceTab(Viewer, "", "", False, True)
            Else
                Report_ViewReport_WPFViewer(VM)
            End If
        Catch ex As Exception
            ' Matching is by message text, so any failure whose message contains "does not exist"
            ' offers the download. Yes opens the download dialog modally and then returns without
            ' an error, and the report is not shown in that call. No rethrows.
            If ex.Message.Contains("does not exist") Then
                If WC_WPFDisplayMessage.DisplayYesNoQuestion("The report you are attempting to access does not exist on your computer.  Would you like to update your reports now?", Nothing) = MessageBoxResult.Yes Then
                    Report_OpenReportDownload()
                Else
                    Throw ex
                End If
            Else
                Throw ex
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Chooses the viewer from the runtime check. When HasCrystalReportsForVisualStudio2010 returns
    ''' False, it calls Report_ViewReport with the path, every Boolean False, profile 0 and empty
    ''' criteria. Otherwise it opens a floating window with a default view model for the path.
    ''' </summary>
    Public Shared Sub Report_ViewReport_ViewReport(ReportPath As String)
        If WC_EnvironmentHelper.HasCrystalReportsForVisualStudio2010() = False Then
            Report_ViewReport(ReportPath, False, 0, False, False, False, False, "")
        Else
            Dim uc As New ucReportViewer()
            Report_ViewReport_WPFViewer(New WC_ReportViewModel(ReportPath))
        End If
    End Sub
    ''' <summary>
    ''' Gets the installer address from WC_EnvironmentHelper and hands it to the download dialog,
    ''' which asks the user, fetches the installer, runs it quietly and waits for it to exit.
    ''' Path.GetTempPath ends with a directory separator, so plain concatenation with the short file
    ''' name forms a full path.
    ''' </summary>
    Public Shared Sub Report_DownloadAndRunCrystalReportsForVisulaStudio2011RuntimeInstaller()
        Dim DownloadLink As String = WC_EnvironmentHelper.GetCrystalReportsForVisualStudio2010RuntimeInstallerURL()
        Dim Filepath As String
        Filepath = System.IO.Path.GetTempPath & WC_EnvironmentHelper.GetCrystalReportsForVisualStudio2010RuntimeInstallerShortFileName()
        Dialogs_DownloadInstallerFileFromURLAndLaunchInQuietModeAfterDownloadAndWaitForExit(DownloadLink,
                                                                   "Crystal Reports Update",
                                                                    "Crystal Reports requires an update before you may run any reports.  This update may take a while.  Would you like to run this update now?",
                                                                    "Update",
                                                                    "Running the update...")
    End Sub
    ''' <summary>
    ''' Shows the view model in a new non-modal floating window. The window is owned by the main
    ''' window, so WPF keeps it above that window and closes it along with that window. Show returns
    ''' at once.
    ''' </summary>
    Private Shared Sub Report_ViewReport_WPFViewer(objVM As ElsaRo.WC_ReportViewModel)
        Dim Viewer = New ucReportViewer()
        Viewer.DataContext = objVM
        Dim Window = New WC_FloatingWindow()
        Window.Owner = Application.Current.MainWindow
        Window.Content = Viewer
        Window.Show()
    End Sub
    ''' <summary>
    ''' Returns a viewer bound to a fresh view model without hosting it, so the caller decides where
    ''' to place it.
    ''' </summary>
    Public Shared Function Report_GetWPFViewer(ReportPath As String) As MinoFen.ucReportViewer
        Dim Viewer = New ucReportViewer()
        Dim VM = New WC_ReportViewModel(ReportPath)
        Viewer.DataContext = VM
        Return Viewer
    End Function
    Public Shared Sub Report_PrintInvoiceReport(intInvoiceNum As Integer)
        Invoice_PrintInvoiceReport(intInvoiceNum)
    End Sub
    ''' <summary>
    ''' Opens the send-file options form for a report object. A ProfileID of 0 or less leaves the
    ''' form's own default, and Show is non-modal.
    ''' </summary>
    Public Shared Sub Report_SendFile(ProfileID As Integer, Report As CRAXDRT.Report)
        Dim Window = New Belbenix.frmSendFileOptions
        Window.ReportDocument = Report
        If ProfileID > 0 Then Window.ProfileID = ProfileID
        Window.Show()
    End Sub
    ''' <summary>
    ''' Opens the mailer with both fax and e-mail enabled and the file attached. Profile IDs are
    ''' added as strings after the form is shown. The first ID is selected only when the list is
    ''' non-empty, and Nothing or an empty list leaves the recipients unchanged.
    ''' </summary>
    Public Shared Sub Report_SendFileAsEmail(FilePath As String, Optional ProfileIDs As List(Of Integer) = Nothing)
        Dim Window As Belbenix.frmMailer = New Belbenix.frmMailer()
        Window.SendFax = True
        Window.SendEmail = True
        Window.AddFilesToAttachemntList(FilePath)
        Window.WindowState = Windows.Forms.FormWindowState.Normal
        Window.ShowInSelvaTix()
        If Not IsNothing(ProfileIDs) Then
            For Each ProfileID As Integer In ProfileIDs
                Window.lstTOProfileIDs.Items.Add(ProfileID.ToString())
            Next
            If ProfileIDs.Count > 0 Then
                Window.lstTOProfileIDs.SelectedIndex = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shown modally, so callers such as Report_ViewReport continue only after the user closes it.
    ''' </summary>
    Public Shared Sub Report_OpenReportDownload()
        Dim Window = New Belbenix.frmReportDownload()
        Window.WindowState = Windows.Forms.FormWindowState.Normal
        Window.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens or refreshes the Windows Forms screen that matches the field name of a clicked report
    ''' value. Matching is a case-insensitive substring test, and the blocks are independent, so a
    ''' name containing several keys runs every matching block. sFieldValue must convert with CInt:
    ''' a non-numeric value throws before any screen opens, and every error is rethrown.
    ''' </summary>
    Public Shared Sub Report_OpenWCForm(FieldName As String, sFieldValue As String, OpenProfileInCommunicator As Boolean)
        Try
            Dim strFilterCriteria As String = ""
            Dim lngFieldValue As Integer = CInt(sFieldValue)
            'Profile
            If InStr(FieldName.ToUpper(), "PROFILEID") > 0 Then
                ' False opens the profile in the profile main form, and True sends it to the
                ' mailer instead.
                If OpenProfileInCommunicator = False Then
                    Dim oProfileInfo As New Belbenix.IG_Profile
                    oProfileInfo.AddProfileToProfileMainForm(lngFieldValue, True, -1)
                Else
                    Dim booFrmMailerOpen As Boolean = False
                    ' Every open frmMailer child of frmMain gets this profile as its only
                    ' recipient. A new maximized mailer is created only when none is open.
                    For Each thisForm As Windows.Forms.Form In Belbenix.WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain").MdiChildren
                        If thisForm.Name = "frmMailer" Then
                            DirectCast(thisForm, Belbenix.frmMailer).lstTOProfileIDs.Items.Clear()
                            DirectCast(thisForm, Belbenix.frmMailer).lstTOProfileIDs.Items.Add(lngFieldValue.ToString())
                            DirectCast(thisForm, Belbenix.frmMailer).lstTOProfileIDs.SelectedIndex = 0
                            thisForm.Activate()
                            booFrmMailerOpen = True
                        End If
                    Next
                    If booFrmMailerOpen = False Then
                        Dim frmMailer As New Belbenix.frmMailer()
                        frmMailer.MdiParent = Belbenix.WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                        frmMailer.WindowState = Windows.Forms.FormWindowState.Maximized
                        frmMailer.lstTOProfileIDs.Items.Add(lngFieldValue.ToString())
                        frmMailer.lstTOProfileIDs.SelectedIndex = 0
                        frmMailer.ShowInSelvaTix()
                    End If
                End If
            End If
            'Invoice
            If InStr(FieldName.ToUpper(), "INVOICENUM") > 0 Then
                Dim booInvoiceMainOpen As Boolean = False
                ' An open invoice screen is reused: its SQL is widened with an OR on the invoice
                ' number and the invoices and child records are reloaded. A new screen is created
                ' only when none is open.
                For Each thisForm As Windows.Forms.Form In Belbenix.WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain").MdiChildren
                    If thisForm.Name = "frmInvoicesMain" Then
                        strFilterCriteria = DirectCast(thisForm, Belbenix.frmInvoicesMain).txtSQLText.Text
                        ' When ORDER BY is present, the whole query is uppercased before the OR is
                        ' inserted in front of it. For example, "Select * From Invoice Where
                        ' InvoiceNum = 5 Order By InvoiceDate" with 7 becomes "SELECT * FROM
                        ' INVOICE WHERE INVOICENUM = 5  OR (InvoiceNum = 7) ORDER BY INVOICEDATE".
                        ' Without ORDER BY, the clause is appended to the text as it stands.
                        If InStr(strFilterCriteria.ToUpper(), "ORDER BY") > 0 Then
                            strFilterCriteria = Replace(strFilterCriteria.ToUpper(), "ORDER BY", " OR (InvoiceNum = " & lngFieldValue.ToString() & ") ORDER BY")
                        Else
                            strFilterCriteria = strFilterCriteria & "OR (InvoiceNum = " & lngFieldValue.ToString() & ")"
                        End If
                        DirectCast(thisForm, Belbenix.frmInvoicesMain).txtSQLText.Text = strFilterCriteria
                        DirectCast(thisForm, Belbenix.frmInvoicesMain).GetInvoices()
                        DirectCast(thisForm, Belbenix.frmInvoicesMain).GetInvoiceChildRecords()
                        thisForm.Activate()
                        booInvoiceMainOpen = True
                    End If
                Next
                If booInvoiceMainOpen = False Then
                    Dim frmInvoicesMain As New Belbenix.frmInvoicesMain()
                    frmInvoicesMain.MdiParent = Belbenix.WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                    frmInvoicesMain.WindowState = Windows.Forms.FormWindowState.Maximized
                    ' NewInvoice mode is set together with a query for just this invoice before
                    ' the form is shown.
                    frmInvoicesMain.InvoicesEditMode = Belbenix.frmInvoicesMain.EnumInvoicesEditMode.NewInvoice
                    frmInvoicesMain.txtSQLText.Text = "Select * From Invoice Where InvoiceNum = " & lngFieldValue.ToString()
                    frmInvoicesMain.ShowInSelvaTix()
                End If
            End If
            'Task
            If InStr(FieldName.ToUpper(), "TASKID") > 0 Then
                Dim oTaskInfo As New Belbenix.IG_Task
                oTaskInfo.AddTaskToTaskMainForm(lngFieldValue, True)
            End If
            'Event
            If InStr(FieldName.ToUpper(), "EVENTID") > 0 Then
                Dim booEventsMainOpen As Boolean = False
                ' Event screens filter by an ID list rather than SQL text. On an open screen the
                ' ID is added and the events and child records are reloaded. Otherwise the ID is
                ' added to a new screen before it is shown.
                For Each thisForm As Windows.Forms.Form In Belbenix.WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain").MdiChildren
                    If thisForm.Name = "frmEventsMain" Then
                        DirectCast(thisForm, Belbenix.frmEventsMain).AddEventID(lngFieldValue)
                        DirectCast(thisForm, Belbenix.frmEventsMain).GetEvents()
                        DirectCast(thisForm, Belbenix.frmEventsMain).GetEventChildRecords()
                        thisForm.Activate()
                        booEventsMainOpen = True
                    End If
                Next
                If booEventsMainOpen = False Then
                    Dim frmEventsMain As New Belbenix.frmEventsMain()
                    frmEventsMain.MdiParent = Belbenix.WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                    frmEventsMain.WindowState = Windows.Forms.FormWindowState.Maximized
                    frmEventsMain.AddEventID(lngFieldValue)
                    frmEventsMain.ShowInSelvaTix()
                End If
            End If
            'Sales
            If InStr(FieldName.ToUpper(), "SALESID") > 0 Then
                Dim booSalesOpportunityMainOpen As Boolean = False
                ' Uses the same OR insertion as the invoice block, but on the form's SQL property,
                ' followed by FillSalesOpportunityDataset. A new form is filled before it is
                ' shown.
                For Each thisForm As Windows.Forms.Form In Belbenix.WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain").MdiChildren
                    If thisForm.Name = "frmSalesOpportunityMain" Then
                        strFilterCriteria = DirectCast(thisForm, Belbenix.frmSalesOpportunityMain).SQL
                        If InStr(strFilterCriteria.ToUpper(), "ORDER BY") > 0 Then
                            strFilterCriteria = Replace(strFilterCriteria.ToUpper(), "ORDER BY", " OR (SalesID = " & lngFieldValue.ToString() & ") ORDER BY")
                        Else
                            strFilterCriteria = strFilterCriteria & "OR (SalesID = " & lngFieldValue.ToString() & ")"
                        End If
                        DirectCast(thisForm, Belbenix.frmSalesOpportunityMain).SQL = strFilterCriteria
                        DirectCast(thisForm, Belbenix.frmSalesOpportunityMain).FillSalesOpportunityDataset()
                        thisForm.Activate()
                        booSalesOpportunityMainOpen = True
                    End If
                Next
                If booSalesOpportunityMainOpen = False Then
                    Dim frmSalesOpportunityMain As New Belbenix.frmSalesOpportunityMain()
                    frmSalesOpportunityMain.MdiParent = Belbenix.WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                    frmSalesOpportunityMain.WindowState = Windows.Forms.FormWindowState.Maximized
                    frmSalesOpportunityMain.SQL = "Select * From SalesOpportunity Where SalesID = " & lngFieldValue.ToString()
                    frmSalesOpportunityMain.FillSalesOpportunityDataset()
                    frmSalesOpportunityMain.ShowInSelvaTix()
                End If
            End If
            'Contact
            If InStr(FieldName.ToUpper(), "CONTACTID") > 0 Then
                Dim booContactsMainOpen As Boolean = False
                ' On an open contacts screen, only the SQL text is changed and the screen
                ' activated; no reload method is called here.
                For Each thisForm As Windows.Forms.Form In Belbenix.WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain").MdiChildren
                    If thisForm.Name = "frmContactsMain" Then
                        strFilterCriteria = DirectCast(thisForm, Belbenix.frmContactsMain).txtSQLText.Text
                        If InStr(strFilterCriteria.ToUpper(), "ORDER BY") > 0 Then
                            strFilterCriteria = Replace(strFilterCriteria.ToUpper(), "ORDER BY", " OR (ContactID = " & lngFieldValue.ToString() & ") ORDER BY")
                        Else
                            strFilterCriteria = strFilterCriteria & "OR (ContactID = " & lngFieldValue.ToString() & ")"
                        End If
                        DirectCast(thisForm, Belbenix.frmContactsMain).txtSQLText.Text = strFilterCriteria
                        thisForm.Activate()
                        booContactsMainOpen = True
                    End If
                Next
                If booContactsMainOpen = False Then
                    Dim frmContactsMain As New Belbenix.frmContactsMain()
                    frmContactsMain.MdiParent = Belbenix.WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                    frmContactsMain.WindowState = Windows.Forms.FormWindowState.Maximized
                    frmContactsMain.txtSQLText.Text = "Select * From Contact Where ContactID = " & lngFieldValue.ToString()
                    frmContactsMain.ShowInSelvaTix()
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Shared Sub Report_ViewSQLWriter()
        Dim Window = New Belbenix.frmSQLQueryTool
        ' Windows Forms screens use the AddWorkspaceTab overload that takes the Boolean first,
        ' while WPF views elsewhere in this class pass the titles first.
        WC_WPFApplicationHelper.AddWorkspaceTab(Window, False, "", "")
    End Sub
    ''' <summary>
    ''' The chosen file is handled in the FileOk handler, and the result of ShowDialog is ignored.
    ''' The dialog starts in the Reports\Custom folder under the application folder.
    ''' </summary>
    Public Shared Sub Report_ViewCustomReport()
        Try
            Dim fileDialog As New Windows.Forms.OpenFileDialog()
            AddHandler fileDialog.FileOk, AddressOf OpenFileDialog1_FileOk
            fileDialog.Filter = "Report files (*.rpt)|*.rpt|All files (*.*)|*.*"
            fileDialog.Multiselect = False
            fileDialog.InitialDirectory = WC_ApplicationManager.ApplicationInstance.ApplicationFolder.FullName & "\Reports\Custom"
            fileDialog.ShowDialog()
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' FileOk fires when the user confirms a file. The handler passes GetReport both the bare file
    ''' name and the full path, and it shows any error in a message instead of rethrowing it.
    ''' </summary>
    Public Shared Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Dim strSelectedFile As String
        Try
            strSelectedFile = DirectCast(sender, Windows.Forms.OpenFileDialog).FileName
            WC_WindowsFormHelper.GetReport(Path.GetFileName(strSelectedFile), "", True, strSelectedFile)
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Shows, in one information message, the two quick report paths computed for the selected
    ''' workspace form: one built with the current user name and one without.
    ''' </summary>
    Public Shared Sub GetQuickReportName()
        Dim oQuickReports As New Belbenix.IG_QuickReports
        WC_WPFDisplayMessage.DisplayInformationMessage("User Specific Quick Report Name:" & vbCrLf &
                                        oQuickReports.GetQuickReportPathWithUserName(WC_WPFApplicationHelper.GetSelectedWorkspaceWindowsForm(), WC_ApplicationManager.ApplicationInstance.WC_Username) & vbCrLf & vbCrLf &
                                        "General Quick Report Name:" & vbCrLf &
                                          oQuickReports.GetQuickReportPathNoUserName(WC_WPFApplicationHelper.GetSelectedWorkspaceWindowsForm()), "Quick Report Filename")
    End Sub
    Public Shared Sub OpenQuickReport()
        Dim oQuickReports As New Belbenix.IG_QuickReports
        ' Uses the same selected form and user name inputs that GetQuickReportName displays.
        oQuickReports.OpenQuickReport(WC_WPFApplicationHelper.GetSelectedWorkspaceWindowsForm(), WC_ApplicationManager.ApplicationInstance.WC_Username)
    End Sub
    Public Shared Sub Report_ReportMetaDataEditor()
        Dim Viewer = New ucReportMetaEditor2()
        ' Report_ReportMetaDataEditor and Report_ReportMetaDataEditor2 build the same view and
        ' view model and host them the same way.
        Dim VM = New WC_ReportMetaEditorViewModel()
        Viewer.DataContext = VM
        WC_WPFApplicationHelper.AddWorkspaceTab(Viewer, "", "", False, True)
    End Sub
    Public Shared Sub Report_ReportMetaDataEditor2()
        Dim Viewer = New ucReportMetaEditor2()
        Dim VM = New WC_ReportMetaEditorViewModel()
        Viewer.DataContext = VM
        WC_WPFApplicationHelper.AddWorkspaceTab(Viewer, "", "", False, True)
    End Sub
    Public Shared Sub Report_DataQueryTool()
        Dim Window = New Belbenix.frmQueryTool
        WC_WPFApplicationHelper.AddWorkspaceTab(Window, False, "", "")
    End Sub
    Public Shared Sub Report_DataQueryTool2()
        Dim Viewer = New ucDataQuery()
        Dim VM = New WC_DataQueryViewModel(0, False)
        Viewer.DataContext = VM
        WC_WPFApplicationHelper.AddWorkspaceTab(Viewer, "", "", False, True)
    End Sub
    Public Shared Sub ReportScheduler_ViewScheduledReports()
        ' Builds the scheduler page address from the secure web-pages path. The edit variant below
        ' adds the JobID as a query string.
        WC_WPFApplicationHelper.AddWorkspaceWebClientTab((New WC_SystemURLManager()).GetWCPagesV12FolderPath_Secure() & "/WebClient/JobScheduler/edit.aspx", "Report Scheduler", False, True)
    End Sub
    Public Shared Sub ReportScheduler_EditScheduledReport(JobID As Integer)
        WC_WPFApplicationHelper.AddWorkspaceWebClientTab((New WC_SystemURLManager()).GetWCPagesV12FolderPath_Secure() & "/WebClient/JobScheduler/edit.aspx?JobID=" & JobID.ToString(), "Report Scheduler", False, True)
    End Sub
    Public Shared Sub Referral_NewReferral()
        ' A positive profile ID opens the referral form, prefilled with the ID and the profile's
        ' report name; any other result opens nothing.
        Dim Profile_ProfileID As Integer = Profile_LookUpProfileID()
        If Profile_ProfileID > 0 Then
            Dim frmReferralInsert As New Belbenix.frmReferralInsert()
            frmReferralInsert.txtProfileID.Text = Profile_ProfileID.ToString
            frmReferralInsert.txtProfileName.Text = WC_ProfileManager.GetProfileReportName(Profile_ProfileID)
            WC_WPFApplicationHelper.AddWorkspaceTab(frmReferralInsert, False, "", "")
        End If
    End Sub
    ''' <summary>
    ''' Skips the lookup and opens the form for the given ID without checking its value.
    ''' </summary>
    Public Shared Sub Referral_NewReferral(ProfileID As Integer)
        Dim frmReferralInsert As New Belbenix.frmReferralInsert()
        frmReferralInsert.txtProfileID.Text = ProfileID.ToString
        frmReferralInsert.txtProfileName.Text = WC_ProfileManager.GetProfileReportName(ProfileID)
        WC_WPFApplicationHelper.AddWorkspaceTab(frmReferralInsert, False, "", "")
    End Sub
    Public Shared Sub AssociationInfo_ViewAssociationInfo()
        Dim Window = New Belbenix.frmAssociationInfo
        WC_WPFApplicationHelper.AddWorkspaceTab(Window, False, "", "")
    End Sub
    Public Shared Sub GetTaosEasterEgg()
        ' The address is opened with the system's default handler only when the user answers Yes.
        If WC_WPFDisplayMessage.DisplayYesNoQuestion("Welcome to Tao's Easter Egg!  Would you like to continue?", "Tao's Easter Egg") = MessageBoxResult.Yes Then
            System.Diagnostics.Process.Start("http://www.sample-destination.example")
        End If
    End Sub
    Public Shared Sub GetSendEmail()
        Dim oEmail As New Belbenix.frmSendEmail
        oEmail.ShowDialog()
    End Sub
    Public Shared Sub ConstantContact_DoNotMailDialog(DoMailAddresses As List(Of WC_NameValue))
        Dim viewer As New ucConstantContactDoNotMailDialog()
        viewer.DoMailAddresses = DoMailAddresses
        ' The addresses are set on the view before it is shown as a 525 by 750 resizable dialog.
        WC_WPFApplicationHelper.ShowDialog(viewer, 525, 750, "Do not mail addresses", 0, 0, ResizeMode.CanResizeWithGrip, Nothing, SizeToContent.Manual)
    End Sub
    ''' <summary>
    ''' Returns the editor's HTML only when ShowDialog returns True; any other result gives an empty
    ''' string.
    ''' </summary>
    Public Shared Function HTMLEditor_EditHTML() As String
        Dim ep As New ucHTMLEditor()
        Return If(WC_WPFApplicationHelper.ShowDialog(ep, 600, 800, "HTML Editor", 0, 0, ResizeMode.CanResizeWithGrip, Nothing, SizeToContent.Manual) = True, ep.HTML(), "")
    End Function
    ''' <summary>
    ''' The editor starts from the source text, and a result other than True returns that source
    ''' unchanged.
    ''' </summary>
    Public Shared Function HTMLEditor_EditHTML(SourceHTMl As String) As String
        Dim ep As New ucHTMLEditor()
        ep.HTML() = SourceHTMl
        Return If(WC_WPFApplicationHelper.ShowDialog(ep, 600, 800, "HTML Editor", 0, 0, ResizeMode.CanResizeWithGrip, Nothing, SizeToContent.Manual) = True, ep.HTML(), SourceHTMl)
    End Function
    ''' <summary>
    ''' Works like the fragment version but wraps the result with ConvertHTMLToFullDocument. A
    ''' result other than True returns an empty string, without conversion.
    ''' </summary>
    Public Shared Function HTMLEditor_EditHTMLFUllDocument() As String
        Dim ep As New ucHTMLEditor()
        Return If(WC_WPFApplicationHelper.ShowDialog(ep, 600, 800, "HTML Editor", 0, 0, ResizeMode.CanResizeWithGrip, Nothing, SizeToContent.Manual) = True, WC_WebUtilities.ConvertHTMLToFullDocument(ep.HTML()), "")
    End Function
    ''' <summary>
    ''' A result other than True returns SourceHTMl exactly as given, not wrapped.
    ''' </summary>
    Public Shared Function HTMLEditor_EditHTMLFUllDocument(SourceHTMl As String) As String
        Dim ep As New ucHTMLEditor()
        ep.HTML() = SourceHTMl
        Return If(WC_WPFApplicationHelper.ShowDialog(ep, 600, 800, "HTML Editor", 0, 0, ResizeMode.CanResizeWithGrip, Nothing, SizeToContent.Manual) = True, WC_WebUtilities.ConvertHTMLToFullDocument(ep.HTML()), SourceHTMl)
    End Function
    ''' <summary>
    ''' The dialog result is ignored, and the method returns whatever the browser's HTML property
    ''' holds after the dialog closes.
    ''' </summary>
    Public Shared Function HTMLTemplate_FindtemplateHTML() As String
        Dim viewer As New ucHTMLTemplateBrowser()
        WC_WPFApplicationHelper.ShowDialog(viewer, 500, 800, "HTML Templates", 0, 0, ResizeMode.CanResizeWithGrip, Nothing, SizeToContent.Manual)
        Return viewer.HTML
    End Function
    Public Shared Sub CE_Credit_EditCreditTypes()
        Dim Viewer = New ucCE_CreditTypes()
        Dim VM = New WC_CE_CreditTypesViewModel()
        Viewer.DataContext = VM
        WC_WPFApplicationHelper.AddWorkspaceTab(Viewer, "Continuing Education Credit Types", "", True, True)
    End Sub
    Public Shared Sub Survey_ViewSurvey(SurveyID As Integer)
        ' Opens the survey in the default browser, using the web-pages path with the SurveyID in
        ' the query string. Editing, below, uses a modal form whose query is limited to that
        ' survey.
        WebBrowsing_ViewWebPageInDefaultBrowser(WC_ApplicationManager.ApplicationInstance.WebsiteFullPathToWCPagesDirectory & "/WCSurveys/Survey.aspx?SurveyID=" & SurveyID.ToString)
    End Sub
    Public Shared Sub Survey_EditSurvey(SurveyID As Integer)
        Dim Window = New Belbenix.frmSurveyMain()
        Window.WindowState = Windows.Forms.FormWindowState.Maximized
        Window.txtSQLText.Text = "Select * From Survey Where SurveyID = " & SurveyID.ToString
        Window.ShowDialog()
    End Sub
    Public Shared Sub MemoryManagement_RunGarbageCollection()
        ' WaitForPendingFinalizers blocks until the finalizers queued by this collection have run,
        ' and only then is the message shown.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        WC_WPFDisplayMessage.DisplayInformationMessage("Memory has been released.", Nothing)
    End Sub
    Public Shared Sub Update_ApplicationFileUpdate()
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmApplicationFileUpdate, False, "", "")
    End Sub
    ''' <summary>
    ''' The scaling setting is stored as WC_AutoScaleDimensions.txt in the application base
    ''' directory, and the file's existence means enabled. Yes deletes the file and rewrites it
    ''' containing "true"; No deletes it. Either answer is followed by a restart notice.
    ''' </summary>
    Public Shared Sub Scaling_EnableOrDisableScaling()

        Dim oDialogResult As Windows.Forms.DialogResult
        Dim AutoScaleFilePath As String = String.Concat(AppDomain.CurrentDomain.BaseDirectory, "\WC_AutoScaleDimensions.txt")
        Dim oAutoScaleFileInfo As System.IO.FileInfo = New IO.FileInfo(AutoScaleFilePath)

        oDialogResult = System.Windows.Forms.MessageBox.Show("Do you wish to enable BETA auto scaling for high DPI screen settings?  Please note this may cause unintended issues.", "Question",
        System.Windows.Forms.MessageBoxButtons.YesNo)

        If oDialogResult = System.Windows.Forms.DialogResult.Yes Or oDialogResult = System.Windows.Forms.DialogResult.No Then

            If oDialogResult = System.Windows.Forms.DialogResult.Yes Then

                ' The old file is deleted before writing, and WriteAllText with append set to
                ' False replaces the content either way.
                If oAutoScaleFileInfo.Exists Then
                    oAutoScaleFileInfo.Delete()
                End If
                My.Computer.FileSystem.WriteAllText(AutoScaleFilePath, "true", False)
            End If
            If (oDialogResult = System.Windows.Forms.DialogResult.No) Then
                If oAutoScaleFileInfo.Exists Then
                    oAutoScaleFileInfo.Delete()
                End If
            End If

            System.Windows.Forms.MessageBox.Show("You must restart BelbeNix Connect before any changes can take place.", "Information", System.Windows.Forms.MessageBoxButtons.OK)
        End If

    End Sub
    ''' <summary>
    ''' Asks the question opposite to the current state: with the file present it offers to disable
    ''' scaling, and without it to enable scaling. Only a Yes answer changes the file and shows the
    ''' restart notice.
    ''' </summary>
    Public Shared Sub Scaling_EnableOrDisableScalingFromLogin()
        Dim AutoScaleFilePath As String = String.Concat(AppDomain.CurrentDomain.BaseDirectory, "\WC_AutoScaleDimensions.txt")
        Dim oAutoScaleFileInfo As System.IO.FileInfo = New IO.FileInfo(AutoScaleFilePath)
        If oAutoScaleFileInfo.Exists Then
            If System.Windows.Forms.MessageBox.Show("Do you wish to disable BETA auto scaling for high DPI screen settings?  Please note this may cause unintended issues.", "Question",
                                                    System.Windows.Forms.MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
                oAutoScaleFileInfo.Delete()
                System.Windows.Forms.MessageBox.Show("You must restart BelbeNix Connect before any changes can take place.", "Information", System.Windows.Forms.MessageBoxButtons.OK)
            End If
        Else
            If Not oAutoScaleFileInfo.Exists Then
                If System.Windows.Forms.MessageBox.Show("Do you wish to enable BETA auto scaling for high DPI screen settings?  Please note this may cause unintended issues.", "Question",
                                 System.Windows.Forms.MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
                    ' FileInfo.Delete does nothing when the file is absent, so this call cannot
                    ' fail here before WriteAllText creates the file.
                    oAutoScaleFileInfo.Delete()
                    My.Computer.FileSystem.WriteAllText(AutoScaleFilePath, "true", False)
                    System.Windows.Forms.MessageBox.Show("You must restart BelbeNix Connect before any changes can take place.", "Information", System.Windows.Forms.MessageBoxButtons.OK)
                End If
            End If

        End If

    End Sub
End Class
