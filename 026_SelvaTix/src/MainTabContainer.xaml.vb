' Hosts the application's workspace tabs in tcMainTabContainer: AddTab builds each tab's header,
' inserts the tab just after the current selection and scrolls it into view, while the
' SetSelectedTab overloads find tabs by title, ID, control type, form name or form type. Every
' close goes through CloseWorkSpaceTab, which lets a hosted profiles form and the hosted control
' refuse before the tab is removed and a new selection is chosen. LastFocusedWorkspaceTabItem is
' the shared state: AddTab and close-button hover set it, and CloseWorkSpaceTab reads it to decide
' which tab to reselect. Scrolling is posted to the dispatcher so it runs after pending layout,
' and the view model is created on first load, with its IsHomeTabSelected flag following selection
' of index 0.
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Telerik.Windows.Controls
Imports BeltaNo

Public Class MainTabContainer
    Inherits WC_UserControl
    Implements IMainTabContainer

    Public Delegate Sub ScrollTabIntoViewDelegate()
    ''' <summary>
    ''' Stays Nothing until UserControl_LoadedInitially runs, which is why the selection-changed
    ''' handler checks it before use.
    ''' </summary>
    Private _vm As MainTabContainerViewModel
    ''' <summary>
    ''' Holds the tab that was selected when the pointer last reached a close button, or the tab
    ''' last added as selected, so CloseWorkSpaceTab can return to it after a different tab is
    ''' closed.
    ''' </summary>
    Private mobj_LastFocusedWorkspaceTabItem As WC_WorkspaceTabItem

    Public Property LastFocusedWorkspaceTabItem As WC_WorkspaceTabItem Implements IMainTabContainer.LastFocusedWorkspaceTabItem
        Get
            Return mobj_LastFocusedWorkspaceTabItem
        End Get
        Set(value As WC_WorkspaceTabItem)
            mobj_LastFocusedWorkspaceTabItem = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the tab control's live item collection, so callers see tabs as they are added and
    ''' removed.
    ''' </summary>
    Public ReadOnly Property Tabs As ItemCollection Implements IMainTabContainer.Tabs
        Get
            Return tcMainTabContainer.Items
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Handle setting datacontext and any other setting up we need to do.
    ''' </summary>
    Public Sub UserControl_LoadedInitially(sender As Object, e As RoutedEventArgs) Handles MyBase.LoadedInitally

        REM create new view model
        _vm = New MainTabContainerViewModel With {
            .CloseTabCommand = New WC_RelayCommand(AddressOf CloseWorkSpaceTab)
        }

        REM set the datacontext for the maincontainer
        DataContext = _vm

        REM show the Mydashboard on startup
        WC_WPFCommands.Dashboard_ViewHomeDashboard()

        ' Selecting index 0 afterwards brings the first tab forward whichever tab these two
        ' dashboard commands left selected.
        WC_WPFCommands.Dashboard_ViewDashboard()

        REM select the first tab
        WC_WPFApplicationHelper.SetSelectedWorkspaceTabByTabIndex(0)

    End Sub

    ''' <summary>
    ''' The header is a two-column grid with the label in column 0 and an optional close button in
    ''' column 1. The new tab goes right after the selected tab, or at the end when nothing is
    ''' selected: with five tabs and index 2 selected, it is inserted at index 3.
    ''' </summary>
    Public Sub AddTab(ByVal ChildControl As System.Windows.Controls.UserControl, ByVal Title As String, Optional ByVal ToolTip As String = "", Optional SetAsSelectedTab As Boolean = True, Optional CannotClose As Boolean = False) Implements IMainTabContainer.AddTab
        Dim item As New WC_WorkspaceTabItem()

        'create header, header label and icon
        Dim header As New WC_WorkspaceTabHeader()

        'Create the headerBorder grid properties 
        Dim gridCol1 As New ColumnDefinition()
        Dim gridCol2 As New ColumnDefinition()

        Dim label As New WC_Label

        ' Created even for non-closable tabs; it is only placed in the header when CannotClose is
        ' False, though the tooltip below is still assigned to it.
        Dim btn As New WC_WorkspaceCloseButton()

        ' The auto column takes only the close button's width, leaving the first column, at its
        ' default star width, to fill the rest of the header.
        gridCol2.Width = GridLength.Auto

        'add columns to headerBorder
        header.ColumnDefinitions.Add(gridCol1)
        header.ColumnDefinitions.Add(gridCol2)

        'add label within header
        header.Children.Add(label)

        If CannotClose = False Then


            'add a close button after the label
            btn.Content = "x"
            btn.SetValue(Grid.ColumnProperty, 1)
            ' Both handlers are detached in btnWorkspaceClose_Click once the tab actually closes.
            AddHandler btn.Click, AddressOf btnWorkspaceClose_Click
            AddHandler btn.MouseEnter, AddressOf WorkspaceCloseButton_MouseEnter

            header.Children.Add(btn)

        End If
        label.SetValue(Grid.ColumnProperty, 0)

        'Add tooltips if required
        Try
            ' A blank or whitespace-only tooltip leaves the header, label and button without one.
            If ToolTip.Trim <> "" Then
                header.ToolTip = ToolTip

                btn.ToolTip = ToolTip

                label.ToolTip = ToolTip
            End If
        Catch ex As System.InvalidOperationException


        End Try
        label.Content = Title
        item.HeaderLabel = label

        'set header
        item.Header = header

        'set content of tab item
        item.Content = ChildControl


        ' Taken from the count before insertion, so with three tabs open the new tab gets ID 4.
        ' After closes, a count can repeat, and SetSelectedTab(ID) picks the first tab in
        ' collection order whose ID matches.
        item.ID = Me.tcMainTabContainer.Items.Count + 1
        item.Title = Title

        'add the tabitem after the selected tab, or at the end of the items collection
        If Me.tcMainTabContainer.Items.Contains(item) = False Then
            If tcMainTabContainer.SelectedIndex > -1 Then
                Me.tcMainTabContainer.Items.Insert(tcMainTabContainer.SelectedIndex + 1, item)
            Else
                Me.tcMainTabContainer.Items.Add(item)
            End If

        End If

        'select tabitem
        If SetAsSelectedTab = True Then
            item.IsSelected = True
            tcMainTabContainer.SelectedItem = item
            ' Recorded so that a later close of another tab can return the selection here.
            LastFocusedWorkspaceTabItem = item

            ' Deferred because the new item has not been laid out yet when AddTab returns.
            BeginScrollTabIntoView()
        End If
    End Sub

    Public Sub AddNonClosableTab(ByVal ChildControl As System.Windows.Controls.UserControl, ByVal Title As String, Optional ByVal ToolTip As String = "", Optional SetAsSelectedTab As Boolean = True) Implements IMainTabContainer.AddNonClosableTab
        ' Same as AddTab except that CannotClose is True, so no close button or click handler is
        ' attached.
        AddTab(ChildControl, Title, ToolTip, SetAsSelectedTab, True)
    End Sub

    Private Sub WorkspaceCloseButton_MouseEnter(Sender As Object, e As MouseEventArgs)
        LastFocusedWorkspaceTabItem = CType(tcMainTabContainer.SelectedItem, WC_WorkspaceTabItem)
    End Sub

    Private Sub BeginScrollTabIntoView()

        Dim d As New ScrollTabIntoViewDelegate(AddressOf Me.ScrollSelectedTabIntoView)
        ' Background priority runs the delegate after pending layout and render work, so
        ' ScrollIntoView sees the tab's final size and position.
        Dispatcher.BeginInvoke(d, System.Windows.Threading.DispatcherPriority.Background)
    End Sub

    Private Sub BeginSetFocus()

        Dim d As New SetFocusDelegate(AddressOf Me.SetFocusToSelectedTab)
        Dispatcher.BeginInvoke(d, System.Windows.Threading.DispatcherPriority.Background)
    End Sub

    Private Sub ScrollSelectedTabIntoView()

        Dim iSelectedIndex As Integer = tcMainTabContainer.SelectedIndex
        Dim iWidthLeftForNextTab As Integer = 0
        ' Picks which tab to bring into view: the first tab stays at 0, the last stays at the last
        ' index, and any other selection targets its right-hand neighbour so the next tab is
        ' visible too. With six tabs, index 2 scrolls to 3 and index 5 scrolls to 5. With tabs
        ' present and nothing selected, -1 falls to Case Else and scrolls to index 0.
        Select Case iSelectedIndex
            Case 0
                iWidthLeftForNextTab = 0
            Case Me.tcMainTabContainer.Items.Count - 1 'last tab 
                iWidthLeftForNextTab = Me.tcMainTabContainer.Items.Count - 1
            Case Else
                iWidthLeftForNextTab = iSelectedIndex + 1
        End Select


        ' When the selected index is in range, each case yields an index below Count, so the Else
        ' branch is a fallback to the selected tab itself.
        If iWidthLeftForNextTab < Me.tcMainTabContainer.Items.Count Then

            Me.tcMainTabContainer.ScrollIntoView(Me.tcMainTabContainer.Items(iWidthLeftForNextTab))

        Else 'scroll last possible
            Me.tcMainTabContainer.ScrollIntoView(Me.tcMainTabContainer.Items(iSelectedIndex))

        End If
    End Sub

    Public Delegate Sub SetFocusDelegate()

    Private Sub SetFocusToSelectedTab()
        If Me.tcMainTabContainer.SelectedItem IsNot Nothing Then
            ' Sets logical focus within the main window's focus scope, which may differ from
            ' keyboard focus.
            FocusManager.SetFocusedElement(Application.Current.MainWindow, CType(Me.tcMainTabContainer.SelectedItem, WC_WorkspaceTabItem))
        End If

    End Sub

    Private Sub btnWorkspaceClose_Click(sender As Object, e As System.EventArgs)
        Dim param As WC_WorkspaceCloseButton = CType(sender, WC_WorkspaceCloseButton)

        ' The tab closed is the one whose header holds this button, which need not be the selected
        ' tab.
        Dim ITab As WC_WorkspaceTabItem = param.GetVisualParent(Of WC_WorkspaceTabItem)()
        ' CloseWorkSpaceTab returns False only when the hosted profiles form declines ConfirmSave,
        ' and in that case the button keeps its handlers.
        If CloseWorkSpaceTab(ITab) = True Then
            RemoveHandler param.Click, AddressOf btnWorkspaceClose_Click
            RemoveHandler param.MouseEnter, AddressOf WorkspaceCloseButton_MouseEnter
        End If
    End Sub

    ''' <summary>
    ''' closedIndex is the selected index, which need not be the index of the tab being closed. The
    ''' result is False only when ConfirmSave declines; every other path returns True, including
    ''' when the tab stays because WorkspaceCanClose is False.
    ''' </summary>
    Public Function CloseWorkSpaceTab(ByVal WorkspaceTabItem As WC_WorkspaceTabItem) As Boolean Implements IMainTabContainer.CloseWorkSpaceTab

        Dim bResult As Boolean
        Dim lastClosedTabItemIsLastFocused As Boolean = False
        Dim closedIndex As Integer = tcMainTabContainer.SelectedIndex
        Dim i_ClosedTabItem As WC_WorkspaceTabItem = WorkspaceTabItem


        ' Cleared before any check, so if the close is later refused the field stays Nothing.
        If ReferenceEquals(i_ClosedTabItem, LastFocusedWorkspaceTabItem) Then
            lastClosedTabItemIsLastFocused = True

            REM set last focused tab to nothing - as the tab won't exist
            LastFocusedWorkspaceTabItem = Nothing
        End If
        If i_ClosedTabItem IsNot Nothing Then
            ' Each exit inside this branch stops the progress bar again, including the early False
            ' return.
            WC_WPFApplicationHelper.ShowStatusProgressBar()


            Dim i_Control As Object
            If i_ClosedTabItem.Content IsNot Nothing Then
                If TypeOf (i_ClosedTabItem.Content) Is WC_UserControl Then

                    i_Control = CType(i_ClosedTabItem.Content, BeltaNo.WC_UserControl)

                    If CType(i_Control, WC_UserControl).IsWorkSpaceControl = True Then

                        ' An exact type comparison, so a subclass of ucWindowsFormHost or
                        ' frmProfilesMain does not reach the ConfirmSave prompt.
                        If i_Control.GetType Is GetType(ucWindowsFormHost) Then

                            If CType(i_Control, ucWindowsFormHost).WindowsForm.GetType Is GetType(Belbenix.frmProfilesMain) Then

                                If CType(CType(i_Control, ucWindowsFormHost).WindowsForm, Belbenix.frmProfilesMain).ConfirmSave = False Then
                                    WC_WPFApplicationHelper.StopStatusProgressBar()
                                    Return False
                                End If

                            End If

                        End If

                        ' Raised before WorkspaceCanClose is read, so whatever the closing
                        ' handlers leave in that flag decides whether the tab is removed.
                        CType(i_Control, WC_UserControl).RaiseWorkspaceClosingEvent(WorkspaceTabItem, New System.Windows.RoutedEventArgs())

                        If CType(i_Control, WC_UserControl).WorkspaceCanClose = True Then

                            REM Remove workspace tab item from workspace control items collection 
                            tcMainTabContainer.Items.Remove(i_ClosedTabItem)


                            REM SELECT NEW TAB ITEM
                            If lastClosedTabItemIsLastFocused Then
                                REM select the tab before the previously selected one
                                If closedIndex - 1 >= 0 Then

                                    ' Closing the selected tab at index 3 selects index 2. At
                                    ' index 0 nothing is set here, and the tab control chooses the
                                    ' new selection itself.
                                    tcMainTabContainer.SelectedIndex = closedIndex - 1
                                End If

                            Else
                                REM set back to last known tab when navigated in the workspace control
                                If LastFocusedWorkspaceTabItem IsNot Nothing Then
                                    ' Returns to the tab recorded when the close button was
                                    ' hovered, so closing a background tab does not leave the user
                                    ' on a different tab.
                                    tcMainTabContainer.SelectedItem = LastFocusedWorkspaceTabItem
                                End If
                            End If
                        End If
                    End If

                End If

                ' Runs for any tab that had content, whether or not the tab was removed above.
                i_ClosedTabItem.Content = Nothing


            End If
            WC_WPFApplicationHelper.StopStatusProgressBar()
        End If

        bResult = True

        Return bResult

    End Function

    Public Sub RemoveTab() Implements IMainTabContainer.RemoveTab
        If Me.tcMainTabContainer.SelectedItem IsNot Nothing Then
            CloseWorkSpaceTab(CType(Me.tcMainTabContainer.SelectedItem, WC_WorkspaceTabItem))
        End If
    End Sub

    Public Sub RemoveTab(TabTitle As String) Implements IMainTabContainer.RemoveTab
        For Each i_TabItem As WC_WorkspaceTabItem In Me.tcMainTabContainer.Items
            ' Titles match case-insensitively and ignoring surrounding spaces, and only the first
            ' match is closed.
            If i_TabItem.Title.ToLower.Trim = TabTitle.ToLower.Trim Then
                CloseWorkSpaceTab(i_TabItem)
                Exit For
            End If
        Next
    End Sub

    Public Sub RemoveTabByIndex(TabIndex As Integer) Implements IMainTabContainer.RemoveTabByIndex

        CloseWorkSpaceTab(CType(Me.tcMainTabContainer.Items.Item(TabIndex), WC_WorkspaceTabItem))

    End Sub

    Public Function GetSelectedTab() As WC_WorkspaceTabItem Implements IMainTabContainer.GetSelectedTab
        Dim SelTab As WC_WorkspaceTabItem = Nothing
        If Me.tcMainTabContainer.SelectedItem IsNot Nothing Then
            SelTab = CType(Me.tcMainTabContainer.SelectedItem, WC_WorkspaceTabItem)
        End If
        Return SelTab
    End Function

    Public Function GetSelectedWindowsForm() As System.Windows.Forms.Form Implements IMainTabContainer.GetSelectedWindowsForm
        Dim SelForm As System.Windows.Forms.Form = Nothing
        If Me.tcMainTabContainer.SelectedItem IsNot Nothing Then
            ' Only tabs hosting a ucWindowsFormHost yield a form; any other content gives Nothing.
            If TypeOf (CType(Me.tcMainTabContainer.SelectedItem, WC_WorkspaceTabItem).Content) Is ucWindowsFormHost Then
                SelForm = CType(CType(Me.tcMainTabContainer.SelectedItem, WC_WorkspaceTabItem).Content, ucWindowsFormHost).WindowsForm
            End If
        End If
        Return SelForm
    End Function

    Public Sub SetSelectedTab(TabTitle As String) Implements IMainTabContainer.SetSelectedTab
        For Each i_TabItem As WC_WorkspaceTabItem In Me.tcMainTabContainer.Items
            If i_TabItem.Title.ToLower.Trim = TabTitle.ToLower.Trim Then
                Me.tcMainTabContainer.SelectedItem = i_TabItem
                BeginScrollTabIntoView()
                Exit For
            End If
        Next
    End Sub

    Public Sub SetSelectedTab(ID As Integer) Implements IMainTabContainer.SetSelectedTab
        For Each i_TabItem As WC_WorkspaceTabItem In Me.tcMainTabContainer.Items
            If i_TabItem.ID = ID Then
                Me.tcMainTabContainer.SelectedItem = i_TabItem
                BeginScrollTabIntoView()
                Exit For
            End If
        Next
    End Sub

    Public Sub SetSelectedTab(UC As System.Windows.Controls.UserControl) Implements IMainTabContainer.SetSelectedTab
        For Each i_TabItem As WC_WorkspaceTabItem In Me.tcMainTabContainer.Items
            ' Matches on the exact runtime type, so the first tab hosting a control of the same
            ' class is selected, not necessarily the same instance.
            If i_TabItem.Content.GetType Is UC.GetType() Then
                Me.tcMainTabContainer.SelectedItem = i_TabItem
                BeginScrollTabIntoView()
                Exit For
            End If
        Next
    End Sub

    Public Sub SetSelectedTab(Form As System.Windows.Forms.Form) Implements IMainTabContainer.SetSelectedTab
        For Each i_TabItem As WC_WorkspaceTabItem In Me.tcMainTabContainer.Items
            If TypeOf (i_TabItem.Content) Is ucWindowsFormHost Then
                ' Forms match by Name, case-insensitively and ignoring surrounding spaces, so a
                ' different instance with the same name counts as a match.
                If CType(i_TabItem.Content, ucWindowsFormHost).WindowsForm.Name.ToLower.Trim = Form.Name.ToLower.Trim Then
                    Me.tcMainTabContainer.SelectedItem = i_TabItem
                    BeginScrollTabIntoView()
                    Exit For
                End If
            End If
        Next
    End Sub

    Public Sub SetSelectedTab(FormType As Type) Implements IMainTabContainer.SetSelectedTab
        For Each i_TabItem As WC_WorkspaceTabItem In Me.tcMainTabContainer.Items
            If TypeOf (i_TabItem.Content) Is ucWindowsFormHost Then
                ' An exact type match, so a tab hosting a subclass of FormType is not selected.
                If CType(i_TabItem.Content, ucWindowsFormHost).WindowsForm.GetType Is FormType Then
                    Me.tcMainTabContainer.SelectedItem = i_TabItem
                    BeginScrollTabIntoView()

                    Exit For
                End If
            End If
        Next
    End Sub

    Public Sub SetSelectedTabByIndex(TabIndex As Integer) Implements IMainTabContainer.SetSelectedTabByIndex
        Me.tcMainTabContainer.SelectedIndex = TabIndex
        BeginScrollTabIntoView()
    End Sub

    Public Function GetWindowsFormChild(FormName As String) As System.Windows.Forms.Form Implements IMainTabContainer.GetWindowsFormChild
        ' Returns the first hosted form in tab order whose Name matches, or Nothing when none
        ' does.
        For Each mdiForm As System.Windows.Forms.Form In GetAllWindowsFormChildren()
            If mdiForm.Name.ToLower.Trim = FormName.ToLower.Trim Then
                Return mdiForm
            End If
        Next

        Return Nothing

    End Function

    Public Function GetAllWindowsFormChildren() As List(Of System.Windows.Forms.Form) Implements IMainTabContainer.GetAllWindowsFormChildren
        Dim listOfMdiForms As New List(Of System.Windows.Forms.Form)
        For Each i_TabItem As WC_WorkspaceTabItem In Me.tcMainTabContainer.Items
            If TypeOf (i_TabItem.Content) Is ucWindowsFormHost Then
                listOfMdiForms.Add(CType(i_TabItem.Content, ucWindowsFormHost).WindowsForm)
            End If
        Next
        Return listOfMdiForms

    End Function

    Private Sub TcMainTabContainer_OnSelectionChanged(sender As Object, e As RoutedEventArgs)
        If _vm IsNot Nothing Then
            ' Treats index 0 as the home tab, so the flag is True only while the first tab is
            ' selected.
            _vm.IsHomeTabSelected = (tcMainTabContainer.SelectedIndex = 0)
        End If
    End Sub

    Public Sub AddHomeTab() Implements IMainTabContainer.AddHomeTab
        ' Goes through the application helper rather than calling this instance's
        ' AddNonClosableTab directly.
        WC_WPFApplicationHelper.AddNonClosableWorkspaceTab(New HomeDashboard(), "Home", "", False, True)
    End Sub
End Class
