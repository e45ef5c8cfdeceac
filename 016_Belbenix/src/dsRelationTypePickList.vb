''' <summary>
''' Typed DataSet dsRelationTypePickList: RelationType.
''' Tables and columns are those that frmProfilesMain, frmProfilesMainRelatedProfiles select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsRelationTypePickList")>
Partial Public Class dsRelationTypePickList
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Holds the one table of this DataSet. Only the constructor and InitVars assign it, and the
    ''' RelationType property returns it.
    ''' </summary>
    Private tableRelationType As RelationTypeDataTable

    ''' <summary>
    ''' Builds the whole schema eagerly, so a new instance already holds an empty RelationType table
    ''' with its three columns before any adapter fills it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName becomes the root element name when the set is written to or read from XML,
        ' in step with the XmlRoot attribute on the class.
        Me.DataSetName = "dsRelationTypePickList"
        Me.Namespace = "http://www.tempuri.org/dsRelationTypePickList.xsd"
        Me.tableRelationType = New RelationTypeDataTable()
        MyBase.Tables.Add(Me.tableRelationType)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property RelationType() As RelationTypeDataTable
        Get
            Return Me.tableRelationType
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies the structure without any rows. InitVars then points the copy's
    ''' private field at the table the copy actually holds, so RelationType on the clone returns
    ''' that table.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsRelationTypePickList = CType(MyBase.Clone, dsRelationTypePickList)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by the name "RelationType". If no table has that name the field becomes
    ''' Nothing, so this string must match the name passed to MyBase.New in RelationTypeDataTable.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableRelationType = CType(MyBase.Tables("RelationType"), RelationTypeDataTable)
    End Sub

    ''' <summary>
    ''' Handler shape shared by the four typed row events. The argument carries the row already cast
    ''' to RelationTypeRow.
    ''' </summary>
    Public Delegate Sub RelationTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As RelationTypeRowChangeEvent)

    <System.Serializable()>
    Partial Public Class RelationTypeDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The order of these Add calls fixes the ItemArray positions: 0 is RelationType, 1 is
        ''' RelationTypeId and 2 is InvRelationType. No column sets AllowDBNull False or a
        ''' DefaultValue, so a row from NewRow starts with DBNull in every column.
        ''' </summary>
        Public Sub New()
            MyBase.New("RelationType")
            Me.Columns.Add("RelationType", GetType(String))
            Me.Columns.Add("RelationTypeId", GetType(Integer))
            Me.Columns.Add("InvRelationType", GetType(String))
        End Sub

        ''' <summary>
        ''' Each column accessor looks its column up by name on every call. It returns Nothing if
        ''' that column has been removed or renamed.
        ''' </summary>
        Public ReadOnly Property RelationTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RelationType")
            End Get
        End Property

        Public ReadOnly Property RelationTypeIdColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RelationTypeId")
            End Get
        End Property

        Public ReadOnly Property InvRelationTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvRelationType")
            End Get
        End Property

        ''' <summary>
        ''' Rows.Count also counts rows marked Deleted that have not yet been accepted. It can
        ''' therefore exceed the number of live rows.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based. An index outside 0 to Count-1 throws IndexOutOfRangeException. The cast
        ''' holds because NewRowFromBuilder creates every row as a RelationTypeRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As RelationTypeRow
            Get
                Return CType(Me.Rows(index), RelationTypeRow)
            End Get
        End Property

        ''' <summary>
        ''' These are raised by the On... overrides below, after the base DataTable events, so
        ''' handlers on RowChanged run before handlers on RelationTypeRowChanged.
        ''' </summary>
        Public Event RelationTypeRowChanging As RelationTypeRowChangeEventHandler
        Public Event RelationTypeRowChanged As RelationTypeRowChangeEventHandler
        Public Event RelationTypeRowDeleting As RelationTypeRowChangeEventHandler
        Public Event RelationTypeRowDeleted As RelationTypeRowChangeEventHandler

        ''' <summary>
        ''' The row must come from this table's NewRelationTypeRow and must not already be in a
        ''' table, otherwise Rows.Add throws an ArgumentException.
        ''' </summary>
        Public Overloads Sub AddRelationTypeRow(ByVal row As RelationTypeRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Values are stored by position, in column order. For example, AddRelationTypeRow("A", 7,
        ''' "B") gives RelationType "A", RelationTypeId 7 and InvRelationType "B". Adding the row
        ''' raises RelationTypeRowChanging and then RelationTypeRowChanged with action Add.
        ''' </summary>
        Public Overloads Function AddRelationTypeRow(ByVal RelationType As String, ByVal RelationTypeId As Integer, ByVal InvRelationType As String) As RelationTypeRow
            Dim row As RelationTypeRow = CType(Me.NewRow, RelationTypeRow)
            row.ItemArray = New Object() {RelationType, RelationTypeId, InvRelationType}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The returned row is detached: it belongs to this table's schema but stays out of Rows
        ''' until it is passed to AddRelationTypeRow.
        ''' </summary>
        Public Function NewRelationTypeRow() As RelationTypeRow
            Return CType(Me.NewRow, RelationTypeRow)
        End Function

        ''' <summary>
        ''' Rows.Remove drops the row at once instead of marking it Deleted. An adapter update
        ''' therefore sends no DELETE for it.
        ''' </summary>
        Public Sub RemoveRelationTypeRow(ByVal row As RelationTypeRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Yields the rows as plain DataRow objects, so a For Each over the table needs a cast to
        ''' RelationTypeRow to reach the typed properties.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Clone and Copy call this to make the new table, so their copies stay
        ''' RelationTypeDataTable rather than a plain DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New RelationTypeDataTable()
        End Function

        ''' <summary>
        ''' Every row this table creates, whether through NewRow or a fill, comes from here. That is
        ''' what makes the CType to RelationTypeRow elsewhere in the class succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New RelationTypeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(RelationTypeRow)
        End Function

        ''' <summary>
        ''' The base handler runs first, then the typed event re-raises the same change with the row
        ''' already cast.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent RelationTypeRowChanged(Me, New RelationTypeRowChangeEvent(CType(e.Row, RelationTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent RelationTypeRowChanging(Me, New RelationTypeRowChangeEvent(CType(e.Row, RelationTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent RelationTypeRowDeleted(Me, New RelationTypeRowChangeEvent(CType(e.Row, RelationTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent RelationTypeRowDeleting(Me, New RelationTypeRowChangeEvent(CType(e.Row, RelationTypeRow), e.Action))
        End Sub
    End Class

    Partial Public Class RelationTypeRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The owning table, cached at construction so each property can reach its DataColumn
        ''' without casting Me.Table again.
        ''' </summary>
        Private tableRelationType As RelationTypeDataTable

        ''' <summary>
        ''' Friend, so rows are made only through the table's NewRowFromBuilder and always belong to
        ''' a RelationTypeDataTable.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRelationType = CType(Me.Table, RelationTypeDataTable)
        End Sub

        Public Property RelationType() As String
            Get
                ' Throws InvalidCastException when the field holds DBNull, which is the case for a
                ' new row that has not been set. Call IsRelationTypeNull first.
                Return CType(Me(Me.tableRelationType.RelationTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRelationType.RelationTypeColumn) = value
            End Set
        End Property

        Public Function IsRelationTypeNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.RelationTypeColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull, which the column accepts because AllowDBNull was left at its default.
        ''' </summary>
        Public Sub SetRelationTypeNull()
            Me(Me.tableRelationType.RelationTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property RelationTypeId() As Integer
            Get
                ' For example, reading RelationTypeId on a fresh NewRelationTypeRow throws,
                ' because CType cannot turn DBNull into an Integer. Check IsRelationTypeIdNull
                ' first.
                Return CType(Me(Me.tableRelationType.RelationTypeIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRelationType.RelationTypeIdColumn) = value
            End Set
        End Property

        Public Function IsRelationTypeIdNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.RelationTypeIdColumn)
        End Function

        Public Sub SetRelationTypeIdNull()
            Me(Me.tableRelationType.RelationTypeIdColumn) = System.Convert.DBNull
        End Sub

        Public Property InvRelationType() As String
            Get
                ' Like the other getters, this throws on DBNull, so guard it with
                ' IsInvRelationTypeNull.
                Return CType(Me(Me.tableRelationType.InvRelationTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRelationType.InvRelationTypeColumn) = value
            End Set
        End Property

        Public Function IsInvRelationTypeNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.InvRelationTypeColumn)
        End Function

        Public Sub SetInvRelationTypeNull()
            Me(Me.tableRelationType.InvRelationTypeColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event arguments that only carry the changed row and the DataRowAction reported by the base
    ''' table, for example Add, Change or Delete.
    ''' </summary>
    Public Class RelationTypeRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As RelationTypeRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As RelationTypeRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As RelationTypeRow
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
