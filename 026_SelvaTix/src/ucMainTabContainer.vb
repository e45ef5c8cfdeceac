' Hosts the application's workspace tabs in the tcMainTabContainer tab control and serves
' IMainTabContainer callers that add, find, select and close tabs. AddTab builds each tab's header
' as a grid holding a title label and, for closable tabs, a close button, then inserts the new tab
' directly after the currently selected one by rebuilding the Items collection. Closing is
' funnelled through CloseWorkSpaceTab, reached from the close button click, the RemoveTab
' overloads and RemoveTabByIndex; a workspace control there is asked whether it may close before
' its tab is removed. The mobj_LastFocusedWorkspaceTabItem field is shared state: it is set when a
' tab is added as selected or when the mouse enters a close button, and it decides which tab gets
' selected after a close. Every change of selection made through the add and select methods queues
' a background dispatcher call that scrolls the selected tab into view.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Forms.Integration
Imports System.Windows.Threading
Imports BeltaNo

Partial Public Class ucMainTabContainer

#Region " Properties "

    ''' <summary>
    ''' The tab treated as last focused; CloseWorkSpaceTab compares the closing tab against it and
    ''' clears it on a match so a removed tab is never reselected.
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
    ''' Returns the tab control's own Items collection, so callers that add or remove through it
    ''' change the displayed tabs directly.
    ''' </summary>
    Public ReadOnly Property Tabs As ItemCollection Implements IMainTabContainer.Tabs
        Get
            Return tcMainTabContainer.Items
        End Get
    End Property
#End Region

#Region " Enumerations "


#End Region

#Region " Events Region "
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region " Event Procs "

#End Region

#Region " User Control Events "
    ''' <summary>
    ''' Unless AtlasLite is set, opens the home dashboard and then the dashboard, and only
    ''' afterwards selects index 0 so the first tab is active once both exist.
    ''' </summary>
    Public Sub UserControl_LoadedInitially(sender As Object, e As Windows.RoutedEventArgs) Handles MyBase.LoadedInitally

        ' Verify user has permssions
        If (WC_WPFCommonDataManager.AtlasLite) Then
            ' This user does not need to see the populated workspace.
        Else
            ' Load the home dashboard view
            Call WC_WPFCommands.Dashboard_ViewHomeDashboard()
            ' Load the dashboard view
            Call WC_WPFCommands.Dashboard_ViewDashboard()
            ' Set the active tab
            WC_WPFApplicationHelper.SetSelectedWorkspaceTabByTabIndex(0)
        End If
    End Sub
#End Region

#Region " Methods "

#Region " Add "
    ''' <summary>
    ''' Builds the header and tab item, inserts the tab after the selected one, and optionally
    ''' selects it, records it as last focused and queues a scroll.
    ''' </summary>
    Public Sub AddTab(ByVal ChildControl As UserControl,
                      ByVal Title As String,
                      Optional ByVal ToolTip As String = "",
                      Optional ByVal SetAsSelectedTab As Boolean = True,
                      Optional ByVal CannotClose As Boolean = False) Implements IMainTabContainer.AddTab

        ' Init
        Dim TabItem As New WC_WorkspaceTabItem
        Dim TabHeader As New WC_WorkspaceTabHeader
        Dim LabelColumn As New ColumnDefinition
        Dim ButtonColumn As New ColumnDefinition
        Dim TabHeaderLabel As New WC_Label
        Dim CloseTabButton As New WC_WorkspaceCloseButton

        ' Define columns
        ButtonColumn.Width = GridLength.Auto
        ' The label column keeps the default star width so the title takes the remaining space,
        ' while the auto-sized button column fits only the close button.
        TabHeader.ColumnDefinitions.Add(LabelColumn)
        TabHeader.ColumnDefinitions.Add(ButtonColumn)

        ' Add controls to tab header
        TabHeader.Children.Add(TabHeaderLabel)

        ' Add delete workspace button to tab header
        If (CannotClose) Then
            'Nothing to do here.
        Else
            CloseTabButton.Content = "x"
            ' Column 1 places the close button to the right of the label in column 0.
            CloseTabButton.SetValue(Grid.ColumnProperty, 1)
            ' btnWorkspaceClose_Click removes both handlers again, so each button triggers a close
            ' only once.
            AddHandler CloseTabButton.Click, AddressOf btnWorkspaceClose_Click
            AddHandler CloseTabButton.MouseEnter, AddressOf WorkspaceCloseButton_MouseEnter
            TabHeader.Children.Add(CloseTabButton)
        End If

        ' Set last column to label
        TabHeaderLabel.SetValue(Grid.ColumnProperty, 0)

        ' Set tab item tooltip
        Try
            ' A blank or whitespace-only tooltip leaves the header, label and button without any
            ' tooltip.
            If (ToolTip.Trim() = "") Then
                ' Do nothing,do not add tool tip
            Else
                TabHeader.ToolTip = ToolTip
                CloseTabButton.ToolTip = ToolTip
                TabHeaderLabel.ToolTip = ToolTip
            End If
        Catch ex As InvalidOperationException
            ' Do nothing
        End Try

        ' Put all tab elements together and assign to RadTabControl
        TabHeaderLabel.Content = Title
        TabItem.HeaderLabel = TabHeaderLabel
        TabItem.Header = TabHeader
        TabItem.Content = ChildControl
        ' ID is the tab count before insertion plus one; with three tabs open the new tab gets ID
        ' 4. After closes, a later tab can receive an ID that is already in use, and
        ' SetSelectedTab(ID) picks the first match in tab order.
        TabItem.ID = tcMainTabContainer.Items.Count + 1
        TabItem.Title = Title


        ' Cache the current selected tab index so that after the insert the selected tab can be kept the same.
        Dim lint_SavedSelectedTabIndex As Integer = tcMainTabContainer.SelectedIndex

        ' Add tab item at correct index
        Dim lobj_ReorderedItems = New List(Of WC_WorkspaceTabItem)
        ' Copies the existing tabs and inserts the new one right after the tab at the saved
        ' selected index; with tabs A, B, C and B selected (index 1) the list becomes A, B, new,
        ' C.
        Dim lint_Index As Integer = 0
        If tcMainTabContainer.Items.Count > 0 Then
            'if we have items already, the logic is to add an item at a given tab index
            For Each item As WC_WorkspaceTabItem In tcMainTabContainer.Items
                lobj_ReorderedItems.Add(item)
                If lint_Index = lint_SavedSelectedTabIndex Then lobj_ReorderedItems.Add(TabItem)
                lint_Index += 1
            Next
        Else
            'if no items in the tab control
            lobj_ReorderedItems.Add(TabItem)
        End If
        ' Clearing and refilling Items applies the new order, and the selection is set again below
        ' because the rebuild can move it.
        tcMainTabContainer.Items.Clear()
        For Each objItem As WC_WorkspaceTabItem In lobj_ReorderedItems
            tcMainTabContainer.Items.Add(objItem)
        Next
        ' Only a selected new tab becomes the last focused tab; an unselected one leaves that
        ' field unchanged.
        If (SetAsSelectedTab) Then
            TabItem.IsSelected = True
            tcMainTabContainer.SelectedItem = TabItem
            mobj_LastFocusedWorkspaceTabItem = TabItem
            BeginScrollTabIntoView()
        End If
    End Sub
    Public Sub AddNonClosableTab(ByVal ChildControl As UserControl,
                      ByVal Title As String,
                      Optional ByVal ToolTip As String = "",
                      Optional ByVal SetAsSelectedTab As Boolean = True) Implements IMainTabContainer.AddNonClosableTab

        ' The same as AddTab with CannotClose set, so the header gets no close button.
        Call AddTab(ChildControl:=ChildControl,
                            Title:=Title,
                            ToolTip:=ToolTip,
                            SetAsSelectedTab:=SetAsSelectedTab,
                            CannotClose:=True)
    End Sub

#End Region

#Region " Close "

    Private Sub WorkspaceCloseButton_MouseEnter(Sender As Object, e As Input.MouseEventArgs)
        ' Records the currently selected tab, not necessarily the tab owning the button, just
        ' before a click can arrive; closing the selected tab therefore counts as closing the last
        ' focused one.
        mobj_LastFocusedWorkspaceTabItem = tcMainTabContainer.SelectedItem
    End Sub


    ''' <summary>
    ''' Asks a workspace control whether it can close, removes its tab if so, picks the next
    ''' selection and detaches the tab's content, with the status progress bar shown for the
    ''' duration.
    ''' </summary>
    Public Sub CloseWorkSpaceTab(ByVal WorkspaceTabItem As WC_WorkspaceTabItem)

        ' True when the closing tab is the last focused one; the selection then falls back to the
        ' previous index instead of to the stored tab.
        Dim blnTabIsLastTab As Boolean = False

        ' Get the index of the selected tab.
        Dim lint_SavedSelectedIndex As Integer = tcMainTabContainer.SelectedIndex

        ' Get the tab item 
        Dim tabItem As WC_WorkspaceTabItem = WorkspaceTabItem
        If tabItem Is mobj_LastFocusedWorkspaceTabItem Then
            blnTabIsLastTab = True
            mobj_LastFocusedWorkspaceTabItem = Nothing
        End If

        If tabItem IsNot Nothing Then

            ' Shown here and stopped at the end of this block, so the bar only covers the close
            ' work for a non-null tab.
            WC_WPFApplicationHelper.ShowStatusProgressBar()

            ' Get the user control.
            If tabItem.Content IsNot Nothing Then

                ' Only content that is a WC_UserControl reporting IsWorkSpaceControl receives the
                ' closing event and can be removed from Items; Content is set to Nothing below in
                ' every case where it was not Nothing.
                If TypeOf tabItem.Content Is WC_UserControl Then
                    Dim ucToClose As WC_UserControl = tabItem.Content
                    If ucToClose.IsWorkSpaceControl Then
                        ' Workspace is a workspace control
                        ucToClose.RaiseWorkspaceClosingEvent(WorkspaceTabItem, New System.Windows.RoutedEventArgs)
                        If ucToClose.WorkspaceCanClose Then
                            ' Close the tab.
                            tcMainTabContainer.Items.Remove(tabItem)
                            ' Set the selected tab.
                            If blnTabIsLastTab Then
                                ' Set the new selected index
                                If lint_SavedSelectedIndex - 1 >= 0 Then
                                    ' Closing the last focused tab at index 3 selects index 2; at
                                    ' index 0 no selection is set here.
                                    tcMainTabContainer.SelectedIndex = lint_SavedSelectedIndex - 1
                                End If
                            Else
                                ' Set the last focused workspace tab
                                If mobj_LastFocusedWorkspaceTabItem IsNot Nothing Then
                                    ' The stored tab was not the one removed, so it is still in
                                    ' Items and can be reselected.
                                    tcMainTabContainer.SelectedItem = mobj_LastFocusedWorkspaceTabItem
                                End If
                            End If
                        End If
                    End If
                End If
                tabItem.Content = Nothing
            End If

            WC_WPFApplicationHelper.StopStatusProgressBar()

        End If

    End Sub

    ''' <summary>
    ''' Closes the selected tab, if there is one, through the same path as the close button.
    ''' </summary>
    Public Sub RemoveTab() Implements IMainTabContainer.RemoveTab

        If tcMainTabContainer.SelectedItem IsNot Nothing Then
            Call CloseWorkSpaceTab(tcMainTabContainer.SelectedItem)
        End If

    End Sub

    Public Sub RemoveTab(ByVal TabTitle As String) Implements IMainTabContainer.RemoveTab

        For Each TabItem As WC_WorkspaceTabItem In tcMainTabContainer.Items
            ' Titles are compared case-insensitively after trimming; only the first match is
            ' closed, and the Return also stops the For Each over a collection that the close may
            ' just have changed.
            If TabItem.Title.ToLower.Trim() = TabTitle.ToLower.Trim Then
                Call CloseWorkSpaceTab(TabItem)
                Return
            End If
        Next
    End Sub

    Public Sub RemoveTabByIndex(ByVal TabIndex As Integer) Implements IMainTabContainer.RemoveTabByIndex

        ' The index goes straight to the Items indexer with no range check here.
        Call CloseWorkSpaceTab(tcMainTabContainer.Items(TabIndex))

    End Sub

#End Region

#Region " Get"
    ''' <summary>
    ''' Returns Nothing when no tab is selected.
    ''' </summary>
    Public Function GetSelectedTab() As WC_WorkspaceTabItem Implements IMainTabContainer.GetSelectedTab

        Dim SelectedTab As WC_WorkspaceTabItem = Nothing
        If tcMainTabContainer.SelectedItem IsNot Nothing Then
            SelectedTab = tcMainTabContainer.SelectedItem
        End If
        Return SelectedTab
    End Function

    Public Function GetSelectedWindowsForm() As System.Windows.Forms.Form Implements IMainTabContainer.GetSelectedWindowsForm
        Dim SelectedForm As System.Windows.Forms.Form = Nothing
        If tcMainTabContainer.SelectedItem IsNot Nothing Then
            ' Only a tab hosting ucWindowsFormHost yields a form; other content gives Nothing.
            If TypeOf DirectCast(tcMainTabContainer.SelectedItem, WC_WorkspaceTabItem).Content Is ucWindowsFormHost Then
                SelectedForm = DirectCast(DirectCast(tcMainTabContainer.SelectedItem, WC_WorkspaceTabItem).Content, ucWindowsFormHost).WindowsForm
            End If
        End If
        Return SelectedForm

    End Function
#End Region

#Region " Set "
    ' Set Selected Tab by Name, UserControl Type, etc.

    Public Sub SetSelectedTab(ByVal TabTitle As String) Implements IMainTabContainer.SetSelectedTab
        ' Same case-insensitive, trimmed title match as RemoveTab; the first matching tab in order
        ' is selected.
        For Each TabItem As WC_WorkspaceTabItem In tcMainTabContainer.Items
            If TabItem.Title.ToLower.Trim = TabTitle.ToLower.Trim Then
                tcMainTabContainer.SelectedItem = TabItem
                BeginScrollTabIntoView()
                Return
            End If
        Next
    End Sub
    Public Sub SetSelectedTab(ByVal ID As Integer) Implements IMainTabContainer.SetSelectedTab
        For Each TabItem As WC_WorkspaceTabItem In tcMainTabContainer.Items
            ' Selects the first tab in order whose ID matches.
            If TabItem.ID = ID Then
                tcMainTabContainer.SelectedItem = TabItem
                BeginScrollTabIntoView()
                Return
            End If
        Next
    End Sub

    ' Set Selected Tab by UserControl Type
    Public Sub SetSelectedTab(ByVal UC As UserControl) Implements IMainTabContainer.SetSelectedTab
        For Each TabItem As WC_WorkspaceTabItem In tcMainTabContainer.Items
            ' Compares the runtime type of each tab's content with the type of UC; the UC instance
            ' itself is not looked for, so the first tab holding any control of that type is
            ' selected.
            If TabItem.Content.GetType Is UC.GetType Then
                tcMainTabContainer.SelectedItem = TabItem
                BeginScrollTabIntoView()
                Return
            End If
        Next
    End Sub

    ' Set Selected Tab by Form Name 
    Public Sub SetSelectedTab(ByVal Form As System.Windows.Forms.Form) Implements IMainTabContainer.SetSelectedTab
        For Each TabItem As WC_WorkspaceTabItem In tcMainTabContainer.Items
            ' AndAlso ensures the cast to ucWindowsFormHost runs only after the type test; forms
            ' match by name, case-insensitive and trimmed.
            If TypeOf TabItem.Content Is ucWindowsFormHost AndAlso DirectCast(TabItem.Content, ucWindowsFormHost).WindowsForm.Name.ToLower.Trim = Form.Name.ToLower.Trim Then
                tcMainTabContainer.SelectedItem = TabItem
                BeginScrollTabIntoView()
                Return
            End If
        Next
    End Sub

    ' Set Selected Tab by Form Type (DataForm type)
    Public Sub SetSelectedTab(ByVal FormType As System.Type) Implements IMainTabContainer.SetSelectedTab

        For Each TabItem As WC_WorkspaceTabItem In tcMainTabContainer.Items
            ' Requires the exact form type, so a form of a derived type does not match.
            If TypeOf TabItem.Content Is ucWindowsFormHost AndAlso DirectCast(TabItem.Content, ucWindowsFormHost).WindowsForm.GetType Is FormType Then
                tcMainTabContainer.SelectedItem = TabItem
                BeginScrollTabIntoView()
                Return
            End If
        Next

    End Sub

    Public Sub SetSelectedTabByIndex(ByVal TabIndex As Integer) Implements IMainTabContainer.SetSelectedTabByIndex
        ' The index is assigned directly to the tab control, then the scroll is queued.
        tcMainTabContainer.SelectedIndex = TabIndex
        BeginScrollTabIntoView()
    End Sub

#End Region

#Region " WindowsForms "

    Public Function GetWindowsFormChild(ByVal FormName As String) As Forms.Form Implements IMainTabContainer.GetWindowsFormChild

        Dim RetForm As System.Windows.Forms.Form = Nothing
        ' Searches the hosted forms in tab order and returns the first whose trimmed name matches
        ' case-insensitively, or Nothing.
        For Each Form As System.Windows.Forms.Form In GetAllWindowsFormChildren()
            If Form.Name.ToLower.Trim = FormName.ToLower.Trim Then
                RetForm = Form
                Exit For
            End If
        Next
        Return RetForm

    End Function

    Public Function GetAllWindowsFormChildren() As System.Collections.Generic.List(Of Windows.Forms.Form) Implements IMainTabContainer.GetAllWindowsFormChildren
        Dim WindowsForms As New List(Of System.Windows.Forms.Form)
        ' Builds a new list in tab order from every tab that hosts a Windows Forms form.
        For Each TabItem As WC_WorkspaceTabItem In tcMainTabContainer.Items
            ' if content is a windows forms host
            If TypeOf TabItem.Content Is ucWindowsFormHost Then
                WindowsForms.Add(DirectCast(TabItem.Content, ucWindowsFormHost).WindowsForm)
            End If
        Next
        Return WindowsForms

    End Function
#End Region

#End Region

#Region " ScrollIntoView "


    ''' <summary>
    ''' Delegate types needed to pass the scroll and focus methods to Dispatcher.BeginInvoke.
    ''' </summary>
    Public Delegate Sub ScrollTabIntoViewDelegate()
    Public Delegate Sub SetFocusDelegate()

    Private Sub BeginScrollTabIntoView()
        ' Background priority lets pending higher-priority work such as layout run first, so a
        ' newly inserted tab has its container before it is scrolled.
        Me.Dispatcher.BeginInvoke(
            New ScrollTabIntoViewDelegate(AddressOf ScrollSelectedTabIntoView),
        DispatcherPriority.Background)
    End Sub

    Private Sub BeginSetFocus()
        Me.Dispatcher.BeginInvoke(
            New SetFocusDelegate(AddressOf SetFocusToSelectedTab),
        DispatcherPriority.Background)
    End Sub

    ''' <summary>
    ''' Scrolls the neighbour to the right of the selected tab into view so the selected tab and the
    ''' next one are both visible; the first and last tabs scroll to themselves.
    ''' </summary>
    Private Sub ScrollSelectedTabIntoView()

        Dim SelectedIndex As Integer = tcMainTabContainer.SelectedIndex
        Dim ScrollIndex As Integer = 0

        ' With 5 tabs, selected index 2 scrolls to index 3, index 4 (the last) to 4, and index 0
        ' to 0; Case 0 is tested first, so a single tab at index 0 resolves to 0.
        Select Case SelectedIndex
            Case 0
                ScrollIndex = 0
            Case tcMainTabContainer.Items.Count - 1
                ScrollIndex = tcMainTabContainer.Items.Count - 1
            Case Else
                ScrollIndex = SelectedIndex + 1
        End Select

        ' Okay, do the actual ScrollIntoView() work...
        If ScrollIndex < tcMainTabContainer.Items.Count Then
            tcMainTabContainer.ScrollIntoView(tcMainTabContainer.Items(ScrollIndex))
        Else
            tcMainTabContainer.ScrollIntoView(tcMainTabContainer.Items(SelectedIndex))
        End If
    End Sub

    Private Sub SetFocusToSelectedTab()

        If tcMainTabContainer.SelectedItem IsNot Nothing Then

            ' Sets the selected tab item as the focused element within the main window's focus
            ' scope.
            System.Windows.Input.FocusManager.SetFocusedElement(System.Windows.Application.Current.MainWindow, DirectCast(tcMainTabContainer.SelectedItem, WC_WorkspaceTabItem))
        End If

    End Sub

#End Region

#Region " Common Control Events "
#Region " workspace tab close button events"


    Private Sub btnWorkspaceClose_Click(ByVal sender As Object, ByVal e As EventArgs)

        ' The sender is the close button created in AddTab.
        Dim ClosedBtn As WC_WorkspaceCloseButton = sender

        ' Ensure the events are not called again for this object
        RemoveHandler ClosedBtn.Click, AddressOf btnWorkspaceClose_Click
        ' Both handlers are detached before closing so a second click on this button during the
        ' close does not run it again.
        RemoveHandler ClosedBtn.MouseEnter, AddressOf WorkspaceCloseButton_MouseEnter

        ' Get the tab item from the close button
        Dim tabCloseItem As WC_WorkspaceTabItem = Telerik.Windows.Controls.DependencyObjectExtensions.GetVisualParent(Of WC_WorkspaceTabItem)(ClosedBtn)

        ' The owning tab was found by walking up the visual tree from the button with the Telerik
        ' extension.
        Call CloseWorkSpaceTab(tabCloseItem)
    End Sub

#End Region
#End Region

#Region " Interface Methods "
    Public Sub AddHomeTab() Implements IMainTabContainer.AddHomeTab
        ' Verify user has permssions
        If (WC_WPFCommonDataManager.AtlasLite) Then
            ' This user does not need to see the populated workspace.
        Else
            ' Adds a non-closable "Home" tab holding ucHomeDahsboard with an empty tooltip, unless
            ' AtlasLite is set.
            WC_WPFApplicationHelper.AddNonClosableWorkspaceTab(New ucHomeDahsboard, "Home", "", False, True)

        End If
    End Sub

#End Region

End Class
