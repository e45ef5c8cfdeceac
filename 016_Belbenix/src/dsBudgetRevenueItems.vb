''' <summary>
''' Typed DataSet dsBudgetRevenueItems: RevenueItems.
''' Tables and columns are those that frmBudget select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsBudgetRevenueItems")>
Partial Public Class dsBudgetRevenueItems
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the one table in Tables; the typed property returns it, and Clone must
    ''' rebind it through InitVars so it points at the copy's own table.
    ''' </summary>
    Private tableRevenueItems As RevenueItemsDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsBudgetRevenueItems"
        Me.Namespace = "http://www.tempuri.org/dsBudgetRevenueItems.xsd"
        Me.tableRevenueItems = New RevenueItemsDataTable()
        ' Adding it to the base Tables collection is what lets DataSet features such as Clone and
        ' XML serialization see the table; the field alone would not.
        MyBase.Tables.Add(Me.tableRevenueItems)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property RevenueItems() As RevenueItemsDataTable
        Get
            Return Me.tableRevenueItems
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        ' The base Clone builds a copy of the schema with no rows; the copy's cached field must
        ' then be refreshed by InitVars, or RevenueItems on the clone would not return the table
        ' held in the clone's Tables.
        Dim cln As dsBudgetRevenueItems = CType(MyBase.Clone, dsBudgetRevenueItems)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' Looks the table up by name; if no table called RevenueItems exists, the field becomes
        ' Nothing.
        Me.tableRevenueItems = CType(MyBase.Tables("RevenueItems"), RevenueItemsDataTable)
    End Sub

    Public Delegate Sub RevenueItemsRowChangeEventHandler(ByVal sender As Object, ByVal e As RevenueItemsRowChangeEvent)

    <System.Serializable()>
    Partial Public Class RevenueItemsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Public Sub New()
            MyBase.New("RevenueItems")
            ' Column order matters: ItemArray in AddRevenueItemsRow is positional, so index 0 is
            ' ItemName and index 1 is ItemNum. Both columns accept DBNull by default.
            Me.Columns.Add("ItemName", GetType(String))
            Me.Columns.Add("ItemNum", GetType(Integer))
        End Sub

        Public ReadOnly Property ItemNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ItemName")
            End Get
        End Property

        Public ReadOnly Property ItemNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ItemNum")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                ' DataRowCollection.Count includes rows marked Deleted until AcceptChanges, so
                ' this may exceed the number of live rows.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RevenueItemsRow
            Get
                ' Zero-based; an index outside 0 to Count - 1 makes the underlying collection
                ' throw. The cast succeeds because NewRowFromBuilder creates every row as
                ' RevenueItemsRow.
                Return CType(Me.Rows(index), RevenueItemsRow)
            End Get
        End Property

        Public Event RevenueItemsRowChanging As RevenueItemsRowChangeEventHandler
        Public Event RevenueItemsRowChanged As RevenueItemsRowChangeEventHandler
        Public Event RevenueItemsRowDeleting As RevenueItemsRowChangeEventHandler
        Public Event RevenueItemsRowDeleted As RevenueItemsRowChangeEventHandler

        Public Overloads Sub AddRevenueItemsRow(ByVal row As RevenueItemsRow)
            ' The row must have been made by this table, for example through NewRevenueItemsRow; a
            ' row already in a table or belonging to another table is rejected by Rows.Add.
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddRevenueItemsRow(ByVal ItemName As String, ByVal ItemNum As Integer) As RevenueItemsRow
            Dim row As RevenueItemsRow = CType(Me.NewRow, RevenueItemsRow)
            ' Values map by column position, so AddRevenueItemsRow("Grants", 3) yields ItemName
            ' "Grants" and ItemNum 3; the row is attached to the table only by the Rows.Add that
            ' follows.
            row.ItemArray = New Object() {ItemName, ItemNum}
            Me.Rows.Add(row)
            Return row
        End Function

        Public Function NewRevenueItemsRow() As RevenueItemsRow
            Return CType(Me.NewRow, RevenueItemsRow)
        End Function

        Public Sub RemoveRevenueItemsRow(ByVal row As RevenueItemsRow)
            ' Rows.Remove takes the row out entirely instead of marking it Deleted, so no deletion
            ' is left for a later adapter update to send.
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New RevenueItemsDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New RevenueItemsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(RevenueItemsRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            ' The base call runs first, so handlers on the plain RowChanged event see the change
            ' before the typed RevenueItemsRowChanged handlers.
            MyBase.OnRowChanged(e)
            RaiseEvent RevenueItemsRowChanged(Me, New RevenueItemsRowChangeEvent(CType(e.Row, RevenueItemsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent RevenueItemsRowChanging(Me, New RevenueItemsRowChangeEvent(CType(e.Row, RevenueItemsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent RevenueItemsRowDeleted(Me, New RevenueItemsRowChangeEvent(CType(e.Row, RevenueItemsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent RevenueItemsRowDeleting(Me, New RevenueItemsRowChangeEvent(CType(e.Row, RevenueItemsRow), e.Action))
        End Sub
    End Class

    Partial Public Class RevenueItemsRow
        Inherits System.Data.DataRow

        Private tableRevenueItems As RevenueItemsDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRevenueItems = CType(Me.Table, RevenueItemsDataTable)
        End Sub

        Public Property ItemName() As String
            Get
                ' CType on a DBNull value throws InvalidCastException, so check IsItemNameNull
                ' before reading a row whose name may be unset.
                Return CType(Me(Me.tableRevenueItems.ItemNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRevenueItems.ItemNameColumn) = value
            End Set
        End Property

        Public Function IsItemNameNull() As Boolean
            Return Me.IsNull(Me.tableRevenueItems.ItemNameColumn)
        End Function

        Public Sub SetItemNameNull()
            ' Stores DBNull, the DataRow marker for a missing value; afterwards IsItemNameNull
            ' returns True and the ItemName getter throws.
            Me(Me.tableRevenueItems.ItemNameColumn) = System.Convert.DBNull
        End Sub

        Public Property ItemNum() As Integer
            Get
                Return CType(Me(Me.tableRevenueItems.ItemNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRevenueItems.ItemNumColumn) = value
            End Set
        End Property

        Public Function IsItemNumNull() As Boolean
            Return Me.IsNull(Me.tableRevenueItems.ItemNumColumn)
        End Function

        Public Sub SetItemNumNull()
            Me(Me.tableRevenueItems.ItemNumColumn) = System.Convert.DBNull
        End Sub
    End Class

    Public Class RevenueItemsRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Both values are captured when the event is raised and cannot change afterwards, since
        ''' the class exposes only read-only properties.
        ''' </summary>
        Private eventRow As RevenueItemsRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As RevenueItemsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As RevenueItemsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
