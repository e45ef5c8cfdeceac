Imports BelreNo
Imports WelviNo

Imports System.Windows
Imports System.Windows.Controls

Imports Telerik.Windows
Imports Telerik.Windows.Data
Imports Telerik.Windows.Controls
Imports Telerik.Windows.Controls.GridView
Imports Telerik.Windows.Controls.DragDrop
Imports System.Windows.Input

Public Class WC_GridView
    Inherits Telerik.Windows.Controls.RadGridView

    Public Sub New()
        MyBase.New()
    End Sub

#Region "Property Declarations"

    Private mbol_LoadedInitially As Boolean = False
    Private mbol_EnableContextMenu As Boolean = False
    Private mbol_EnableSaveGridState As Boolean = True
    Private mbol_EnableExportToExcel As Boolean = True
    Private mbol_EnableExportToCSV As Boolean = True
    Private mbol_EnablePrint As Boolean = False
    Private mbol_EnableCopyCell As Boolean = False
    Private mbol_EnablePasteCell As Boolean = False
    Private mbol_EnableHTMLEditor As Boolean = False
    Private mbol_EnableURLSelector As Boolean = False

    Private mbol_EnableWCObjectSelection As Boolean = True
    Public Property EnableContextMenu() As Boolean
        Get
            Return mbol_EnableContextMenu
        End Get
        Set(ByVal value As Boolean)
            mbol_EnableContextMenu = value
        End Set
    End Property
    Public Property EnableSaveGridState() As Boolean
        Get
            Return mbol_EnableSaveGridState
        End Get
        Set(ByVal value As Boolean)
            mbol_EnableSaveGridState = value
        End Set
    End Property
    Public Property EnableExportToExcel() As Boolean
        Get
            Return mbol_EnableExportToExcel
        End Get
        Set(ByVal value As Boolean)
            mbol_EnableExportToExcel = value
        End Set
    End Property
    Public Property EnableExportToCSV() As Boolean
        Get
            Return mbol_EnableExportToCSV
        End Get
        Set(ByVal value As Boolean)
            mbol_EnableExportToCSV = value
        End Set
    End Property
    Public Property EnablePrint() As Boolean
        Get
            Return mbol_EnablePrint
        End Get
        Set(ByVal value As Boolean)
            mbol_EnablePrint = value
        End Set
    End Property
    Public Property EnableCopyCell() As Boolean
        Get
            Return mbol_EnableCopyCell
        End Get
        Set(ByVal value As Boolean)
            mbol_EnableCopyCell = value
        End Set
    End Property
    Public Property EnablePasteCell() As Boolean
        Get
            Return mbol_EnablePasteCell
        End Get
        Set(ByVal value As Boolean)
            mbol_EnablePasteCell = value
        End Set
    End Property
    Public Property EnableHTMLEditor() As Boolean
        Get
            Return mbol_EnableHTMLEditor
        End Get
        Set(ByVal value As Boolean)
            mbol_EnableHTMLEditor = value
        End Set
    End Property
    Public Property EnableURLSelector() As Boolean
        Get
            Return mbol_EnableURLSelector
        End Get
        Set(ByVal value As Boolean)
            mbol_EnableURLSelector = value
        End Set
    End Property

    ''' <summary>
    ''' Property that indicates that the members of the WC Data Structure collection
    ''' should be updated when the SelectCheckbox on the RadGridView is clicked
    ''' </summary>
    Public Property EnableWCObjectSelection() As Boolean
        Get
            Return mbol_EnableWCObjectSelection
        End Get
        Set(ByVal value As Boolean)
            mbol_EnableWCObjectSelection = value
        End Set
    End Property

#End Region

#Region "API Overrides"

    ''' <summary>
    ''' Properties set in markup are applied before OnInitialized runs, so the Enable flags are read
    ''' here once; changing them afterwards neither adds nor removes menu items.
    ''' </summary>
    Protected Overrides Sub OnInitialized(e As EventArgs)
        MyBase.OnInitialized(e)

        'To prevent items copying when moving
        RadDragAndDropManager.EnableNativeDrag = True

        'Set style from default application theme
        Dim theme_resource_key As ThemeResourceKey = New ThemeResourceKey()
        theme_resource_key.ThemeType = WC_WPFThemeManager.GetCurrentApplicationTheme().[GetType]()
        theme_resource_key.ElementType = GetType(RadGridView)
        ' Keys the style on RadGridView so this subclass picks up the current theme's grid style
        ' rather than looking for one keyed on its own type.
        DefaultStyleKey = theme_resource_key

        'Initialize the default context menu.
        If Me.ContextMenu Is Nothing Then
            Me.ContextMenu = New ContextMenu
        End If

        'Add the default context menu items to the grid
        If Me.EnableCopyCell = True Then
            Dim mi_CopyCell As New WC_ContextMenuItem
            mi_CopyCell.Header = "Copy Selected Cell"
            AddHandler mi_CopyCell.Click, AddressOf CopyGridCellValue
            Me.ContextMenu.Items.Add(mi_CopyCell)
        End If

        If Me.EnablePasteCell = True Then
            Dim mi_PasteCell As New WC_ContextMenuItem()
            mi_PasteCell.Header = "Paste Into Selected Cell"
            AddHandler mi_PasteCell.Click, AddressOf PasteGridCellValue
            Me.ContextMenu.Items.Add(mi_PasteCell)
        End If

        If Me.EnableHTMLEditor Then
            Dim mi_HTMLEditor As New WC_ContextMenuItem
            mi_HTMLEditor.Header = "HTML Editor"
            AddHandler mi_HTMLEditor.Click, AddressOf GridCellHTMLEditor
            Me.ContextMenu.Items.Add(mi_HTMLEditor)
        End If

        If Me.EnableURLSelector Then
            Dim mi_URLPicker As New WC_ContextMenuItem
            mi_URLPicker.Header = "URL Selector"
            AddHandler mi_URLPicker.Click, AddressOf GridCellURLPicker
            Me.ContextMenu.Items.Add(mi_URLPicker)
        End If

        If Me.EnableSaveGridState Then
            Dim mi_SaveGridState As New WC_ContextMenuItem
            Dim mi_RestoreGridState As New WC_ContextMenuItem
            mi_SaveGridState.Header = "Save Grid State"
            mi_RestoreGridState.Header = "Restore Grid State"
            AddHandler mi_SaveGridState.Click, AddressOf SaveGridState
            ' The "Restore" item deletes the saved records. The layout already on screen stays
            ' until the grid is next initialized.
            AddHandler mi_RestoreGridState.Click, AddressOf ClearSavedGridState
            Me.ContextMenu.Items.Add(mi_SaveGridState)
            Me.ContextMenu.Items.Add(mi_RestoreGridState)

            'Retrieve the current Grid State
            GetGridState()

        End If

        If Me.EnableExportToExcel Then
            Dim mi_ExportToExcel As New WC_ContextMenuItem
            mi_ExportToExcel.Header = "Export To Excel"
            AddHandler mi_ExportToExcel.Click, AddressOf ExportToExcel
            Me.ContextMenu.Items.Add(mi_ExportToExcel)
        End If

        If Me.EnableExportToCSV Then
            Dim mi_ExportToCSV As New WC_ContextMenuItem
            mi_ExportToCSV.Header = "Export To CSV"
            AddHandler mi_ExportToCSV.Click, AddressOf ExportToCSV
            Me.ContextMenu.Items.Add(mi_ExportToCSV)

        End If

        If Me.EnablePrint Then
            Dim mi_PrintGrid As New WC_ContextMenuItem
            mi_PrintGrid.Header = "Print Grid"
            AddHandler mi_PrintGrid.Click, AddressOf PrintGrid
            Me.ContextMenu.Items.Add(mi_PrintGrid)
        End If

        'Hide the context menu if disabled
        If Me.EnableContextMenu = False Then
            ' The items are still created, and Save and Restore still work when SaveGridState or
            ' ClearGridState is called in code. Only the menu is hidden.
            Me.ContextMenu.Visibility = Visibility.Collapsed
        End If

    End Sub

#End Region

#Region "Event Handlers"

    Private Sub Me_Loaded(sender As Object, e As EventArgs) Handles MyBase.Loaded
        ' Loaded can fire again when the grid is re-parented; the flag keeps a second Count
        ' aggregate from being added.
        If Not Me.mbol_LoadedInitially Then
            For Each gridcolumn In Me.Columns
                If TypeOf gridcolumn Is WC_GridViewDataColumn Then
                    Dim wc_datacolumn As WC_GridViewDataColumn = DirectCast(gridcolumn, WC_GridViewDataColumn)
                    If wc_datacolumn.IsVisible Then
                        ' At most one column gets the Count footer. It is the first visible data
                        ' column with a non-blank DataField and no aggregates of its own, and
                        ' columns that already have aggregates are passed over.
                        If wc_datacolumn.AggregateFunctions.Count = 0 AndAlso wc_datacolumn.DataField.Trim() <> "" Then
                            Dim countfunction As New Telerik.Windows.Data.CountFunction
                            countfunction.Caption = "Count: "
                            wc_datacolumn.AggregateFunctions.Add(countfunction)
                            Exit For
                        End If
                    End If
                End If
            Next
        End If
        Me.mbol_LoadedInitially = True
    End Sub

    Private Sub CopyGridCellValue(sender As Object, e As EventArgs)
        Try
            If Me.CurrentCell IsNot Nothing Then
                Clipboard.SetDataObject(Me.CurrentCell.Value.ToString)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub PasteGridCellValue(sender As Object, e As EventArgs)
        Try
            If Me.CurrentCell IsNot Nothing Then
                ' Pastes only into enabled cells. The clipboard text is assigned as a string, and
                ' an empty string when the clipboard holds no text.
                If CurrentCell.IsEnabled Then
                    Me.CurrentCell.Value = Clipboard.GetText()
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub GridCellHTMLEditor(sender As Object, e As EventArgs)

    End Sub

    Private Sub GridCellURLPicker(sender As Object, e As EventArgs)

    End Sub

    Private Sub ExportToExcel(Sender As Object, e As EventArgs)
        ExportGridViewDataAsExcelFile(Me)
    End Sub

    Private Sub ExportToCSV(Sender As Object, e As EventArgs)
        ExportGridViewDataAsCSVFile(Me)
    End Sub

    Private Sub Grid_ElementExporting(sender As Object, e As GridViewElementExportingEventArgs) Handles Me.ElementExporting
        Try
            ' Null cell values are exported as empty strings so the output has no null entries.
            If e.Value Is Nothing Then
                e.Value = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PrintGrid(Sender As Object, e As EventArgs)

    End Sub

    Private Sub SaveGridState(sender As Object, e As EventArgs)
        Try
            Dim frm_ParentForm As WC_UserControl = WC_WPFVisualTreeHelper.TryFindParent(Of WC_UserControl)(Me)
            ' Does nothing when the grid is not inside a WC_UserControl, since the saved state is
            ' keyed on that control's type.
            If frm_ParentForm IsNot Nothing Then
                SaveGridState()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ClearSavedGridState(sender As Object, e As EventArgs)
        Try
            Dim frm_ParentForm As WC_UserControl = WC_WPFVisualTreeHelper.TryFindParent(Of WC_UserControl)(Me)
            If frm_ParentForm IsNot Nothing Then
                ClearGridStateForFormAndGrid(frm_ParentForm, Me, WC_ApplicationManager.ApplicationInstance.WC_UserNum)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "External Procedures"

    Public Shared Sub ExportGridViewData(ByVal FileName As String, ByVal Content As String)
        Try
            Dim path = FileName

            ' Any existing file at the path is replaced.
            If System.IO.File.Exists(path) Then
                System.IO.File.Delete(path)
            End If

            Using fs As System.IO.FileStream = System.IO.File.Create(path)
                ' Encoding.Default is the system ANSI code page, so characters outside it are not
                ' written as they were.
                Dim info = System.Text.Encoding.Default.GetBytes(Content)
                fs.Write(info, 0, info.Length)
            End Using

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Shared Sub ExportGridViewDataAsExcelFile(ByVal GridView As WC_GridView)
        Try
            ' Each export overwrites the same file in the temp folder. ExcelML is XML spreadsheet
            ' markup, hence the .xml name.
            Dim sExportFilePath As String = System.IO.Path.GetTempPath() + "\wc_export.xml"
            Dim fsStream As System.IO.Stream = New System.IO.FileStream(sExportFilePath, System.IO.FileMode.Create)
            Dim options = New GridViewExportOptions()
            options.Format = ExportFormat.ExcelML
            options.ShowColumnHeaders = True
            options.ShowGroupFooters = False
            GridView.Export(fsStream, options)

            ' The stream is closed before the file is opened so the data is flushed and the file
            ' is not held open by this process.
            fsStream.Close()
            fsStream = Nothing

            ' Opens the file with whatever application the system associates with its extension.
            System.Diagnostics.Process.Start(sExportFilePath)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Shared Sub ExportGridViewDataAsCSVFile(ByVal GridView As WC_GridView)
        Try
            Dim sExportFilePath As String = System.IO.Path.GetTempPath() + "\wc_export.csv"
            Dim fsStream As System.IO.Stream = New System.IO.FileStream(sExportFilePath, System.IO.FileMode.Create)
            Dim options = New GridViewExportOptions()
            options.Format = ExportFormat.Csv
            options.ShowColumnHeaders = True
            options.ShowGroupFooters = False
            GridView.Export(fsStream, options)

            fsStream.Close()
            fsStream = Nothing

            System.Diagnostics.Process.Start(sExportFilePath)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Grid State Handlers"

    Public Sub SaveGridState()
        Dim ParentForm As WC_UserControl
        Dim col As WC_GridViewDataColumn
        Try
            ParentForm = WC_WPFVisualTreeHelper.TryFindParent(Of WC_UserControl)(Me)
            If ParentForm IsNot Nothing Then
                Me.ClearGridStateForFormAndGrid(ParentForm, Me, WC_ApplicationManager.ApplicationInstance.WC_UserNum)
                ' Every column must be a WC_GridViewDataColumn, because the typed loop variable
                ' casts each one. Hidden columns get no record, so on restore they keep their
                ' designed index and width.
                For Each col In Me.Columns
                    If Not col.IsVisible Then Continue For

                    Dim SortColumn As Boolean
                    If col.SortingState <> Telerik.Windows.Controls.SortingState.None Then
                        SortColumn = True
                    Else
                        SortColumn = False
                    End If

                    Dim intWidth As Integer = 0
                    ' ActualWidth is truncated to an integer, so a width of 0.6 counts as zero and
                    ' falls through to Width. Example: a collapsed grid reports ActualWidth 0 and
                    ' Width 120, so 120 is saved. If both are zero, 0 is saved and restore keeps
                    ' the designed width.
                    If CInt(col.ActualWidth) > 0 Then
                        'If the grid is collapsed at the time the get width function is executed it will return zero. In this case
                        ' get the width from the width property.
                        intWidth = col.ActualWidth
                    ElseIf col.Width.DisplayValue > 0.0 Then
                        intWidth = col.Width.DisplayValue
                    End If

                    ' SaveGridState has already cleared this form, grid and user's records, so a
                    ' throw in SaveGridColumnOrder leaves only the columns saved before it.
                    Me.SaveGridColumnOrder(col, ParentForm, Me, WC_ApplicationManager.ApplicationInstance.WC_UserNum, intWidth, Me.RowHeight, SortColumn, col.SortingState)
                Next 'col
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub SaveGridColumnOrder(ByVal col As WC_GridViewDataColumn,
                                    ByVal ParentForm As WC_UserControl,
                                    ByVal Grid As WC_GridView,
                                    ByVal UserNum As Integer,
                                    ByVal Width As Integer,
                                    ByVal RowHeight As Integer,
                                    ByVal SortColumn As Boolean,
                                    ByVal SortDirection As Telerik.Windows.Controls.SortingState)
        Try
            ' Records are keyed by the full type name of the enclosing WC_UserControl, the grid's
            ' Name, the user number and the column's DataField. Renaming any of these orphans
            ' existing saved state.
            Dim strForm As String = WC_WPFVisualTreeHelper.TryFindParent(Of WC_UserControl)(Me).GetType.ToString
            Dim strGrid As String = Me.Name
            Dim intUserNum As Integer = UserNum
            Dim strFieldName As String = col.DataField
            Dim intDisplayIndex As Integer = col.DisplayIndex
            Dim intRowHeight As Integer = RowHeight
            Dim intWidth As Integer = Width
            Dim intSortFlag As Integer = If(SortColumn, 1, 0)

            ' Saved row height never goes below 18. Example: a RowHeight of 12 is stored as 18.
            If intRowHeight < 18 Then intRowHeight = 18

            ' GetGridState reads 0 as ascending and any other value as descending. Only records
            ' with SortColumn set are sorted on restore.
            Dim sortdirection_column As Integer = CInt(SortDirection)

            ' These checks run per column after the old records are cleared, so a blank DataField
            ' or Name stops the save partway.
            If String.IsNullOrEmpty(strFieldName.Trim) Then
                Throw New Exception("In order to save grid state all columns must have the DataField property set on the WC_GridViewDataColumn")
            End If

            If String.IsNullOrEmpty(strForm.Trim) Then
                Throw New Exception("In order to save grid state the FormName property must be set on the WC_GridView")
            End If

            If String.IsNullOrEmpty(strGrid.Trim) Then
                Throw New Exception("In order to save grid state the GridName property must be set on the WC_GridView")
            End If

            'Create the WC_GridState object to insert
            Dim wc_gridState As New WC_GridState
            wc_gridState.FieldName = strFieldName
            wc_gridState.FormName = strForm
            wc_gridState.GridName = strGrid
            wc_gridState.Height = intRowHeight
            wc_gridState.SortColumn = intSortFlag
            wc_gridState.SortDirection = sortdirection_column
            wc_gridState.UserNum = intUserNum
            wc_gridState.VisibleIndex = intDisplayIndex
            wc_gridState.Width = intWidth

            'Insert the record.
            Dim mgr_GridState As New WC_GridStateManager
            mgr_GridState.Insert(wc_gridState, Nothing, Nothing)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub DeleteGridColumnOrder(col As GridViewDataColumn,
                                      ByVal Grid As WC_GridView,
                                      ByVal ParentForm As WC_UserControl,
                                      ByVal UserNum As Integer)
        Try
            Dim strForm As String = WC_WPFVisualTreeHelper.TryFindParent(Of WC_UserControl)(Me).GetType.ToString
            Dim strGrid As String = Me.Name
            Dim intUserNum As Integer = UserNum
            Dim boundcolumn As GridViewBoundColumnBase = TryCast(col, GridViewBoundColumnBase)
            Dim strFieldName As String = boundcolumn.DataMemberBinding.Path.Path
            Dim intDisplayIndex As Integer = col.DisplayIndex
            'Ignore the height, all grid rows should be the same size, the save grid state is based on the 
            ' delta of the highest value setting. The save state does not save per row state
            Dim intRowHeight As Integer = 18
            Dim intWidth As Integer = Me.Width

            'Create the WC_GridState object to delete
            Dim wc_gridState As New WC_GridState
            wc_gridState.FieldName = boundcolumn.DataMemberBinding.ElementName
            wc_gridState.FormName = strForm
            wc_gridState.GridName = strGrid
            wc_gridState.Height = intRowHeight
            wc_gridState.UserNum = intUserNum
            wc_gridState.VisibleIndex = intDisplayIndex
            wc_gridState.Width = intWidth

            'Delete the record.
            Dim mgr_GridState As New WC_GridStateManager
            mgr_GridState.Delete(wc_gridState, Nothing, Nothing)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub ClearGridStateForFormAndGrid(ByVal ParentForm As WC_UserControl, ByVal Grid As WC_GridView, ByVal UserNum As Integer)
        Try
            Dim mgr_GridState As New WC_GridStateManager
            mgr_GridState.ClearGridStateForFormAndGrid(ParentForm.GetType.ToString, Grid.Name, UserNum)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function GetGridViewDataColumn(ByVal DataField As String) As WC_GridViewDataColumn
        Dim retobj_GridViewDataColumn As WC_GridViewDataColumn = Nothing
        For Each col As WC_GridViewDataColumn In Me.Columns
            ' The match ignores case and surrounding spaces. The first matching column wins, and
            ' Nothing is returned when none matches. Every column must be a WC_GridViewDataColumn,
            ' or the typed loop throws.
            If col.DataField.ToLower.Trim = DataField.ToLower.Trim Then
                retobj_GridViewDataColumn = col
                Exit For
            End If
        Next
        Return retobj_GridViewDataColumn
    End Function

    Public Sub GetGridState()
        Dim intUserNum As Integer
        Dim ParentForm As WC_UserControl
        Dim GridState As List(Of WC_GridState)
        Dim mgr_GridState As WC_GridStateManager

        Try
            intUserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
            ParentForm = WC_WPFVisualTreeHelper.TryFindParent(Of WC_UserControl)(Me)
            If ParentForm IsNot Nothing Then
                mgr_GridState = New WC_GridStateManager
                GridState = mgr_GridState.GetGridStateFOrUserFormAndGrid(intUserNum, ParentForm.GetType.ToString, Me.Name)
                ' Records are applied in the order the manager returns them. Each sorted record
                ' appends a descriptor to any already on the grid, so several sorted columns give
                ' a multi-column sort in that order.
                If GridState.Count > 0 Then
                    'Set the Grid's properties using the current grid state object
                    For Each gridstateobject As WC_GridState In GridState
                        'Find the grid column and resetting the display index
                        Dim gridcolumn As WC_GridViewDataColumn = GetGridViewDataColumn(gridstateobject.FieldName)

                        ' A record whose field matches no column is skipped for index, width and
                        ' sort, but its row height is still applied below.
                        If gridcolumn IsNot Nothing Then
                            gridcolumn.DisplayIndex = gridstateobject.VisibleIndex
                            If gridstateobject.Width > 0 Then
                                gridcolumn.Width = New GridViewLength(gridstateobject.Width)
                            End If
                            If gridstateobject.SortColumn Then
                                'Sort the grid column
                                Dim sort_descriptor As New SortDescriptor
                                sort_descriptor.Member = gridcolumn.DataField
                                If gridstateobject.SortDirection = 0 Then
                                    sort_descriptor.SortDirection = System.ComponentModel.ListSortDirection.Ascending
                                Else
                                    sort_descriptor.SortDirection = System.ComponentModel.ListSortDirection.Descending
                                End If
                                Me.SortDescriptors.Add(sort_descriptor)
                            End If
                        End If

                        ' Every record of one save holds the same row height, so the last record's
                        ' value is the one that stays.
                        If gridstateobject.Height > 0 Then
                            Me.RowHeight = gridstateobject.Height
                        End If
                    Next
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub ClearGridState()
        Dim ParentForm As WC_UserControl

        Try
            ParentForm = WC_WPFVisualTreeHelper.TryFindParent(Of WC_UserControl)(Me)
            If ParentForm IsNot Nothing Then
                Me.ClearGridStateForFormAndGrid(ParentForm, Me, WC_ApplicationManager.ApplicationInstance.WC_UserNum)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Additional Overrides"
    'Make sure that any selected items on the WC_DataStructureBase objects are set to true, so that
    'any WC_BusinessMessageBase processing will work using the WC_BusinessMessageBase.GetSelectedDataStructures.
    'The WC_BusinessMessage is used by the Business layer classes and acts as a container for the various WC_DataStructureBase.
    'When it is populated, it automatically populates all of the child Data Structures.  For performance reasons, this
    'creates a potentially large WC_DataStructureBase object.  Therefore, the concept of filtering on the selected objects exists.
    'When the business layer accepts a WC_BusinessMessageBase it does an automatic filter prior to executing the BLL function
    'and uses in that function only the "selected" data structures.  The selection is handled by the ObjectIsSelected property
    'of the WC_DataStructureBase class.  If the CheckBox column that is the first column in the grid is clicked, the
    'ObjectIsSelected property is NOT automatically set and the user would have to ALSO select his objects by clicking the 
    'row containing the objects he wishes to be processed.  Usually, all objects in a grid should ALL be processed, so 
    'we would like to ensure that if the user explicitly checks all of the boxes, that ALL objects are, indeed, set to
    'ObjectIsSelected = True.
    Private Sub dgTransactionDetail_SelectionChanged(sender As Object, e As SelectionChangeEventArgs) Handles Me.SelectionChanged
        ' The select-all box mirrors whether every item is selected. With an empty grid both
        ' counts are 0, so the box is checked.
        If Me.EnableWCObjectSelection Then
            Dim SelectAll As WC_GridViewSelectAllCheckBox = WC_WPFVisualTreeHelper.TryFindChild(Of WC_GridViewSelectAllCheckBox)(Me)
            If Me.SelectedItems.Count = Me.Items.Count Then
                If SelectAll IsNot Nothing Then SelectAll.IsChecked = True
            Else
                If SelectAll IsNot Nothing Then SelectAll.IsChecked = False
            End If

            'Loop through the e.AddedItems and e.RemovedItems collections only
            For Each dg As Object In e.AddedItems
                ' Only objects whose immediate base class is WC_DataStructureBase are flagged. A
                ' class two levels below it is left untouched.
                If dg.GetType.BaseType Is GetType(WC_DataStructureBase) Then
                    CType(dg, WC_DataStructureBase).ObjectIsSelected = True
                End If
            Next

            For Each dg As Object In e.RemovedItems
                If dg.GetType.BaseType Is GetType(WC_DataStructureBase) Then
                    CType(dg, WC_DataStructureBase).ObjectIsSelected = False
                End If
            Next
        End If
    End Sub

#End Region

End Class

Public Class WC_GridViewCheckBoxColumn
    Inherits GridViewCheckBoxColumn

    Public Sub New()
        MyBase.New()
    End Sub

#Region "Property Declarations"

    Private mstr_DataField As String = ""

    Private mbol_IsSelectColumn As Boolean = False
    Public Property DataField() As String
        Get
            Return mstr_DataField
        End Get
        Set(ByVal value As String)
            mstr_DataField = value
        End Set
    End Property

    ''' <summary>
    ''' This property indicates that the column in question is the column that can be checked to select the row in ther Grid
    '''  It is used as a condition in the WC_BusinessMessageBase.GetSelectedBOjectsRows Me is done to filter the data structure
    '''  that is passed in the busines processing. Only those rows which have the select check box set and the ObjectIsSelected
    '''  property set are passed to the BL. In other words, if the user selects the check box and then uses a keyboard to jump
    '''  the grid highlight to another row, the data structure from the original row is preserved, as long as the select check
    '''  stays communicated. In the same way, if we shitf down or shift up multiple rows in the grid while the selected checkbox 
    '''  is set, that is matched by querying grid.currentitem.ObjectIsSelected. This provides both highlighting the row and the
    '''  select check box on the same row (line) when the grid is populated, so that user styling is preserved even though some
    '''  rows are not selected.
    '''  
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IsSelectColumn() As Boolean
        Get
            Return Me.mbol_IsSelectColumn
        End Get
        Set(ByVal value As Boolean)
            Me.mbol_IsSelectColumn = value
        End Set
    End Property

#End Region

#Region "API Overrides"
    Protected Overrides Sub OnInitialized(ByVal e As System.EventArgs)
        MyBase.OnInitialized(e)
        ' After initialization DataField takes the binding path, replacing any DataField set in
        ' markup whenever a binding with a path exists.
        If Not Me.DataMemberBinding Is Nothing AndAlso Not Me.DataMemberBinding.Path Is Nothing Then
            Me.DataField = Me.DataMemberBinding.Path.Path
        End If
    End Sub

#End Region

End Class

Public Class WC_GridViewComboBoxColumn
    Inherits Telerik.Windows.Controls.GridViewComboBoxColumn

    Public Sub New()
        MyBase.New()
    End Sub


#Region "Property Declarations"

    Private mstr_DataField As String = ""
    Private mbol_IsSelectColumn As Boolean = False

    Public Property DataField() As String
        Get
            Return mstr_DataField
        End Get
        Set(ByVal value As String)
            mstr_DataField = value
        End Set
    End Property
    Public Property IsSelectColumn() As Boolean
        Get
            Return Me.mbol_IsSelectColumn
        End Get
        Set(ByVal value As Boolean)
            Me.mbol_IsSelectColumn = value
        End Set
    End Property

#End Region

#Region "API Overrides"

    Protected Overrides Sub OnInitialized(ByVal e As System.EventArgs)
        MyBase.OnInitialized(e)

        If Not Me.DataMemberBinding Is Nothing AndAlso Not Me.DataMemberBinding.Path Is Nothing Then
            Me.DataField = Me.DataMemberBinding.Path.Path
        End If
    End Sub

#End Region

End Class

Public Class WC_GridViewColumnHeader
    Inherits System.Windows.Controls.GridViewColumnHeader

    Public Sub New()
        MyBase.New()
    End Sub


#Region "Property Declarations"

    Private mbol_IsSortable As Boolean = True
    Private mstr_SortProperty As String = ""
    Private mobj_CurrentSortDirection As System.ComponentModel.ListSortDirection = ComponentModel.ListSortDirection.Ascending

    Public Property IsSortable() As Boolean
        Get
            Return Me.mbol_IsSortable
        End Get
        Set(ByVal value As Boolean)
            Me.mbol_IsSortable = value
        End Set
    End Property

    Public Property SortProperty() As String
        Get
            Return Me.mstr_SortProperty
        End Get
        Set(ByVal value As String)
            Me.mstr_SortProperty = value
        End Set
    End Property

    Public Property CurrentSortDirection() As System.ComponentModel.ListSortDirection
        Get
            Return mobj_CurrentSortDirection
        End Get
        Set(ByVal value As System.ComponentModel.ListSortDirection)
            mobj_CurrentSortDirection = value
        End Set
    End Property

#End Region

#Region "Event Handlers"

    Private Sub Me_Click(ByVal Sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Click
        ' Clicks do nothing unless the header is sortable, has a SortProperty and sits inside a
        ' ListView.
        If Me.IsSortable AndAlso Me.SortProperty.Trim <> "" Then
            Dim gridcolumn As Windows.Controls.GridViewColumn = WC_WPFVisualTreeHelper.TryFindParent(Of Windows.Controls.GridViewColumn)(Me)
            Dim listviewitem As Windows.Controls.ListViewItem = WC_WPFVisualTreeHelper.TryFindParent(Of Windows.Controls.ListViewItem)(Me)
            Dim listview As Windows.Controls.ListView = WC_WPFVisualTreeHelper.TryFindParent(Of Windows.Controls.ListView)(Me)
            If Not listview Is Nothing Then
                Dim sortdescription As New System.ComponentModel.SortDescription
                Dim sortdirection As System.ComponentModel.ListSortDirection

                'Set the sort direction correctly.
                If listview.Items.SortDescriptions.Count > 0 Then
                    If listview.Items.SortDescriptions(0).Direction = ComponentModel.ListSortDirection.Ascending Then
                        sortdirection = ComponentModel.ListSortDirection.Descending
                    Else
                        sortdirection = ComponentModel.ListSortDirection.Ascending
                    End If
                Else
                    sortdirection = ComponentModel.ListSortDirection.Ascending
                End If

                'Sort
                sortdescription.Direction = sortdirection
                sortdescription.PropertyName = Me.SortProperty
                'Clear sort descriptions
                listview.Items.SortDescriptions.Clear() 'Only allow sorting on one column, so clear sort descriptions and add a single sort.

                'After a descending sort, leave the list unsorted.
                If Me.CurrentSortDirection = ComponentModel.ListSortDirection.Descending Then
                    Me.CurrentSortDirection = ComponentModel.ListSortDirection.Ascending
                    Exit Sub
                End If

                listview.Items.SortDescriptions.Add(sortdescription) 'Only allow sorting on one column.

                'Save the current sort direction.
                Me.CurrentSortDirection = sortdirection

            End If
        End If

    End Sub

#End Region

End Class
