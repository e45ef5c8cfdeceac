' Sets up the data-query workspace from a saved-queries pane: each button creates a fresh
' ucDataQuery with its own WC_DataQueryViewModel, opens it as a workspace tab, and then sets the
' wizard's step labels and panels directly. CreateQuery_Click starts a blank query, while
' ImportQuery_Click asks for a file and loads it through the view model's LoadQueryCommand. Both
' then apply the same step-display logic, which depends on the table-view dropdown's selection
' after the command has run. A third handler opens a help article in the default browser.
Imports System.Windows
Imports System.Windows.Controls
Imports BelreNo
Imports WelviNo
Imports System.Windows.Controls.Primitives
Imports Telerik.Windows.Controls.GridView
Imports System.Windows.Interop
Imports Telerik.Windows.Controls
Imports System.Windows.Media
Imports ElsaRo
Imports Microsoft.Win32

Public Class SavedQueriesPane
    Inherits BeltaNo.WC_UserControl
    Private Sub CreateQuery_Click(sender As Object, e As System.Windows.RoutedEventArgs)

        Dim ucDataQuery As New ucDataQuery
        Dim objQueryViewModel As New ElsaRo.WC_DataQueryViewModel(-1, False)
        ' Tables are loaded only when the view model's collection is still empty, so a collection
        ' the constructor already filled is not loaded twice.
        If objQueryViewModel.AvailableTableViewCollection.Count = 0 Then
            objQueryViewModel.LoadTables()
        End If
        ucDataQuery.DataContext = objQueryViewModel
        ' The tab is added before the dropdown is bound, so the control is already in the
        ' workspace when the steps below change it.
        WC_WPFApplicationHelper.AddWorkspaceTab(ucDataQuery, "", "", False, True)

        'Hookup all views
        ucDataQuery.ddTableViews.ItemsSource = objQueryViewModel.AvailableTableViewCollection.CollectionView
        ucDataQuery.ddTableViews.DisplayMemberPath = "Name"
        ucDataQuery.ddTableViews.SelectedValuePath = "Value"


        ucDataQuery.ddTableViews.IsEnabled = True

        ' NewCommand runs after ItemsSource is bound, so the SelectedItem check below sees
        ' whatever selection the command leaves behind.
        objQueryViewModel.NewCommand.Execute(Nothing)
        ' A new query shows none of the filter, sort, finish, saved-query or choice panels; only
        ' the source/field panels below may be shown.
        ucDataQuery.grdFilters.Visibility = Windows.Visibility.Collapsed
        ucDataQuery.grdFinish.Visibility = Windows.Visibility.Collapsed
        ucDataQuery.grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        ucDataQuery.grdSort.Visibility = Windows.Visibility.Collapsed
        ucDataQuery.grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
        ' With no selection, both step labels and both source/field panels keep their XAML state.
        ' Index 0 shows only the data-source panel. Any other index, such as 2, highlights field
        ' selection and shows both panels.
        If ucDataQuery.ddTableViews.SelectedItem IsNot Nothing Then
            If ucDataQuery.ddTableViews.SelectedIndex = 0 Then
                'This is when choose data group has been selected. 
                ucDataQuery.lblChooseDataGroup.Background = Brushes.Yellow
                ucDataQuery.lblSelectFields.Background = Brushes.Transparent
                ucDataQuery.grdSelectFields.Visibility = Windows.Visibility.Collapsed
                ucDataQuery.grdSelectDataSource.Visibility = Windows.Visibility.Visible
            Else
                ucDataQuery.lblChooseDataGroup.Background = Brushes.Transparent
                ucDataQuery.lblSelectFields.Background = Brushes.Yellow
                ucDataQuery.grdSelectDataSource.Visibility = Windows.Visibility.Visible
                ucDataQuery.grdSelectFields.Visibility = Windows.Visibility.Visible

            End If
        End If
        ' These later steps are always un-highlighted, whatever the selection.
        ucDataQuery.lblSetFilters.Background = Brushes.Transparent
        ucDataQuery.lblSetSortOrder.Background = Brushes.Transparent
        ucDataQuery.lblPreview.Background = Brushes.Transparent
        ucDataQuery.lblSaveExport.Background = Brushes.Transparent
        ucDataQuery.stkPath.Visibility = Windows.Visibility.Visible

    End Sub
    ''' <summary>
    ''' Follows the same steps as CreateQuery_Click, but the query comes from a chosen XML file
    ''' instead of NewCommand.
    ''' </summary>
    Private Sub ImportQuery_Click(sender As Object, e As System.Windows.RoutedEventArgs)

        Dim ucDataQuery As New ucDataQuery
        Dim objQueryViewModel As New ElsaRo.WC_DataQueryViewModel(0, False)
        If objQueryViewModel.AvailableTableViewCollection.Count = 0 Then
            objQueryViewModel.LoadTables()
        End If
        ucDataQuery.DataContext = objQueryViewModel
        WC_WPFApplicationHelper.AddWorkspaceTab(ucDataQuery, "", "", False, True)
        ' The tab above stays open whether or not a file is picked; everything from the binding
        ' onward runs only on a confirmed choice.
        Dim dlg As New Microsoft.Win32.OpenFileDialog

        dlg.Filter = "XML Files (*.xml)|*.xml|All Files (*.*)|*.*"

        If dlg.ShowDialog() = True Then

            'Hookup all views
            ucDataQuery.ddTableViews.ItemsSource = objQueryViewModel.AvailableTableViewCollection.CollectionView
            ucDataQuery.ddTableViews.DisplayMemberPath = "Name"
            ucDataQuery.ddTableViews.SelectedValuePath = "Value"
            ' The full path is passed as the command parameter, so LoadQueryCommand reads the file
            ' itself.
            Dim strNewQueryXML As String = dlg.FileName


            objQueryViewModel.LoadQueryCommand.Execute(strNewQueryXML)
            'This hack--unclear if you click into the first and/or or change, the value is exachanged in the 
            ucDataQuery.dgFilters.UpdateLayout()
            ' Only the first filter row loses its and/or selector; later rows keep theirs. If
            ' there are no rows, or the template has no control with that name, nothing is hidden.
            Dim objRow As System.Windows.DependencyObject = ucDataQuery.dgFilters.ItemContainerGenerator.ContainerFromIndex(0)
            If objRow IsNot Nothing Then
                Dim objComboBox As BeltaNo.WC_ComboBox = WC_WPFVisualTreeHelper.FindChild(Of BeltaNo.WC_ComboBox)(objRow, "ddFilterAndOrJoin")
                If objComboBox IsNot Nothing Then
                    objComboBox.Visibility = Windows.Visibility.Collapsed
                End If
            End If

            ucDataQuery.ddTableViews.IsEnabled = True
            ucDataQuery.grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
            ucDataQuery.grdFilters.Visibility = Windows.Visibility.Collapsed
            ucDataQuery.grdFinish.Visibility = Windows.Visibility.Collapsed
            ucDataQuery.grdSavedQueries.Visibility = Windows.Visibility.Collapsed
            ucDataQuery.grdSort.Visibility = Windows.Visibility.Collapsed
            ' The same selection rule as in CreateQuery_Click, now applied to the selection left
            ' by the loaded query.
            If ucDataQuery.ddTableViews.SelectedItem IsNot Nothing Then
                If ucDataQuery.ddTableViews.SelectedIndex = 0 Then
                    'This is when choose data group has been selected. 
                    ucDataQuery.lblChooseDataGroup.Background = Brushes.Yellow
                    ucDataQuery.lblSelectFields.Background = Brushes.Transparent
                    ucDataQuery.grdSelectFields.Visibility = Windows.Visibility.Collapsed
                    ucDataQuery.grdSelectDataSource.Visibility = Windows.Visibility.Visible
                Else
                    ucDataQuery.lblChooseDataGroup.Background = Brushes.Transparent
                    ucDataQuery.lblSelectFields.Background = Brushes.Yellow
                    ucDataQuery.grdSelectDataSource.Visibility = Windows.Visibility.Visible
                    ucDataQuery.grdSelectFields.Visibility = Windows.Visibility.Visible

                End If
            End If

            ucDataQuery.lblSetFilters.Background = Brushes.Transparent
            ucDataQuery.lblSetSortOrder.Background = Brushes.Transparent
            ucDataQuery.lblPreview.Background = Brushes.Transparent
            ucDataQuery.lblSaveExport.Background = Brushes.Transparent
            ucDataQuery.stkPath.Visibility = Windows.Visibility.Visible
        End If
    End Sub

    Private Sub QueryFileLibrary_Click(sender As Object, e As System.Windows.RoutedEventArgs)

        ' Opens a fixed help page about the query library in the user's default browser.
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser("https://support.example/hc/en-us/articles/360026265571-Query-Library-for-the-Data-Export-Reporting-Tool-DERT-")

    End Sub
End Class
