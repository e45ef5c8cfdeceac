' Shared command entry points that open screens, dialogs, web pages and reports in the workspace.
' Most follow one pattern: they may check a permission with CanExecuteCommand, build a WPF user
' control with a new view model as its DataContext (or create a Belbenix form), and then add a
' workspace tab, bring forward a tab that is already open, or show a modal dialog and read back
' its result. Each Report_ViewReport overload fills a WC_ReportViewModel from its arguments and
' hands it either to a new tab or to Report_ViewReport_WPFViewer. The overloads that build the
' view model themselves also turn a missing-report error into an offer to download reports. The
' help commands only pass an address to the in-application browser or the default browser helper.
Imports System.IO
Imports System.Windows
Imports BelreNo
Imports WelviNo
Imports MinoFen
Imports ElsaRo
Imports BeltaNo

Partial Public Class WC_WPFCommands

#Region "Event Signups"

#End Region

    ''' <summary>
    ''' Queues each signup's EventSignUpID on the refund form in list order, then shows the form
    ''' modally. On OK the result holds exactly two ArrayLists: index 0 is ReturnIDs and index 1 is
    ''' ReturnNotRefundedIDs. Any other dialog result returns an empty list, so callers must check
    ''' Count before indexing. For example, three signups confirmed with OK give a list of two
    ''' entries, whatever the split between refunded and not refunded.
    ''' </summary>
    Public Shared Function Refunds_RefundCCPayments(RefundList As List(Of WC_EventSignUpHTViewModel)) As List(Of ArrayList)
        Dim ReturnData As New List(Of ArrayList)
        Dim frm As New Belbenix.frmCreditCardRefunds
        ' The refund mode is set before any IDs are queued or the dialog is shown. The IDs added
        ' below are event signup IDs, which is the kind of ID this mode names.
        frm.CreditCardRefundMode = Belbenix.frmCreditCardRefunds.CreditCardRefundModeEnum.EventSignUps
        For Each eventsignupht In RefundList
            frm.AddEventSignUpHTIDToArrayList(eventsignupht.EventSignUpsHT.EventSignUpID)
        Next
        frm.ShowDialog()
        ' The form is a Windows Forms form, so its result is compared with the Windows Forms
        ' DialogResult rather than the WPF MessageBoxResult.
        If frm.DialogResult = System.Windows.Forms.DialogResult.OK Then
            ReturnData.Add(frm.ReturnIDs)
            ReturnData.Add(frm.ReturnNotRefundedIDs)
        End If
        Return ReturnData

    End Function

    ''' <summary>
    ''' Runs only for users who pass the Revenue_Module check. It keeps a single posting tab: when a
    ''' ucPostTransactions control is already open, that tab is selected instead of opening a second
    ''' one.
    ''' </summary>
    Public Shared Sub Transaction_PostTransactions()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Revenue_Module, False) = True Then
            If WC_WPFApplicationHelper.IsWorkspaceUserControlOpen(GetType(ucPostTransactions)) = False Then
                Dim ctrl As New ucPostTransactions
                Dim vm As New WC_PostTransactionsViewModel
                ctrl.DataContext = vm
                WC_WPFApplicationHelper.AddWorkspaceTab(ctrl, "", "", False, True)
            Else
                WC_WPFApplicationHelper.SetSelectedWorkspaceTab(GetType(ucPostTransactions))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the event price and returns the revenue item table only when ItemNum is greater than
    ''' zero. Otherwise it returns an empty DataTable with no columns. For example, ItemNum 0 gives
    ''' the empty table, and ItemNum 17 gives GetRevenueItemDataTable(17). The WC_EventPrice created
    ''' on the declaration line is replaced by the manager's result.
    ''' </summary>
    Public Shared Function RevenueItems_GetRevenueItemsDataTableFromEventPriceID(EventPriceID As Integer) As DataTable
        Dim ReturnData As New DataTable
        Dim mgr As New WC_RevenueItemManager
        Dim eventpricemgr As New WC_EventPriceManager
        Dim eventPrice As New WC_EventPrice
        eventPrice = eventpricemgr.GetEventPrice(EventPriceID, False, False)
        If eventPrice.ItemNum > 0 Then
            ReturnData = mgr.GetRevenueItemDataTable(eventPrice.ItemNum)
        End If
        Return ReturnData
    End Function

    ''' <summary>
    ''' After the same Revenue_Module check, opens a relative route inside the back-office
    ''' single-page app through the web browsing helper.
    ''' </summary>
    Public Shared Sub RevenueItems_GoToPricingCalculationWeb()
        If WC_WPFCommands.CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Revenue_Module, False) = True Then
            WC_WPFCommands.WebBrowsing_ViewWebPageInBackOfficeSpaApp("/revenue/pricing-calculations")
        End If
    End Sub

    ''' <summary>
    ''' OnlyActiveTypes defaults to False, so a call with no argument passes False to the manager
    ''' and gets whatever it returns for that flag.
    ''' </summary>
    Public Shared Function GatewayType_GetGatewayTypes(Optional OnlyActiveTypes As Boolean = False) As DataTable
        Dim ReturnData As New DataTable
        Dim mgr As New WC_GatewayTypeManager
        ReturnData = mgr.GetGatewayTypeDataTable(OnlyActiveTypes)
        Return ReturnData
    End Function

    ''' <summary>
    ''' Does not check IsWorkspaceUserControlOpen first. Whether an existing gateway tab is reused
    ''' is left to AddWorkspaceTab.
    ''' </summary>
    Public Shared Sub CCGateway_ManageCCGateways()
        Dim ctrl As New ucCreditCardGateways
        Dim vm As New WC_CCGatewaysViewModel
        ctrl.DataContext = vm
        WC_WPFApplicationHelper.AddWorkspaceTab(ctrl, "Credit Card Gateways", "", False, True)
    End Sub

    ''' <summary>
    ''' Adds the single content ID to the web content form and then shows it. The add call must come
    ''' first so the form has a record to display.
    ''' </summary>
    Public Shared Sub WebContent_ViewWebContent(ContentID As Integer)
        Dim frm As New Belbenix.IG_WebContent
        frm.AddMultipleContentRecordsToWebContentMainForm_Add(ContentID)
        frm.AddMultipleContentRecordsToWebContentMainFormShow(False)
    End Sub

    Public Shared Sub WebContent_NewWebContent()
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmWebContentInsert, False, "", "")
    End Sub

    ''' <summary>
    ''' Shows the quick-image form modally and returns the ContentID the form holds after it closes.
    ''' The dialog result is not checked, so on cancel the caller gets whatever ID the form left
    ''' there.
    ''' </summary>
    Public Shared Function WebContent_NewWebContentImage() As Integer
        Dim frm As New Belbenix.frmWebContentQuickImage
        frm.ShowDialog()
        Return frm.ContentID
    End Function

    ''' <summary>
    ''' Same flow as the image command, for documents: the ContentID is read after the modal form
    ''' closes, whatever the dialog result.
    ''' </summary>
    Public Shared Function WebContent_NewWebContentDocument() As Integer
        Dim frm As New Belbenix.frmWebContentQuickDocument
        frm.ShowDialog()
        Return frm.ContentID
    End Function

    ''' <summary>
    ''' Passes the user role ID, the temp folder and a base name of "WebContent" plus the ID
    ''' (ContentID 42 gives "WebContent42") to OpenWebContentDocumentLocally. The path it returns
    ''' goes to Process.Start, which opens it with the program the shell associates with that file
    ''' type.
    ''' </summary>
    Public Shared Sub WebContent_OpenFileLocallyForReview(ContentID As Integer)
        System.Diagnostics.Process.Start(WC_WebContentManager.OpenWebContentDocumentLocally(ContentID, WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, Path.GetTempPath, "WebContent" & ContentID.ToString))
    End Sub

    Public Shared Sub WebContent_FindWebContent()
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmWebContentBrowser, False, "", "")
    End Sub


    ''' <summary>
    ''' The CMS2 flag chooses the template manager: False opens frmTemplateManager and True opens
    ''' frmTemplateManager2.
    ''' </summary>
    Public Shared Sub WebContent_ViewTemplateManager_VersionSpecific()
        If WC_ApplicationManager.ApplicationInstance.CMS2 = False Then
            WC_WPFCommands.WebContent_ViewTemplateManager()
        Else
            WC_WPFCommands.WebContent_ViewTemplateManager2()
        End If
    End Sub

    Public Shared Sub WebContent_ViewTemplateManager()
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmTemplateManager, False, "", "")
    End Sub

    Public Shared Sub WebContent_ViewTemplateManager2()
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmTemplateManager2, False, "", "")
    End Sub

    ''' <summary>
    ''' Shows the image selector modally and returns the chosen item's HTMLImageTag only when the
    ''' dialog result is a WC_WebContent. Any other result, including Nothing, fails the TypeOf test
    ''' and returns an empty string.
    ''' </summary>
    Public Shared Function WebContent_FindWebContentImageHTMLTag() As String
        Dim ReturnHTMLTag As String = ""
        Dim ctrl As New ucImageSelector
        Dim vm As New WC_WebContentImageSelectorViewModel
        ctrl.DataContext = vm
        ' SizeToContent.Manual keeps the fixed size passed here instead of sizing to the
        ' selector's content, and CanResizeWithGrip lets the user resize the dialog.
        Dim WebContent As Object = WC_WPFApplicationHelper.ShowDialog(ctrl, 500, 800, "Web Content Images", 0, 0, ResizeMode.CanResizeWithGrip, Nothing, SizeToContent.Manual)
        If TypeOf (WebContent) Is WC_WebContent Then
            ReturnHTMLTag = DirectCast(WebContent, WC_WebContent).HTMLImageTag
        End If
        Return ReturnHTMLTag
    End Function

    Public Shared Sub WebInput_FindWebInputRecords()
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmWebInputBrowser, False, "", "")
    End Sub

#Region "BelbenixWeb Help"

    ''' <summary>
    ''' Opens the release notes inside the application rather than in the default browser, with the
    ''' same four False options as the other in-application help pages.
    ''' </summary>
    Public Shared Sub Help_ViewReleaseNotes()
        WC_WPFCommands.WebBrowsing_ViewWebPageInApplication("https://support.vendor.example/hc/en-us/sections/205510768-Release-Notes?utm_source=SmartClient&utm_medium=SmartClientRecentReleaseMenu", "Release Notes", False, False, False, False)
    End Sub

    ''' <summary>
    ''' Encrypts the client profile ID with WC_Encryption and appends the result as the PID query
    ''' value, so the plain profile number is not placed in the address.
    ''' </summary>
    Public Shared Sub Help_SubmitSupportRequest()
        Dim corp As New WC_WelraNoUtilities
        Dim enc As New WC_Encryption
        Dim pid As Integer = corp.GetClientWelraNoProfileID
        Dim url As String = enc.Encrypt(pid.ToString)
        Dim Pageurl As String = "http://corp.product.example/CALLANIX/External/WCPages/WCTasks/TaskInsert.aspx?PID=" & url
        WC_WPFCommands.WebBrowsing_ViewWebPageInApplication(Pageurl, "Submit Support Request", False, False, False, False)
    End Sub

    ''' <summary>
    ''' Builds the address the same way as the support request command; only the target page and the
    ''' tab title differ.
    ''' </summary>
    Public Shared Sub Help_ViewSupportCaseHistory()
        Dim corp As New WC_WelraNoUtilities
        Dim enc As New WC_Encryption
        Dim pid As Integer = corp.GetClientWelraNoProfileID
        Dim url As String = enc.Encrypt(pid.ToString)
        Dim Pageurl As String = "http://corp.product.example/CALLANIX/External/WCPages/WCTasks/ProfileActivityBoard.aspx?PID=" & url
        WC_WPFCommands.WebBrowsing_ViewWebPageInApplication(Pageurl, "Support Case History", False, False, False, False)
    End Sub

    ''' <summary>
    ''' This and the following help links open in the default browser, outside the workspace, rather
    ''' than in the in-application browser.
    ''' </summary>
    Public Shared Sub Help_ViewBelbenixUniversity()
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser("http://www.training.example")
    End Sub

    Public Shared Sub Help_ViewBelbenixCommunity()
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser("http://www.forum.example")
    End Sub

    Public Shared Sub Help_GoToAssist()
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser("http://www.vendor.example/meet")
    End Sub

    ''' <summary>
    ''' Shows the about box modally and ignores its result.
    ''' </summary>
    Public Shared Sub Help_About()
        Dim dlg As New Belbenix.frmAbout
        dlg.ShowDialog()
    End Sub

    Public Shared Sub Help_ViewSyvaTixHelp()
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser("https://help.helpcenter.example")
    End Sub

    ''' <summary>
    ''' Opens the feedback portal in the default browser.
    ''' </summary>
    Public Shared Sub OpenSyvaTixFeedback()
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser("https://portal.prodpad.com/YOUR_PRODPAD_PORTAL_ID")
    End Sub

    ''' <summary>
    ''' Shows the news dialog only when HasBelbenixNewsItemsToDisplay(True) reports items; otherwise
    ''' it shows an information message. Any exception from the check or the dialog is displayed as
    ''' an error and not rethrown, so callers never see a failure from this command.
    ''' </summary>
    Public Shared Sub Help_BelbenixNewsDisplay()
        Try
            Dim corp As New Belbenix.IG_WelraNoUtilities
            If corp.HasBelbenixNewsItemsToDisplay(True) = True Then
                Dim frm As New Belbenix.frmBelbenixDialog
                frm.ShowDialog()
            Else
                WC_WPFDisplayMessage.DisplayInformationMessage("There is no current BelbeNix News to display.", Nothing)
            End If
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the help video editor as a tab with a new WC_HelpVideoViewModel as its DataContext,
    ''' without first checking for an open editor.
    ''' </summary>
    Public Shared Sub Help_EditHelpVideos()
        Dim ctrl As New ucVideoHelpEditor
        Dim vm As New WC_HelpVideoViewModel
        ctrl.DataContext = vm
        WC_WPFApplicationHelper.AddWorkspaceTab(ctrl, "Help Videos", "", False, True)
    End Sub

    ''' <summary>
    ''' Does nothing, and shows no message, unless IsEvratorAdmin is set. For admins it keeps a
    ''' single license viewer tab, selecting the existing one when it is already open.
    ''' </summary>
    Public Shared Sub Help_OpenProductLicenseViewer()
        If WC_ApplicationManager.ApplicationInstance.IsEvratorAdmin Then
            If WC_WPFApplicationHelper.IsWorkspaceUserControlOpen(GetType(ucProductLicenseViewer)) = False Then
                Dim ctrl As New ucProductLicenseViewer
                WC_WPFApplicationHelper.AddWorkspaceTab(ctrl, "", "", False, True)
            Else
                WC_WPFApplicationHelper.SetSelectedWorkspaceTab(GetType(ucProductLicenseViewer))
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Index 0 is selected in both cases. When the tab container was empty, the home tab added just
    ''' before is that index.
    ''' </summary>
    Public Shared Sub Dashboard_ViewHomeDashboard()
        If WC_WPFApplicationHelper.GetMainTabContainer.Tabs.Count = 0 Then
            WC_WPFApplicationHelper.GetMainTabContainer.AddHomeTab()
        End If
        WC_WPFApplicationHelper.SetSelectedWorkspaceTabByTabIndex(0)
    End Sub

    ''' <summary>
    ''' Adds the startup form as a tab, passing True where the other form tabs in this file pass
    ''' False.
    ''' </summary>
    Public Shared Sub Dashboard_ViewDashboard()
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmStartUp, True, "", "")
    End Sub

#Region "Report Designer"

    Public Sub Report_ReportDesignerNewReport()
    End Sub

    Private Sub ReportDesigner_ViewReport(ByVal Sender As System.Object, ByVal s As String)

    End Sub

    Private Sub ReportDesigner_SaveReportPathChanged(ByVal Sender As System.Object, ByVal s As String)

    End Sub

    Public Shared Sub Report_ReportDesignerSetWorkspacHeader(WorkspaceTab As WC_WorkspaceTabItem, ReportPath As String)

    End Sub

    Public Shared Sub Report_ReportDesignerEditReport(ReportPath As String)

    End Sub

    ''' <summary>
    ''' ProfileID and CommaSeparatedProfileIDs both add to vm.ProfileIDs, so they can be combined.
    ''' For example, ProfileID 5 with "7,9" gives ProfileIDs 5, 7 and 9, while a ProfileID of zero
    ''' or less adds nothing. A non-numeric entry makes CInt throw, and because that message does
    ''' not contain "does not exist" the exception is rethrown. Only this overload sets
    ''' GetReportRecordSelection.
    ''' </summary>
    Public Shared Sub Report_ViewReport(ReportPath As String, Optional ReportUsesSQLCommandInsteadOfATable As Boolean = False, Optional ProfileID As Integer = 0, Optional PrintDirectly As Boolean = False, Optional ShowInTab As Boolean = False, Optional IgnoreCustomDirectoryLocation As Boolean = False, Optional GetReportRecordSelection As Boolean = False, Optional CommaSeparatedProfileIDs As String = "")
        Try
            Dim ReportViewerControl As New ucReportViewer
            Dim vm As New WC_ReportViewModel(ReportPath)
            vm.PrintDirectly = PrintDirectly
            vm.ReportUsesSQLCommandInsteadOfATable = ReportUsesSQLCommandInsteadOfATable
            vm.IgnoreCustomDirectoryLocation = IgnoreCustomDirectoryLocation
            vm.GetReportRecordSelection = GetReportRecordSelection
            If ProfileID > 0 Then
                vm.ProfileIDs.Add(ProfileID)
            End If
            If CommaSeparatedProfileIDs.Trim <> "" Then
                For Each ID As String In WC_ArrayListHelper.ConvertCommaSeperatedStringToArrayList(CommaSeparatedProfileIDs, True)
                    vm.ProfileIDs.Add(CInt(ID))
                Next
            End If
            ' With ShowInTab the control gets the view model and becomes a tab. Otherwise the view
            ' model goes to Report_ViewReport_WPFViewer and the control created above is not
            ' shown.
            If ShowInTab = True Then
                ReportViewerControl.DataContext = vm
                WC_WPFApplicationHelper.AddWorkspaceTab(ReportViewerControl, "", "", False, True)
            Else
                Report_ViewReport_WPFViewer(vm)
            End If
        Catch ex As Exception
            ' A missing report is recognized only by the text "does not exist" in the message.
            ' Answering Yes opens the report download and swallows the exception, so the report is
            ' not shown. Answering No, or any other error, rethrows to the caller.
            If ex.Message.Contains("does not exist") Then
                Dim Results As MessageBoxResult = WC_WPFDisplayMessage.DisplayYesNoQuestion("The report you are attempting to access does not exist on your computer.  Would you like to update your reports now?", Nothing)
                If Results = MessageBoxResult.Yes Then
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
    ''' Each SelectParameter element must be an array with at least three items: parameter name,
    ''' subreport name and value. For example, {"Region", "Summary", 4} becomes a setter with those
    ''' names and the value 4. An element that is not an array, or is shorter than three items,
    ''' throws inside the Try, and that exception is rethrown.
    ''' </summary>
    Public Shared Sub Report_ViewReport(ReportPath As String, SelectParameter As ArrayList, Optional ReportUsesSQLCommandInsteadOfATable As Boolean = False, Optional ProfileID As Integer = 0, Optional PrintDirectly As Boolean = False, Optional ShowInTab As Boolean = False, Optional IgnoreCustomDirectoryLocation As Boolean = False)

        Try
            Dim ReportViewerControl As New ucReportViewer
            Dim vm As New WC_ReportViewModel(ReportPath)
            vm.PrintDirectly = PrintDirectly
            vm.ReportUsesSQLCommandInsteadOfATable = ReportUsesSQLCommandInsteadOfATable
            vm.IgnoreCustomDirectoryLocation = IgnoreCustomDirectoryLocation
            If ProfileID > 0 Then
                vm.ProfileIDs.Add(ProfileID)
            End If

            For Each SelectionArray As Array In SelectParameter
                Dim paramSetter As New WC_ReportParameterSetter
                ' The first two items are converted to strings, while the value at index 2 is
                ' stored as the original object, so its type reaches the setter unchanged.
                paramSetter.ParameterName = SelectionArray(0).ToString
                paramSetter.SubReportName = SelectionArray(1).ToString
                paramSetter.ParameterValue = SelectionArray(2)
                vm.ReportParameterSetters.Add(paramSetter)
            Next
            If ShowInTab = True Then
                ReportViewerControl.DataContext = vm
                WC_WPFApplicationHelper.AddWorkspaceTab(ReportViewerControl, "", "", False, True)
            Else
                Report_ViewReport_WPFViewer(vm)
            End If
        Catch ex As Exception
            If ex.Message.Contains("does not exist") Then
                Dim Results As MessageBoxResult = WC_WPFDisplayMessage.DisplayYesNoQuestion("The report you are attempting to access does not exist on your computer.  Would you like to update your reports now?", Nothing)
                If Results = MessageBoxResult.Yes Then
                    Report_OpenReportDownload()
                Else
                    Throw ex
                End If
            Else
                Throw ex
            End If
        End Try
    End Sub


    Public Shared Sub Report_ViewReport(ReportPath As String, SelectParameter As ArrayList, ParameterPickListValues As Array, Optional ReportUsesSQLCommandInsteadOfATable As Boolean = False, Optional ProfileID As Integer = 0, Optional PrintDirectly As Boolean = False, Optional ShowInTab As Boolean = False, Optional IgnoreCustomDirectoryLocation As Boolean = False)
        ' The array holds name/value pairs in order (frmProfilesMainContacts): a parameter name, then the list of its
        ' values; each pair becomes a pick list of the overload below.
        Dim PickLists As New List(Of WC_ReportParameterPickList)
        ' Stepping by two up to Length - 2 pairs each name with the item after it. With Length 5,
        ' i takes the values 0 and 2, and a trailing name at index 4 that has no values is
        ' ignored. With Length 0 or 1 the loop does not run and an empty list is passed on. Each
        ' value is stored as its ToString text.
        For i As Integer = 0 To ParameterPickListValues.Length - 2 Step 2
            Dim PickList As New WC_ReportParameterPickList
            PickList.ParameterName = ParameterPickListValues(i).ToString
            For Each Value In ParameterPickListValues(i + 1)
                PickList.ParameterPickListValues.Add(Value.ToString)
            Next
            PickLists.Add(PickList)
        Next
        ' Delegates to the overload that takes a list of WC_ReportParameterPickList, so the error
        ' handling and display there apply.
        Report_ViewReport(ReportPath, SelectParameter, PickLists, ReportUsesSQLCommandInsteadOfATable, ProfileID, PrintDirectly, ShowInTab, IgnoreCustomDirectoryLocation)
    End Sub

    ''' <summary>
    ''' Adds the SelectParameter setters first and then applies the pick lists by parameter name. A
    ''' pick list that names a parameter from SelectParameter is therefore applied after that setter
    ''' is already in ReportParameterSetters.
    ''' </summary>
    Public Shared Sub Report_ViewReport(ReportPath As String, SelectParameter As ArrayList, ParameterPickListValues As List(Of WC_ReportParameterPickList), Optional ReportUsesSQLCommandInsteadOfATable As Boolean = False, Optional ProfileID As Integer = 0, Optional PrintDirectly As Boolean = False, Optional ShowInTab As Boolean = False, Optional IgnoreCustomDirectoryLocation As Boolean = False)

        Try
            Dim ReportViewerControl As New ucReportViewer
            Dim vm As New WC_ReportViewModel(ReportPath)
            vm.PrintDirectly = PrintDirectly
            vm.ReportUsesSQLCommandInsteadOfATable = ReportUsesSQLCommandInsteadOfATable
            vm.IgnoreCustomDirectoryLocation = IgnoreCustomDirectoryLocation

            If ProfileID > 0 Then
                vm.ProfileIDs.Add(ProfileID)
            End If

            For Each SelectionArray As Array In SelectParameter
                Dim paramSetter As New WC_ReportParameterSetter
                paramSetter.ParameterName = SelectionArray(0).ToString
                paramSetter.SubReportName = SelectionArray(1).ToString
                paramSetter.ParameterValue = SelectionArray(2)
                vm.ReportParameterSetters.Add(paramSetter)
            Next

            For Each item In ParameterPickListValues
                ' Each pick list's strings are converted to a list of objects before being passed
                ' to SetReportParameterSetterPickListValue.
                vm.SetReportParameterSetterPickListValue(item.ParameterName, WC_ListHelper.ConvertListOfStringToListOfObject(item.ParameterPickListValues))
            Next
            If ShowInTab = True Then
                ReportViewerControl.DataContext = vm
                WC_WPFApplicationHelper.AddWorkspaceTab(ReportViewerControl, "", "", False, True)
            Else
                Report_ViewReport_WPFViewer(vm)
            End If
        Catch ex As Exception
            If ex.Message.Contains("does not exist") Then
                Dim Results As MessageBoxResult = WC_WPFDisplayMessage.DisplayYesNoQuestion("The report you are attempting to access does not exist on your computer.  Would you like to update your reports now?", Nothing)
                If Results = MessageBoxResult.Yes Then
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
    ''' Same flow as the previous overload but with pick lists only, so no parameter setters are
    ''' added from a selection array.
    ''' </summary>
    Public Shared Sub Report_ViewReport(ReportPath As String, ParameterPickListValues As List(Of WC_ReportParameterPickList), Optional ReportUsesSQLCommandInsteadOfATable As Boolean = False, Optional ProfileID As Integer = 0, Optional PrintDirectly As Boolean = False, Optional ShowInTab As Boolean = False, Optional IgnoreCustomDirectoryLocation As Boolean = False)

        Try
            Dim ReportViewerControl As New ucReportViewer
            Dim vm As New WC_ReportViewModel(ReportPath)
            vm.PrintDirectly = PrintDirectly
            vm.ReportUsesSQLCommandInsteadOfATable = ReportUsesSQLCommandInsteadOfATable
            vm.IgnoreCustomDirectoryLocation = IgnoreCustomDirectoryLocation

            If ProfileID > 0 Then
                vm.ProfileIDs.Add(ProfileID)
            End If

            For Each item In ParameterPickListValues
                vm.SetReportParameterSetterPickListValue(item.ParameterName, WC_ListHelper.ConvertListOfStringToListOfObject(item.ParameterPickListValues))
            Next
            If ShowInTab = True Then
                ReportViewerControl.DataContext = vm
                WC_WPFApplicationHelper.AddWorkspaceTab(ReportViewerControl, "", "", False, True)
            Else
                Report_ViewReport_WPFViewer(vm)
            End If
        Catch ex As Exception
            If ex.Message.Contains("does not exist") Then
                Dim Results As MessageBoxResult = WC_WPFDisplayMessage.DisplayYesNoQuestion("The report you are attempting to access does not exist on your computer.  Would you like to update your reports now?", Nothing)
                If Results = MessageBoxResult.Yes Then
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
    ''' Sets vm.SelectionCriteria from the string and adds no parameter setters or pick lists;
    ''' otherwise it follows the shared report flow.
    ''' </summary>
    Public Shared Sub Report_ViewReport(ReportPath As String, SelectionCriteria As String, Optional ReportUsesSQLCommandInsteadOfATable As Boolean = False, Optional ProfileID As Integer = 0, Optional PrintDirectly As Boolean = False, Optional ShowInTab As Boolean = False, Optional IgnoreCustomDirectoryLocation As Boolean = False)
        Try
            Dim ReportViewerControl As New ucReportViewer
            Dim vm As New WC_ReportViewModel(ReportPath)
            vm.PrintDirectly = PrintDirectly
            vm.ReportUsesSQLCommandInsteadOfATable = ReportUsesSQLCommandInsteadOfATable
            vm.IgnoreCustomDirectoryLocation = IgnoreCustomDirectoryLocation
            vm.SelectionCriteria = SelectionCriteria
            If ProfileID > 0 Then
                vm.ProfileIDs.Add(ProfileID)
            End If
            If ShowInTab = True Then
                ReportViewerControl.DataContext = vm
                WC_WPFApplicationHelper.AddWorkspaceTab(ReportViewerControl, "", "", False, True)
            Else
                Report_ViewReport_WPFViewer(vm)
            End If
        Catch ex As Exception
            If ex.Message.Contains("does not exist") Then
                Dim Results As MessageBoxResult = WC_WPFDisplayMessage.DisplayYesNoQuestion("The report you are attempting to access does not exist on your computer.  Would you like to update your reports now?", Nothing)
                If Results = MessageBoxResult.Yes Then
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
    ''' Combines every input: selection criteria, parameter setters from SelectParameter, then pick
    ''' lists, in that order, before the same tab or viewer choice.
    ''' </summary>
    Public Shared Sub Report_ViewReport(ReportPath As String, SelectParameter As ArrayList, ParameterPickListValues As List(Of WC_ReportParameterPickList), SelectionCriteria As String, Optional ReportUsesSQLCommandInsteadOfATable As Boolean = False, Optional ProfileID As Integer = 0, Optional PrintDirectly As Boolean = False, Optional ShowInTab As Boolean = False, Optional IgnoreCustomDirectoryLocation As Boolean = False)

        Try

            Dim ReportViewerControl As New ucReportViewer
            Dim vm As New WC_ReportViewModel(ReportPath)
            vm.PrintDirectly = PrintDirectly
            vm.ReportUsesSQLCommandInsteadOfATable = ReportUsesSQLCommandInsteadOfATable
            vm.IgnoreCustomDirectoryLocation = IgnoreCustomDirectoryLocation
            vm.SelectionCriteria = SelectionCriteria
            If ProfileID > 0 Then
                vm.ProfileIDs.Add(ProfileID)
            End If

            For Each SelectionArray As Array In SelectParameter
                Dim paramSetter As New WC_ReportParameterSetter
                paramSetter.ParameterName = SelectionArray(0).ToString
                paramSetter.SubReportName = SelectionArray(1).ToString
                paramSetter.ParameterValue = SelectionArray(2)
                vm.ReportParameterSetters.Add(paramSetter)
            Next

            For Each item In ParameterPickListValues
                vm.SetReportParameterSetterPickListValue(item.ParameterName, WC_ListHelper.ConvertListOfStringToListOfObject(item.ParameterPickListValues))
            Next
            If ShowInTab = True Then
                ReportViewerControl.DataContext = vm
                WC_WPFApplicationHelper.AddWorkspaceTab(ReportViewerControl, "", "", False, True)
            Else
                Report_ViewReport_WPFViewer(vm)
            End If
        Catch ex As Exception
            ' Same error handling as the other overloads: a "does not exist" message offers the
            ' report download, and every other case is rethrown.
            If ex.Message.Contains("does not exist") Then
                Dim Results As MessageBoxResult = WC_WPFDisplayMessage.DisplayYesNoQuestion("The report you are attempting to access does not exist on your computer.  Would you like to update your reports now?", Nothing)
                If Results = MessageBoxResult.Yes Then
                    Report_OpenReportDownload()
                Else
                    Throw ex
                End If
            Else
                Throw ex
            End If
        End Try
    End Sub

#End Region


End Class
