' The shell's interfaces: what WC_WPFApplicationHelper reaches through Application.Current.MainWindow
' (MainWindow), its container (MainContainer), tab container (MainTabContainer), navigation bars and
' status pane. The members are those that the shell's classes name in their Implements clauses.

''' <summary>
''' What a user's session needs from the main window: its commands, helpers and the session id.
''' </summary>
Public Interface IUserSessionMainWindow
    Function WPF_Commands() As WC_WPFCommands
    Function WPF_ApplicationHelper() As WC_WPFApplicationHelper
    Function GetCurrentWCSessionID() As Integer
    Function WPF_DisplayMessage() As WC_WPFDisplayMessage
End Interface

''' <summary>
''' What the view models need from the main window: the product licences.
''' </summary>
Public Interface IMainWindow_ViewModel
    Function GetProductLicenseManager() As BelreNo.WC_ProductLicenseManager
End Interface

''' <summary>
''' The program's main window (Application.Current.MainWindow).
''' </summary>
Public Interface IMainWindow
    Inherits IUserSessionMainWindow, IMainWindow_ViewModel

    Property FormBackgroundColor As System.Drawing.Color
    Function GetTabContainer() As IMainTabContainer
    Function GetContainer() As IMainContainer
    Function GetLeftNavigation() As IMainLeftNavigation
    Function GetTopNavigation() As IMainTopNavigation
    Function GetAllWindowsFormChildren() As List(Of System.Windows.Forms.Form)
    Sub AddTab(ChildControl As System.Windows.Controls.UserControl, Optional Title As String = "", Optional ToolTip As String = "")
    Sub AddTab(frm As System.Windows.Forms.Form)
    Sub RemoveTab()
    Function GetWindowsFormChild(FormName As String) As System.Windows.Forms.Form
    Sub ShowStatusProgressBar()
    Sub StopStatusProgressBar()
End Interface

''' <summary>
''' The status pane's progress bar: running without end, or counting items.
''' </summary>
Public Interface IStatusPane
    Sub ShowStatusProgressBar()
    Sub StopStatusProgressBar()
    Sub ShowStatusProgressDefinitive()
    Sub ShowStatusProgressDefinitive(TotalItems As Object)
    Sub ShowStatusProgressDefinitiveReportProgress(Progress As Double)
    Sub ShowStatusProgressDefinitiveReportProgress(CurrentItem As Integer)
End Interface

''' <summary>
''' The main window's container; it hands the progress calls to its status pane.
''' </summary>
Public Interface IMainContainer
    Sub ShowStatusProgressBar()
    Sub ShowStatusProgressDefinitive()
    Sub ShowStatusProgressDefinitive(totalItems As Integer)
    Sub ShowStatusProgressDefinitiveReportProgress(progress As Double)
    Sub ShowStatusProgressDefinitiveReportProgress(currentItem As Integer)
    Sub StopStatusProgressBar()
End Interface

''' <summary>
''' The workspace tabs: the screens (WPF controls and hosted Windows Forms) opened by the commands.
''' </summary>
Public Interface IMainTabContainer
    Property LastFocusedWorkspaceTabItem As BeltaNo.WC_WorkspaceTabItem
    ReadOnly Property Tabs As System.Windows.Controls.ItemCollection
    Sub AddTab(ChildControl As System.Windows.Controls.UserControl, Title As String, Optional ToolTip As String = "", Optional SetAsSelectedTab As Boolean = True, Optional CannotClose As Boolean = False)
    Sub AddNonClosableTab(ChildControl As System.Windows.Controls.UserControl, Title As String, Optional ToolTip As String = "", Optional SetAsSelectedTab As Boolean = True)
    Sub AddHomeTab()
    Function CloseWorkSpaceTab(WorkspaceTabItem As BeltaNo.WC_WorkspaceTabItem) As Boolean
    Sub RemoveTab()
    Sub RemoveTab(TabTitle As String)
    Sub RemoveTabByIndex(TabIndex As Integer)
    Function GetSelectedTab() As BeltaNo.WC_WorkspaceTabItem
    Function GetSelectedWindowsForm() As System.Windows.Forms.Form
    Sub SetSelectedTab(TabTitle As String)
    Sub SetSelectedTab(ID As Integer)
    Sub SetSelectedTab(UC As System.Windows.Controls.UserControl)
    Sub SetSelectedTab(Form As System.Windows.Forms.Form)
    Sub SetSelectedTab(FormType As System.Type)
    Sub SetSelectedTabByIndex(TabIndex As Integer)
    Function GetWindowsFormChild(FormName As String) As System.Windows.Forms.Form
    Function GetAllWindowsFormChildren() As List(Of System.Windows.Forms.Form)
End Interface

''' <summary>
''' The left outlook bar.
''' </summary>
Public Interface IMainLeftNavigation
End Interface

''' <summary>
''' The top navigation with the main menu.
''' </summary>
Public Interface IMainTopNavigation
    Sub ShowQboDesktopRevenueClassTypeCodesMenuItem(Show As Boolean)
End Interface
