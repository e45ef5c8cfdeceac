''' <summary>
''' Typed DataSet dsProjectTypes: ProjectType.
''' Tables and columns are those that frmProjectTemplate select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsProjectTypes")>
Partial Public Class dsProjectTypes
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the table so the ProjectType property need not look it up by name; Clone
    ''' refreshes it through InitVars.
    ''' </summary>
    Private tableProjectType As ProjectTypeDataTable

    ''' <summary>
    ''' Builds the single ProjectType table and registers it in Tables, so the typed property and
    ''' the base Tables("ProjectType") lookup reach the same object.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsProjectTypes"
        Me.Namespace = "http://www.tempuri.org/dsProjectTypes.xsd"
        Me.tableProjectType = New ProjectTypeDataTable()
        MyBase.Tables.Add(Me.tableProjectType)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property ProjectType() As ProjectTypeDataTable
        Get
            Return Me.tableProjectType
        End Get
    End Property

    ''' <summary>
    ''' Clone copies the schema through the base DataSet, then calls InitVars so that the clone's
    ''' ProjectType property returns the table held in the clone's own Tables collection.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsProjectTypes = CType(MyBase.Clone, dsProjectTypes)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Re-points the cached field by table name; if Tables holds no "ProjectType" entry the field
    ''' becomes Nothing, and the cast fails if that entry is not a ProjectTypeDataTable.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableProjectType = CType(MyBase.Tables("ProjectType"), ProjectTypeDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events the table raises.
    ''' </summary>
    Public Delegate Sub ProjectTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As ProjectTypeRowChangeEvent)

    <System.Serializable()>
    Partial Public Class ProjectTypeDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Column order matters: AddProjectTypeRow fills ItemArray by position in exactly this
        ''' order, and no column is marked non-nullable, so each one accepts DBNull.
        ''' </summary>
        Public Sub New()
            MyBase.New("ProjectType")
            Me.Columns.Add("ProjectTypeID", GetType(Integer))
            Me.Columns.Add("ProjectType", GetType(String))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
        End Sub

        ''' <summary>
        ''' Each column accessor looks its column up by name on every call, so renaming a column in
        ''' the constructor means changing the matching accessor too.
        ''' </summary>
        Public ReadOnly Property ProjectTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProjectTypeID")
            End Get
        End Property

        Public ReadOnly Property ProjectTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProjectType")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property DateCreatedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateCreated")
            End Get
        End Property

        Public ReadOnly Property DateChangedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateChanged")
            End Get
        End Property

        ''' <summary>
        ''' Row count of the table, hidden from the designer's property grid.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Default indexer, so table(i) returns a typed row; an index outside 0 to Count-1 throws
        ''' from the Rows collection, and the cast succeeds because NewRowFromBuilder makes every
        ''' row a ProjectTypeRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ProjectTypeRow
            Get
                Return CType(Me.Rows(index), ProjectTypeRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed counterparts of DataTable's row events, raised by the On... overrides below after
        ''' the base class has raised its own events.
        ''' </summary>
        Public Event ProjectTypeRowChanging As ProjectTypeRowChangeEventHandler
        Public Event ProjectTypeRowChanged As ProjectTypeRowChangeEventHandler
        Public Event ProjectTypeRowDeleting As ProjectTypeRowChangeEventHandler
        Public Event ProjectTypeRowDeleted As ProjectTypeRowChangeEventHandler

        ''' <summary>
        ''' Adds a row already built, for example by NewProjectTypeRow; adding a row that belongs to
        ''' another table or is already added throws from Rows.Add.
        ''' </summary>
        Public Overloads Sub AddProjectTypeRow(ByVal row As ProjectTypeRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds and adds a row in one step; for example (3, "Web", "Site", d1, d2) stores 3 in
        ''' ProjectTypeID and d2 in DateChanged because the array follows the constructor's column
        ''' order.
        ''' </summary>
        Public Overloads Function AddProjectTypeRow(ByVal ProjectTypeID As Integer, ByVal ProjectType As String, ByVal Descr As String, ByVal DateCreated As Date, ByVal DateChanged As Date) As ProjectTypeRow
            Dim row As ProjectTypeRow = CType(Me.NewRow, ProjectTypeRow)
            row.ItemArray = New Object() {ProjectTypeID, ProjectType, Descr, DateCreated, DateChanged}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row with this table's schema; it is not in Rows until passed to
        ''' AddProjectTypeRow.
        ''' </summary>
        Public Function NewProjectTypeRow() As ProjectTypeRow
            Return CType(Me.NewRow, ProjectTypeRow)
        End Function

        Public Sub RemoveProjectTypeRow(ByVal row As ProjectTypeRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows, so For Each yields ProjectTypeRow objects typed as Object, and callers
        ''' cast them.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable uses this when cloning or copying, so copies stay ProjectTypeDataTable instead
        ''' of a plain DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ProjectTypeDataTable()
        End Function

        ''' <summary>
        ''' Every NewRow call passes through here, which is why the casts in Item, AddProjectTypeRow
        ''' and the event overrides hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ProjectTypeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ProjectTypeRow)
        End Function

        ''' <summary>
        ''' The base call runs first so that handlers on the plain RowChanged event fire before the
        ''' typed ProjectTypeRowChanged; the other three overrides keep the same order.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ProjectTypeRowChanged(Me, New ProjectTypeRowChangeEvent(CType(e.Row, ProjectTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ProjectTypeRowChanging(Me, New ProjectTypeRowChangeEvent(CType(e.Row, ProjectTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ProjectTypeRowDeleted(Me, New ProjectTypeRowChangeEvent(CType(e.Row, ProjectTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ProjectTypeRowDeleting(Me, New ProjectTypeRowChangeEvent(CType(e.Row, ProjectTypeRow), e.Action))
        End Sub
    End Class

    Partial Public Class ProjectTypeRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Owning table cached at construction, so the typed accessors reach columns without
        ''' casting Me.Table each time.
        ''' </summary>
        Private tableProjectType As ProjectTypeDataTable

        ''' <summary>
        ''' Only the table builds rows, through NewRowFromBuilder; Me.Table is already set by the
        ''' base constructor when the cast runs.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProjectType = CType(Me.Table, ProjectTypeDataTable)
        End Sub

        ''' <summary>
        ''' Reading this property when the cell holds DBNull throws InvalidCastException from the
        ''' Integer conversion, so check IsProjectTypeIDNull first.
        ''' </summary>
        Public Property ProjectTypeID() As Integer
            Get
                Return CType(Me(Me.tableProjectType.ProjectTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProjectType.ProjectTypeIDColumn) = value
            End Set
        End Property

        Public Function IsProjectTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableProjectType.ProjectTypeIDColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull, the value the matching Is...Null test looks for; the other Set...Null
        ''' methods work the same way for their columns.
        ''' </summary>
        Public Sub SetProjectTypeIDNull()
            Me(Me.tableProjectType.ProjectTypeIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Setting Nothing here stores DBNull in the cell, as a DataRow does for a null value.
        ''' </summary>
        Public Property ProjectType() As String
            Get
                Return CType(Me(Me.tableProjectType.ProjectTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProjectType.ProjectTypeColumn) = value
            End Set
        End Property

        Public Function IsProjectTypeNull() As Boolean
            Return Me.IsNull(Me.tableProjectType.ProjectTypeColumn)
        End Function

        Public Sub SetProjectTypeNull()
            Me(Me.tableProjectType.ProjectTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableProjectType.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProjectType.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableProjectType.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableProjectType.DescrColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Like ProjectTypeID, this getter throws on DBNull; call IsDateCreatedNull before reading
        ''' a row whose creation date may be missing.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableProjectType.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProjectType.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableProjectType.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableProjectType.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same DBNull rule as DateCreated; IsDateChangedNull tells whether the change date was
        ''' ever set.
        ''' </summary>
        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableProjectType.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProjectType.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableProjectType.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableProjectType.DateChangedColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event data carried by the four typed row events: the affected row and what happened to it.
    ''' </summary>
    Public Class ProjectTypeRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As ProjectTypeRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Both values are fixed at construction and exposed only through read-only properties.
        ''' </summary>
        Public Sub New(ByVal row As ProjectTypeRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ProjectTypeRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Passes on the DataRowAction from the base event, for example Add, Change or Delete.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
