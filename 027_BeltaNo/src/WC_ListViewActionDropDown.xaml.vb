' A user control holding a drop-down of WC_ListViewAction entries that run against one target,
' either a WC_ListView found by ListViewName or a WC_GridView found by GridViewName. On first load
' it finds that target by name in the hosting window. It then fills ActionItems with a leading
' 'Actions...' placeholder and, when enabled, the built-in export and grid-state actions, and
' binds the list to ddActions. A mouse press on lnkExecute runs the selected built-in action
' against the target and then raises ExecuteAction, so callers handle their own entries in that
' event.
Imports Microsoft.VisualBasic
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Documents
Imports System.Windows.Input


Partial Public Class WC_ListViewActionDropDown
    Inherits WC_UserControl

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Raised after every execute press, once any built-in action has run or failed, whatever entry
    ''' is selected; handlers read SelectedActionItem to tell the entries apart.
    ''' </summary>
    Public Event ExecuteAction(ByVal sender As Object, ByVal e As RoutedEventArgs)

    Private mstr_ListViewName As String = ""
    Public Property ListViewName() As String
        Get
            Return mstr_ListViewName
        End Get
        Set(ByVal value As String)
            mstr_ListViewName = value
        End Set
    End Property

    Private mobj_GridViewSource As WC_GridView = Nothing
    Public Property GridViewSource() As WC_GridView
        Get
            Return mobj_GridViewSource
        End Get
        Set(ByVal value As WC_GridView)
            mobj_GridViewSource = value
        End Set
    End Property

    Private mstr_GridViewName As String = ""
    Public Property GridViewName() As String
        Get
            Return mstr_GridViewName
        End Get
        Set(ByVal value As String)
            mstr_GridViewName = value
        End Set
    End Property


    Private mobj_ListViewSource As WC_ListView = Nothing
    Public Property ListViewSource() As WC_ListView
        Get
            Return mobj_ListViewSource
        End Get
        Set(ByVal value As WC_ListView)
            mobj_ListViewSource = value
        End Set
    End Property

    Private mbol_IncludeCommonListViewActions As Boolean = True
    Public Property IncludeCommonListViewActions() As Boolean
        Get
            Return mbol_IncludeCommonListViewActions
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeCommonListViewActions = value
        End Set
    End Property

    ''' <summary>
    ''' This list object becomes the drop-down's ItemsSource and is changed in place on load, so a
    ''' list a caller passes in gains the placeholder and built-in entries too.
    ''' </summary>
    Private mobj_ActionItems As New List(Of WC_ListViewAction)
    Public Property ActionItems() As List(Of WC_ListViewAction)
        Get
            Return mobj_ActionItems
        End Get
        Set(ByVal value As List(Of WC_ListViewAction))
            mobj_ActionItems = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing when no item is selected; a selected item that is not a WC_ListViewAction makes the
    ''' cast throw.
    ''' </summary>
    Public ReadOnly Property SelectedActionItem As WC_ListViewAction
        Get
            Return CType(ddActions.SelectedItem, WC_ListViewAction)
        End Get
    End Property

    Public ReadOnly Property SelectedActionItemIndex As Integer
        Get
            Return ddActions.SelectedIndex
        End Get
    End Property

    Private mint_DropDownWidth As Integer = 0
    Public Property DropDownWidth() As Integer
        Get
            Return mint_DropDownWidth
        End Get
        Set(ByVal value As Integer)
            mint_DropDownWidth = value
        End Set
    End Property

    Private mbol_ExecuteActionOnSelectionChanged As Boolean = True
    Public Property ExecuteActionOnSelectionChanged() As Boolean
        Get
            Return mbol_ExecuteActionOnSelectionChanged
        End Get
        Set(ByVal value As Boolean)
            mbol_ExecuteActionOnSelectionChanged = value
        End Set
    End Property

    ''' <summary>
    ''' A name that is empty or only spaces counts as unset; when both names are set, the load
    ''' resolves only the list view.
    ''' </summary>
    Public ReadOnly Property IsListViewSource() As Boolean
        Get
            If ListViewName.Trim <> "" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property IsGridViewSource() As Boolean
        Get
            If GridViewName.Trim <> "" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public Sub Me_LoadedInitially(ByVal Sender As Object, ByVal e As RoutedEventArgs) Handles Me.LoadedInitally
        If IsListViewSource Then
            ' The target is looked up by name in the window that hosts this control, so it must
            ' sit in the same window; every lookup failure throws from the load handler.
            Dim lobj_ListView As DependencyObject = WC_WPFVisualTreeHelper.FindChild(Of WC_ListView)(Window.GetWindow(Me), ListViewName)
            If lobj_ListView Is Nothing Then
                Throw New Exception("A list view with the given name was not found.")
            End If
            If Not TypeOf (lobj_ListView) Is WC_ListView Then
                Throw New Exception("The control with name " + ListViewName + " is not of type WC_ListView")
            End If
            Me.ListViewSource = TryCast(lobj_ListView, WC_ListView)
        ElseIf IsGridViewSource Then
            Dim lobj_GridView As DependencyObject = WC_WPFVisualTreeHelper.FindChild(Of WC_GridView)(Window.GetWindow(Me), GridViewName)
            If lobj_GridView Is Nothing Then
                Throw New Exception("A grid view with the given name was not found.")
            End If
            If Not TypeOf (lobj_GridView) Is WC_GridView Then
                Throw New Exception("The control with name " + GridViewName + " is not of type WC_GridView")
            End If
            Me.GridViewSource = TryCast(lobj_GridView, WC_GridView)
        Else
            ' Setting neither name is an error, raised when the control first loads rather than
            ' when it is created.
            Throw New Exception("either the ListViewName or GridViewName must be set and it must be a valid control name.")
        End If

        'set the drop down width
        If DropDownWidth > 0 Then
            ddActions.Width = DropDownWidth
        End If

        'add select actions
        Dim lobj_SelectAction As New WC_ListViewAction
        lobj_SelectAction.DisplayText = "Actions..."
        lobj_SelectAction.CommonActionType = WC_ListViewAction.WC_ListViewCommonActionType.None
        ' The placeholder goes first with action type None, so executing the default selection
        ' runs no built-in action.
        ActionItems.Insert(0, lobj_SelectAction)

        'add the standard actions
        If IncludeCommonListViewActions Then
            Dim lobj_ExportToExcel As New WC_ListViewAction
            lobj_ExportToExcel.DisplayText = "Export To Excel"
            lobj_ExportToExcel.CommonActionType = WC_ListViewAction.WC_ListViewCommonActionType.ExportToExcel

            Dim lobj_ExportToCSV As New WC_ListViewAction
            lobj_ExportToCSV.DisplayText = "Export To CSV"
            lobj_ExportToCSV.CommonActionType = WC_ListViewAction.WC_ListViewCommonActionType.ExportToCSV
            ' Built-in entries are appended after any actions the caller supplied.
            ActionItems.Add(lobj_ExportToExcel)
            ActionItems.Add(lobj_ExportToCSV)

            ' Grid-state entries appear only for a WC_GridView target whose EnableSaveGridState is
            ' on; a WC_ListView target never gets them.
            If IsGridViewSource AndAlso GridViewSource.EnableSaveGridState Then
                Dim lobj_SaveGridState As New WC_ListViewAction
                lobj_SaveGridState.DisplayText = "Save Column And Sort Order"
                lobj_SaveGridState.CommonActionType = WC_ListViewAction.WC_ListViewCommonActionType.SaveGridState
                ActionItems.Add(lobj_SaveGridState)

                Dim lobj_ClearGridState As New WC_ListViewAction
                lobj_ClearGridState.DisplayText = "Restore Column And Sort Order On Next Screen Load"
                lobj_ClearGridState.CommonActionType = WC_ListViewAction.WC_ListViewCommonActionType.ClearGridState
                ActionItems.Add(lobj_ClearGridState)
            End If

        End If

        If ActionItems.Count > 0 Then
            ddActions.ItemsSource = ActionItems
            ddActions.DisplayMemberPath = "DisplayText"
            ' Index 0 is the placeholder, so the control opens showing 'Actions...'.
            ddActions.SelectedIndex = 0
            Me.Visibility = Visibility.Visible
        Else
            Me.Visibility = Visibility.Hidden
        End If

    End Sub

    ''' <summary>
    ''' A press of any mouse button on lnkExecute runs the action, not only a left click.
    ''' </summary>
    Private Sub lnkExecute_Click(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lnkExecute.MouseDown

        DoAction()

    End Sub

    Private Sub DoAction()

        ' The wait cursor is set before the Try and reset after it, so it returns to the arrow
        ' even when an action fails; failures are shown in a message box and go no further.
        Mouse.OverrideCursor = Cursors.Wait

        Try
            If ddActions.SelectedItem IsNot Nothing AndAlso TypeOf (ddActions.SelectedItem) Is WC_ListViewAction Then
                Dim lobj_Action As WC_ListViewAction = CType(ddActions.SelectedItem, WC_ListViewAction)

                ' Each action type is tested in turn; an entry of type None matches none of them
                ' and leaves the work to ExecuteAction handlers.
                If lobj_Action.CommonActionType = WC_ListViewAction.WC_ListViewCommonActionType.ExportToExcel Then
                    If IsListViewSource Then
                        ListViewSource.ExportToExcel()
                    Else
                        ' For a grid target, the shared WC_GridView export methods take the grid
                        ' as an argument, while a list target exports itself.
                        WC_GridView.ExportGridViewDataAsExcelFile(GridViewSource)
                    End If
                End If

                If lobj_Action.CommonActionType = WC_ListViewAction.WC_ListViewCommonActionType.ExportToCSV Then
                    If IsListViewSource Then
                        ListViewSource.ExportToCSV()
                    Else
                        WC_GridView.ExportGridViewDataAsCSVFile(GridViewSource)
                    End If
                End If

                ' Clear and save run only for a grid target; chosen with a list target, they do
                ' nothing but ExecuteAction is still raised.
                If lobj_Action.CommonActionType = WC_ListViewAction.WC_ListViewCommonActionType.ClearGridState AndAlso IsListViewSource = False Then
                    GridViewSource.ClearGridState()
                    MessageBox.Show("Column and sort order reset for next screen load.", "Message")
                End If

                If lobj_Action.CommonActionType = WC_ListViewAction.WC_ListViewCommonActionType.SaveGridState AndAlso IsListViewSource = False Then
                    GridViewSource.SaveGridState()
                    MessageBox.Show("Column and sort order saved.", "Message")
                End If

            End If
        Catch lobj_Ex As Exception
            MessageBox.Show(lobj_Ex.Message)
        End Try
        Mouse.OverrideCursor = Cursors.Arrow

        'Raise event
        RaiseEvent ExecuteAction(Me, New RoutedEventArgs)

    End Sub

    ''' <summary>
    ''' The name of the WC_GridView the actions apply to; the same setting as GridViewName.
    ''' </summary>
    Public Property FountainEntityDataGridName() As String
        Get
            Return GridViewName
        End Get
        Set(ByVal value As String)
            GridViewName = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and sets the drop-down's position directly; after load, 0 selects the placeholder.
    ''' </summary>
    Public Property SelectedIndex() As Integer
        Get
            Return ddActions.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ddActions.SelectedIndex = value
        End Set
    End Property

End Class
