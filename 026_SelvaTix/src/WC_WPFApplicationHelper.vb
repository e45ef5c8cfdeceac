' Static helpers that reach the running WPF application's main window through
' Application.Current.MainWindow, cast to IMainWindow, and use its tab container, main container
' and navigation panes, so callers can open, find, select and remove workspace tabs without
' holding window references. The tab-opening methods wrap their work in the main container's
' status progress bar and stop it on every exit path, including the early exit when an existing
' tab is reused. Other members pass through to shared managers and the background-process list
' kept in WC_WPFCommonDataManager, read application resources and file versions, and pump the
' dispatcher. The window-related calls assume a main window implementing IMainWindow already
' exists and that they run on the UI thread that owns it.
Imports System.Windows.Controls

Public Class WC_WPFApplicationHelper

#Region " Any Methods to get specific WC_WPF informaion from WC_WPF "

    ''' <summary>
    ''' CType yields Nothing when there is no main window and throws InvalidCastException when the
    ''' window does not implement IMainWindow; every container getter below goes through this cast.
    ''' </summary>
    Public Shared Function GetMainWindow() As IMainWindow
        Return CType(System.Windows.Application.Current.MainWindow, IMainWindow)
    End Function

    ''' <summary>
    ''' Returns the same main window typed only as a ContentControl, for callers that need its WPF
    ''' members rather than the IMainWindow contract.
    ''' </summary>
    Public Shared Function GetMainWindowControl() As ContentControl
        Return System.Windows.Application.Current.MainWindow
    End Function

    ''' <summary>
    ''' Each container getter reads the main window again on every call, so nothing is cached here
    ''' and the result always follows the current main window.
    ''' </summary>
    Public Shared Function GetMainTabContainer() As IMainTabContainer
        Return GetMainWindow.GetTabContainer
    End Function

    Public Shared Function GetMainContainer() As IMainContainer
        Return GetMainWindow.GetContainer
    End Function

    Public Shared Function GetMainLeftNavigationContainer() As IMainLeftNavigation
        Return GetMainWindow.GetLeftNavigation
    End Function

    Public Shared Function GetMainTopNavigationContainer() As IMainTopNavigation
        Return GetMainWindow.GetTopNavigation
    End Function

    Public Shared Function GetWebMasterPage() As String
        Return "SmartClient"
    End Function

    ''' <summary>
    ''' The manager getters return the shared instances typed as Object, so callers must cast to the
    ''' concrete manager type before use.
    ''' </summary>
    Public Shared Function GetAssociationInfoManager() As Object
        Return WC_WPFCommonDataManager.AssociationInfoManager
    End Function

    Public Shared Function GetWC_SessionManager() As Object
        Return WC_WPFCommonDataManager.WC_SessionManager
    End Function

    Public Shared Function GetProductLicenseManager() As Object
        Return WC_WPFCommonDataManager.ProductLicenseManager
    End Function

    Public Shared Function GetReportsMetaManager() As Object
        Return WC_WPFCommonDataManager.ReportMetaManager
    End Function

    Public Shared Function GetConfigSettingManager() As Object
        Return WC_WPFCommonDataManager.ConfigSettingsManager
    End Function

#End Region

#Region " Any Mouse/Cursor Feedback / Pause Methods "

    ''' <summary>
    ''' Mouse.OverrideCursor applies to the whole application, whatever control is under the
    ''' pointer, until DisplayMouseDefaultCursor replaces it.
    ''' </summary>
    Public Shared Sub DisplayMouseWaitCursor()
        System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait
    End Sub

    ''' <summary>
    ''' Setting Arrow rather than Nothing keeps an override in place, so controls that define their
    ''' own cursor still show the arrow.
    ''' </summary>
    Public Shared Sub DisplayMouseDefaultCursor()
        System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow
    End Sub

    Public Shared Sub ShowStatusProgressBar()
        ' The progress bar wrappers forward to the main container and add no state of their own.
        GetMainContainer.ShowStatusProgressBar()
    End Sub

    Public Shared Sub ShowStatusProgressBarDefinitive()
        GetMainContainer.ShowStatusProgressDefinitive()
    End Sub

    Public Shared Sub ShowStatusProgressDefinitive(ByVal totalItems As Integer)
        GetMainContainer.ShowStatusProgressDefinitive(totalItems)
    End Sub

    Public Shared Sub ShowStatusProgressBarDefinitiveReportProgress(ByVal progress As Double)
        GetMainContainer.ShowStatusProgressDefinitiveReportProgress(progress)
    End Sub

    ''' <summary>
    ''' VB picks this overload or the Double one from the argument's static type, so an Integer such
    ''' as 5 arrives here as currentItem and a Double such as 0.5 goes to the Double overload as
    ''' progress.
    ''' </summary>
    Public Shared Sub ShowStatusProgressBarDefinitiveReportProgress(ByVal currentItem As Integer)
        GetMainContainer.ShowStatusProgressDefinitiveReportProgress(currentItem)
    End Sub

    Public Shared Sub StopStatusProgressBar()
        GetMainContainer.StopStatusProgressBar()
    End Sub

    Public Shared Sub StopStatusProgressBar_DefaultPause()
        ' Delegates with 1000 ms, so the bar is stopped about one second after the call.
        StopStatusProgressBar_CustomPause(1000)
    End Sub

    Public Shared Sub StopStatusProgressBar_CustomPause(ByVal PauseBeforeStopInMilliseconds As Integer)
        ' Zero or a negative pause skips both the dispatcher pump and the sleep and stops the bar
        ' at once.
        If PauseBeforeStopInMilliseconds > 0 Then
            ' Pumping first lets pending render and input work run, so the bar shows its latest
            ' state before Thread.Sleep blocks the UI thread for the pause.
            DoEvents()
            System.Threading.Thread.Sleep(PauseBeforeStopInMilliseconds)
        End If
        GetMainContainer.StopStatusProgressBar()
    End Sub

#End Region

#Region " Add / Remove / Select / Check Workspace Tabs By Methods "

    ''' <summary>
    ''' Opens a WPF user control as a closable workspace tab. With UseExistingIfExists, a tab whose
    ''' content has the same runtime type is selected instead and nothing is added, so that mode
    ''' never opens a second instance of the same control class.
    ''' </summary>
    Public Shared Sub AddWorkspaceTab(ByVal ChildControl As BeltaNo.WC_UserControl, Optional ByVal Title As String = "", Optional ByVal ToolTip As String = "", Optional ByVal UseExistingIfExists As Boolean = False, Optional ByVal SetAsSelected As Boolean = True)
        ShowStatusProgressBar()

        If UseExistingIfExists = True Then
            If IsWorkspaceUserControlOpen(ChildControl.GetType) Then
                SetSelectedWorkspaceTab(ChildControl)
                StopStatusProgressBar()
                Exit Sub
            End If
        End If

        Dim localTitle As String = Title
        Dim localTooltip As String = ToolTip
        ' Title fallback: a blank or whitespace-only Title is replaced by the control's own Title,
        ' e.g. Title "  " with ChildControl.Title "Orders" gives "Orders"; if both are blank the
        ' original Title is kept. Title must not be Nothing, since Trim is called on it.
        If localTitle.Trim = "" AndAlso ChildControl.Title.Trim <> "" Then
            localTitle = ChildControl.Title
        End If
        ' The tab is added through AddTab, so the user can close it, unlike the tabs from
        ' AddNonClosableWorkspaceTab.
        GetMainTabContainer.AddTab(ChildControl, localTitle, localTooltip, True, False)
        StopStatusProgressBar()
    End Sub

    ''' <summary>
    ''' Same reuse and title rules as AddWorkspaceTab, but the tab is created through
    ''' AddNonClosableTab.
    ''' </summary>
    Public Shared Sub AddNonClosableWorkspaceTab(ByVal ChildControl As BeltaNo.WC_UserControl, Optional ByVal Title As String = "", Optional ByVal ToolTip As String = "", Optional ByVal UseExistingIfExists As Boolean = False, Optional ByVal SetAsSelected As Boolean = True)
        ShowStatusProgressBar()

        If UseExistingIfExists = True Then
            If IsWorkspaceUserControlOpen(ChildControl.GetType) Then
                SetSelectedWorkspaceTab(ChildControl)
                StopStatusProgressBar()
                Exit Sub
            End If
        End If

        Dim localTitle As String = Title
        Dim localTooltip As String = ToolTip
        If localTitle.Trim = "" AndAlso ChildControl.Title.Trim <> "" Then
            localTitle = ChildControl.Title
        End If
        GetMainTabContainer.AddNonClosableTab(ChildControl, localTitle, localTooltip, True)
        StopStatusProgressBar()
    End Sub

    ''' <summary>
    ''' Windows Forms overload, with UseExistingIfExists as the second parameter. Reuse is decided
    ''' by the form's Name among hosted forms, but selection goes by the form's Text as a tab title,
    ''' so the open tab is only reselected when its title equals this form's Text.
    ''' </summary>
    Public Shared Sub AddWorkspaceTab(ByVal frm As System.Windows.Forms.Form, Optional ByVal UseExistingIfExists As Boolean = False, Optional ByVal Title As String = "", Optional ByVal ToolTip As String = "")
        ShowStatusProgressBar()

        If UseExistingIfExists = True Then
            If IsWorkspaceFormOpen(frm.Name) Then
                SetSelectedWorkspaceTab(frm.Text)
                StopStatusProgressBar()
                Exit Sub
            End If
        End If

        Dim localTitle As String = Title
        Dim localTooltip As String = ToolTip
        If localTitle.Trim = "" AndAlso frm.Text.Trim <> "" Then
            localTitle = frm.Text
        End If

        'Must add in an intermediate ucWindowsFormHost as otherwise the child window will vanish behind the parent window(the WC_WPF window)
        'as soon as the child window is maximised, thus taking the child window out of the Workspace container
        Dim ucWindowsFormHostControl As New ucWindowsFormHost
        If GetMainWindow.FormBackgroundColor <> Nothing Then frm.BackColor = System.Drawing.Color.White
        ' Without a border, the form draws as plain content inside its host rather than as a
        ' framed window.
        frm.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        ' The wrapper control, not the form itself, becomes the tab content passed to AddTab
        ' below.
        ucWindowsFormHostControl.WindowsForm = frm
        ' Records the form's Name against the active session ID before the tab is added.
        WC_WPFCommonDataManager.WC_SessionManager.AddUserFormSessionTrackingData(WC_WPFCommonDataManager.WC_SessionManager.ActiveSessionID, frm.Name)

        GetMainTabContainer.AddTab(ucWindowsFormHostControl, localTitle, localTooltip, True, False)
        StopStatusProgressBar()
    End Sub

    Public Shared Sub AddWorkspaceWebTab(ByVal URL As String, Optional ByVal Title As String = "", Optional ByVal ShowNavigation As Boolean = False, Optional ByVal ShowURL As Boolean = False, Optional ByVal ViewWebPageInDefaultBrowser As Boolean = False, Optional ByVal SendLogonToken As Boolean = False)
        ' Web pages are handed wholly to WC_WPFCommands; no progress bar or reuse check runs here.
        WC_WPFCommands.WebBrowsing_ViewWebPageInApplication(URL, Title, ShowNavigation, ShowURL, ViewWebPageInDefaultBrowser, SendLogonToken)
    End Sub

    Public Shared Sub AddWorkspaceWebClientTab(ByVal URL As String, Optional ByVal Title As String = "", Optional ByVal OpenLinksInNewTab As Boolean = True, Optional ByVal RemoveAllTopElements As Boolean = False)
        WC_WPFCommands.WebBrowsing_ViewWebClientWebPageInApplication(URL, Title, OpenLinksInNewTab, RemoveAllTopElements)
    End Sub

    Public Shared Sub RemoveWorkSpaceTab()
        GetMainTabContainer.RemoveTab()
    End Sub

    Public Shared Sub RemoveWorkSpaceTab(ByVal TabTitle As String)
        GetMainTabContainer.RemoveTab(TabTitle)
    End Sub

    Public Shared Sub RemoveAllWorkSpaceTabs()
        ' Clears the tab collection in one step instead of removing tabs one at a time through
        ' RemoveTab.
        GetMainTabContainer.Tabs.Clear()
        ' The home dashboard is requested after the clear, so the clear cannot remove it.
        WC_WPFCommands.Dashboard_ViewHomeDashboard()
    End Sub

    Public Shared Function WorkspaceTabs() As ItemCollection
        Return GetMainTabContainer.Tabs
    End Function

#End Region

#Region " Get Control Form(s) Of Windows / Dialog / Workspace Methods "

    ''' <summary>
    ''' These two are instance members, unlike the rest of the class, so callers need an instance;
    ''' both forward to the tab container.
    ''' </summary>
    Public Function OpenForms() As List(Of System.Windows.Forms.Form)
        Return GetMainTabContainer.GetAllWindowsFormChildren
    End Function

    Public Function OpenForms(ByVal FormName As String) As System.Windows.Forms.Form
        Return GetMainTabContainer.GetWindowsFormChild(FormName)
    End Function

    ''' <summary>
    ''' Hosts the control in a new modal WC_DialogWindow centred on screen. Height, width, minimum
    ''' sizes and title are applied only when positive or non-blank, so their defaults of 0 and ""
    ''' leave the window's own values. The result is returned as Object.
    ''' </summary>
    Public Shared Function ShowDialog(ByVal ChildControl As BeltaNo.WC_UserControl, Optional ByVal Height As Integer = 0, Optional ByVal Width As Integer = 0, Optional ByVal WindowTitle As String = "", Optional ByVal MinHeight As Integer = 0, Optional ByVal MinWidth As Integer = 0, Optional ByVal WindowResizeMode As System.Windows.ResizeMode = System.Windows.ResizeMode.CanResizeWithGrip, Optional ByVal OwnerWindow As System.Windows.Window = Nothing, Optional ByVal SizeToContent As System.Windows.SizeToContent = System.Windows.SizeToContent.Manual) As Object
        Dim RetDialogBox As Boolean = False
        Dim ActualDialogBox As New WC_DialogWindow
        ActualDialogBox.WindowStartupLocation = System.Windows.WindowStartupLocation.CenterScreen
        ActualDialogBox.Content = ChildControl
        If Height > 0 Then ActualDialogBox.Height = Height
        If Width > 0 Then ActualDialogBox.Width = Width
        If MinHeight > 0 Then ActualDialogBox.MinHeight = MinHeight
        If MinWidth > 0 Then ActualDialogBox.MinWidth = MinWidth
        If WindowTitle.Trim <> "" Then ActualDialogBox.Title = WindowTitle
        ActualDialogBox.ResizeMode = WindowResizeMode
        ActualDialogBox.SizeToContent = SizeToContent
        If OwnerWindow IsNot Nothing Then ActualDialogBox.Owner = OwnerWindow

        'Have to do it this way as otherwise the Work_DB_Select button will note come back as DialogResult = true
        RetDialogBox = ActualDialogBox.ShowDialog.Value
        ' DialogResult is a Nullable(Of Boolean); when it has a value, that value is returned
        ' boxed, otherwise the Boolean read from ShowDialog is returned.
        If ActualDialogBox.DialogResult IsNot Nothing Then Return ActualDialogBox.DialogResult
        Return RetDialogBox
    End Function

    ''' <summary>
    ''' Show is modeless, so this returns at once and the window stays open on its own.
    ''' </summary>
    Public Sub ShowFloatingWindow(ByVal ChildControl As BeltaNo.WC_UserControl)
        Dim ActualFloatingWindow As New WC_FloatingWindow
        ActualFloatingWindow.Content = ChildControl
        ActualFloatingWindow.Show()
    End Sub

    Public Shared Function GetWindowsFormChild(ByVal FormName As String) As System.Windows.Forms.Form
        Return GetMainTabContainer.GetWindowsFormChild(FormName)
    End Function

    Public Shared Function GetAllWindowsFormChildren() As List(Of System.Windows.Forms.Form)
        Return GetMainTabContainer.GetAllWindowsFormChildren
    End Function

    Public Shared Function GetSelectedWorkspaceTab() As BeltaNo.WC_WorkspaceTabItem
        Return GetMainTabContainer.GetSelectedTab
    End Function

    Public Shared Function GetSelectedWorkspaceWindowsForm() As System.Windows.Forms.Form
        Return GetMainTabContainer.GetSelectedWindowsForm
    End Function

#End Region

#Region " Set Selected Workspace Tab Methods "

    ''' <summary>
    ''' The selection overloads only forward to the tab container. The Integer ID overload and
    ''' SetSelectedWorkspaceTabByTabIndex carry different names because both take an Integer.
    ''' </summary>
    Public Shared Sub SetSelectedWorkspaceTab(ByVal TabTitle As String)
        GetMainTabContainer.SetSelectedTab(TabTitle)
    End Sub

    Public Shared Sub SetSelectedWorkspaceTab(ByVal ID As Integer)
        GetMainTabContainer.SetSelectedTab(ID)
    End Sub

    Public Shared Sub SetSelectedWorkspaceTab(ByVal UserControl As System.Windows.Controls.UserControl)
        GetMainTabContainer.SetSelectedTab(UserControl)
    End Sub

    Public Shared Sub SetSelectedWorkspaceTab(ByVal Form As System.Windows.Forms.Form)
        GetMainTabContainer.SetSelectedTab(Form)
    End Sub

    Public Shared Sub SetSelectedWorkspaceTab(ByVal FormType As System.Type)
        GetMainTabContainer.SetSelectedTab(FormType)
    End Sub

    Public Shared Sub SetSelectedWorkspaceTabByTabIndex(ByVal TabIndex As Integer)
        GetMainTabContainer.SetSelectedTabByIndex(TabIndex)
    End Sub

#End Region

#Region " Is Workspace UserControl / Form / Tab Open Methods "

    ''' <summary>
    ''' Names are compared lower-cased and trimmed, so " FrmOrders" matches "frmorders"; the loop
    ''' stops at the first match.
    ''' </summary>
    Public Shared Function IsWorkspaceFormOpen(ByVal WindowsFormName As String) As Boolean
        Dim TabExists As Boolean = False
        For Each aForm As System.Windows.Forms.Form In GetAllWindowsFormChildren()
            If aForm.Name.ToLower.Trim = WindowsFormName.ToLower.Trim Then
                TabExists = True
                Exit For
            End If
        Next
        Return TabExists
    End Function

    ''' <summary>
    ''' Is compares runtime types exactly, so a form whose class derives from FormType does not
    ''' count as open.
    ''' </summary>
    Public Shared Function IsWorkspaceFormOpen(ByVal FormType As System.Type) As Boolean
        Dim FormExists As Boolean = False
        For Each aForm As System.Windows.Forms.Form In GetAllWindowsFormChildren()
            If aForm.GetType() Is FormType Then
                FormExists = True
                Exit For
            End If
        Next
        Return FormExists
    End Function

    ''' <summary>
    ''' Matches the exact runtime type of each tab's Content, so a derived control does not match; a
    ''' tab whose Content is Nothing would throw on GetType.
    ''' </summary>
    Public Shared Function IsWorkspaceUserControlOpen(ByVal WorkspaceUserControl As System.Type) As Boolean
        Dim TabExists As Boolean = False
        For Each TabItem As BeltaNo.WC_WorkspaceTabItem In WorkspaceTabs()
            If TabItem.Content.GetType() Is WorkspaceUserControl Then
                TabExists = True
                Exit For
            End If
        Next
        Return TabExists
    End Function

    ''' <summary>
    ''' Unlike IsWorkspaceFormOpen, the title test here is an exact, case-sensitive comparison with
    ''' no trimming.
    ''' </summary>
    Public Shared Function IsWorkspaceTabOpen(ByRef WorkspaceTitle As String) As Boolean
        Dim TabExists As Boolean = False
        For Each aTab As BeltaNo.WC_WorkspaceTabItem In GetMainTabContainer.Tabs
            If aTab.Title = WorkspaceTitle Then
                TabExists = True
                Exit For
            End If
        Next
        Return TabExists
    End Function

#End Region

#Region " Get Open Tab UserControl / Helper Methods "

    ''' <summary>
    ''' Uses the same exact-type test as IsWorkspaceUserControlOpen, returning the first matching
    ''' tab's content, or Nothing when no such tab is open.
    ''' </summary>
    Public Shared Function GetOpenWorkspaceUserControl(ByVal WorkspaceUserControl As System.Type) As BeltaNo.WC_UserControl
        Dim ReturnUserControl As BeltaNo.WC_UserControl = Nothing
        For Each TabItem As BeltaNo.WC_WorkspaceTabItem In WorkspaceTabs()
            If TabItem.Content.GetType() Is WorkspaceUserControl Then
                ReturnUserControl = CType(TabItem.Content, BeltaNo.WC_UserControl)
                Exit For
            End If
        Next
        Return ReturnUserControl
    End Function

#End Region

#Region " Any Control Helper Methods "

    Public Shared Sub GetReport(ByVal ReportName As String, Optional ByVal SelectionCriteria As String = "")
        Dim ActionInfo As String = ""
        ' Forwards to the Windows Forms helper with the selection criteria, a fixed False and an
        ' empty ActionInfo.
        WC_WindowsFormHelper.GetReport(ReportName, SelectionCriteria, False, ActionInfo)
    End Sub

    Public Shared Function GetResourceImage(ByVal ImageName As String) As System.Windows.Media.Imaging.BitmapImage
        ' Looks the key up in application-level resources; a missing key gives Nothing, and a
        ' resource that is not a BitmapImage makes CType throw.
        Return CType(System.Windows.Application.Current.Resources(ImageName), System.Windows.Media.Imaging.BitmapImage)
    End Function

    Public Shared Function GetResource(ByVal ResourceName As String) As Object
        Return CType(System.Windows.Application.Current.Resources(ResourceName), Object)
    End Function

#End Region

#Region " Background Thread Methods "

    ''' <summary>
    ''' Pumps the dispatcher: invoking an empty delegate synchronously at Background priority
    ''' returns only after queued work of higher priority, such as input and rendering, has run.
    ''' </summary>
    Public Shared Sub DoEvents()
        Dim BackgroundThread As New System.Threading.ThreadStart(AddressOf DoNothing)
        System.Windows.Application.Current.Dispatcher.Invoke(System.Windows.Threading.DispatcherPriority.Background, BackgroundThread)
    End Sub

    ''' <summary>
    ''' Empty target that gives DoEvents a delegate to queue.
    ''' </summary>
    Public Shared Sub DoNothing()

    End Sub

    ''' <summary>
    ''' Adds obj to the shared BackgroundProcesses list after setting its ID. Any exception is
    ''' swallowed, so a failed add leaves the list as it was and the caller is not told.
    ''' </summary>
    Public Shared Function BackgroundProcess_Add(ByVal obj As WelviNo.WC_BackgroundProcess) As Integer
        Dim ThreadID As Integer = 0
        Try
            If obj.ID = Nothing Then
                If WC_WPFCommonDataManager.BackgroundProcesses.Count > 0 Then
                    Try
                        ' The new ID is one more than the ID of the last entry, e.g. a last ID of
                        ' 7 gives 8; if reading that entry throws, 1 is used.
                        obj.ID = WC_WPFCommonDataManager.BackgroundProcesses(WC_WPFCommonDataManager.BackgroundProcesses.Count - 1).ID + 1
                    Catch ex As Exception
                        obj.ID = 1
                    End Try
                End If
            Else
                obj.ID = 1
            End If

            WC_WPFCommonDataManager.BackgroundProcesses.Add(obj)
        Catch ex As Exception

        End Try
        Return ThreadID
    End Function

    ''' <summary>
    ''' Removes the first entry whose ThreadID matches, skipping Nothing entries. A missing list or
    ''' an unmatched ID changes nothing, and exceptions are swallowed.
    ''' </summary>
    Public Shared Sub BackgroundProcess_Remove(ByVal ThreadID As Integer)
        Try
            If WC_WPFCommonDataManager.BackgroundProcesses IsNot Nothing Then
                For Each ProcessInstance As WelviNo.WC_BackgroundProcess In WC_WPFCommonDataManager.BackgroundProcesses
                    If ProcessInstance IsNot Nothing Then
                        If ProcessInstance.ThreadID = ThreadID Then
                            WC_WPFCommonDataManager.BackgroundProcesses.Remove(ProcessInstance)
                            Exit For 'Need to exit the loop immediately here as the list has now changed
                        End If
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' True when the local list has any entry or Belbenix.IG_BackgroundProcess reports a running
    ''' process; either source alone is enough.
    ''' </summary>
    Public Shared Function BackgroundProcess_IsRunning() As Boolean
        Dim ProcessRunning As Boolean = False
        If WC_WPFCommonDataManager.BackgroundProcesses.Count > 0 Then
            ProcessRunning = True
        End If
        If Belbenix.IG_BackgroundProcess.BackgroundProcessIsRunning() = True Then
            ProcessRunning = True
        End If
        Return ProcessRunning
    End Function

    ''' <summary>
    ''' Only list entries flagged DoNotCloseApplicationUntilComplete count, while the
    ''' IG_BackgroundProcess check counts whatever the flags are.
    ''' </summary>
    Public Shared Function BackgroundProcess_IsRunningAndMustCompleteBeforeApplicationClose() As Boolean
        Dim ProcessRunning As Boolean = False
        For Each ProcessInstance As WelviNo.WC_BackgroundProcess In WC_WPFCommonDataManager.BackgroundProcesses
            If ProcessInstance IsNot Nothing AndAlso ProcessInstance.DoNotCloseApplicationUntilComplete = True Then
                ProcessRunning = True
                'Want to see what other background processes could still be running and that we may not have set
                'the DoNotCloseApplicationUntilComplete on, so dont exit now
            End If
        Next
        If Belbenix.IG_BackgroundProcess.BackgroundProcessIsRunning() = True Then
            ProcessRunning = True
        End If
        Return ProcessRunning
    End Function

#End Region

#Region " Any Resource Information Methods "

    Public Shared Function GetResourceImageFromRelativePath(ByVal RelativePath As String) As System.Windows.Media.Imaging.BitmapImage
        Dim OriginalPath As String = RelativePath
        ' A leading slash is added when missing, so "images/a.png" becomes
        ' "/SelvaTix;component/images/a.png", resolved inside the SelvaTix assembly.
        If OriginalPath.StartsWith("/") = False Then _
            RelativePath = "/" & RelativePath
        ' WPF resolves this relative component URI to a resource compiled into the named assembly,
        ' so the image must be built in as a Resource and not read as a loose file.
        Dim Source As New Uri("/SelvaTix;component" & RelativePath, UriKind.Relative)
        Return New System.Windows.Media.Imaging.BitmapImage(Source)
    End Function

    ''' <summary>
    ''' Reads the executable's FileVersion from the application's base directory. An empty string
    ''' comes back only when the base directory is blank. GetVersionInfo throws when the file is
    ''' absent, and FileVersion can be Nothing when the file has no version resource.
    ''' </summary>
    Public Shared Function GetSelvaTixFileVersion() As String
        Dim FileVersion As String = ""
        If AppDomain.CurrentDomain IsNot Nothing Then
            If String.IsNullOrWhiteSpace(AppDomain.CurrentDomain.BaseDirectory) = False Then
                FileVersion = System.Diagnostics.FileVersionInfo.GetVersionInfo(AppDomain.CurrentDomain.BaseDirectory & "\" & "SelvaTix.exe").FileVersion
            End If
        End If
        Return FileVersion
    End Function

    Public Shared Function GetBelviLinFileVersion() As String
        Dim FileVersion As String = ""
        If AppDomain.CurrentDomain IsNot Nothing Then
            If String.IsNullOrWhiteSpace(AppDomain.CurrentDomain.BaseDirectory) = False Then
                ' Same lookup as GetSelvaTixFileVersion, applied to the start executable.
                FileVersion = System.Diagnostics.FileVersionInfo.GetVersionInfo(AppDomain.CurrentDomain.BaseDirectory & "\" & "Belbenix_Start.exe").FileVersion
            End If
        End If
        Return FileVersion
    End Function

#End Region

#Region " Events Version Methods "

    Public Shared Function GetEventGlobalVersion() As Integer
        ' Reads the shared EventsVersion from WC_WPFCommonDataManager on each call; nothing is
        ' cached here.
        Return SelvaTix.WC_WPFCommonDataManager.EventsVersion
    End Function

#End Region

End Class
