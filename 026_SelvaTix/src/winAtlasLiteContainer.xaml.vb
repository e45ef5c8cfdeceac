' The window is a WPF shell that serves as the main window, the main container and the tab
' container at once. Nearly every tab operation is forwarded to the inner wpfMainTabContainer, so
' callers holding any of the three interfaces reach the same set of tabs. On its first Loaded
' event the window shows the organization name and adds a Home tab that cannot be closed;
' _homeLoaded stops later Loaded events from adding it again. Status-progress calls only change a
' text label and then pump the dispatcher so the change shows up during long work. Side links open
' Windows Forms screens as workspace tabs through the shared application helper, and the PART_
' handlers close, minimize, maximize or restore, and drag the window.
Imports System.Windows
Imports System.Windows.Forms
Imports BelreNo
Imports BeltaNo

Public Class winAtlasLiteContainer : Inherits WC_Window
    Implements IMainWindow, IMainContainer, IMainTabContainer

#Region "PROPERTIES"

    ''' <summary>
    ''' Set only after the Home tab has been added. If reading the organization name throws, the
    ''' flag stays False and the next Loaded event tries again, because WPF can raise Loaded more
    ''' than once for the same window.
    ''' </summary>
    Dim _homeLoaded As Boolean = False
    ''' <summary>
    ''' Backing store for FormBackgroundColor, which starts as white. Inside this class it is only
    ''' read and written through the property.
    ''' </summary>
    Private _FormBackgroundColor As System.Drawing.Color = System.Drawing.Color.White

#End Region

#Region "EVENTS"
#End Region

#Region "SUBS AND FUNCTIONS"

    ' IMPLEMENT IMAIN TAB CONTAINER
    Public ReadOnly Property Tabs As System.Windows.Controls.ItemCollection Implements IMainTabContainer.Tabs
        Get
            ' Returns the inner container's live item collection, so callers that add or remove
            ' items through it change the tabs that are actually shown.
            Return Me.wpfMainTabContainer.Tabs
        End Get
    End Property


    Public Property FormBackgroundColor As System.Drawing.Color Implements IMainWindow.FormBackgroundColor
        Get
            Return _FormBackgroundColor
        End Get
        Set(value As System.Drawing.Color)
            _FormBackgroundColor = value
        End Set
    End Property

    Private Sub UserControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try

            If _homeLoaded = False Then
                ' The name comes from the shared association info, not from anything stored in
                ' this window.
                lblOrgName.Content = WC_WPFCommonDataManager.AssociationInfoManager.GetAssociationInfo().OrgName

                'HOME LOADED
                Dim AtlasHome As New SelvaTix.ucAtlasLiteHome
                ' Empty tooltip, and the tab is selected, so the window opens with Home showing
                ' and the user cannot close it.
                AddNonClosableTab(AtlasHome, "Home", "", True)
                _homeLoaded = True

            End If

        Catch ex As Exception
            ' Any failure during first load is shown to the user instead of leaving the event
            ' handler.
            System.Windows.MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ApplicationDoEvents()
        ' Invoke runs synchronously at Background priority with an empty delegate. Render and
        ' input work has higher priority, so the dispatcher handles it first, and a label change
        ' made just before this call is painted before the caller continues.
        System.Windows.Application.Current.Dispatcher.Invoke(System.Windows.Threading.DispatcherPriority.Background, New System.Threading.ThreadStart(AddressOf ApplicationDoEventsDelegate))
    End Sub

    ''' <summary>
    ''' Left empty on purpose: it only gives ApplicationDoEvents a low-priority work item to wait
    ''' for.
    ''' </summary>
    Private Sub ApplicationDoEventsDelegate()
    End Sub

    Public Function GetAllWindowsFormChildren() As System.Collections.Generic.List(Of System.Windows.Forms.Form) Implements IMainTabContainer.GetAllWindowsFormChildren  'MainContainer
        Return Me.wpfMainTabContainer.GetAllWindowsFormChildren
    End Function

    Public Function GetWindowsFormChild(FormName As String) As Form Implements IMainWindow.GetWindowsFormChild, IMainTabContainer.GetWindowsFormChild
        Me.wpfMainTabContainer.GetWindowsFormChild(FormName)
        Return Nothing
    End Function

    Public Sub AddTab(ChildControl As System.Windows.Controls.UserControl, Title As String, Optional ToolTip As String = "", Optional SetAsSelectedTab As Boolean = True, Optional CannotClose As Boolean = False) Implements IMainTabContainer.AddTab
        Me.wpfMainTabContainer.AddTab(ChildControl, Title, ToolTip, SetAsSelectedTab, False)
    End Sub

    Public Sub AddNonClosableTab(ChildControl As System.Windows.Controls.UserControl, Title As String, Optional ToolTip As String = "", Optional SetAsSelectedTab As Boolean = True) Implements IMainTabContainer.AddNonClosableTab
        Me.wpfMainTabContainer.AddNonClosableTab(ChildControl, Title, ToolTip, SetAsSelectedTab)
    End Sub

    Public Sub AddTab(frm As Form) Implements IMainWindow.AddTab
        ' Unlike the UserControl overloads, a Form goes through the static
        ' WC_WPFApplicationHelper.AddWorkspaceTab, the same path the side links below use.
        WC_WPFApplicationHelper.AddWorkspaceTab(frm, False, "", "")
    End Sub

    Public Function GetSelectedTab() As WC_WorkspaceTabItem Implements IMainTabContainer.GetSelectedTab
        Return wpfMainTabContainer.GetSelectedTab
    End Function

    Public Function GetSelectedWindowsForm() As Form Implements IMainTabContainer.GetSelectedWindowsForm   'MainContainer
        Return Me.wpfMainTabContainer.GetSelectedWindowsForm
    End Function

    ''' <summary>
    ''' One method fulfils RemoveTab for both interfaces. Which tab gets removed is decided by the
    ''' inner container.
    ''' </summary>
    Public Sub RemoveTab() Implements IMainWindow.RemoveTab, IMainTabContainer.RemoveTab
        wpfMainTabContainer.RemoveTab()
    End Sub

    Public Sub RemoveTab(Name As String) Implements IMainTabContainer.RemoveTab
        wpfMainTabContainer.RemoveTab(Name)
    End Sub

    ''' <summary>
    ''' The five SetSelectedTab overloads pick a tab by title, ID, user control, form instance or
    ''' form type, and each one passes its argument through unchanged.
    ''' </summary>
    Public Sub SetSelectedTab(TabTitle As String) Implements IMainTabContainer.SetSelectedTab  'CURRENTLY IMPLEMENTED
        wpfMainTabContainer.SetSelectedTab(TabTitle)
    End Sub

    Public Sub SetSelectedTab(ID As Integer) Implements IMainTabContainer.SetSelectedTab
        wpfMainTabContainer.SetSelectedTab(ID)
    End Sub

    Public Sub SetSelectedTab(UserControl As System.Windows.Controls.UserControl) Implements IMainTabContainer.SetSelectedTab
        wpfMainTabContainer.SetSelectedTab(UserControl)
    End Sub

    Public Sub SetSelectedTab(Form As Form) Implements IMainTabContainer.SetSelectedTab   'CURRENTLY IMPLEMENTED
        wpfMainTabContainer.SetSelectedTab(Form)
    End Sub

    Public Sub SetSelectedTab(FormType As Type) Implements IMainTabContainer.SetSelectedTab
        wpfMainTabContainer.SetSelectedTab(FormType)
    End Sub

    Public Sub SetSelectedTabByIndex(TabIndex As Integer) Implements IMainTabContainer.SetSelectedTabByIndex
        wpfMainTabContainer.SetSelectedTabByIndex(TabIndex)
    End Sub

    ' The members below hand the rest of the shell's interfaces to the inner tab container.
    Public Sub AddTab(ChildControl As System.Windows.Controls.UserControl, Optional Title As String = "", Optional ToolTip As String = "") Implements IMainWindow.AddTab
        Me.wpfMainTabContainer.AddTab(ChildControl, Title, ToolTip)
    End Sub

    Public Property LastFocusedWorkspaceTabItem As WC_WorkspaceTabItem Implements IMainTabContainer.LastFocusedWorkspaceTabItem
        Get
            Return Me.wpfMainTabContainer.LastFocusedWorkspaceTabItem
        End Get
        Set(value As WC_WorkspaceTabItem)
            Me.wpfMainTabContainer.LastFocusedWorkspaceTabItem = value
        End Set
    End Property

    Public Function CloseWorkSpaceTab(WorkspaceTabItem As WC_WorkspaceTabItem) As Boolean Implements IMainTabContainer.CloseWorkSpaceTab
        Return Me.wpfMainTabContainer.CloseWorkSpaceTab(WorkspaceTabItem)
    End Function

    Public Sub RemoveTabByIndex(TabIndex As Integer) Implements IMainTabContainer.RemoveTabByIndex
        Me.wpfMainTabContainer.RemoveTabByIndex(TabIndex)
    End Sub

    Public Sub AddHomeTab() Implements IMainTabContainer.AddHomeTab
        wpfMainTabContainer.AddHomeTab()
    End Sub

    Public Function GetTabContainer() As IMainTabContainer Implements IMainWindow.GetTabContainer   'IMAIN WINDOW
        ' Returns the inner container itself, so callers that use GetTabContainer bypass this
        ' window's forwarding members.
        Return Me.wpfMainTabContainer
    End Function

    Public Function GetContainer() As IMainContainer Implements IMainWindow.GetContainer
        ' The window is its own IMainContainer, so status-progress calls made through that
        ' interface land on lblMessage here.
        Return Me
    End Function

    Public Function GetLeftNavigation() As IMainLeftNavigation Implements IMainWindow.GetLeftNavigation
        ' This shell has no left navigation, so callers of the interface must handle Nothing.
        Return Nothing
    End Function

    Public Function GetTopNavigation() As IMainTopNavigation Implements IMainWindow.GetTopNavigation
        ' Likewise there is no top navigation here, and this returns Nothing.
        Return Nothing
    End Function

    ''' <summary>
    ''' Private explicit implementation, so IMainWindow's GetAllWindowsFormChildren and the public
    ''' IMainTabContainer one both end up at the inner container's list.
    ''' </summary>
    Private Function IMainWindow_GetAllWindowsFormChildren() As List(Of Form) Implements IMainWindow.GetAllWindowsFormChildren
        Return Me.GetTabContainer.GetAllWindowsFormChildren()
    End Function

    Public Sub ShowStatusProgressBar() Implements IMainWindow.ShowStatusProgressBar, IMainContainer.ShowStatusProgressBar  'IMAIN WINDOW
        ' Progress is shown as text, not as a bar. The dispatcher pump lets the text paint even
        ' when the caller keeps the UI thread busy afterwards.
        Me.lblMessage.Content = "Loading..."
        ApplicationDoEvents()
    End Sub

    ''' <summary>
    ''' The definitive and report-progress variants act like ShowStatusProgressBar: whatever count
    ''' or fraction is passed, for example 0.5, the label still reads "Loading...".
    ''' </summary>
    Public Sub ShowStatusProgressDefinitive() Implements IMainContainer.ShowStatusProgressDefinitive
        Me.lblMessage.Content = "Loading..."
        ApplicationDoEvents()
    End Sub

    Public Sub ShowStatusProgressDefinitive(totalItems As Integer) Implements IMainContainer.ShowStatusProgressDefinitive
        Me.lblMessage.Content = "Loading..."
        ApplicationDoEvents()
    End Sub

    Public Sub ShowStatusProgressDefinitiveReportProgress(progress As Double) Implements IMainContainer.ShowStatusProgressDefinitiveReportProgress
        Me.lblMessage.Content = "Loading..."
        ApplicationDoEvents()
    End Sub

    Public Sub ShowStatusProgressDefinitiveReportProgress(currentItem As Integer) Implements IMainContainer.ShowStatusProgressDefinitiveReportProgress
        Me.lblMessage.Content = "Loading..."
        ApplicationDoEvents()
    End Sub

    Public Sub StopStatusProgressBar() Implements IMainWindow.StopStatusProgressBar, IMainContainer.StopStatusProgressBar   'IMAIN WINDOW
        ' Clearing the text ends the indication, and pumping the dispatcher makes the empty label
        ' paint right away.
        Me.lblMessage.Content = ""
        ApplicationDoEvents()
    End Sub

    Public Function WPF_Commands() As WC_WPFCommands Implements IMainWindow.WPF_Commands
        ' Each call builds a fresh instance, and nothing is cached on the window. The same holds
        ' for the application helper and display-message accessors below.
        Return New WC_WPFCommands
    End Function

    Public Function WPF_ApplicationHelper() As WC_WPFApplicationHelper Implements IMainWindow.WPF_ApplicationHelper
        Return New WC_WPFApplicationHelper
    End Function

    Public Function GetCurrentWCSessionID() As Integer Implements IMainWindow.GetCurrentWCSessionID
        ' The session ID is read live from the shared session manager on every call.
        Return WC_WPFCommonDataManager.WC_SessionManager.ActiveSessionID
    End Function

    Public Function WPF_DisplayMessage() As WC_WPFDisplayMessage Implements IMainWindow.WPF_DisplayMessage
        Return New WC_WPFDisplayMessage
    End Function

    Public Function GetProductLicenseManager() As WC_ProductLicenseManager Implements IMainWindow.GetProductLicenseManager
        Return WC_WPFCommonDataManager.ProductLicenseManager
    End Function

    Private Sub PART_CLOSE_Click(sender As Object, e As RoutedEventArgs)
        ' Marking the event handled stops the routed click from bubbling to parent elements before
        ' the window closes.
        e.Handled = True
        Me.Close()
    End Sub

    Private Sub PART_MINIMIZE_Click(sender As Object, e As RoutedEventArgs)
        e.Handled = True
        Me.WindowState = Windows.WindowState.Minimized
    End Sub

    Private Sub PART_MAXIMIZE_RESTORE_Click(sender As Object, e As RoutedEventArgs)
        e.Handled = True
        ' Only Normal goes to Maximized. Maximized, and also Minimized, go back to Normal.
        If Me.WindowState = Windows.WindowState.Normal Then
            Me.WindowState = Windows.WindowState.Maximized
        Else
            Me.WindowState = Windows.WindowState.Normal
        End If
    End Sub

    Private Sub PART_TITLEBAR_MouseLeftButtonDown(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        ' DragMove is called only when the left button is pressed, since WPF throws otherwise.
        ' Dragging is also limited to the Normal state, so a maximized window cannot be moved by
        ' its title bar.
        If e.LeftButton = Input.MouseButtonState.Pressed And Me.WindowState = Windows.WindowState.Normal Then
            e.Handled = True
            Me.DragMove()
        End If
    End Sub

    Private Sub lnkPostTransactions_Click(sender As Object, e As RoutedEventArgs) Handles lnkPostTransactions.Click
        ' Posting is started through a static command and does not open a tab here.
        WC_WPFCommands.Transaction_PostTransactions()
    End Sub

    Private Sub lnkViewPostedTransactions_Click(sender As Object, e As RoutedEventArgs) Handles lnkViewPostedTransactions.Click
        ' Each click builds a new form instance and hands it to the helper. The handlers below
        ' follow the same pattern for their own forms.
        Dim frm As Form = New Belbenix.frmTransactions
        WC_WPFApplicationHelper.AddWorkspaceTab(frm, False, "", "")
    End Sub

    Private Sub lnkRevenueRecognition_Click(sender As Object, e As RoutedEventArgs) Handles lnkRevenueRecognition.Click
        Dim frm As Form = New Belbenix.frmRevenueRecognition
        WC_WPFApplicationHelper.AddWorkspaceTab(frm, False, "", "")
    End Sub

    Private Sub lnkAccountingPackageSetup_Click(sender As Object, e As RoutedEventArgs) Handles lnkAccountingPackageSetup.Click
        Dim frm As Form = New Belbenix.frmAccountingPackages
        WC_WPFApplicationHelper.AddWorkspaceTab(frm, False, "", "")
    End Sub

    Private Sub lnkImportAccountCodes_Click(sender As Object, e As RoutedEventArgs) Handles lnkImportAccountCodes.Click
        Dim frm As Form = New Belbenix.frmAccountCodes
        WC_WPFApplicationHelper.AddWorkspaceTab(frm, False, "", "")
    End Sub

    Private Sub lnkEditRevenueItems_Click(sender As Object, e As RoutedEventArgs) Handles lnkEditRevenueItems.Click
        Dim frm As Form = New Belbenix.frmRevenueItemCodes
        WC_WPFApplicationHelper.AddWorkspaceTab(frm, False, "", "")
    End Sub

    Private Sub lnkEditPaymentTypes_Click(sender As Object, e As RoutedEventArgs) Handles lnkEditPaymentTypes.Click
        Dim frm As Form = New Belbenix.frmPaymentTypeCodes
        WC_WPFApplicationHelper.AddWorkspaceTab(frm, False, "", "")
    End Sub

    Private Sub lnkEditAdjustmentTypes_Click(sender As Object, e As RoutedEventArgs) Handles lnkEditAdjustmentTypes.Click
        Dim frm As Form = New Belbenix.frmAdjustmentTypeCodes
        WC_WPFApplicationHelper.AddWorkspaceTab(frm, False, "", "")
    End Sub

    Private Sub lnkGoToBrowser_Click(sender As Object, e As RoutedEventArgs) Handles lnkGoToBrowser.Click
        ' Opens the dashboard route of the back-office single-page app through the shared web
        ' browsing command.
        WC_WPFCommands.WebBrowsing_ViewWebPageInBackOfficeSpaApp("/dashboard")
    End Sub

#End Region

End Class
