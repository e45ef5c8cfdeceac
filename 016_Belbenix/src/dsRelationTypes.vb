''' <summary>
''' Typed DataSet dsRelationTypes: RelationType.
''' Tables and columns are those that frmNewProfileWizard, frmProfileChangeRequests, frmProfileRelationsInsert, sql:daRelationTypes select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsRelationTypes")>
Partial Public Class dsRelationTypes
    Inherits System.Data.DataSet

    ''' <summary>
    ''' The only table of this DataSet. The constructor sets it, InitVars resets it after a Clone,
    ''' and the RelationType property exposes it.
    ''' </summary>
    Private tableRelationType As RelationTypeDataTable

    ''' <summary>
    ''' Creates the nine-column RelationType table up front, so the typed property is usable before
    ''' any adapter fill.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName is used as the root element name for XML reading and writing, matching the
        ' XmlRoot attribute on the class.
        Me.DataSetName = "dsRelationTypes"
        Me.Namespace = "http://www.tempuri.org/dsRelationTypes.xsd"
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
    ''' The base Clone copies the schema but no rows. InitVars then re-reads the field from the
    ''' copy's own Tables collection, so the clone's RelationType property returns the table the
    ''' clone really holds.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsRelationTypes = CType(MyBase.Clone, dsRelationTypes)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' The lookup is by name. If the table named in RelationTypeDataTable's constructor changed,
    ''' this would set the field to Nothing and every use of the RelationType property on a clone
    ''' would fail.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableRelationType = CType(MyBase.Tables("RelationType"), RelationTypeDataTable)
    End Sub

    ''' <summary>
    ''' Shared signature for the four typed row events of this DataSet. It is distinct from the
    ''' delegate of the same name in dsRelationTypePickList because each is nested in its own class.
    ''' </summary>
    Public Delegate Sub RelationTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As RelationTypeRowChangeEvent)

    <System.Serializable()>
    Partial Public Class RelationTypeDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Column order is significant: it gives the ItemArray positions 0 to 8 that
        ''' AddRelationTypeRow fills. Here RelationTypeId comes first, unlike the pick-list DataSet.
        ''' None of the columns forbids DBNull or has a default, so each field of a new row starts
        ''' as DBNull.
        ''' </summary>
        Public Sub New()
            MyBase.New("RelationType")
            Me.Columns.Add("RelationTypeId", GetType(Integer))
            Me.Columns.Add("RelationType", GetType(String))
            Me.Columns.Add("RelationDescr", GetType(String))
            Me.Columns.Add("InvRelationType", GetType(String))
            Me.Columns.Add("InvRelationDescr", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("PrimaryRelation", GetType(Boolean))
            Me.Columns.Add("InvRelationTypeId", GetType(Integer))
        End Sub

        ''' <summary>
        ''' Each column property looks its column up by name on every call and returns Nothing if
        ''' that name is no longer in Columns.
        ''' </summary>
        Public ReadOnly Property RelationTypeIdColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RelationTypeId")
            End Get
        End Property

        Public ReadOnly Property RelationTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RelationType")
            End Get
        End Property

        Public ReadOnly Property RelationDescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RelationDescr")
            End Get
        End Property

        Public ReadOnly Property InvRelationTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvRelationType")
            End Get
        End Property

        Public ReadOnly Property InvRelationDescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvRelationDescr")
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

        Public ReadOnly Property PrimaryRelationColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PrimaryRelation")
            End Get
        End Property

        Public ReadOnly Property InvRelationTypeIdColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvRelationTypeId")
            End Get
        End Property

        ''' <summary>
        ''' Rows.Count includes rows marked Deleted until AcceptChanges, so it can be larger than
        ''' the number of live rows.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based. An out-of-range index throws IndexOutOfRangeException. The cast holds
        ''' because NewRowFromBuilder builds every row as RelationTypeRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As RelationTypeRow
            Get
                Return CType(Me.Rows(index), RelationTypeRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised by the On... overrides after the matching base DataTable events, so generic
        ''' handlers see each change before typed handlers do.
        ''' </summary>
        Public Event RelationTypeRowChanging As RelationTypeRowChangeEventHandler
        Public Event RelationTypeRowChanged As RelationTypeRowChangeEventHandler
        Public Event RelationTypeRowDeleting As RelationTypeRowChangeEventHandler
        Public Event RelationTypeRowDeleted As RelationTypeRowChangeEventHandler

        ''' <summary>
        ''' The row must have been made by this table and not yet be in any table, otherwise
        ''' Rows.Add throws an ArgumentException.
        ''' </summary>
        Public Overloads Sub AddRelationTypeRow(ByVal row As RelationTypeRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Values are placed by position in column order. For example, RelationTypeId 4 goes to
        ''' position 0 and InvRelationTypeId goes to position 8. Because DateCreated, DateChanged,
        ''' PrimaryRelation and both ids are value types, this overload cannot leave them DBNull.
        ''' Use NewRelationTypeRow with the Set...Null methods for that.
        ''' </summary>
        Public Overloads Function AddRelationTypeRow(ByVal RelationTypeId As Integer, ByVal RelationType As String, ByVal RelationDescr As String, ByVal InvRelationType As String, ByVal InvRelationDescr As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal PrimaryRelation As Boolean, ByVal InvRelationTypeId As Integer) As RelationTypeRow
            Dim row As RelationTypeRow = CType(Me.NewRow, RelationTypeRow)
            row.ItemArray = New Object() {RelationTypeId, RelationType, RelationDescr, InvRelationType, InvRelationDescr, DateCreated, DateChanged, PrimaryRelation, InvRelationTypeId}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row with DBNull in all nine fields. It joins Rows only when passed to
        ''' AddRelationTypeRow.
        ''' </summary>
        Public Function NewRelationTypeRow() As RelationTypeRow
            Return CType(Me.NewRow, RelationTypeRow)
        End Function

        ''' <summary>
        ''' Rows.Remove drops the row outright instead of marking it Deleted, so no DELETE reaches
        ''' the database for it through an adapter update.
        ''' </summary>
        Public Sub RemoveRelationTypeRow(ByVal row As RelationTypeRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' The enumerator returns DataRow objects, so callers iterating the table must cast each
        ''' one to RelationTypeRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Lets Clone and Copy produce a RelationTypeDataTable, which keeps the typed columns and
        ''' rows on the copy.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New RelationTypeDataTable()
        End Function

        ''' <summary>
        ''' The single place rows are constructed, for NewRow and for adapter fills alike. Every
        ''' CType to RelationTypeRow in this class depends on it.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New RelationTypeRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base DataTable which row class to use when it builds arrays of rows.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(RelationTypeRow)
        End Function

        ''' <summary>
        ''' The base handler runs first, then the typed event repeats the change with the row
        ''' already cast. The same order holds for the other three overrides.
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
        ''' The owning table, cached once so each property reaches its column without casting
        ''' Me.Table on every access.
        ''' </summary>
        Private tableRelationType As RelationTypeDataTable

        ''' <summary>
        ''' Friend, so a row can only come from RelationTypeDataTable.NewRowFromBuilder, which makes
        ''' the cached cast always succeed.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRelationType = CType(Me.Table, RelationTypeDataTable)
        End Sub

        Public Property RelationTypeId() As Integer
            Get
                ' Throws InvalidCastException if the field is DBNull, for example on a new row
                ' that has not been filled. Guard it with IsRelationTypeIdNull.
                Return CType(Me(Me.tableRelationType.RelationTypeIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRelationType.RelationTypeIdColumn) = value
            End Set
        End Property

        Public Function IsRelationTypeIdNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.RelationTypeIdColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull, which the column allows since AllowDBNull keeps its default.
        ''' </summary>
        Public Sub SetRelationTypeIdNull()
            Me(Me.tableRelationType.RelationTypeIdColumn) = System.Convert.DBNull
        End Sub

        Public Property RelationType() As String
            Get
                ' String getters also throw on DBNull rather than returning Nothing, so
                ' IsRelationTypeNull must be checked first.
                Return CType(Me(Me.tableRelationType.RelationTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRelationType.RelationTypeColumn) = value
            End Set
        End Property

        Public Function IsRelationTypeNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.RelationTypeColumn)
        End Function

        Public Sub SetRelationTypeNull()
            Me(Me.tableRelationType.RelationTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property RelationDescr() As String
            Get
                Return CType(Me(Me.tableRelationType.RelationDescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRelationType.RelationDescrColumn) = value
            End Set
        End Property

        Public Function IsRelationDescrNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.RelationDescrColumn)
        End Function

        Public Sub SetRelationDescrNull()
            Me(Me.tableRelationType.RelationDescrColumn) = System.Convert.DBNull
        End Sub

        Public Property InvRelationType() As String
            Get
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

        Public Property InvRelationDescr() As String
            Get
                Return CType(Me(Me.tableRelationType.InvRelationDescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRelationType.InvRelationDescrColumn) = value
            End Set
        End Property

        Public Function IsInvRelationDescrNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.InvRelationDescrColumn)
        End Function

        Public Sub SetInvRelationDescrNull()
            Me(Me.tableRelationType.InvRelationDescrColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                ' Throws when the stored value is DBNull. A new row or a source row without a date
                ' reaches that state, so test IsDateCreatedNull first.
                Return CType(Me(Me.tableRelationType.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableRelationType.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableRelationType.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                ' Same rule as DateCreated: an unset or null DateChanged throws on read, so check
                ' IsDateChangedNull before using it.
                Return CType(Me(Me.tableRelationType.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableRelationType.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableRelationType.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property PrimaryRelation() As Boolean
            Get
                ' A null PrimaryRelation does not read as False. It throws InvalidCastException,
                ' so callers must call IsPrimaryRelationNull to tell "unset" from False.
                Return CType(Me(Me.tableRelationType.PrimaryRelationColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableRelationType.PrimaryRelationColumn) = value
            End Set
        End Property

        Public Function IsPrimaryRelationNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.PrimaryRelationColumn)
        End Function

        Public Sub SetPrimaryRelationNull()
            Me(Me.tableRelationType.PrimaryRelationColumn) = System.Convert.DBNull
        End Sub

        Public Property InvRelationTypeId() As Integer
            Get
                ' A DBNull InvRelationTypeId throws on read instead of giving 0, so test
                ' IsInvRelationTypeIdNull first.
                Return CType(Me(Me.tableRelationType.InvRelationTypeIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRelationType.InvRelationTypeIdColumn) = value
            End Set
        End Property

        Public Function IsInvRelationTypeIdNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.InvRelationTypeIdColumn)
        End Function

        Public Sub SetInvRelationTypeIdNull()
            Me(Me.tableRelationType.InvRelationTypeIdColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event arguments holding only the affected row and the DataRowAction the base table reported,
    ''' such as Add, Change or Delete.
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
