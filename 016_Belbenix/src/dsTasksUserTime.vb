''' <summary>
''' Typed DataSet dsTasksUserTime: TasksUserTime.
''' Tables and columns are those that frmTasksMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsTasksUserTime")>
Partial Public Class dsTasksUserTime
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the set's single table. The TasksUserTime property returns this field
    ''' directly, so it has to be the same object that sits in Tables. That is why Clone calls
    ''' InitVars.
    ''' </summary>
    Private tableTasksUserTime As TasksUserTimeDataTable

    Public Sub New()
        MyBase.New()
        ' DataSetName and Namespace are used as the root element name and namespace when the set
        ' is written or read as XML. The name matches the XmlRoot attribute on the class.
        Me.DataSetName = "dsTasksUserTime"
        Me.Namespace = "http://www.tempuri.org/dsTasksUserTime.xsd"
        ' Every new instance starts with exactly this one empty table. No primary key, relation or
        ' unique constraint is defined, so duplicate TasksUserTime_ID values are accepted.
        Me.tableTasksUserTime = New TasksUserTimeDataTable()
        MyBase.Tables.Add(Me.tableTasksUserTime)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property TasksUserTime() As TasksUserTimeDataTable
        Get
            ' Returns the cached field without a lookup. On a cloned set it is correct only
            ' because Clone has run InitVars.
            Return Me.tableTasksUserTime
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        ' MyBase.Clone builds a new dsTasksUserTime and fills its Tables with a copy of this set's
        ' table structure, without rows. The field set by the new instance's constructor does not
        ' necessarily refer to the copy that ends up in Tables, so InitVars re-reads it before the
        ' clone is returned.
        Dim cln As dsTasksUserTime = CType(MyBase.Clone, dsTasksUserTime)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' Looks the table up by the name "TasksUserTime". If no table has that name, the field
        ' becomes Nothing. If a plain DataTable sits under that name, the cast throws
        ' InvalidCastException. Cloned tables stay typed because TasksUserTimeDataTable overrides
        ' CreateInstance.
        Me.tableTasksUserTime = CType(MyBase.Tables("TasksUserTime"), TasksUserTimeDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events of TasksUserTimeDataTable, carrying the typed
    ''' row and its DataRowAction.
    ''' </summary>
    Public Delegate Sub TasksUserTimeRowChangeEventHandler(ByVal sender As Object, ByVal e As TasksUserTimeRowChangeEvent)

    <System.Serializable()>
    Partial Public Class TasksUserTimeDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Public Sub New()
            ' This table name is the key that InitVars looks up, so the two strings must stay
            ' identical.
            MyBase.New("TasksUserTime")
            ' AddTasksUserTimeRow fills ItemArray by position in exactly this column order, so
            ' inserting or reordering a column here shifts every value that method stores.
            ' AllowDBNull keeps its default of True, so any column may hold DBNull.
            Me.Columns.Add("TasksUserTime_ID", GetType(Integer))
            Me.Columns.Add("TasksUserTime_TaskID", GetType(Integer))
            Me.Columns.Add("TasksUserTime_Usernum", GetType(Integer))
            Me.Columns.Add("TasksUserTime_Date", GetType(Date))
            ' Hours is held as text rather than a number, so the table performs no numeric check.
            ' A value such as "1.5" or any other string is stored exactly as given.
            Me.Columns.Add("TasksUserTime_Hours", GetType(String))
            Me.Columns.Add("TasksUserTime_Descr", GetType(String))
            Me.Columns.Add("TasksUserTime_DateCreated", GetType(Date))
            Me.Columns.Add("TasksUserTime_DateChanged", GetType(Date))
            Me.Columns.Add("TasksUserTime_ChangedBy", GetType(String))
            Me.Columns.Add("Username", GetType(String))
        End Sub

        ''' <summary>
        ''' Each column property looks its column up by name on every call. If a column name in the
        ''' constructor is changed without changing the matching string here, the property returns
        ''' Nothing and the row accessors that use it fail.
        ''' </summary>
        Public ReadOnly Property TasksUserTime_IDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TasksUserTime_ID")
            End Get
        End Property

        Public ReadOnly Property TasksUserTime_TaskIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TasksUserTime_TaskID")
            End Get
        End Property

        Public ReadOnly Property TasksUserTime_UsernumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TasksUserTime_Usernum")
            End Get
        End Property

        Public ReadOnly Property TasksUserTime_DateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TasksUserTime_Date")
            End Get
        End Property

        Public ReadOnly Property TasksUserTime_HoursColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TasksUserTime_Hours")
            End Get
        End Property

        Public ReadOnly Property TasksUserTime_DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TasksUserTime_Descr")
            End Get
        End Property

        Public ReadOnly Property TasksUserTime_DateCreatedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TasksUserTime_DateCreated")
            End Get
        End Property

        Public ReadOnly Property TasksUserTime_DateChangedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TasksUserTime_DateChanged")
            End Get
        End Property

        Public ReadOnly Property TasksUserTime_ChangedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TasksUserTime_ChangedBy")
            End Get
        End Property

        Public ReadOnly Property UsernameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Username")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count also counts rows marked Deleted that have not yet been accepted, so
                ' it can exceed the number of live entries.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TasksUserTimeRow
            Get
                ' Indexes Rows by position, so an index outside 0 to Count - 1 throws
                ' IndexOutOfRangeException. The cast holds because NewRowFromBuilder makes every
                ' row of this table a TasksUserTimeRow.
                Return CType(Me.Rows(index), TasksUserTimeRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed counterparts of the DataTable row events. The OnRow overrides below raise them
        ''' after the base class has raised the untyped events.
        ''' </summary>
        Public Event TasksUserTimeRowChanging As TasksUserTimeRowChangeEventHandler
        Public Event TasksUserTimeRowChanged As TasksUserTimeRowChangeEventHandler
        Public Event TasksUserTimeRowDeleting As TasksUserTimeRowChangeEventHandler
        Public Event TasksUserTimeRowDeleted As TasksUserTimeRowChangeEventHandler

        Public Overloads Sub AddTasksUserTimeRow(ByVal row As TasksUserTimeRow)
            ' Rows.Add throws ArgumentException when the row already belongs to this or another
            ' table. Rows passed here should come from this table's NewTasksUserTimeRow.
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddTasksUserTimeRow(ByVal TasksUserTime_ID As Integer, ByVal TasksUserTime_TaskID As Integer, ByVal TasksUserTime_Usernum As Integer, ByVal TasksUserTime_Date As Date, ByVal TasksUserTime_Hours As String, ByVal TasksUserTime_Descr As String, ByVal TasksUserTime_DateCreated As Date, ByVal TasksUserTime_DateChanged As Date, ByVal TasksUserTime_ChangedBy As String, ByVal Username As String) As TasksUserTimeRow
            ' Builds a detached typed row, sets all ten columns at once by position, then attaches
            ' the row and returns it. For example, ID 5, task 12 and user 3 become
            ' TasksUserTime_ID 5, TasksUserTime_TaskID 12 and TasksUserTime_Usernum 3. The Integer
            ' and Date parameters are value types, so this overload cannot store DBNull in those
            ' columns. Use NewTasksUserTimeRow with the SetXNull methods for that.
            Dim row As TasksUserTimeRow = CType(Me.NewRow, TasksUserTimeRow)
            row.ItemArray = New Object() {TasksUserTime_ID, TasksUserTime_TaskID, TasksUserTime_Usernum, TasksUserTime_Date, TasksUserTime_Hours, TasksUserTime_Descr, TasksUserTime_DateCreated, TasksUserTime_DateChanged, TasksUserTime_ChangedBy, Username}
            Me.Rows.Add(row)
            Return row
        End Function

        Public Function NewTasksUserTimeRow() As TasksUserTimeRow
            ' The returned row is detached. It is neither counted nor enumerated until it is
            ' passed to AddTasksUserTimeRow, and its columns start as DBNull because no default
            ' values are set.
            Return CType(Me.NewRow, TasksUserTimeRow)
        End Function

        Public Sub RemoveTasksUserTimeRow(ByVal row As TasksUserTimeRow)
            ' Rows.Remove takes the row out entirely instead of marking it Deleted, so no pending
            ' delete remains for a data adapter to send. Call Delete on the row when the removal
            ' must reach the database.
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Yields the rows as Object, each a TasksUserTimeRow, so a For Each loop can declare
            ' the typed row. Rows marked Deleted are included, and reading their current column
            ' values throws DeletedRowInaccessibleException.
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            ' DataTable.Clone and Copy call this to create the new table, so copies remain
            ' TasksUserTimeDataTable and the cast in InitVars succeeds.
            Return New TasksUserTimeDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            ' Makes NewRow, and with it every row that enters this table, a TasksUserTimeRow.
            ' Without this override, the casts in Item, AddTasksUserTimeRow and
            ' NewTasksUserTimeRow would throw.
            Return New TasksUserTimeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' Reports the typed row class to DataTable, which uses it wherever it creates arrays
            ' of this table's rows.
            Return GetType(TasksUserTimeRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            ' The base call runs first, so handlers of the untyped RowChanged event run before
            ' those of TasksUserTimeRowChanged. e.Action is passed through unchanged, for example
            ' Add for a newly attached row or Change for an edited value.
            MyBase.OnRowChanged(e)
            RaiseEvent TasksUserTimeRowChanged(Me, New TasksUserTimeRowChangeEvent(CType(e.Row, TasksUserTimeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Raised before the change is committed; as with RowChanged, the base call precedes
            ' the typed event.
            MyBase.OnRowChanging(e)
            RaiseEvent TasksUserTimeRowChanging(Me, New TasksUserTimeRowChangeEvent(CType(e.Row, TasksUserTimeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            ' At this point the row is already in the Deleted state. Handlers can read Row and
            ' Action, but reading the row's current column values throws
            ' DeletedRowInaccessibleException.
            MyBase.OnRowDeleted(e)
            RaiseEvent TasksUserTimeRowDeleted(Me, New TasksUserTimeRowChangeEvent(CType(e.Row, TasksUserTimeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Raised before the row is marked Deleted, so handlers can still read its column
            ' values here.
            MyBase.OnRowDeleting(e)
            RaiseEvent TasksUserTimeRowDeleting(Me, New TasksUserTimeRowChangeEvent(CType(e.Row, TasksUserTimeRow), e.Action))
        End Sub
    End Class

    Partial Public Class TasksUserTimeRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Typed table captured at construction, so every accessor reaches its column object
        ''' without casting Table each time.
        ''' </summary>
        Private tableTasksUserTime As TasksUserTimeDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is the table whose NewRow built this row. For rows created through
            ' NewRowFromBuilder it is a TasksUserTimeDataTable, so this cast succeeds.
            Me.tableTasksUserTime = CType(Me.Table, TasksUserTimeDataTable)
        End Sub

        Public Property TasksUserTime_ID() As Integer
            Get
                ' Unboxes the stored value. When the column holds DBNull, the cast throws
                ' InvalidCastException, so check IsTasksUserTime_IDNull first.
                Return CType(Me(Me.tableTasksUserTime.TasksUserTime_IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Assigning through the indexer runs the change cycle: on an attached row,
                ' RowChanging and RowChanged fire, and an Unchanged row becomes Modified.
                Me(Me.tableTasksUserTime.TasksUserTime_IDColumn) = value
            End Set
        End Property

        Public Function IsTasksUserTime_IDNull() As Boolean
            ' True when the column holds DBNull, as it does after NewTasksUserTimeRow or
            ' SetTasksUserTime_IDNull.
            Return Me.IsNull(Me.tableTasksUserTime.TasksUserTime_IDColumn)
        End Function

        Public Sub SetTasksUserTime_IDNull()
            ' Storing DBNull is the only way this class can make the ID null, since the property
            ' setter takes a non-nullable Integer.
            Me(Me.tableTasksUserTime.TasksUserTime_IDColumn) = System.Convert.DBNull
        End Sub

        Public Property TasksUserTime_TaskID() As Integer
            Get
                ' Same DBNull rule as the ID: test IsTasksUserTime_TaskIDNull before reading.
                Return CType(Me(Me.tableTasksUserTime.TasksUserTime_TaskIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTasksUserTime.TasksUserTime_TaskIDColumn) = value
            End Set
        End Property

        Public Function IsTasksUserTime_TaskIDNull() As Boolean
            Return Me.IsNull(Me.tableTasksUserTime.TasksUserTime_TaskIDColumn)
        End Function

        Public Sub SetTasksUserTime_TaskIDNull()
            Me(Me.tableTasksUserTime.TasksUserTime_TaskIDColumn) = System.Convert.DBNull
        End Sub

        Public Property TasksUserTime_Usernum() As Integer
            Get
                ' Throws InvalidCastException on DBNull; test IsTasksUserTime_UsernumNull first.
                Return CType(Me(Me.tableTasksUserTime.TasksUserTime_UsernumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTasksUserTime.TasksUserTime_UsernumColumn) = value
            End Set
        End Property

        Public Function IsTasksUserTime_UsernumNull() As Boolean
            Return Me.IsNull(Me.tableTasksUserTime.TasksUserTime_UsernumColumn)
        End Function

        Public Sub SetTasksUserTime_UsernumNull()
            Me(Me.tableTasksUserTime.TasksUserTime_UsernumColumn) = System.Convert.DBNull
        End Sub

        Public Property TasksUserTime_Date() As Date
            Get
                ' A DBNull date throws InvalidCastException rather than yielding Date.MinValue, so
                ' test IsTasksUserTime_DateNull first.
                Return CType(Me(Me.tableTasksUserTime.TasksUserTime_DateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTasksUserTime.TasksUserTime_DateColumn) = value
            End Set
        End Property

        Public Function IsTasksUserTime_DateNull() As Boolean
            Return Me.IsNull(Me.tableTasksUserTime.TasksUserTime_DateColumn)
        End Function

        Public Sub SetTasksUserTime_DateNull()
            Me(Me.tableTasksUserTime.TasksUserTime_DateColumn) = System.Convert.DBNull
        End Sub

        Public Property TasksUserTime_Hours() As String
            Get
                ' CType of DBNull to String throws InvalidCastException instead of returning
                ' Nothing or an empty string. The String columns therefore need
                ' IsTasksUserTime_HoursNull-style checks just like the numeric ones.
                Return CType(Me(Me.tableTasksUserTime.TasksUserTime_HoursColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasksUserTime.TasksUserTime_HoursColumn) = value
            End Set
        End Property

        Public Function IsTasksUserTime_HoursNull() As Boolean
            Return Me.IsNull(Me.tableTasksUserTime.TasksUserTime_HoursColumn)
        End Function

        Public Sub SetTasksUserTime_HoursNull()
            Me(Me.tableTasksUserTime.TasksUserTime_HoursColumn) = System.Convert.DBNull
        End Sub

        Public Property TasksUserTime_Descr() As String
            Get
                ' Same rule for the description: check IsTasksUserTime_DescrNull before reading.
                Return CType(Me(Me.tableTasksUserTime.TasksUserTime_DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasksUserTime.TasksUserTime_DescrColumn) = value
            End Set
        End Property

        Public Function IsTasksUserTime_DescrNull() As Boolean
            Return Me.IsNull(Me.tableTasksUserTime.TasksUserTime_DescrColumn)
        End Function

        Public Sub SetTasksUserTime_DescrNull()
            Me(Me.tableTasksUserTime.TasksUserTime_DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property TasksUserTime_DateCreated() As Date
            Get
                ' No code in this class fills DateCreated or DateChanged, so they hold only what a
                ' caller or a fill stored, and DBNull otherwise.
                Return CType(Me(Me.tableTasksUserTime.TasksUserTime_DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTasksUserTime.TasksUserTime_DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsTasksUserTime_DateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableTasksUserTime.TasksUserTime_DateCreatedColumn)
        End Function

        Public Sub SetTasksUserTime_DateCreatedNull()
            Me(Me.tableTasksUserTime.TasksUserTime_DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property TasksUserTime_DateChanged() As Date
            Get
                Return CType(Me(Me.tableTasksUserTime.TasksUserTime_DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTasksUserTime.TasksUserTime_DateChangedColumn) = value
            End Set
        End Property

        Public Function IsTasksUserTime_DateChangedNull() As Boolean
            Return Me.IsNull(Me.tableTasksUserTime.TasksUserTime_DateChangedColumn)
        End Function

        Public Sub SetTasksUserTime_DateChangedNull()
            Me(Me.tableTasksUserTime.TasksUserTime_DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property TasksUserTime_ChangedBy() As String
            Get
                ' Throws on DBNull like the other String columns; test
                ' IsTasksUserTime_ChangedByNull first.
                Return CType(Me(Me.tableTasksUserTime.TasksUserTime_ChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasksUserTime.TasksUserTime_ChangedByColumn) = value
            End Set
        End Property

        Public Function IsTasksUserTime_ChangedByNull() As Boolean
            Return Me.IsNull(Me.tableTasksUserTime.TasksUserTime_ChangedByColumn)
        End Function

        Public Sub SetTasksUserTime_ChangedByNull()
            Me(Me.tableTasksUserTime.TasksUserTime_ChangedByColumn) = System.Convert.DBNull
        End Sub

        Public Property Username() As String
            Get
                ' Username is an ordinary column of this table. The set defines no relation to any
                ' other table, so the value is whatever was last stored here.
                Return CType(Me(Me.tableTasksUserTime.UsernameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasksUserTime.UsernameColumn) = value
            End Set
        End Property

        Public Function IsUsernameNull() As Boolean
            Return Me.IsNull(Me.tableTasksUserTime.UsernameColumn)
        End Function

        Public Sub SetUsernameNull()
            Me(Me.tableTasksUserTime.UsernameColumn) = System.Convert.DBNull
        End Sub
    End Class

    Public Class TasksUserTimeRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Both fields are set once in the constructor and exposed only through read-only
        ''' properties, so a handler cannot replace them.
        ''' </summary>
        Private eventRow As TasksUserTimeRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As TasksUserTimeRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            ' The row is stored by reference, so handlers see the live row, including any later
            ' edits to it.
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As TasksUserTimeRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                ' Carries the DataRowAction from the base event, for example Add, Change or
                ' Delete.
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
