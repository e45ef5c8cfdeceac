' Extends ListView with export of its rows to Excel or CSV, a context menu that triggers those
' exports, an ItemSource alias for ItemsSource, and Telerik columns from markup turned into a WPF
' GridView. Both exports take headings from the SortProperty of each WC_GridViewColumnHeader in
' the GridView view and, for each item, use reflection to read the public property whose name
' matches that SortProperty. The column conversion runs in OnInitialized, after markup has filled
' Columns, and only when no View was given, so the GridView it builds is the one the exports then
' walk.
Imports BelreNo
Imports System.Windows
Imports System.Windows.Controls
Public Class WC_ListView
    Inherits ListView

    ''' <summary>
    ''' Runs before markup attributes are applied, so ContextMenu is normally Nothing here and a new
    ''' menu is made; a ContextMenu set later in markup replaces this one along with its two export
    ''' items.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Dim lobj_MenuItem As MenuItem
        If ContextMenu Is Nothing Then
            Dim lobj_ContextMenu As New ContextMenu
            ContextMenu = lobj_ContextMenu
        End If
        'Excel menu
        lobj_MenuItem = New MenuItem()
        lobj_MenuItem.Header = "Export to Excel"
        AddHandler lobj_MenuItem.Click, AddressOf mnuExcel_Click
        ContextMenu.Items.Add(lobj_MenuItem)

        'CSV menu
        lobj_MenuItem = New MenuItem()
        lobj_MenuItem.Header = "Export to CSV"
        AddHandler lobj_MenuItem.Click, AddressOf mnuCSV_Click
        ContextMenu.Items.Add(lobj_MenuItem)

        ' Stretching each ListViewItem lets cell content fill the column width; an
        ' ItemContainerStyle set in markup replaces this style.
        Dim lobj_Style As New Style(GetType(ListViewItem))
        lobj_Style.Setters.Add(New Setter(ListViewItem.HorizontalAlignmentProperty, HorizontalAlignment.Stretch))
        ItemContainerStyle = lobj_Style

    End Sub

    Private Sub mnuExcel_Click(ByVal sender As Object, ByVal e As RoutedEventArgs)
        ExportToExcel()
    End Sub
    Private Sub mnuCSV_Click(ByVal sender As Object, ByVal e As RoutedEventArgs)
        ExportToCSV()
    End Sub

    ''' <summary>
    ''' Does nothing when View is not a GridView. Items gives the rows in the order and filtering
    ''' the list currently shows, and each row becomes one list of strings that is passed, with the
    ''' headings, to WC_Excel.CreateExcelFile.
    ''' </summary>
    Public Sub ExportToExcel()
        Dim lobj_Excel As New WC_Excel
        'Create the columns by getting data from the GridView
        If View IsNot Nothing AndAlso TypeOf (View) Is GridView Then
            Dim lobj_GridView As GridView = CType(View, GridView)

            'build the list of headings
            Dim lstr_Headings As New List(Of String)
            For Each lobj_Column As GridViewColumn In lobj_GridView.Columns
                ' Columns whose header is not a WC_GridViewColumnHeader are left out of both the
                ' headings and the rows.
                If TypeOf (lobj_Column.Header) Is WC_GridViewColumnHeader Then
                    Dim lobj_Header As WC_GridViewColumnHeader = CType(lobj_Column.Header, WC_GridViewColumnHeader)
                    lstr_Headings.Add(lobj_Header.SortProperty)
                End If
            Next

            'build the data
            Dim lobj_Data As New List(Of List(Of String))
            'for each item in the itemssource
            For Each lobj_Item As Object In Items
                Dim lobj_DataRecord As New List(Of String)
                For Each lobj_Column As GridViewColumn In lobj_GridView.Columns
                    If TypeOf (lobj_Column.Header) Is WC_GridViewColumnHeader Then
                        Dim lobj_Header As WC_GridViewColumnHeader = CType(lobj_Column.Header, WC_GridViewColumnHeader)

                        'for each property in lobj_Item, if the Prop name matches the SortProperty of the column header add to record
                        For Each lobj_Prop As Reflection.PropertyInfo In lobj_Item.GetType.GetProperties(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                            ' Names are compared lower-cased and trimmed, so a SortProperty of '
                            ' CustomerName' matches a property named customerName.
                            If lobj_Prop.Name.ToLower.Trim = lobj_Header.SortProperty.ToLower.Trim Then
                                'Add property value
                                Dim lobj_Value As Object = lobj_Prop.GetValue(lobj_Item, Nothing)
                                ' A null value is swapped for what
                                ' WC_DataStructureBase.GetObjectDefaultValue gives for the
                                ' property's declared type before ToString is called.
                                If lobj_Value Is Nothing Then
                                    lobj_Value = WelviNo.WC_DataStructureBase.GetObjectDefaultValue(lobj_Prop.PropertyType)
                                End If
                                Dim lstr_Value As String = lobj_Value.ToString
                                lobj_DataRecord.Add(lstr_Value)
                                ' Ends the scan of the item's properties once this column has its
                                ' value.
                                Exit For
                            Else
                                'Check for nested property
                                'Property name must be defined as <Property>.<NestedProperty>
                                Dim lobj_ParentProperty As Object = lobj_Item.GetType.GetProperty(lobj_Prop.Name).GetValue(lobj_Item, Nothing)
                                If lobj_ParentProperty IsNot Nothing Then
                                    For Each lobj_Nested As Reflection.PropertyInfo In lobj_ParentProperty.GetType.GetProperties(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                        'Does the parent property and nested property names match the SortProperty on lobj_Header
                                        If lobj_Prop.Name.ToLower.Trim + "." + lobj_Nested.Name.ToLower.Trim = lobj_Header.SortProperty.ToLower.Trim Then
                                            'Add nested property value
                                            Dim lobj_Value As Object = lobj_Prop.PropertyType.GetProperty(lobj_Nested.Name).GetValue(lobj_ParentProperty, Nothing)
                                            If lobj_Value Is Nothing Then
                                                lobj_Value = WelviNo.WC_DataStructureBase.GetObjectDefaultValue(lobj_Nested.PropertyType)
                                            End If
                                            Dim lstr_Value As String = lobj_Value.ToString
                                            lobj_DataRecord.Add(lstr_Value)
                                            ' Leaves only the nested loop; the scan over the
                                            ' item's remaining properties goes on.
                                            Exit For
                                        End If
                                    Next
                                End If
                            End If
                        Next
                    End If
                Next
                lobj_Data.Add(lobj_DataRecord)
            Next
            lobj_Excel.CreateExcelFile(lstr_Headings, lobj_Data)
        End If
    End Sub

    ''' <summary>
    ''' Builds headings and rows the same way as ExportToExcel, but matches only direct property
    ''' names, with no 'Parent.Child' lookup.
    ''' </summary>
    Public Sub ExportToCSV()
        Dim lobj_CSV As New WC_CSV
        'Create the columns by getting data from the GridView
        If View IsNot Nothing AndAlso TypeOf (View) Is GridView Then
            Dim lobj_GridView As GridView = CType(View, GridView)

            'build the list of headings
            Dim lstr_Headings As New List(Of String)
            For Each lobj_Column As GridViewColumn In lobj_GridView.Columns
                If TypeOf (lobj_Column.Header) Is WC_GridViewColumnHeader Then
                    Dim lobj_Header As WC_GridViewColumnHeader = CType(lobj_Column.Header, WC_GridViewColumnHeader)
                    lstr_Headings.Add(lobj_Header.SortProperty)
                End If
            Next

            'build the data
            Dim lobj_Data As New List(Of List(Of String))
            'for each item in the itemssource
            For Each lobj_Item As Object In Items
                Dim lobj_DataRecord As New List(Of String)
                For Each lobj_Column As GridViewColumn In lobj_GridView.Columns
                    If TypeOf (lobj_Column.Header) Is WC_GridViewColumnHeader Then
                        Dim lobj_Header As WC_GridViewColumnHeader = CType(lobj_Column.Header, WC_GridViewColumnHeader)

                        'for each property in lobj_Item, if the Prop name matches the SortProperty of the column header add to record
                        For Each lobj_Prop As Reflection.PropertyInfo In lobj_Item.GetType.GetProperties(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                            If lobj_Prop.Name.ToLower.Trim = lobj_Header.SortProperty.ToLower.Trim Then
                                'Add property value
                                Dim lobj_Value As Object = lobj_Prop.GetValue(lobj_Item, Nothing)
                                If lobj_Value Is Nothing Then
                                    lobj_Value = WelviNo.WC_DataStructureBase.GetObjectDefaultValue(lobj_Prop.PropertyType)
                                End If
                                Dim lstr_Value As String = lobj_Value.ToString
                                lobj_DataRecord.Add(lstr_Value)
                            End If
                        Next
                    End If
                Next
                lobj_Data.Add(lobj_DataRecord)
            Next
            ' The file goes to the temp folder and is named from the millisecond part of the
            ' current time, 0 to 999; for example, 417 ms gives export417.csv.
            Dim lstr_FileName As String = System.IO.Path.GetTempPath() + "\export" + Date.Now.Millisecond.ToString + ".csv"
            lobj_CSV.CreateCSVFile(lstr_Headings, lobj_Data, lstr_FileName)
            Process.Start(lstr_FileName)

        End If
    End Sub

    ''' <summary>
    ''' Registered as ItemSource, without the s, so markup can bind this name; its change callback
    ''' forwards each new value to the inherited ItemsSource.
    ''' </summary>
    Public Shared ReadOnly ItemSourceProperty As DependencyProperty = DependencyProperty.Register("ItemSource", GetType(IEnumerable), GetType(WC_ListView), New PropertyMetadata(Nothing, AddressOf ItemSourceChanged))

    ''' <summary>
    ''' The same as ItemsSource, under the name some screens bind.
    ''' </summary>
    Public Property ItemSource As IEnumerable
        Get
            Return CType(GetValue(ItemSourceProperty), IEnumerable)
        End Get
        Set(value As IEnumerable)
            SetValue(ItemSourceProperty, value)
        End Set
    End Property

    Private Shared Sub ItemSourceChanged(ByVal Sender As DependencyObject, ByVal args As DependencyPropertyChangedEventArgs)
        ' A Nothing value clears ItemsSource; setting ItemsSource directly does not update
        ' ItemSource.
        CType(Sender, WC_ListView).ItemsSource = CType(args.NewValue, IEnumerable)
    End Sub

    Public Property AllowEditing As Boolean = False
    Public Property ShowSelectionCheckBoxes As Boolean = False
    Public Property AutoGenerateColumns As Boolean = True
    Public Property IsReadOnly As Boolean = False

    ''' <summary>
    ''' One collection per list, filled by markup before OnInitialized reads it; the property has no
    ''' setter, so the collection is never replaced.
    ''' </summary>
    Private ReadOnly mobj_Columns As New Telerik.Windows.Controls.GridViewColumnCollection

    ''' <summary>
    ''' Grid columns given in markup. When the list has no View of its own, they become the columns
    ''' of a GridView: a bound column shows its DataMemberBinding, any other its cell template.
    ''' </summary>
    Public ReadOnly Property Columns As Telerik.Windows.Controls.GridViewColumnCollection
        Get
            Return mobj_Columns
        End Get
    End Property

    Protected Overrides Sub OnInitialized(e As EventArgs)
        MyBase.OnInitialized(e)

        ' A View set in markup takes precedence and the Columns are then ignored; an empty
        ' collection also leaves View as it is.
        If View Is Nothing AndAlso mobj_Columns.Count > 0 Then
            Dim lobj_GridView As New GridView
            For Each lobj_Column As Telerik.Windows.Controls.GridViewColumn In mobj_Columns
                Dim lobj_ViewColumn As New GridViewColumn
                lobj_ViewColumn.Header = lobj_Column.Header
                ' Only pixel widths carry over: a Telerik width of 120 pixels becomes 120, while
                ' any other unit type leaves the WPF column at its default width.
                If lobj_Column.Width.UnitType = Telerik.Windows.Controls.GridViewLengthUnitType.Pixel Then lobj_ViewColumn.Width = lobj_Column.Width.Value
                Dim lobj_Bound As Telerik.Windows.Controls.GridViewBoundColumnBase = TryCast(lobj_Column, Telerik.Windows.Controls.GridViewBoundColumnBase)
                ' A column with a DataMemberBinding shows that binding as text; every other column
                ' keeps its cell template and template selector.
                If lobj_Bound IsNot Nothing AndAlso lobj_Bound.DataMemberBinding IsNot Nothing Then
                    lobj_ViewColumn.DisplayMemberBinding = lobj_Bound.DataMemberBinding
                Else
                    lobj_ViewColumn.CellTemplate = lobj_Column.CellTemplate
                    lobj_ViewColumn.CellTemplateSelector = lobj_Column.CellTemplateSelector
                End If
                lobj_GridView.Columns.Add(lobj_ViewColumn)
            Next
            View = lobj_GridView
        End If
    End Sub

End Class
