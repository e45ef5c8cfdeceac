' Runs a multi-step query wizard (choose data group, select fields, set filters, set sort order,
' preview and save or export), together with a start menu and a list of saved queries. Each step
' is a Grid that the handlers show or collapse, while the matching breadcrumb label in stkPath is
' highlighted yellow and the others are cleared. All data work goes through the
' WC_DataQueryViewModel held in DataContext: handlers call its commands or methods first, then
' read back DataQuery, PreviewDataTable or its collections to drive the grids. The view model must
' be in DataContext before the control loads, LoadTables must run before ddTableViews is bound to
' AvailableTableViewCollection, and PreviewDataCommand must run before PreviewDataTable is bound
' to dgData. EditQuery replaces the DataContext with a fresh view model, so later handlers always
' work on whichever model was set last.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Media
Imports WelviNo
Imports ElsaRo
Imports BeltaNo
Imports Belbenix_Server
Imports BelreNo
Imports Microsoft.Win32
Imports System.Xml
Imports System.IO
Imports BeltaNo.WC_GridView

''' <summary>
''' Code-behind for the query wizard control; it keeps no query state of its own beyond the visual
''' state of its panels, labels and buttons, so all query data lives in the view model found through
''' DataContext.
''' </summary>
Public Class ucDataQuery
    Inherits WC_UserControl

#Region "Member Variable Declarations"

    Private startPoint As New Point

#End Region

    ''' <summary>
    ''' InitializeComponent creates the named panels, labels and grids from the markup, so every
    ''' grd, lbl, dd and dg field used by the handlers below exists only after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Picks one of three start states: a dashboard preview opens straight on the finish screen
    ''' with data, a dashboard edit opens the wizard on its first step with the query loaded, and
    ''' anything else shows the start menu with every step panel hidden.
    ''' </summary>
    Private Sub Me_LoadedInitally(ByVal sender As Object, ByVal e As Windows.RoutedEventArgs) Handles Me.LoadedInitally

        ' CType throws if DataContext holds another type, and a DataContext of Nothing fails on
        ' the next line, so the view model has to be assigned before this control raises its
        ' initial load event.
        Dim objVM As WC_DataQueryViewModel = CType(DataContext, WC_DataQueryViewModel)

        If objVM.IsLoadedFromDashboard Then
            If objVM.IsPreviewLoadedFromDashboard Then
                InitializePreviewLoadedFromDashboard()
            Else
                InitializeLoadedFromDashboard()
            End If
        Else
            ' Start-menu state: only grdWhatWouldYouLikeToDo stays visible, every breadcrumb label
            ' is cleared and the breadcrumb strip itself is hidden.
            grdFilters.Visibility = Windows.Visibility.Collapsed
            grdFinish.Visibility = Windows.Visibility.Collapsed
            grdSavedQueries.Visibility = Windows.Visibility.Collapsed
            grdSelectFields.Visibility = Windows.Visibility.Collapsed
            grdSelectDataSource.Visibility = Windows.Visibility.Collapsed
            grdSort.Visibility = Windows.Visibility.Collapsed
            grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Visible
            ' If the box was ticked, unticking it raises its Unchecked handler, which calls
            ' ResetAvailableFieldSelectorCollectionCommandMethod(False) on the view model as a
            ' side effect.
            chkOnlyExportFields.IsChecked = False
            lblChooseDataGroup.Background = Brushes.Transparent
            lblSelectFields.Background = Brushes.Transparent
            lblSetFilters.Background = Brushes.Transparent
            lblSetSortOrder.Background = Brushes.Transparent
            lblPreview.Background = Brushes.Transparent
            lblSaveExport.Background = Brushes.Transparent
            stkPath.Visibility = Windows.Visibility.Collapsed

            ' Clearing the dropdown source sets its selection to Nothing, which makes
            ' ddTableViews_SelectionChanged skip its whole body, so this reset is not overridden
            ' by that handler.
            ddTableViews.ItemsSource = Nothing
        End If

        ' Checked after either branch above, so a raw-SQL query always ends on the finish screen,
        ' even when the dashboard edit path just put the wizard on its first step.
        If objVM.DataQuery.IsRawSQL Then
            GoToFinishScreen()
            ' The save handler only asks for the raw-SQL confirmation while this box is enabled,
            ' so disabling it here treats the raw-SQL choice as already confirmed for this query.
            chkIsRawSQL.IsEnabled = False
        End If


    End Sub

    ''' <summary>
    ''' The Preview (tunnelling) mouse event reaches this handler before any checkbox or button
    ''' inside the row handles the click, so clicking anywhere in a row selects it; MoveUp_Click and
    ''' MoveDown_Click depend on that selection.
    ''' </summary>
    Private Sub dgSelectedFields_PreviewMouseLeftButtonDown(sender As Object, e As MouseButtonEventArgs)
        Dim source As FrameworkElement = TryCast(e.OriginalSource, FrameworkElement)

        If source Is Nothing Then
            Return
        End If

        ' Elements inside a row inherit the row item as their DataContext; clicks on headers or
        ' empty space give some other object, the cast yields Nothing and the current selection is
        ' left alone.
        Dim row As TeltaTia.WC_DataQueryField = TryCast(source.DataContext, TeltaTia.WC_DataQueryField)

        If row IsNot Nothing Then
            dgSelectedFields.SelectedItem = row
        End If

    End Sub

    ''' <summary>
    ''' Moves the selected field one place earlier in DataQuery.SelectFields and keeps it selected;
    ''' this assumes the grid rows are in the same order as SelectFields. Example: fields A, B, C
    ''' with C selected (index 2) become A, C, B with index 1 selected. Index 0 (first row) and -1
    ''' (no selection) do nothing.
    ''' </summary>
    Private Sub MoveUp_Click(sender As Object, e As Windows.RoutedEventArgs)

        Dim context As WC_DataQueryViewModel = DirectCast(Me.DataContext, WC_DataQueryViewModel)
        Dim index As Integer = dgSelectedFields.SelectedIndex

        If index > 0 Then
            Dim dataQueryField As TeltaTia.WC_DataQueryField = context.DataQuery.SelectFields(index)
            ' The field is removed and reinserted instead of swapped, so a bound collection raises
            ' remove and add notifications and the grid redraws; removing the selected item drops
            ' the grid selection, which is why it is set again afterwards.
            context.DataQuery.SelectFields.RemoveAt(index)
            context.DataQuery.SelectFields.Insert(index - 1, dataQueryField)
            dgSelectedFields.SelectedIndex = index - 1
        End If

    End Sub

    ''' <summary>
    ''' Mirror of MoveUp_Click. Example: with three fields, index 1 moves to index 2 because 2 &lt;
    ''' 3, while index 2 stays put because 3 is not less than 3.
    ''' </summary>
    Private Sub MoveDown_Click(sender As Object, e As Windows.RoutedEventArgs)
        Dim context As WC_DataQueryViewModel = DirectCast(Me.DataContext, WC_DataQueryViewModel)

        If dgSelectedFields.SelectedIndex <> -1 Then

            Dim index As Integer = dgSelectedFields.SelectedIndex

            If index + 1 < context.DataQuery.SelectFields.Count Then
                Dim dataQueryField As TeltaTia.WC_DataQueryField = context.DataQuery.SelectFields(index)
                context.DataQuery.SelectFields.RemoveAt(index)
                context.DataQuery.SelectFields.Insert(index + 1, dataQueryField)
                dgSelectedFields.SelectedIndex = index + 1
            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens the save dialog on the same view model and, on success, locks the Save button and
    ''' shows the link to the saved-query list; any exception from the dialog or view model is shown
    ''' as an error message instead of propagating.
    ''' </summary>
    Private Sub btnFinishSaveQuery_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnFinishSaveQuery.Click
        Try

            Dim ucDataQuerySaveControl As New ucDataQuerySave
            Dim objViewModel As WC_DataQueryViewModel = CType(DataContext, WC_DataQueryViewModel)


            ' VB's And evaluates both sides; the prompt appears only the first time a raw-SQL
            ' query is saved while chkIsRawSQL is still enabled, and answering No leaves before
            ' the dialog opens.
            If objViewModel.DataQuery.IsRawSQL And chkIsRawSQL.IsEnabled Then
                Dim result As MessageBoxResult = WC_WPFDisplayMessage.DisplayYesNoQuestion("You have chosen to overide the SQL for this query.  Going forward you will only be able edit the query's raw SQL and the edit wizard will not be available.   Are you sure you want to proceed?")
                If result = MessageBoxResult.No Then
                    Return
                End If

            End If

            ' The save control gets this control's view model rather than a copy, so whatever it
            ' changes on DataQuery is visible here once the dialog closes.
            ucDataQuerySaveControl.DataContext = objViewModel

            ' ShowDialog yields a nullable Boolean; comparing with True treats both False and
            ' Nothing (dialog closed without a result) as not saved and takes the Else branch.
            If WC_WPFApplicationHelper.ShowDialog(ucDataQuerySaveControl, 300, 400, "Save Query", 500, 700, ResizeMode.CanResizeWithGrip) = True Then
                WC_WPFDisplayMessage.DisplayInformationMessage("Your Query has been saved.  To access your saved Queries, click Go To My Saved Queries on the Preview screen.")
                ' Save stays disabled until RefreshPreviewData or GoToFinishScreen runs the query
                ' again and re-enables it.
                btnFinishSaveQuery.IsEnabled = False
                lnkGoToSavedQueries.Visibility = Windows.Visibility.Visible

            Else
                btnFinishSaveQuery.IsEnabled = True
                lnkGoToSavedQueries.Visibility = Windows.Visibility.Collapsed
            End If


            ' Runs whether or not the dialog was confirmed, so once the raw-SQL flag is set at
            ' save time the checkbox cannot be changed again on this screen.
            If objViewModel.DataQuery.IsRawSQL Then
                chkIsRawSQL.IsEnabled = False

            End If
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens whatever KBURL the view model holds in the system default browser.
    ''' </summary>
    Private Sub imgHelp_MouseDown(sender As Object, e As MouseEventArgs) Handles imgHelp.MouseDown
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser(CType(Me.DataContext, WC_DataQueryViewModel).KBURL)
    End Sub

    ''' <summary>
    ''' Selects the grid row that owns the clicked checkbox, so the grid's SelectedItem follows the
    ''' row the user just ticked; the CType throws if the sender is not a WC_CheckBox.
    ''' </summary>
    Private Sub chkSelectField_Click(sender As Object, e As Windows.RoutedEventArgs)

        Dim box As WC_CheckBox = CType(sender, WC_CheckBox)

        Dim row As Object = box.DataContext

        dgAvailableFields.SelectedItem = row

    End Sub

    ''' <summary>
    ''' Same as chkSelectField_Click, but for the checkboxes in the selected-fields grid.
    ''' </summary>
    Private Sub chkRemoveField_Click(sender As Object, e As Windows.RoutedEventArgs)

        Dim box As WC_CheckBox = CType(sender, WC_CheckBox)

        Dim row As Object = box.DataContext

        dgSelectedFields.SelectedItem = row

    End Sub

    ''' <summary>
    ''' Starts a new query. With no tables loaded yet it calls LoadTables; otherwise it moves the
    ''' table-view list back to its first entry and copies that entry's Value into
    ''' DataQuery.FromTableView before NewCommand runs.
    ''' </summary>
    Private Sub lnkCreateNewQuery_Click(sender As Object, e As Windows.RoutedEventArgs) Handles lnkCreateNewQuery.Click
        Dim objVM As WC_DataQueryViewModel = CType(DataContext, WC_DataQueryViewModel)

        If objVM.AvailableTableViewCollection.Count = 0 Then
            objVM.LoadTables()
        Else
            objVM.AvailableTableViewCollection.CollectionView.MoveCurrentToFirst()
            ' The Else branch only runs when the collection has at least one entry, so CurrentItem
            ' is not Nothing after MoveCurrentToFirst; the item must be a WC_NameValue or the cast
            ' throws.
            objVM.DataQuery.FromTableView = CType(objVM.AvailableTableViewCollection.CollectionView.CurrentItem, WC_NameValue).Value.ToString
        End If


        objVM.NewCommand.Execute(Nothing)

        grdFilters.Visibility = Windows.Visibility.Collapsed
        grdFinish.Visibility = Windows.Visibility.Collapsed
        grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        grdSort.Visibility = Windows.Visibility.Collapsed
        grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
        ddTableViews.IsEnabled = True
        ' A selector bound to a CollectionView follows its current item by default, so the
        ' dropdown usually opens on the entry chosen above; if binding changes the selection,
        ' ddTableViews_SelectionChanged also runs and executes the view model's selection command.
        ddTableViews.ItemsSource = objVM.AvailableTableViewCollection.CollectionView
        ddTableViews.DisplayMemberPath = "Name"
        ddTableViews.SelectedValuePath = "Value"

        ' The code treats index 0 as no data group chosen yet: only the data-source panel is shown
        ' with Choose Data Group highlighted, while any other index also opens field selection
        ' with Select Fields highlighted. The same check is repeated in several handlers below.
        If Not ddTableViews.SelectedItem Is Nothing Then

            If ddTableViews.SelectedIndex = 0 Then
                lblChooseDataGroup.Background = Brushes.Yellow
                lblSelectFields.Background = Brushes.Transparent
                grdSelectFields.Visibility = Windows.Visibility.Collapsed
                grdSelectDataSource.Visibility = Windows.Visibility.Visible
            Else
                lblChooseDataGroup.Background = Brushes.Transparent
                lblSelectFields.Background = Brushes.Yellow
                grdSelectDataSource.Visibility = Windows.Visibility.Visible
                grdSelectFields.Visibility = Windows.Visibility.Visible
            End If

        End If

        lblSetFilters.Background = Brushes.Transparent
        lblSetSortOrder.Background = Brushes.Transparent
        lblPreview.Background = Brushes.Transparent
        lblSaveExport.Background = Brushes.Transparent
        stkPath.Visibility = Windows.Visibility.Visible


    End Sub

    ''' <summary>
    ''' Loads the current DataQuery through UseSavedQueryCommandMethod and jumps straight to the
    ''' finish panel with Preview highlighted; no preview is run here, so dgData keeps whatever rows
    ''' it already had.
    ''' </summary>
    Private Sub lnkUseSavedQuery_Click(sender As Object, e As Windows.RoutedEventArgs)
        Dim objVM As WC_DataQueryViewModel = CType(DataContext, WC_DataQueryViewModel)

        objVM.UseSavedQueryCommandMethod(objVM.DataQuery)

        grdFilters.Visibility = Windows.Visibility.Collapsed
        grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        grdSort.Visibility = Windows.Visibility.Collapsed
        grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
        grdSelectDataSource.Visibility = Windows.Visibility.Collapsed
        grdSelectFields.Visibility = Windows.Visibility.Collapsed
        grdFinish.Visibility = Windows.Visibility.Visible

        lblChooseDataGroup.Background = Brushes.Transparent
        lblSelectFields.Background = Brushes.Transparent
        lblSetFilters.Background = Brushes.Transparent
        lblSetSortOrder.Background = Brushes.Transparent
        lblPreview.Background = Brushes.Yellow
        lblSaveExport.Background = Brushes.Transparent
        stkPath.Visibility = Windows.Visibility.Visible

    End Sub

    ''' <summary>
    ''' Runs CopyCommand and returns to the first wizard step; unlike the new-query handlers it does
    ''' not rebind ddTableViews, so the dropdown must already hold the table-view list from an
    ''' earlier step.
    ''' </summary>
    Private Sub lnkCopyQuery_Click(sender As Object, e As Windows.RoutedEventArgs)
        Dim objVM As WC_DataQueryViewModel = CType(DataContext, WC_DataQueryViewModel)

        objVM.CopyCommand.Execute(Nothing)


        grdFilters.Visibility = Windows.Visibility.Collapsed
        grdFinish.Visibility = Windows.Visibility.Collapsed
        grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        grdSort.Visibility = Windows.Visibility.Collapsed
        grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
        ddTableViews.IsEnabled = True

        If Not ddTableViews.SelectedItem Is Nothing Then
            If ddTableViews.SelectedIndex = 0 Then
                lblChooseDataGroup.Background = Brushes.Yellow
                lblSelectFields.Background = Brushes.Transparent
                grdSelectFields.Visibility = Windows.Visibility.Collapsed
                grdSelectDataSource.Visibility = Windows.Visibility.Visible
            Else
                lblChooseDataGroup.Background = Brushes.Transparent
                lblSelectFields.Background = Brushes.Yellow
                grdSelectDataSource.Visibility = Windows.Visibility.Visible
                grdSelectFields.Visibility = Windows.Visibility.Visible
            End If
        End If

        lblSetFilters.Background = Brushes.Transparent
        lblSetSortOrder.Background = Brushes.Transparent
        lblPreview.Background = Brushes.Transparent
        lblSaveExport.Background = Brushes.Transparent
        stkPath.Visibility = Windows.Visibility.Visible


    End Sub

    ''' <summary>
    ''' Asks before deleting; the link button's DataContext is the saved-query row it sits in, and
    ''' that row object is what DeleteCommand receives.
    ''' </summary>
    Private Sub lnkDeleteSavedQuery_Click(sender As Object, e As Windows.RoutedEventArgs)
        Dim result As MessageBoxResult = WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to delete the selected query?")

        If result = MessageBoxResult.Yes Then

            Dim objVM As WC_DataQueryViewModel = CType(DataContext, WC_DataQueryViewModel)
            Dim objSource As Object = CType(sender, WC_LinkButton).DataContext

            objVM.DeleteCommand.Execute(objSource)
        End If
    End Sub

    ''' <summary>
    ''' Whenever a data group is picked, notifies the view model and resets the wizard to the first
    ''' step. The view model command only runs for WC_NameValue items, but the layout reset runs for
    ''' any non-Nothing selection; a selection of Nothing (for example after ItemsSource is cleared)
    ''' skips everything.
    ''' </summary>
    Private Sub ddTableViews_SelectionChanged(sender As Object, e As Windows.RoutedEventArgs) Handles ddTableViews.SelectionChanged
        If Not ddTableViews.SelectedItem Is Nothing Then
            If TypeOf ddTableViews.SelectedItem Is WC_NameValue Then
                CType(Me.DataContext, WC_DataQueryViewModel).AvailableTableViewsSelectionChangedCommand.Execute(Nothing)
            End If

            grdFilters.Visibility = Windows.Visibility.Collapsed
            grdFinish.Visibility = Windows.Visibility.Collapsed
            grdSavedQueries.Visibility = Windows.Visibility.Collapsed
            grdSort.Visibility = Windows.Visibility.Collapsed
            grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
            If ddTableViews.SelectedIndex = 0 Then
                lblChooseDataGroup.Background = Brushes.Yellow
                lblSelectFields.Background = Brushes.Transparent
                grdSelectFields.Visibility = Windows.Visibility.Collapsed
                grdSelectDataSource.Visibility = Windows.Visibility.Visible

            Else
                lblChooseDataGroup.Background = Brushes.Transparent
                lblSelectFields.Background = Brushes.Yellow
                grdSelectDataSource.Visibility = Windows.Visibility.Visible
                grdSelectFields.Visibility = Windows.Visibility.Visible
            End If

            ' Changing the data group always unticks export-only fields; if it was ticked, its
            ' Unchecked handler resets the available-field selector with False.
            chkOnlyExportFields.IsChecked = False

            lblSetFilters.Background = Brushes.Transparent
            lblSetSortOrder.Background = Brushes.Transparent
            lblPreview.Background = Brushes.Transparent
            lblSaveExport.Background = Brushes.Transparent
            stkPath.Visibility = Windows.Visibility.Visible
        End If
    End Sub

    ''' <summary>
    ''' Moves from field selection to the filter step. The data-group dropdown is disabled from here
    ''' on and is enabled again only by the filter step's Previous button, GoToFinishScreen, and the
    ''' new, copy and import handlers.
    ''' </summary>
    Private Sub btnSelectFieldsNext_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnSelectFieldsNext.Click

        grdFinish.Visibility = Windows.Visibility.Collapsed
        grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        grdSelectFields.Visibility = Windows.Visibility.Collapsed
        grdSelectDataSource.Visibility = Windows.Visibility.Collapsed
        grdSort.Visibility = Windows.Visibility.Collapsed
        grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
        ddTableViews.IsEnabled = False

        grdFilters.Visibility = Windows.Visibility.Visible
        lblChooseDataGroup.Background = Brushes.Transparent
        lblSelectFields.Background = Brushes.Transparent
        lblSetFilters.Background = Brushes.Yellow
        lblSetSortOrder.Background = Brushes.Transparent
        lblPreview.Background = Brushes.Transparent
        lblSaveExport.Background = Brushes.Transparent
        stkPath.Visibility = Windows.Visibility.Visible
        Dim objVM As WC_DataQueryViewModel = CType(DataContext, WC_DataQueryViewModel)

        ' Get sort values
        If objVM.AvailableFieldSortCollection.Count = 0 Then
            ' Only runs while the sort collection is empty, so sort options are built once per
            ' view model and are kept when the user moves back and forth between steps;
            ' EditQuery's fresh view model starts with an empty collection again.
            objVM.PopulateSortCommandMethod(True)
        End If

        ' The filter grid was just made visible, and its row containers may not be generated until
        ' layout runs; UpdateLayout forces them now so ContainerFromIndex(0) can find the first
        ' row.
        dgFilters.UpdateLayout()
        ' ContainerFromIndex returns Nothing when there are no filters or the first row has no
        ' container yet, which is why the lookup is guarded.
        Dim container As DependencyObject = dgFilters.ItemContainerGenerator.ContainerFromIndex(0)
        If container IsNot Nothing Then
            ' The first filter row has no earlier filter to join to, so its AND/OR dropdown, found
            ' by name in the row's visual tree, is collapsed; later rows keep theirs.
            Dim cb As WC_ComboBox = WC_WPFVisualTreeHelper.FindChild(Of WC_ComboBox)(container, "ddFilterAndOrJoin")
            If cb IsNot Nothing Then
                cb.Visibility = Windows.Visibility.Collapsed
            End If
        End If

    End Sub

    ''' <summary>
    ''' Previous on the field-selection step goes all the way back to the start menu rather than to
    ''' the data-group step; it refreshes the view model's replacement names and view/table data and
    ''' clears the preview grid. The three StartOver handlers repeat this reset exactly, so a change
    ''' here has to be copied to all four.
    ''' </summary>
    Private Sub btnSelectFieldsPrevious_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnSelectFieldsPrevious.Click
        Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)
        objVM.RefreshReplacementNameList()
        objVM.RefreshViewTableData()

        If Not dgData.ItemsSource Is Nothing Then
            dgData.ItemsSource = Nothing
        End If
        grdFilters.Visibility = Windows.Visibility.Collapsed
        grdFinish.Visibility = Windows.Visibility.Collapsed
        grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        grdSelectFields.Visibility = Windows.Visibility.Collapsed
        grdSelectDataSource.Visibility = Windows.Visibility.Collapsed
        grdSort.Visibility = Windows.Visibility.Collapsed
        grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Visible

        ' Reset fields
        chkOnlyExportFields.IsChecked = False
        lblChooseDataGroup.Background = Brushes.Transparent
        lblSelectFields.Background = Brushes.Transparent
        lblSetFilters.Background = Brushes.Transparent
        lblSetSortOrder.Background = Brushes.Transparent
        lblPreview.Background = Brushes.Transparent
        lblSaveExport.Background = Brushes.Transparent
        stkPath.Visibility = Windows.Visibility.Collapsed

        ' Unbinding the dropdown sets its selection to Nothing, so ddTableViews_SelectionChanged
        ' skips its body and the start-menu layout set above stays in place.
        ddTableViews.ItemsSource = Nothing

    End Sub

    ''' <summary>
    ''' Moves from filters to sort order; the data-group dropdown stays disabled because nothing
    ''' here re-enables it.
    ''' </summary>
    Private Sub btnFilterFieldsNext_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnFilterFieldsNext.Click
        grdFilters.Visibility = Windows.Visibility.Collapsed
        grdFinish.Visibility = Windows.Visibility.Collapsed
        grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
        grdSelectDataSource.Visibility = Windows.Visibility.Collapsed
        grdSelectFields.Visibility = Windows.Visibility.Collapsed
        grdSort.Visibility = Windows.Visibility.Visible

        lblChooseDataGroup.Background = Brushes.Transparent
        lblSelectFields.Background = Brushes.Transparent
        lblSetFilters.Background = Brushes.Transparent
        lblSetSortOrder.Background = Brushes.Yellow
        lblPreview.Background = Brushes.Transparent
        lblSaveExport.Background = Brushes.Transparent
        stkPath.Visibility = Windows.Visibility.Visible
    End Sub

    ''' <summary>
    ''' Returns from filters to the first wizard step and re-enables the data-group dropdown,
    ''' choosing between the data-source and field-selection panels with the same index-0 check used
    ''' elsewhere.
    ''' </summary>
    Private Sub btnFilterFieldsPrevious_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnFilterFieldsPrevious.Click
        grdFilters.Visibility = Windows.Visibility.Collapsed
        grdFinish.Visibility = Windows.Visibility.Collapsed
        grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        grdSort.Visibility = Windows.Visibility.Collapsed
        grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
        ddTableViews.IsEnabled = True


        If Not ddTableViews.SelectedItem Is Nothing Then
            If ddTableViews.SelectedIndex = 0 Then
                lblChooseDataGroup.Background = Brushes.Yellow
                lblSelectFields.Background = Brushes.Transparent
                grdSelectFields.Visibility = Windows.Visibility.Collapsed
                grdSelectDataSource.Visibility = Windows.Visibility.Visible
            Else
                lblChooseDataGroup.Background = Brushes.Transparent
                lblSelectFields.Background = Brushes.Yellow
                grdSelectDataSource.Visibility = Windows.Visibility.Visible
                grdSelectFields.Visibility = Windows.Visibility.Visible
            End If
        End If

        lblSetFilters.Background = Brushes.Transparent
        lblSetSortOrder.Background = Brushes.Transparent
        lblPreview.Background = Brushes.Transparent
        lblSaveExport.Background = Brushes.Transparent
        stkPath.Visibility = Windows.Visibility.Visible

    End Sub

    ''' <summary>
    ''' Sort is the last editing step, so Next runs the query and shows the results on the finish
    ''' screen.
    ''' </summary>
    Private Sub btnSortFieldsNext_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnSortFieldsNext.Click

        GoToFinishScreen()

    End Sub

    ''' <summary>
    ''' Returns from sort to filters and hides the first filter row's join dropdown again, because
    ''' the filter rows are displayed afresh when their panel becomes visible.
    ''' </summary>
    Private Sub btnSortFieldsPrevious_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnSortFieldsPrevious.Click
        grdSort.Visibility = Windows.Visibility.Collapsed
        grdFinish.Visibility = Windows.Visibility.Collapsed
        grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        grdSelectDataSource.Visibility = Windows.Visibility.Collapsed
        grdSelectFields.Visibility = Windows.Visibility.Collapsed
        grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed

        grdFilters.Visibility = Windows.Visibility.Visible
        lblChooseDataGroup.Background = Brushes.Transparent
        lblSelectFields.Background = Brushes.Transparent
        lblSetFilters.Background = Brushes.Yellow
        lblSetSortOrder.Background = Brushes.Transparent
        lblPreview.Background = Brushes.Transparent
        lblSaveExport.Background = Brushes.Transparent
        stkPath.Visibility = Windows.Visibility.Visible

        dgFilters.UpdateLayout()
        Dim container As DependencyObject = dgFilters.ItemContainerGenerator.ContainerFromIndex(0)
        If container IsNot Nothing Then
            Dim cb As WC_ComboBox = WC_WPFVisualTreeHelper.FindChild(Of WC_ComboBox)(container, "ddFilterAndOrJoin")
            If cb IsNot Nothing Then
                cb.Visibility = Windows.Visibility.Collapsed
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs the current query into the preview grid behind a status progress bar. The bar is
    ''' stopped outside the Try, so it closes whether or not the preview fails; unlike
    ''' RefreshPreviewData, this does not update the record count or the Save button.
    ''' </summary>
    Private Sub lnkPreviewData_Click(sender As Object, e As Windows.RoutedEventArgs)
        WC_WPFApplicationHelper.ShowStatusProgressBar()

        Try

            ' The grid is cleared before the query runs, so a failed preview leaves it empty
            ' instead of showing rows from the previous query.
            If Not dgData.ItemsSource Is Nothing Then
                dgData.ItemsSource = Nothing
            End If

            Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)
            objVM.PreviewDataCommand.Execute(objVM.DataQuery)

            dgData.ItemsSource = objVM.PreviewDataTable
            ' If the command leaves PreviewDataTable as Nothing, the member access here throws and
            ' the Catch shows the error message.
            dgData.DataMember = objVM.PreviewDataTable.TableName

        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex)
        End Try

        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub

    ''' <summary>
    ''' Returns from the finish screen to the sort step without clearing the preview grid.
    ''' </summary>
    Private Sub btnFinishPrevious_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnFinishPrevious.Click
        grdFinish.Visibility = Windows.Visibility.Collapsed
        grdFilters.Visibility = Windows.Visibility.Collapsed
        grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        grdSelectFields.Visibility = Windows.Visibility.Collapsed
        grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
        grdSelectDataSource.Visibility = Windows.Visibility.Collapsed
        grdSort.Visibility = Windows.Visibility.Visible
        lblChooseDataGroup.Background = Brushes.Transparent
        lblSelectFields.Background = Brushes.Transparent
        lblSetFilters.Background = Brushes.Transparent
        lblSetSortOrder.Background = Brushes.Yellow
        lblPreview.Background = Brushes.Transparent
        lblSaveExport.Background = Brushes.Transparent
        stkPath.Visibility = Windows.Visibility.Visible
    End Sub

    ''' <summary>
    ''' After a filter is added, the first row's join dropdown is hidden again because the grid's
    ''' row containers change whenever the filter list changes.
    ''' </summary>
    Private Sub lnkAddNewFilter_Click(sender As Object, e As Windows.RoutedEventArgs)
        CType(DataContext, WC_DataQueryViewModel).AddFilterCommand.Execute(Nothing)

        dgFilters.UpdateLayout()
        Dim container As DependencyObject = dgFilters.ItemContainerGenerator.ContainerFromIndex(0)
        If container IsNot Nothing Then
            Dim cb As WC_ComboBox = WC_WPFVisualTreeHelper.FindChild(Of WC_ComboBox)(container, "ddFilterAndOrJoin")
            If cb IsNot Nothing Then
                cb.Visibility = Windows.Visibility.Collapsed
            End If
        End If


    End Sub

    ''' <summary>
    ''' PopulateXMLDefinitionCommand is run with Nothing before DataQuery.XMLDefinition is written,
    ''' so that command is expected to fill the property from the current query. ShowDialog returns
    ''' a nullable Boolean, and cancelling gives False or Nothing, so nothing is written;
    ''' WriteAllText with False overwrites an existing file.
    ''' </summary>
    Private Sub btnExportQueryDefinition_Click(sender As Object, e As Windows.RoutedEventArgs)

        Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)
        objVM.PopulateXMLDefinitionCommand.Execute(Nothing)
        Dim dlg As New Microsoft.Win32.SaveFileDialog()
        dlg.Filter = "XML Files (*.xml)|*.xml|All Files (*.*)|*.*"
        dlg.FilterIndex = 1

        If dlg.ShowDialog Then ' Save document
            My.Computer.FileSystem.WriteAllText(dlg.FileName, objVM.DataQuery.XMLDefinition, False)

        End If

    End Sub

    ''' <summary>
    ''' Imports a query definition from an XML file. Tables are loaded first so the dropdown has
    ''' entries to bind to; cancelling the file dialog leaves the control unchanged.
    ''' </summary>
    Private Sub lnkImportQuery_Click(sender As Object, e As Windows.RoutedEventArgs)

        Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)
        If objVM.AvailableTableViewCollection.Count = 0 Then
            objVM.LoadTables()
        End If

        Dim dlg As New Microsoft.Win32.OpenFileDialog()
        dlg.Filter = "XML Files (*.xml)|*.xml|All Files (*.*)|*.*"

        If dlg.ShowDialog Then

            ' The dropdown is bound before LoadQueryCommand runs, so the selection check further
            ' down sees the state after the file has been loaded.
            ddTableViews.ItemsSource = objVM.AvailableTableViewCollection.CollectionView
            ddTableViews.DisplayMemberPath = "Name"
            ddTableViews.SelectedValuePath = "Value"

            Dim strXMLFileName As String = dlg.FileName
            ' The file path is passed as the command parameter; reading and parsing the file are
            ' left to the view model.
            objVM.LoadQueryCommand.Execute(strXMLFileName)

            dgFilters.UpdateLayout()
            Dim container As DependencyObject = dgFilters.ItemContainerGenerator.ContainerFromIndex(0)
            If container IsNot Nothing Then
                Dim cb As WC_ComboBox = WC_WPFVisualTreeHelper.FindChild(Of WC_ComboBox)(container, "ddFilterAndOrJoin")
                If cb IsNot Nothing Then
                    cb.Visibility = Windows.Visibility.Collapsed
                End If
            End If

            ' After import the wizard reopens on its first step with the dropdown enabled, so the
            ' imported query can be reviewed step by step.
            ddTableViews.IsEnabled = True
            grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
            grdFilters.Visibility = Windows.Visibility.Collapsed
            grdFinish.Visibility = Windows.Visibility.Collapsed
            grdSavedQueries.Visibility = Windows.Visibility.Collapsed
            grdSort.Visibility = Windows.Visibility.Collapsed

            If Not ddTableViews.SelectedItem Is Nothing Then
                If ddTableViews.SelectedIndex = 0 Then
                    lblChooseDataGroup.Background = Brushes.Yellow
                    lblSelectFields.Background = Brushes.Transparent
                    grdSelectFields.Visibility = Windows.Visibility.Collapsed
                    grdSelectDataSource.Visibility = Windows.Visibility.Visible
                Else
                    lblChooseDataGroup.Background = Brushes.Transparent
                    lblSelectFields.Background = Brushes.Yellow
                    grdSelectDataSource.Visibility = Windows.Visibility.Visible
                    grdSelectFields.Visibility = Windows.Visibility.Visible
                End If
            End If

            lblSetFilters.Background = Brushes.Transparent
            lblSetSortOrder.Background = Brushes.Transparent
            lblPreview.Background = Brushes.Transparent
            lblSaveExport.Background = Brushes.Transparent
            stkPath.Visibility = Windows.Visibility.Visible

        End If

    End Sub

    ''' <summary>
    ''' Opens a fixed query-library help article in the system default browser.
    ''' </summary>
    Private Sub lnkQueryFileLibrary_Click(sender As Object, e As Windows.RoutedEventArgs)
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser("https://kb.example/hc/en-us/articles/Query-Library-for-the-Data-Export-Reporting-Tool")
    End Sub

    Private Sub ExportAsExcel(objVM As WC_DataQueryViewModel)

    End Sub

    ''' <summary>
    ''' Delegates to the shared WC_GridView CSV export for the grid it is given; btnGoExport passes
    ''' dgData, so the export contains whatever the preview grid currently shows.
    ''' </summary>
    Private Sub ExportAsCSV(GridView As WC_GridView)

        WC_GridView.ExportGridViewDataAsCSVFile(GridView)

    End Sub

    ''' <summary>
    ''' Ticking select-all sets ObjectIsSelected on every field already chosen for the query; the
    ''' Unchecked handler below clears every flag, including ones the user ticked one by one.
    ''' </summary>
    Private Sub chkSelectAllSelectedFields_Checked(sender As Object, e As Windows.RoutedEventArgs) Handles chkSelectAllSelectedFields.Checked
        Dim objVM As WC_DataQueryViewModel = CType(DataContext, WC_DataQueryViewModel)

        For Each obj As TeltaTia.WC_DataQueryField In objVM.DataQuery.SelectFields
            obj.ObjectIsSelected = True
        Next
    End Sub

    Private Sub chkSelectAllSelectedFields_Unchecked(sender As Object, e As Windows.RoutedEventArgs) Handles chkSelectAllSelectedFields.Unchecked
        Dim objVM As WC_DataQueryViewModel = CType(DataContext, WC_DataQueryViewModel)

        For Each obj As TeltaTia.WC_DataQueryField In objVM.DataQuery.SelectFields
            obj.ObjectIsSelected = False
        Next
    End Sub

    ''' <summary>
    ''' Same as the handlers above, but for the list of available fields instead of the chosen ones.
    ''' </summary>
    Private Sub chkSelectAllAvailableFields_Checked(sender As Object, e As Windows.RoutedEventArgs) Handles chkSelectAllAvailableFields.Checked
        Dim objVM As WC_DataQueryViewModel = CType(DataContext, WC_DataQueryViewModel)

        For Each obj As TeltaTia.WC_DataQueryField In objVM.AvailableFieldCollection
            obj.ObjectIsSelected = True
        Next
    End Sub

    Private Sub chkSelectAllAvailableFields_Unchecked(sender As Object, e As Windows.RoutedEventArgs) Handles chkSelectAllAvailableFields.Unchecked
        Dim objVM As WC_DataQueryViewModel = CType(DataContext, WC_DataQueryViewModel)

        For Each obj As TeltaTia.WC_DataQueryField In objVM.AvailableFieldCollection
            obj.ObjectIsSelected = False
        Next
    End Sub

    ''' <summary>
    ''' e.Source is the link button inside a filter row, and its DataContext is the filter field
    ''' that row shows; that field is removed through the view model.
    ''' </summary>
    Private Sub lnkRemoveFilter_Click(sender As Object, e As Windows.RoutedEventArgs)

        Dim btn As WC_LinkButton = TryCast(e.Source, WC_LinkButton)
        Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)
        Dim objDataSource As TeltaTia.WC_DataQueryField = CType(btn.DataContext, TeltaTia.WC_DataQueryField)

        objVM.RemoveFilterCommandMethod(objDataSource)


        ' The removed filter may have been the first one, so the new first row's join dropdown is
        ' found and collapsed again.
        dgFilters.UpdateLayout()
        Dim container As DependencyObject = dgFilters.ItemContainerGenerator.ContainerFromIndex(0)
        If container IsNot Nothing Then
            Dim cb As WC_ComboBox = WC_WPFVisualTreeHelper.FindChild(Of WC_ComboBox)(container, "ddFilterAndOrJoin")
            If cb IsNot Nothing Then
                cb.Visibility = Windows.Visibility.Collapsed
            End If
        End If

    End Sub

    ''' <summary>
    ''' Ticking export-only fields rebuilds the available-field selector with True and unticking
    ''' rebuilds it with False; the add and remove buttons read the same checkbox and pass the same
    ''' flag.
    ''' </summary>
    Private Sub chkOnlyExportFields_Checked(sender As Object, e As Windows.RoutedEventArgs) Handles chkOnlyExportFields.Checked
        Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)

        objVM.ResetAvailableFieldSelectorCollectionCommandMethod(True)


    End Sub

    Private Sub chkOnlyExportFields_Unchecked(sender As Object, e As Windows.RoutedEventArgs) Handles chkOnlyExportFields.Unchecked
        Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)

        objVM.ResetAvailableFieldSelectorCollectionCommandMethod(False)

    End Sub

    ''' <summary>
    ''' Removes the sort entry behind the clicked link; as with filters, the row's DataContext is
    ''' the WC_DataQueryField passed to the view model.
    ''' </summary>
    Private Sub lnkRemoveSort_Click(sender As Object, e As Windows.RoutedEventArgs)
        Dim btn As WC_LinkButton = TryCast(e.Source, WC_LinkButton)

        Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)

        Dim objDataSource As TeltaTia.WC_DataQueryField = CType(btn.DataContext, TeltaTia.WC_DataQueryField)


        objVM.RemoveSortCommandMethod(objDataSource)

    End Sub

    Private Sub btnGoExport_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnGoExport.Click
        ExportAsCSV(dgData)
    End Sub

    ''' <summary>
    ''' Loads the user's saved queries and shows that panel with the breadcrumb hidden. Unlike
    ''' lnkUseSavedQuery_Click_1, it does not check HasSavedQueries, so the panel opens even when
    ''' the list is empty.
    ''' </summary>
    Private Sub lnkGoToSavedQueries_Click(sender As Object, e As Windows.RoutedEventArgs) Handles lnkGoToSavedQueries.Click
        Dim objVM As WC_DataQueryViewModel = DirectCast(Me.DataContext, WC_DataQueryViewModel)

        objVM.ViewSavedQueriesCommandMethod()

        grdSelectDataSource.Visibility = Windows.Visibility.Collapsed
        grdSort.Visibility = Windows.Visibility.Collapsed
        grdFinish.Visibility = Windows.Visibility.Collapsed
        grdSelectFields.Visibility = Windows.Visibility.Collapsed
        grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
        grdFilters.Visibility = Windows.Visibility.Collapsed
        grdSavedQueries.Visibility = Windows.Visibility.Visible
        lblChooseDataGroup.Background = Brushes.Transparent
        lblSelectFields.Background = Brushes.Transparent
        lblSetFilters.Background = Brushes.Transparent
        lblSetSortOrder.Background = Brushes.Transparent
        lblPreview.Background = Brushes.Transparent
        lblSaveExport.Background = Brushes.Transparent
        stkPath.Visibility = Windows.Visibility.Collapsed
        lblHeader.Content = "My Saved Queries"

    End Sub

    ''' <summary>
    ''' Same new-query setup as lnkCreateNewQuery_Click, started from the saved-query panel, so the
    ''' header is first reset from My Saved Queries back to the tool title.
    ''' </summary>
    Private Sub lnkSavedQueriesNewQuery_Click(sender As Object, e As Windows.RoutedEventArgs) Handles lnkSavedQueriesNewQuery.Click
        lblHeader.Content = "Data Export/Reporting Tool"
        Dim objVM As WC_DataQueryViewModel = DirectCast(Me.DataContext, WC_DataQueryViewModel)


        If objVM.AvailableTableViewCollection.Count = 0 Then
            objVM.LoadTables()
        Else
            objVM.AvailableTableViewCollection.CollectionView.MoveCurrentToFirst()
            objVM.DataQuery.FromTableView = CType(objVM.AvailableTableViewCollection.CollectionView.CurrentItem, WC_NameValue).Value.ToString
        End If


        objVM.NewCommand.Execute(Nothing)

        grdFilters.Visibility = Windows.Visibility.Collapsed
        grdFinish.Visibility = Windows.Visibility.Collapsed
        grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        grdSort.Visibility = Windows.Visibility.Collapsed
        grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
        ddTableViews.IsEnabled = True
        ddTableViews.ItemsSource = objVM.AvailableTableViewCollection.CollectionView
        ddTableViews.DisplayMemberPath = "Name"
        ddTableViews.SelectedValuePath = "Value"

        If Not ddTableViews.SelectedItem Is Nothing Then

            If ddTableViews.SelectedIndex = 0 Then
                lblChooseDataGroup.Background = Brushes.Yellow
                lblSelectFields.Background = Brushes.Transparent
                grdSelectFields.Visibility = Windows.Visibility.Collapsed
                grdSelectDataSource.Visibility = Windows.Visibility.Visible
            Else
                lblChooseDataGroup.Background = Brushes.Transparent
                lblSelectFields.Background = Brushes.Yellow
                grdSelectDataSource.Visibility = Windows.Visibility.Visible
                grdSelectFields.Visibility = Windows.Visibility.Visible
            End If

        End If

        lblSetFilters.Background = Brushes.Transparent
        lblSetSortOrder.Background = Brushes.Transparent
        lblPreview.Background = Brushes.Transparent
        lblSaveExport.Background = Brushes.Transparent
        stkPath.Visibility = Windows.Visibility.Visible
    End Sub

    ''' <summary>
    ''' Applies the action picked in ddActionOptions to the queries ticked in the saved-query list:
    ''' 1 loads them into the wizard, 2 exports an XML definition, 3 collects profile IDs, 4
    ''' deletes. Any other index, including 0, matches no Case and only runs the reset at the end.
    ''' </summary>
    Private Sub btnGoAction_Click(sender As Object, e As Windows.RoutedEventArgs)
        Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)
        Dim selectedActionIndex As Integer = ddActionOptions.SelectedIndex

        Select Case selectedActionIndex
            Case 1

                lblHeader.Content = "Data Export/Reporting Tool"

                If objVM.AvailableTableViewCollection.Count = 0 Then
                    objVM.LoadTables()
                End If

                ddTableViews.ItemsSource = objVM.AvailableTableViewCollection.CollectionView
                ddTableViews.DisplayMemberPath = "Name"
                ddTableViews.SelectedValuePath = "Value"

                ' Every ticked query is passed to UseSavedQueryCommand in collection order; unlike
                ' case 2 the loop does not stop after the first match.
                For Each obj As WC_DataQuery In objVM.UsersDataQueryCollection
                    If obj.ObjectIsSelected Then
                        objVM.UseSavedQueryCommand.Execute(obj)
                    End If
                Next

                grdSort.Visibility = Windows.Visibility.Collapsed
                grdSavedQueries.Visibility = Windows.Visibility.Collapsed
                grdFinish.Visibility = Windows.Visibility.Collapsed
                grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
                grdFilters.Visibility = Windows.Visibility.Collapsed

                If Not ddTableViews.SelectedItem Is Nothing Then

                    If ddTableViews.SelectedIndex = 0 Then
                        lblChooseDataGroup.Background = Brushes.Yellow
                        lblSelectFields.Background = Brushes.Transparent
                        grdSelectFields.Visibility = Windows.Visibility.Collapsed
                        grdSelectDataSource.Visibility = Windows.Visibility.Visible
                    Else
                        lblChooseDataGroup.Background = Brushes.Transparent
                        lblSelectFields.Background = Brushes.Yellow
                        grdSelectDataSource.Visibility = Windows.Visibility.Visible
                        grdSelectFields.Visibility = Windows.Visibility.Visible
                    End If

                End If

                lblSetFilters.Background = Brushes.Transparent
                lblSetSortOrder.Background = Brushes.Transparent
                lblPreview.Background = Brushes.Transparent
                lblSaveExport.Background = Brushes.Transparent
                stkPath.Visibility = Windows.Visibility.Visible

                WC_WPFDisplayMessage.DisplayInformationMessage("The original query parameters have been loaded.  Proceed through the steps, making changes as needed.  At the end, save your query with a new name.")

            Case 2
                ' Exit For means only the first ticked query is exported and the save dialog opens
                ' once, even when several queries are ticked; here the definition is built on the
                ' query object itself and its own XMLDefinition is written.
                For Each obj As WC_DataQuery In objVM.UsersDataQueryCollection
                    If obj.ObjectIsSelected Then
                        objVM.PopulateXMLDefinitionCommand.Execute(obj)
                        Dim dlg As New Microsoft.Win32.SaveFileDialog()
                        dlg.Filter = "XML Files (*.xml)|*.xml|All Files (*.*)|*.*"
                        dlg.FilterIndex = 1

                        If dlg.ShowDialog Then ' Save document
                            My.Computer.FileSystem.WriteAllText(dlg.FileName, obj.XMLDefinition, False)
                        End If
                        Exit For

                    End If
                Next

            Case 3
                Dim intProfileIdList As New List(Of Integer)

                For Each obj As WC_DataQuery In objVM.UsersDataQueryCollection
                    If obj.ObjectIsSelected Then

                        ' A separate view model is created for each ticked query and used only to
                        ' pull profile IDs, so the control's own view model and DataQuery are left
                        ' untouched.
                        Dim objTestVM As New WC_DataQueryViewModel(-1, False)
                        Dim listInt As New List(Of Integer)

                        ' A query that fails shows its name and error, then the loop moves on to
                        ' the rest; listInt keeps the empty list created above, so AddRange adds
                        ' nothing for that query.
                        Try
                            listInt = objTestVM.GetProfileIdsFromQuery(obj)
                        Catch ex2 As Exception
                            WC_WPFDisplayMessage.DisplayInformationMessage(String.Format("{0}: {1}", obj.Name, ex2.Message))

                        End Try

                        If Not listInt Is Nothing Then
                            intProfileIdList.AddRange(listInt)
                        End If

                    End If
                Next

                ' Distinct drops IDs shared between queries before the list is passed on. Example:
                ' queries giving 5, 7 and 7, 9 send 5, 7, 9.
                If intProfileIdList.Any Then
                    WC_WPFCommands.Profile_FindAdvancedProfileIds(intProfileIdList.Distinct.ToList)

                Else
                    WC_WPFDisplayMessage.DisplayInformationMessage("There are no profile IDs in the selected queires.")
                End If



            ' Ticked queries are split by UserNum: values above zero go to objAdminList and zero
            ' or below to objObserverList. Each non-empty group gets one confirmation with its own
            ' wording, and Yes deletes every query in that group. Example: two ticked queries with
            ' UserNum 3 and one with 0 give two prompts, the first covering two queries.
            Case 4

                Dim objAdminList As New List(Of WC_DataQuery)
                Dim objObserverList As New List(Of WC_DataQuery)
                For Each obj As WC_DataQuery In objVM.UsersDataQueryCollection
                    If obj.ObjectIsSelected Then

                        If obj.UserNum > 0 Then
                            objAdminList.Add(obj)
                        Else
                            objObserverList.Add(obj)
                        End If

                    End If
                Next

                If objAdminList.Count > 0 Then
                    Dim result As MessageBoxResult = WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to delete this query?")

                    If result = MessageBoxResult.Yes Then
                        ' The loop walks its own list rather than UsersDataQueryCollection, so the
                        ' collection can lose items during DeleteCommand without changing what the
                        ' loop walks over.
                        For Each objItem In objAdminList
                            objVM.DeleteCommand.Execute(objItem)

                        Next
                    End If

                End If

                If objObserverList.Count > 0 Then
                    Dim result As MessageBoxResult = WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to delete this query? It is saved to multiple users.")

                    If result = MessageBoxResult.Yes Then
                        For Each objItem In objObserverList
                            objVM.DeleteCommand.Execute(objItem)

                        Next
                    End If

                End If


        End Select

        ' Every remaining saved query is unticked after any action, so the next action starts with
        ' nothing selected.
        For Each obj As WC_DataQuery In objVM.UsersDataQueryCollection
            obj.ObjectIsSelected = False
        Next

        ' Index 0 matches no Case above, so resetting to it leaves the action dropdown on a choice
        ' that does nothing until the user picks again.
        ddActionOptions.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Exports a saved query's results straight to CSV: the query is loaded through
    ''' GetSavedQueryForDataExport, run with PreviewDataCommand, written to a fixed file name in the
    ''' temp folder and opened with the application associated with CSV files. Each export
    ''' overwrites the previous file of the same name.
    ''' </summary>
    Private Sub ExportQueryData(sender As Object, e As Windows.RoutedEventArgs)

        If Not dgData.ItemsSource Is Nothing Then
            dgData.ItemsSource = Nothing
        End If

        Dim objVM As WC_DataQueryViewModel = DirectCast(Me.DataContext, WC_DataQueryViewModel)
        Dim objSourceLinkButton As WC_LinkButton = TryCast(e.Source, WC_LinkButton)
        Dim objSource As WC_DataQuery = DirectCast(objSourceLinkButton.DataContext, WC_DataQuery)

        objVM.GetSavedQueryForDataExport(objSource)

        objVM.PreviewDataCommand.Execute(objVM.DataQuery)
        Dim objcsv As New WC_CSV()
        Dim strTempPath As String = System.IO.Path.GetTempPath & "\wc_export.csv"

        ' The StreamWriter path constructor overwrites any existing file; the Using block closes
        ' and flushes it before Process.Start, so the opening application sees the complete file.
        Using outfile As StreamWriter = New StreamWriter(strTempPath)
            outfile.Write(objcsv.CsvFromDatatable(objVM.PreviewDataTable))

        End Using

        System.Diagnostics.Process.Start(strTempPath)
    End Sub

    ''' <summary>
    ''' Previews a saved query read-only from its row in the saved-query list. The query is loaded
    ''' and run inside the Try, but the switch to the finish panel happens after it, so the panel
    ''' opens even when the preview fails, with an empty grid.
    ''' </summary>
    Private Sub QueryPreview(sender As Object, e As Windows.RoutedEventArgs)
        lblHeader.Content = "Data Export/Reporting Tool"
        WC_WPFApplicationHelper.ShowStatusProgressBar()

        Try
            If Not dgData.ItemsSource Is Nothing Then
                dgData.ItemsSource = Nothing
            End If

            Dim LinkButton As WC_LinkButton = TryCast(e.Source, WC_LinkButton)
            Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)
            Dim objDataSource As WC_DataQuery = CType(LinkButton.DataContext, WC_DataQuery)

            objVM.UseSavedQueryCommand.Execute(objDataSource)
            objVM.PreviewDataCommand.Execute(objVM.DataQuery)

            dgData.ItemsSource = objVM.PreviewDataTable
            dgData.DataMember = objVM.PreviewDataTable.TableName
            lblRecordCount.Content = objVM.PreviewDataTable.Rows.Count
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex)
        End Try


        grdSelectDataSource.Visibility = Windows.Visibility.Collapsed
        grdSort.Visibility = Windows.Visibility.Collapsed
        grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
        grdFilters.Visibility = Windows.Visibility.Collapsed
        grdSelectFields.Visibility = Windows.Visibility.Collapsed
        grdFinish.Visibility = Windows.Visibility.Visible


        lblChooseDataGroup.Background = Brushes.Transparent
        lblSelectFields.Background = Brushes.Transparent
        lblSetFilters.Background = Brushes.Transparent
        lblSetSortOrder.Background = Brushes.Transparent
        lblPreview.Background = Brushes.Yellow
        lblSaveExport.Background = Brushes.Transparent
        stkPath.Visibility = Windows.Visibility.Visible

        ' Previous and Save are hidden because this query came from the saved list rather than the
        ' wizard; the link back to the saved queries is shown instead.
        btnFinishPrevious.Visibility = Windows.Visibility.Collapsed
        btnFinishSaveQuery.Visibility = Windows.Visibility.Collapsed
        lnkGoToSavedQueries.Visibility = Windows.Visibility.Visible
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub

    ''' <summary>
    ''' Edits a saved query by building a new view model from the row's ID and making it the
    ''' DataContext; every later handler then works on that model, and state held by the old one
    ''' (sort options, loaded tables) is left behind.
    ''' </summary>
    Private Sub EditQuery(sender As Object, e As Windows.RoutedEventArgs)
        lblHeader.Content = "Data Export/Reporting Tool"
        Dim LinkButton As WC_LinkButton = TryCast(e.Source, WC_LinkButton)
        Dim objSource As WC_DataQuery = CType(LinkButton.DataContext, WC_DataQuery)

        Dim objVM As New WC_DataQueryViewModel(objSource.ID, False)

        If objVM.AvailableTableViewCollection.Count = 0 Then
            objVM.LoadTables()
        End If

        ' DataContext is replaced before ddTableViews is bound and before the query is loaded, so
        ' markup bindings and the explicit dropdown binding both point at the new model.
        DataContext = objVM

        ddTableViews.ItemsSource = objVM.AvailableTableViewCollection.CollectionView
        ddTableViews.DisplayMemberPath = "Name"
        ddTableViews.SelectedValuePath = "Value"

        objVM.UseSavedQueryCommand.Execute(objVM.DataQuery)

        ' A raw-SQL query cannot go through the wizard steps, so it goes straight to the finish
        ' screen with the raw-SQL checkbox locked, skipping the step layout below.
        If objVM.DataQuery.IsRawSQL Then
            GoToFinishScreen()
            chkIsRawSQL.IsEnabled = False
            Return
        End If


        grdSort.Visibility = Windows.Visibility.Collapsed
        grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        grdFinish.Visibility = Windows.Visibility.Collapsed
        grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
        grdFilters.Visibility = Windows.Visibility.Collapsed

        If Not ddTableViews.SelectedItem Is Nothing Then
            If ddTableViews.SelectedIndex = 0 Then
                lblChooseDataGroup.Background = Brushes.Yellow
                lblSelectFields.Background = Brushes.Transparent
                grdSelectFields.Visibility = Windows.Visibility.Collapsed
                grdSelectDataSource.Visibility = Windows.Visibility.Visible
            Else
                lblChooseDataGroup.Background = Brushes.Transparent
                lblSelectFields.Background = Brushes.Yellow
                grdSelectDataSource.Visibility = Windows.Visibility.Visible
                grdSelectFields.Visibility = Windows.Visibility.Visible
            End If
        End If

        lblSetFilters.Background = Brushes.Transparent
        lblSetSortOrder.Background = Brushes.Transparent
        lblPreview.Background = Brushes.Transparent
        lblSaveExport.Background = Brushes.Transparent
        stkPath.Visibility = Windows.Visibility.Visible


    End Sub

    ''' <summary>
    ''' Sends the profile IDs produced by a saved query to the profile search. A throwaway view
    ''' model does the lookup; an exception is shown as a plain message and ends the handler, and an
    ''' empty result gives its own message. Unlike action case 3, duplicates are not removed here.
    ''' </summary>
    Private Sub lnkOpenResultsInProfileSelector_Click(sender As Object, e As Windows.RoutedEventArgs)

        Dim objSource As WC_DataQuery = CType(CType(sender, WC_LinkButton).DataContext, WC_DataQuery)
        Dim objVM As New WC_DataQueryViewModel(-1, False)
        Dim listInt As New List(Of Integer)

        Try
            listInt = objVM.GetProfileIdsFromQuery(objSource)
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayInformationMessage(ex.Message)
            Return

        End Try

        If Not listInt.Any Then
            WC_WPFDisplayMessage.DisplayInformationMessage("There are no profile IDs.")
            Return
        End If

        WC_WPFCommands.Profile_FindAdvancedProfileIds(listInt)

    End Sub


    ''' <summary>
    ''' Opens the saved-query panel only when the view model reports saved queries; otherwise a
    ''' message is shown and the current panel stays as it was.
    ''' </summary>
    Private Sub lnkUseSavedQuery_Click_1(sender As Object, e As Windows.RoutedEventArgs) Handles lnkUseSavedQuery.Click
        Dim objVM As WC_DataQueryViewModel = DirectCast(Me.DataContext, WC_DataQueryViewModel)

        objVM.ViewSavedQueriesCommandMethod()

        If objVM.HasSavedQueries Then
            grdSelectDataSource.Visibility = Windows.Visibility.Collapsed
            grdSelectFields.Visibility = Windows.Visibility.Collapsed
            grdSort.Visibility = Windows.Visibility.Collapsed
            grdFinish.Visibility = Windows.Visibility.Collapsed
            grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
            grdFilters.Visibility = Windows.Visibility.Collapsed
            grdSavedQueries.Visibility = Windows.Visibility.Visible
            lblChooseDataGroup.Background = Brushes.Transparent
            lblSelectFields.Background = Brushes.Transparent
            lblSetFilters.Background = Brushes.Transparent
            lblSetSortOrder.Background = Brushes.Transparent
            lblPreview.Background = Brushes.Transparent
            lblSaveExport.Background = Brushes.Transparent
            stkPath.Visibility = Windows.Visibility.Collapsed
            lblHeader.Content = "My Saved Queries"
        Else
            WC_WPFDisplayMessage.DisplayInformationMessage("No saved queries found.")
        End If

    End Sub

    ''' <summary>
    ''' Start Over from the filter step; identical to the Previous handler on field selection,
    ''' including the view model refresh and clearing the preview grid.
    ''' </summary>
    Private Sub btnFilterFieldsStartOver_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnFilterFieldsStartOver.Click

        Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)
        objVM.RefreshReplacementNameList()
        objVM.RefreshViewTableData()

        If Not dgData.ItemsSource Is Nothing Then
            dgData.ItemsSource = Nothing
        End If
        grdFilters.Visibility = Windows.Visibility.Collapsed
        grdFinish.Visibility = Windows.Visibility.Collapsed
        grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        grdSelectFields.Visibility = Windows.Visibility.Collapsed
        grdSelectDataSource.Visibility = Windows.Visibility.Collapsed
        grdSort.Visibility = Windows.Visibility.Collapsed
        grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Visible

        ' Reset fields
        chkOnlyExportFields.IsChecked = False
        lblChooseDataGroup.Background = Brushes.Transparent
        lblSelectFields.Background = Brushes.Transparent
        lblSetFilters.Background = Brushes.Transparent
        lblSetSortOrder.Background = Brushes.Transparent
        lblPreview.Background = Brushes.Transparent
        lblSaveExport.Background = Brushes.Transparent
        stkPath.Visibility = Windows.Visibility.Collapsed

        ddTableViews.ItemsSource = Nothing

    End Sub

    ''' <summary>
    ''' Start Over from the sort step; same reset as btnSelectFieldsPrevious_Click.
    ''' </summary>
    Private Sub btnSortFieldsStartOver_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnSortFieldsStartOver.Click

        Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)
        objVM.RefreshReplacementNameList()
        objVM.RefreshViewTableData()

        If Not dgData.ItemsSource Is Nothing Then
            dgData.ItemsSource = Nothing
        End If
        grdFilters.Visibility = Windows.Visibility.Collapsed
        grdFinish.Visibility = Windows.Visibility.Collapsed
        grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        grdSelectFields.Visibility = Windows.Visibility.Collapsed
        grdSelectDataSource.Visibility = Windows.Visibility.Collapsed
        grdSort.Visibility = Windows.Visibility.Collapsed
        grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Visible

        ' Reset fields
        chkOnlyExportFields.IsChecked = False
        lblChooseDataGroup.Background = Brushes.Transparent
        lblSelectFields.Background = Brushes.Transparent
        lblSetFilters.Background = Brushes.Transparent
        lblSetSortOrder.Background = Brushes.Transparent
        lblPreview.Background = Brushes.Transparent
        lblSaveExport.Background = Brushes.Transparent
        stkPath.Visibility = Windows.Visibility.Collapsed

        ddTableViews.ItemsSource = Nothing
    End Sub

    ''' <summary>
    ''' Start Over from the finish screen; same reset as btnSelectFieldsPrevious_Click. It is hidden
    ''' by GoToFinishScreen for raw-SQL queries.
    ''' </summary>
    Private Sub btnFinishStartOver_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnFinishStartOver.Click
        Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)
        objVM.RefreshReplacementNameList()
        objVM.RefreshViewTableData()

        If Not dgData.ItemsSource Is Nothing Then
            dgData.ItemsSource = Nothing
        End If
        grdFilters.Visibility = Windows.Visibility.Collapsed
        grdFinish.Visibility = Windows.Visibility.Collapsed
        grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        grdSelectFields.Visibility = Windows.Visibility.Collapsed
        grdSelectDataSource.Visibility = Windows.Visibility.Collapsed
        grdSort.Visibility = Windows.Visibility.Collapsed
        grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Visible

        ' Reset fields
        chkOnlyExportFields.IsChecked = False
        lblChooseDataGroup.Background = Brushes.Transparent
        lblSelectFields.Background = Brushes.Transparent
        lblSetFilters.Background = Brushes.Transparent
        lblSetSortOrder.Background = Brushes.Transparent
        lblPreview.Background = Brushes.Transparent
        lblSaveExport.Background = Brushes.Transparent
        stkPath.Visibility = Windows.Visibility.Collapsed

        ddTableViews.ItemsSource = Nothing
    End Sub

    ''' <summary>
    ''' Raised from inside a field row, so the sender's DataContext is that row's field; anything
    ''' else leaves the variable as Nothing, which is still passed to SetFilterCodeValues.
    ''' </summary>
    Private Sub AvailableField_SelectionChanged(sender As Object, e As SelectionChangedEventArgs)

        Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)
        Dim objDataQueryField As TeltaTia.WC_DataQueryField = Nothing

        If TypeOf (CType(sender, FrameworkElement).DataContext) Is TeltaTia.WC_DataQueryField Then
            objDataQueryField = CType(CType(sender, FrameworkElement).DataContext, TeltaTia.WC_DataQueryField)
        End If

        objVM.SetFilterCodeValues(objDataQueryField)

    End Sub

    Private Sub btnAddSelectedFields_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnAddSelectedFields.Click

        Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)

        ' IsChecked is a nullable Boolean; Nothing is treated like False, so the add runs without
        ' the export-only flag.
        If chkOnlyExportFields.IsChecked Then

            objVM.AddSelectedFieldsCommandMethod(True)

        Else

            objVM.AddSelectedFieldsCommandMethod(False)

        End If

        ' Unticking select-all here raises its Unchecked handler, which clears ObjectIsSelected on
        ' every available field, so no ticks carry over to the next add.
        If chkSelectAllAvailableFields.IsChecked Then

            chkSelectAllAvailableFields.IsChecked = False

        End If

    End Sub

    Private Sub btnRemoveSelectedFields_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnRemoveSelectedFields.Click

        Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)

        If chkOnlyExportFields.IsChecked Then

            objVM.RemoveSelectedFieldsCommandMethod(True)

        Else

            objVM.RemoveSelectedFieldsCommandMethod(False)

        End If

        ' As with adding, unticking select-all runs its Unchecked handler and clears
        ' ObjectIsSelected on every chosen field.
        If chkSelectAllSelectedFields.IsChecked Then

            chkSelectAllSelectedFields.IsChecked = False

        End If

    End Sub


    ''' <summary>
    ''' Wraps RefreshPreviewData in the status progress bar; the bar is stopped even on failure
    ''' because RefreshPreviewData catches its own exceptions.
    ''' </summary>
    Private Sub btnRefreshPreviewData_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnRefreshPreviewData.Click

        WC_WPFApplicationHelper.ShowStatusProgressBar()

        RefreshPreviewData()

        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub

    ''' <summary>
    ''' Runs the current DataQuery again and rebinds the preview grid and record count, then
    ''' re-enables Save and switches tabFinish to its first tab. This is how Save comes back after
    ''' txtRawSQL_TextChanged disables it, so raw SQL is saved only after it has been run.
    ''' </summary>
    Private Sub RefreshPreviewData()

        Try
            If Not dgData.ItemsSource Is Nothing Then
                dgData.ItemsSource = Nothing
            End If

            Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)
            objVM.PreviewDataCommand.Execute(objVM.DataQuery)

            dgData.ItemsSource = objVM.PreviewDataTable
            dgData.DataMember = objVM.PreviewDataTable.TableName
            lblRecordCount.Content = objVM.PreviewDataTable.Rows.Count
            btnFinishSaveQuery.IsEnabled = True
            tabFinish.SelectedIndex = 0
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the profile IDs found in the current preview results to the profile search, running a
    ''' preview first if none exists yet. Errors from reading the results are shown as a plain
    ''' message, and an empty list gets its own message.
    ''' </summary>
    Private Sub handleBtnOpenPreviewResultsInProfileSelector_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnOpenPreviewResultsInProfileSelector.Click
        Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)

        If (objVM.PreviewDataTable Is Nothing) Then
            Me.RefreshPreviewData()
        End If

        Dim listInt As New List(Of Integer)

        Try
            listInt = objVM.GetProfileIdsFromResults(objVM.PreviewDataTable)
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayInformationMessage(ex.Message)
            Return
        End Try

        If Not listInt.Any Then
            WC_WPFDisplayMessage.DisplayInformationMessage("There are no profile IDs.")
            Return
        End If

        WC_WPFCommands.Profile_FindAdvancedProfileIds(listInt)
    End Sub

    ''' <summary>
    ''' Public entry to the finish screen: runs the current query, binds the results and count, then
    ''' shows the finish panel with Preview highlighted. The panel switch is inside the Try, so if
    ''' the query fails the user stays on the current step and only sees the error.
    ''' </summary>
    Public Sub GoToFinishScreen()
        WC_WPFApplicationHelper.ShowStatusProgressBar()
        Try


            If Not dgData.ItemsSource Is Nothing Then
                dgData.ItemsSource = Nothing
            End If

            Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)
            objVM.PreviewDataCommand.Execute(objVM.DataQuery)

            dgData.ItemsSource = objVM.PreviewDataTable
            dgData.DataMember = objVM.PreviewDataTable.TableName
            lblRecordCount.Content = objVM.PreviewDataTable.Rows.Count

            grdFilters.Visibility = Windows.Visibility.Collapsed
            grdSavedQueries.Visibility = Windows.Visibility.Collapsed
            grdSort.Visibility = Windows.Visibility.Collapsed
            grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
            grdSelectDataSource.Visibility = Windows.Visibility.Collapsed
            grdSelectFields.Visibility = Windows.Visibility.Collapsed
            grdFinish.Visibility = Windows.Visibility.Visible

            ' Re-enables the data-group dropdown that the field-selection Next button disabled, so
            ' going back from the finish screen lets the group be changed again.
            ddTableViews.IsEnabled = True
            lblChooseDataGroup.Background = Brushes.Transparent
            lblSelectFields.Background = Brushes.Transparent
            lblSetFilters.Background = Brushes.Transparent
            lblSetSortOrder.Background = Brushes.Transparent
            lblPreview.Background = Brushes.Yellow
            lblSaveExport.Background = Brushes.Transparent
            stkPath.Visibility = Windows.Visibility.Visible

            ' Raw-SQL queries have no wizard steps to return to, so Previous and Start Over are
            ' hidden for them and shown for all other queries.
            If objVM.DataQuery.IsRawSQL Then
                btnFinishPrevious.Visibility = Windows.Visibility.Collapsed
                btnFinishStartOver.Visibility = Windows.Visibility.Collapsed
            Else
                btnFinishPrevious.Visibility = Windows.Visibility.Visible
                btnFinishStartOver.Visibility = Windows.Visibility.Visible
            End If

            ' Save is shown and enabled after every successful run; the link to the saved-query
            ' list stays hidden until the save handler reports success.
            btnFinishSaveQuery.Visibility = Windows.Visibility.Visible
            btnFinishSaveQuery.IsEnabled = True
            lnkGoToSavedQueries.Visibility = Windows.Visibility.Collapsed
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex)
        End Try
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub

    ''' <summary>
    ''' Any edit to the raw SQL of a raw-SQL query disables Save until RefreshPreviewData or
    ''' GoToFinishScreen runs the query again, so the saved SQL is always text that was last
    ''' executed.
    ''' </summary>
    Private Sub txtRawSQL_TextChanged(sender As Object, e As TextChangedEventArgs) Handles txtRawSQL.TextChanged
        Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)

        If objVM.DataQuery.IsRawSQL Then
            btnFinishSaveQuery.IsEnabled = False
        End If
    End Sub

    ''' <summary>
    ''' Dashboard edit path: loads tables if needed, binds the data-group dropdown, loads the query
    ''' held in DataQuery and opens the wizard on its first step. Unlike the other entry points, it
    ''' does nothing when DataContext is Nothing.
    ''' </summary>
    Private Sub InitializeLoadedFromDashboard()

        If Not Me.DataContext Is Nothing Then
            Dim objVM As WC_DataQueryViewModel = DirectCast(Me.DataContext, WC_DataQueryViewModel)
            If objVM.AvailableTableViewCollection.Count = 0 Then
                objVM.LoadTables()
            End If

            ddTableViews.ItemsSource = objVM.AvailableTableViewCollection.CollectionView
            ddTableViews.DisplayMemberPath = "Name"
            ddTableViews.SelectedValuePath = "Value"

            objVM.UseSavedQueryCommand.Execute(objVM.DataQuery)

            grdSort.Visibility = Windows.Visibility.Collapsed
            grdSavedQueries.Visibility = Windows.Visibility.Collapsed
            grdFinish.Visibility = Windows.Visibility.Collapsed
            grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
            grdFilters.Visibility = Windows.Visibility.Collapsed

            If Not ddTableViews.SelectedItem Is Nothing Then
                If ddTableViews.SelectedIndex = 0 Then
                    lblChooseDataGroup.Background = Brushes.Yellow
                    lblSelectFields.Background = Brushes.Transparent
                    grdSelectFields.Visibility = Windows.Visibility.Collapsed
                    grdSelectDataSource.Visibility = Windows.Visibility.Visible
                Else
                    lblChooseDataGroup.Background = Brushes.Transparent
                    lblSelectFields.Background = Brushes.Yellow
                    grdSelectDataSource.Visibility = Windows.Visibility.Visible
                    grdSelectFields.Visibility = Windows.Visibility.Visible
                End If
            End If

            lblSetFilters.Background = Brushes.Transparent
            lblSetSortOrder.Background = Brushes.Transparent
            lblPreview.Background = Brushes.Transparent
            lblSaveExport.Background = Brushes.Transparent
            stkPath.Visibility = Windows.Visibility.Visible
        End If


    End Sub

    ''' <summary>
    ''' Dashboard preview path: loads the query, runs it, fills the grid and lays out a read-only
    ''' finish screen. GoToFinishScreen is called last and runs the query again; its button settings
    ''' take effect, so Save ends up visible and enabled, the saved-queries link collapsed, and
    ''' Previous and Start Over follow the raw-SQL flag.
    ''' </summary>
    Private Sub InitializePreviewLoadedFromDashboard()
        Dim objVM As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)
        If objVM.AvailableTableViewCollection.Count = 0 Then
            objVM.LoadTables()
        End If

        objVM.UseSavedQueryCommand.Execute(objVM.DataQuery)
        objVM.PreviewDataCommand.Execute(objVM.DataQuery)

        dgData.ItemsSource = objVM.PreviewDataTable
        dgData.DataMember = objVM.PreviewDataTable.TableName
        lblRecordCount.Content = objVM.PreviewDataTable.Rows.Count
        grdSelectDataSource.Visibility = Windows.Visibility.Collapsed
        grdSort.Visibility = Windows.Visibility.Collapsed
        grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
        grdFilters.Visibility = Windows.Visibility.Collapsed
        grdSelectFields.Visibility = Windows.Visibility.Collapsed
        grdFinish.Visibility = Windows.Visibility.Visible


        lblChooseDataGroup.Background = Brushes.Transparent
        lblSelectFields.Background = Brushes.Transparent
        lblSetFilters.Background = Brushes.Transparent
        lblSetSortOrder.Background = Brushes.Transparent
        lblPreview.Background = Brushes.Yellow
        lblSaveExport.Background = Brushes.Transparent
        stkPath.Visibility = Windows.Visibility.Visible

        btnFinishPrevious.Visibility = Windows.Visibility.Collapsed
        btnFinishSaveQuery.Visibility = Windows.Visibility.Collapsed
        lnkGoToSavedQueries.Visibility = Windows.Visibility.Visible

        GoToFinishScreen()

    End Sub

End Class
