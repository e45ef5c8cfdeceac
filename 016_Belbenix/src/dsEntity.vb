''' <summary>
''' Typed DataSet dsEntity: Entity.
''' Tables and columns are those that frmProfilesMainEntity select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsEntity")>
Partial Public Class dsEntity
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the set's only table. The constructor sets it, InitVars resets it after
    ''' cloning, and the Entity property returns it without any lookup.
    ''' </summary>
    Private tableEntity As EntityDataTable

    ''' <summary>
    ''' Builds the set with its single table already created and registered, so callers can fill or
    ''' bind Entity without adding tables themselves.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsEntity"
        Me.Namespace = "http://www.tempuri.org/dsEntity.xsd"
        Me.tableEntity = New EntityDataTable()
        ' The field and the Tables collection share this one instance. Adding a second table with
        ' the same name would make Tables.Add throw DuplicateNameException.
        MyBase.Tables.Add(Me.tableEntity)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Entity() As EntityDataTable
        Get
            Return Me.tableEntity
        End Get
    End Property

    ''' <summary>
    ''' The base clone copies the schema but not the rows, and builds the copy's table through
    ''' CreateInstance. InitVars then re-reads the field from the copy's own Tables, so Entity on
    ''' the copy returns the table the copy actually holds.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsEntity = CType(MyBase.Clone, dsEntity)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by the name "Entity" given in EntityDataTable's constructor. If the two
    ''' names ever differ, the lookup yields Nothing and Entity returns Nothing.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableEntity = CType(MyBase.Tables("Entity"), EntityDataTable)
    End Sub

    ''' <summary>
    ''' Signature for the four typed row events, so handlers receive an EntityRow directly instead
    ''' of casting DataRowChangeEventArgs.Row.
    ''' </summary>
    Public Delegate Sub EntityRowChangeEventHandler(ByVal sender As Object, ByVal e As EntityRowChangeEvent)

    <System.Serializable()>
    Partial Public Class EntityDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The schema is defined in code with no primary key, unique constraint or AllowDBNull
        ''' change. Duplicate EntityID values are therefore accepted, every column may hold DBNull,
        ''' and Rows.Find throws MissingPrimaryKeyException. The order of these Add calls is the
        ''' positional order that AddEntityRow's ItemArray relies on.
        ''' </summary>
        Public Sub New()
            MyBase.New("Entity")
            Me.Columns.Add("EntityID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("EntityTypeID", GetType(Integer))
            Me.Columns.Add("AffCode", GetType(String))
            Me.Columns.Add("NationalID", GetType(String))
            Me.Columns.Add("LogoURL", GetType(String))
            Me.Columns.Add("Descr", GetType(String))
        End Sub

        ''' <summary>
        ''' Each column property looks its column up by name on every call. Renaming a column in the
        ''' constructor means changing the string here as well, or the lookup returns Nothing.
        ''' </summary>
        Public ReadOnly Property EntityIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EntityID")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property EntityTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EntityTypeID")
            End Get
        End Property

        Public ReadOnly Property AffCodeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AffCode")
            End Get
        End Property

        Public ReadOnly Property NationalIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("NationalID")
            End Get
        End Property

        Public ReadOnly Property LogoURLColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("LogoURL")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                ' Counts every row in the collection, including rows marked Deleted that stay
                ' until AcceptChanges. Reading a typed property of such a row throws
                ' DeletedRowInaccessibleException.
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The index is zero-based over Rows. The cast cannot fail because NewRowFromBuilder makes
        ''' every row an EntityRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As EntityRow
            Get
                Return CType(Me.Rows(index), EntityRow)
            End Get
        End Property

        ''' <summary>
        ''' These four are raised from the overrides below, each after the base DataTable event of
        ''' the same kind.
        ''' </summary>
        Public Event EntityRowChanging As EntityRowChangeEventHandler
        Public Event EntityRowChanged As EntityRowChangeEventHandler
        Public Event EntityRowDeleting As EntityRowChangeEventHandler
        Public Event EntityRowDeleted As EntityRowChangeEventHandler

        ''' <summary>
        ''' Takes a row made by NewEntityRow. A row that already belongs to a table makes Rows.Add
        ''' throw ArgumentException.
        ''' </summary>
        Public Overloads Sub AddEntityRow(ByVal row As EntityRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Values are placed by position. For example, AddEntityRow(5, 2, 1, "A", "N", "L", "D")
        ''' sets EntityID 5, ProfileID 2, EntityTypeID 1 and Descr "D", because those are columns 0,
        ''' 1, 2 and 6. Integer parameters cannot carry DBNull, so a missing ID needs a SetXxxNull
        ''' call on the returned row.
        ''' </summary>
        Public Overloads Function AddEntityRow(ByVal EntityID As Integer, ByVal ProfileID As Integer, ByVal EntityTypeID As Integer, ByVal AffCode As String, ByVal NationalID As String, ByVal LogoURL As String, ByVal Descr As String) As EntityRow
            Dim row As EntityRow = CType(Me.NewRow, EntityRow)
            row.ItemArray = New Object() {EntityID, ProfileID, EntityTypeID, AffCode, NationalID, LogoURL, Descr}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row built through NewRowFromBuilder, with every column DBNull. It
        ''' belongs to no Rows collection until passed to AddEntityRow.
        ''' </summary>
        Public Function NewEntityRow() As EntityRow
            Return CType(Me.NewRow, EntityRow)
        End Function

        ''' <summary>
        ''' Rows.Remove drops the row outright instead of leaving it in the Deleted state, so a
        ''' later adapter update has no deletion to send for it. The row's own Delete method is what
        ''' records a deletion.
        ''' </summary>
        Public Sub RemoveEntityRow(ByVal row As EntityRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates the raw DataRowCollection, so For Each yields EntityRow objects typed as
        ''' Object, including rows marked Deleted.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Makes the base Clone and Copy produce this typed class rather than a plain DataTable,
        ''' which the casts in dsEntity.Clone and InitVars need.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New EntityDataTable()
        End Function

        ''' <summary>
        ''' The hook through which NewRow and the base class create rows, so every row is an
        ''' EntityRow whose constructor caches this table.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New EntityRow(builder)
        End Function

        ''' <summary>
        ''' Reports EntityRow as the row type, so row arrays the base table builds, such as Select
        ''' results, can hold EntityRow.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(EntityRow)
        End Function

        ''' <summary>
        ''' The base handler runs first, so ordinary RowChanged subscribers see the change before
        ''' EntityRowChanged handlers do. e.Action tells an Add from a Change or a Commit.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent EntityRowChanged(Me, New EntityRowChangeEvent(CType(e.Row, EntityRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before the change is applied. An exception thrown by an EntityRowChanging handler
        ''' propagates to the code making the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent EntityRowChanging(Me, New EntityRowChangeEvent(CType(e.Row, EntityRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent EntityRowDeleted(Me, New EntityRowChangeEvent(CType(e.Row, EntityRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised while the row is still readable. By the time EntityRowDeleted fires, the row is
        ''' Deleted and its current values can no longer be read through the typed properties.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent EntityRowDeleting(Me, New EntityRowChangeEvent(CType(e.Row, EntityRow), e.Action))
        End Sub
    End Class

    Partial Public Class EntityRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Owning table, cached once in the constructor so each property reaches its DataColumn
        ''' without casting Me.Table.
        ''' </summary>
        Private tableEntity As EntityDataTable

        ''' <summary>
        ''' Called from NewRowFromBuilder with the builder the base table supplies.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEntity = CType(Me.Table, EntityDataTable)
        End Sub

        ''' <summary>
        ''' If the column holds DBNull, CType throws InvalidCastException. Call IsEntityIDNull first
        ''' on rows whose value may be missing; the same holds for every property of this row.
        ''' </summary>
        Public Property EntityID() As Integer
            Get
                Return CType(Me(Me.tableEntity.EntityIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEntity.EntityIDColumn) = value
            End Set
        End Property

        Public Function IsEntityIDNull() As Boolean
            Return Me.IsNull(Me.tableEntity.EntityIDColumn)
        End Function

        ''' <summary>
        ''' Convert.DBNull is DBNull.Value, the marker that IsNull tests for.
        ''' </summary>
        Public Sub SetEntityIDNull()
            Me(Me.tableEntity.EntityIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableEntity.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEntity.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableEntity.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableEntity.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property EntityTypeID() As Integer
            Get
                Return CType(Me(Me.tableEntity.EntityTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEntity.EntityTypeIDColumn) = value
            End Set
        End Property

        Public Function IsEntityTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableEntity.EntityTypeIDColumn)
        End Function

        Public Sub SetEntityTypeIDNull()
            Me(Me.tableEntity.EntityTypeIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String properties also throw on DBNull rather than returning Nothing or an empty string.
        ''' </summary>
        Public Property AffCode() As String
            Get
                Return CType(Me(Me.tableEntity.AffCodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEntity.AffCodeColumn) = value
            End Set
        End Property

        Public Function IsAffCodeNull() As Boolean
            Return Me.IsNull(Me.tableEntity.AffCodeColumn)
        End Function

        Public Sub SetAffCodeNull()
            Me(Me.tableEntity.AffCodeColumn) = System.Convert.DBNull
        End Sub

        Public Property NationalID() As String
            Get
                Return CType(Me(Me.tableEntity.NationalIDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEntity.NationalIDColumn) = value
            End Set
        End Property

        Public Function IsNationalIDNull() As Boolean
            Return Me.IsNull(Me.tableEntity.NationalIDColumn)
        End Function

        Public Sub SetNationalIDNull()
            Me(Me.tableEntity.NationalIDColumn) = System.Convert.DBNull
        End Sub

        Public Property LogoURL() As String
            Get
                Return CType(Me(Me.tableEntity.LogoURLColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEntity.LogoURLColumn) = value
            End Set
        End Property

        Public Function IsLogoURLNull() As Boolean
            Return Me.IsNull(Me.tableEntity.LogoURLColumn)
        End Function

        Public Sub SetLogoURLNull()
            Me(Me.tableEntity.LogoURLColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableEntity.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEntity.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableEntity.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableEntity.DescrColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Pair handed to the typed events: the affected row and the DataRowAction reported by the base
    ''' event. Both are fixed at construction.
    ''' </summary>
    Public Class EntityRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As EntityRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Stores the arguments as given. The row is the live table row, so a handler that edits it
        ''' changes the table.
        ''' </summary>
        Public Sub New(ByVal row As EntityRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As EntityRow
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
