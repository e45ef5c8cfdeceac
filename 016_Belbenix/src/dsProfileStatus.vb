''' <summary>
''' Typed DataSet dsProfileStatus: MemberType.
''' Tables and columns are those that frmProfilesMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsProfileStatus")>
Partial Public Class dsProfileStatus
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Typed handle to the only table this DataSet holds. The constructor creates it and InitVars
    ''' rebinds it after Clone; the MemberType property and everything reached through it read this
    ''' field instead of looking the table up in Tables.
    ''' </summary>
    Private tableMemberType As MemberTypeDataTable

    ''' <summary>
    ''' Builds the schema in a fixed order: it names the DataSet, sets its XML namespace, then
    ''' creates the MemberType table and registers it in Tables. The table therefore exists and can
    ''' be found by name before any caller fills it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName is the root element name when the set is written to or read from XML, and it
        ' matches the XmlRoot attribute on the class.
        Me.DataSetName = "dsProfileStatus"
        Me.Namespace = "http://www.tempuri.org/dsProfileStatus.xsd"
        Me.tableMemberType = New MemberTypeDataTable()
        ' Adding the table to MyBase.Tables is what makes it reachable under the name
        ' "MemberType", the name InitVars later depends on.
        MyBase.Tables.Add(Me.tableMemberType)
    End Sub

    ''' <summary>
    ''' Hidden from property browsers. The Content setting makes designer serialization write the
    ''' table's contents rather than replace the reference.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property MemberType() As MemberTypeDataTable
        Get
            Return Me.tableMemberType
        End Get
    End Property

    ''' <summary>
    ''' The base Clone gives a new dsProfileStatus with the same schema and no rows. The clone's own
    ''' field must then be pointed at the table now sitting in its Tables collection, and that is
    ''' done before the clone is returned.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsProfileStatus = CType(MyBase.Clone, dsProfileStatus)
        ' Rebinding here makes the clone's MemberType property and MyBase.Tables("MemberType") the
        ' same object.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by name. If no table is named MemberType, the field becomes Nothing. If
    ''' such a table exists but is a plain DataTable, the CType throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableMemberType = CType(MyBase.Tables("MemberType"), MemberTypeDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events of MemberTypeDataTable. The sender is the
    ''' table, and e carries the row already cast to MemberTypeRow.
    ''' </summary>
    Public Delegate Sub MemberTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As MemberTypeRowChangeEvent)

    <System.Serializable()>
    Partial Public Class MemberTypeDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Passing "MemberType" to the base constructor sets TableName, the key InitVars uses.
        ''' Columns are added in the order ID, MemberType, MemberTypeDescr, DateCreated,
        ''' DateChanged, and the ItemArray in AddMemberTypeRow depends on exactly that order. No
        ''' primary key, uniqueness or AllowDBNull setting is applied, so duplicate IDs and DBNull
        ''' in any column are accepted.
        ''' </summary>
        Public Sub New()
            MyBase.New("MemberType")
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("MemberType", GetType(String))
            Me.Columns.Add("MemberTypeDescr", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
        End Sub

        ''' <summary>
        ''' Looks the column up by name on every call instead of caching it, so it always reflects
        ''' the current Columns collection. A renamed or removed column makes it return Nothing.
        ''' </summary>
        Public ReadOnly Property IDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property MemberTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MemberType")
            End Get
        End Property

        Public ReadOnly Property MemberTypeDescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MemberTypeDescr")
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
        ''' Equals Rows.Count, which includes rows marked Deleted that have not yet been accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at the given position. Valid indexes run from 0 to Count - 1: with Count 3
        ''' only 0, 1 and 2 succeed, and on an empty table every index fails in the Rows indexer.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As MemberTypeRow
            Get
                Return CType(Me.Rows(index), MemberTypeRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised by the OnRow overrides below, after the matching base DataTable event, with the
        ''' same DataRowAction.
        ''' </summary>
        Public Event MemberTypeRowChanging As MemberTypeRowChangeEventHandler
        Public Event MemberTypeRowChanged As MemberTypeRowChangeEventHandler
        Public Event MemberTypeRowDeleting As MemberTypeRowChangeEventHandler
        Public Event MemberTypeRowDeleted As MemberTypeRowChangeEventHandler

        ''' <summary>
        ''' The row must come from this table's NewMemberTypeRow and must not be attached yet.
        ''' Adding a row that belongs to another table, or one already in Rows, throws.
        ''' </summary>
        Public Overloads Sub AddMemberTypeRow(ByVal row As MemberTypeRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Creates and attaches a row in one step. The Date parameters are value types, so passing
        ''' Nothing stores Date.MinValue, not DBNull; call SetDateCreatedNull or SetDateChangedNull
        ''' afterwards to get a real null.
        ''' </summary>
        Public Overloads Function AddMemberTypeRow(ByVal ID As Integer, ByVal MemberType As String, ByVal MemberTypeDescr As String, ByVal DateCreated As Date, ByVal DateChanged As Date) As MemberTypeRow
            Dim row As MemberTypeRow = CType(Me.NewRow, MemberTypeRow)
            ' Array positions 0 to 4 map to the columns in the order the constructor added them,
            ' so ID goes to column 0 and DateChanged to column 4.
            row.ItemArray = New Object() {ID, MemberType, MemberTypeDescr, DateCreated, DateChanged}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row that carries the table's schema. It stays out of Rows until it is
        ''' passed to AddMemberTypeRow.
        ''' </summary>
        Public Function NewMemberTypeRow() As MemberTypeRow
            Return CType(Me.NewRow, MemberTypeRow)
        End Function

        Public Sub RemoveMemberTypeRow(ByVal row As MemberTypeRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows, so For Each yields every MemberTypeRow in Rows order. This includes
        ''' Deleted rows, whose current values can no longer be read.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The DataTable machinery calls this when it needs a fresh instance, for example in Clone
        ''' and Copy, so copies stay MemberTypeDataTable and the typed casts keep working.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New MemberTypeDataTable()
        End Function

        ''' <summary>
        ''' Every row the table creates through NewRow comes from here. That is why the casts to
        ''' MemberTypeRow in Item, NewMemberTypeRow and the event overrides succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New MemberTypeRow(builder)
        End Function

        ''' <summary>
        ''' Reports MemberTypeRow as the row type, which DataTable uses when it builds row arrays
        ''' such as the result of Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(MemberTypeRow)
        End Function

        ''' <summary>
        ''' The base call runs first, so subscribers to the untyped RowChanged see the change before
        ''' MemberTypeRowChanged handlers do. An exception from a typed handler propagates out of
        ''' the operation that changed the row.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MemberTypeRowChanged(Me, New MemberTypeRowChangeEvent(CType(e.Row, MemberTypeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before the change is applied: the base raises RowChanging, then the typed event
        ''' follows with the same action.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MemberTypeRowChanging(Me, New MemberTypeRowChangeEvent(CType(e.Row, MemberTypeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires after the row has become Deleted, so handlers can no longer read its current
        ''' values.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MemberTypeRowDeleted(Me, New MemberTypeRowChangeEvent(CType(e.Row, MemberTypeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires while the row's values are still readable, before the row becomes Deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MemberTypeRowDeleting(Me, New MemberTypeRowChangeEvent(CType(e.Row, MemberTypeRow), e.Action))
        End Sub
    End Class

    Partial Public Class MemberTypeRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Typed table, cached once in the constructor and used by every accessor to reach the
        ''' column objects.
        ''' </summary>
        Private tableMemberType As MemberTypeDataTable

        ''' <summary>
        ''' Friend, so rows come only through the table's NewRowFromBuilder. The base constructor
        ''' has already set Me.Table when the cast runs.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMemberType = CType(Me.Table, MemberTypeDataTable)
        End Sub

        ''' <summary>
        ''' Reads the current value through the column found by name. On DBNull the CType conversion
        ''' throws InvalidCastException, so test IsIDNull first. The setter assigns through the
        ''' DataRow indexer, which raises the table's change events and marks an Unchanged row
        ''' Modified.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableMemberType.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMemberType.IDColumn) = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableMemberType.IDColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull.Value. This table's columns accept it because the constructor leaves
        ''' AllowDBNull at its default of True.
        ''' </summary>
        Public Sub SetIDNull()
            Me(Me.tableMemberType.IDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' An empty string counts as a value: IsMemberTypeNull stays False for it and the getter
        ''' returns "". Only DBNull makes the getter throw.
        ''' </summary>
        Public Property MemberType() As String
            Get
                Return CType(Me(Me.tableMemberType.MemberTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMemberType.MemberTypeColumn) = value
            End Set
        End Property

        Public Function IsMemberTypeNull() As Boolean
            Return Me.IsNull(Me.tableMemberType.MemberTypeColumn)
        End Function

        Public Sub SetMemberTypeNull()
            Me(Me.tableMemberType.MemberTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property MemberTypeDescr() As String
            Get
                Return CType(Me(Me.tableMemberType.MemberTypeDescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMemberType.MemberTypeDescrColumn) = value
            End Set
        End Property

        Public Function IsMemberTypeDescrNull() As Boolean
            Return Me.IsNull(Me.tableMemberType.MemberTypeDescrColumn)
        End Function

        Public Sub SetMemberTypeDescrNull()
            Me(Me.tableMemberType.MemberTypeDescrColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The setter cannot store a null. A Date argument of Nothing becomes Date.MinValue, so
        ''' SetDateCreatedNull is the only way here to write DBNull.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableMemberType.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMemberType.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableMemberType.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableMemberType.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same rules as DateCreated: reading DBNull throws InvalidCastException, and Nothing
        ''' written through the setter arrives as Date.MinValue.
        ''' </summary>
        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableMemberType.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMemberType.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableMemberType.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableMemberType.DateChangedColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Argument object for the typed events. The row and its DataRowAction are fixed at
    ''' construction and exposed read-only.
    ''' </summary>
    Public Class MemberTypeRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As MemberTypeRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As MemberTypeRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As MemberTypeRow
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
