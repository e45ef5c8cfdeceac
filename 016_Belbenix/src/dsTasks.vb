''' <summary>
''' Typed DataSet dsTasks: Tasks.
''' Tables and columns are those that frmMain, frmProfilesMainTasks, frmTasksMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsTasks")>
Partial Public Class dsTasks
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the one table this DataSet owns. The Tasks property returns this field
    ''' directly, so after cloning it has to be re-read from Tables, which InitVars does.
    ''' </summary>
    Private tableTasks As TasksDataTable

    ''' <summary>
    ''' Builds the schema in code rather than from an XSD. The result is one table named Tasks whose
    ''' columns are fixed by TasksDataTable's constructor, so a new dsTasks starts empty with that
    ''' schema.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName and Namespace become the root element name and the XML namespace when the
        ' DataSet is written with WriteXml or WriteXmlSchema, matching the XmlRoot attribute on
        ' the class.
        Me.DataSetName = "dsTasks"
        Me.Namespace = "http://www.tempuri.org/dsTasks.xsd"
        ' The table is created and then added, so the Tables collection holds it under its own
        ' name, Tasks. InitVars relies on that exact name to find it again.
        Me.tableTasks = New TasksDataTable()
        MyBase.Tables.Add(Me.tableTasks)
    End Sub

    ''' <summary>
    ''' Hidden from the property grid. The Content setting makes the designer serialize the table's
    ''' contents instead of assigning a new table.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Tasks() As TasksDataTable
        Get
            ' Returns the cached field, not a lookup in Tables. It is only correct while the field
            ' and Tables("Tasks") refer to the same object.
            Return Me.tableTasks
        End Get
    End Property

    ''' <summary>
    ''' DataSet.Clone copies the schema but no rows. The copy's table is built through
    ''' TasksDataTable.CreateInstance, so it stays typed. InitVars then binds the copy's field to
    ''' the table actually held in the copy's Tables collection.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsTasks = CType(MyBase.Clone, dsTasks)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by name and casts it. The result is Nothing if no table named Tasks
    ''' exists, and the cast throws InvalidCastException if one exists but is not a TasksDataTable.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableTasks = CType(MyBase.Tables("Tasks"), TasksDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events. The sender is the table, and the argument
    ''' carries the row already cast to TasksRow.
    ''' </summary>
    Public Delegate Sub TasksRowChangeEventHandler(ByVal sender As Object, ByVal e As TasksRowChangeEvent)

    <System.Serializable()>
    Partial Public Class TasksDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The order of Columns.Add fixes each column's ordinal, and the value overload of
        ''' AddTasksRow fills ItemArray by position, so inserting or reordering columns changes
        ''' where each value lands. No key, AllowDBNull restriction or default is declared, so every
        ''' column accepts DBNull and starts as DBNull in a new row.
        ''' </summary>
        Public Sub New()
            MyBase.New("Tasks")
            ' The first twelve columns are the only ones with typed accessors on TasksRow. The
            ' columns added after them are reached by name through the row's default indexer, for
            ' example row("Priority").
            Me.Columns.Add("TaskId", GetType(Integer))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("UserName", GetType(String))
            Me.Columns.Add("UserNum", GetType(Integer))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("DateDue", GetType(Date))
            Me.Columns.Add("Reminder", GetType(Date))
            Me.Columns.Add("Closed", GetType(Integer))
            Me.Columns.Add("GlobalTask", GetType(Integer))
            Me.Columns.Add("ContactID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            ' the other Tasks columns (frmTasksMain fills "Select * From Tasks" and binds its edit controls to them)
            Me.Columns.Add("DateStarted", GetType(Date))
            Me.Columns.Add("ChangedBy", GetType(String))
            Me.Columns.Add("DateClosed", GetType(Date))
            Me.Columns.Add("ClosedBy", GetType(Integer))
            Me.Columns.Add("Priority", GetType(String))
            Me.Columns.Add("MustConfirm", GetType(Boolean))
            Me.Columns.Add("Confirmed", GetType(Boolean))
            Me.Columns.Add("ConfirmedDate", GetType(Date))
            Me.Columns.Add("ConfirmedBy", GetType(Integer))
            Me.Columns.Add("TaskType", GetType(String))
            Me.Columns.Add("ReminderFlag", GetType(Boolean))
            Me.Columns.Add("Started", GetType(Boolean))
            Me.Columns.Add("StartedBy", GetType(Integer))
            Me.Columns.Add("Notes", GetType(String))
            Me.Columns.Add("ProjectID", GetType(Integer))
            Me.Columns.Add("Hours", GetType(Double))
            Me.Columns.Add("IsPublic", GetType(Boolean))
            Me.Columns.Add("AssignedBy", GetType(Integer))
            Me.Columns.Add("DateAssigned", GetType(Date))
            Me.Columns.Add("HoursProjected", GetType(Double))
            Me.Columns.Add("NotifyWhenComplete", GetType(String))
            Me.Columns.Add("Budget", GetType(Double))
            Me.Columns.Add("Actual", GetType(Double))
            Me.Columns.Add("CreateContactOnClose", GetType(Boolean))
            Me.Columns.Add("PublicNotes", GetType(String))
            Me.Columns.Add("URL", GetType(String))
            Me.Columns.Add("ParentTaskID", GetType(Integer))
            Me.Columns.Add("OriginalDateDue", GetType(Date))
            Me.Columns.Add("EstimatedStartDate", GetType(Date))
            Me.Columns.Add("DaysDueFromParentTaskClosed", GetType(Integer))
            Me.Columns.Add("Milestone", GetType(Boolean))
            Me.Columns.Add("FirstResponse", GetType(Date))
            Me.Columns.Add("InitialRequest", GetType(Date))
            Me.Columns.Add("TaskIsError", GetType(Boolean))
            Me.Columns.Add("PhoneCall", GetType(Boolean))
            Me.Columns.Add("DidNotRespond", GetType(Boolean))
            Me.Columns.Add("FirstTimeResolution", GetType(Boolean))
            Me.Columns.Add("HowTo", GetType(Boolean))
            Me.Columns.Add("Technical", GetType(Boolean))
            Me.Columns.Add("ContactProfileID", GetType(Integer))
            Me.Columns.Add("PercentComplete", GetType(Integer))
            Me.Columns.Add("ClosedSurveyResponse", GetType(Integer))
            Me.Columns.Add("ClosedSurveyResponseDate", GetType(Date))
            Me.Columns.Add("SalesID", GetType(Integer))
            Me.Columns.Add("Impact", GetType(String))
            Me.Columns.Add("Severity", GetType(String))
            Me.Columns.Add("LevelOfEffort", GetType(String))
            Me.Columns.Add("FYIOnly", GetType(Boolean))
            Me.Columns.Add("Magnitude", GetType(String))
            Me.Columns.Add("Release", GetType(String))
            Me.Columns.Add("NoAction", GetType(Boolean))
            Me.Columns.Add("RelatedTaskID", GetType(Integer))
            Me.Columns.Add("Custom1", GetType(String))
            Me.Columns.Add("Custom2", GetType(String))
            Me.Columns.Add("Custom3", GetType(String))
            Me.Columns.Add("Custom4", GetType(String))
            Me.Columns.Add("Custom5", GetType(String))
        End Sub

        ''' <summary>
        ''' Each column property looks the column up by name on every call instead of caching it. If
        ''' a name in the constructor changes without this string changing too, the lookup returns
        ''' Nothing and the matching row accessor fails.
        ''' </summary>
        Public ReadOnly Property TaskIdColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TaskId")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property UserNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UserName")
            End Get
        End Property

        Public ReadOnly Property UserNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UserNum")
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

        Public ReadOnly Property DateDueColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateDue")
            End Get
        End Property

        Public ReadOnly Property ReminderColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Reminder")
            End Get
        End Property

        Public ReadOnly Property ClosedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Closed")
            End Get
        End Property

        Public ReadOnly Property GlobalTaskColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("GlobalTask")
            End Get
        End Property

        Public ReadOnly Property ContactIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContactID")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        ''' <summary>
        ''' Same value as Rows.Count, and 0 for an empty table. Browsable(False) keeps it out of the
        ''' property grid.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Returns the row at that position in Rows, cast to TasksRow. The cast succeeds because
        ''' NewRowFromBuilder creates only TasksRow instances. An index below 0 or at or beyond
        ''' Count throws.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As TasksRow
            Get
                Return CType(Me.Rows(index), TasksRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed counterparts of DataTable's row events. They are raised from the On... overrides
        ''' below, each after the base event.
        ''' </summary>
        Public Event TasksRowChanging As TasksRowChangeEventHandler
        Public Event TasksRowChanged As TasksRowChangeEventHandler
        Public Event TasksRowDeleting As TasksRowChangeEventHandler
        Public Event TasksRowDeleted As TasksRowChangeEventHandler

        ''' <summary>
        ''' Adds a row that was already created, normally with NewTasksRow and filled field by
        ''' field. The parameter type excludes rows of other typed tables such as
        ''' dsTasksSelector.TasksRow, and Rows.Add rejects a row that already belongs to a table.
        ''' </summary>
        Public Overloads Sub AddTasksRow(ByVal row As TasksRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Creates, fills and adds a row in one call, but sets only the first twelve columns, by
        ''' position in constructor order. The ItemArray setter leaves columns beyond the array
        ''' untouched, so they stay DBNull. For example, AddTasksRow(5, "Call", ...) gives a row
        ''' whose TaskId is 5 while row.IsNull("DateStarted") is True. Because the parameters are
        ''' value types, this overload cannot store DBNull in TaskId, the dates or the Integer
        ''' columns.
        ''' </summary>
        Public Overloads Function AddTasksRow(ByVal TaskId As Integer, ByVal Descr As String, ByVal UserName As String, ByVal UserNum As Integer, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal DateDue As Date, ByVal Reminder As Date, ByVal Closed As Integer, ByVal GlobalTask As Integer, ByVal ContactID As Integer, ByVal ProfileID As Integer) As TasksRow
            Dim row As TasksRow = CType(Me.NewRow, TasksRow)
            row.ItemArray = New Object() {TaskId, Descr, UserName, UserNum, DateCreated, DateChanged, DateDue, Reminder, Closed, GlobalTask, ContactID, ProfileID}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Creates a detached row with this table's schema and DBNull in every column. It is not in
        ''' Rows until AddTasksRow(row) is called.
        ''' </summary>
        Public Function NewTasksRow() As TasksRow
            Return CType(Me.NewRow, TasksRow)
        End Function

        ''' <summary>
        ''' Rows.Remove deletes the row and accepts that change at once, so it leaves Rows without
        ''' ever being in the Deleted state. A later DataAdapter.Update therefore sends no DELETE
        ''' for it; row.Delete() keeps the row pending deletion instead.
        ''' </summary>
        Public Sub RemoveTasksRow(ByVal row As TasksRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Yields rows as untyped DataRow objects. A For Each loop whose variable is declared as
        ''' TasksRow casts each one.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable.Clone and Copy call this to create the new table. Returning a TasksDataTable
        ''' keeps copies typed, which the cast in InitVars depends on.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New TasksDataTable()
        End Function

        ''' <summary>
        ''' DataTable.NewRow creates every row through this override. That is why every row here is
        ''' a TasksRow and the casts in Item, NewTasksRow and the event overrides succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New TasksRow(builder)
        End Function

        ''' <summary>
        ''' Reports TasksRow as the row type to DataTable for the row arrays it allocates.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(TasksRow)
        End Function

        ''' <summary>
        ''' The base handler runs first, so handlers on the plain RowChanged event run before
        ''' TasksRowChanged handlers. The typed event receives the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TasksRowChanged(Me, New TasksRowChangeEvent(CType(e.Row, TasksRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the change reaches the row, for example with action Add during Rows.Add.
        ''' An exception thrown by a handler propagates to the code that made the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TasksRowChanging(Me, New TasksRowChangeEvent(CType(e.Row, TasksRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row's RowState is already Deleted here, so reading its current values through the
        ''' typed properties throws DeletedRowInaccessibleException.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TasksRowDeleted(Me, New TasksRowChangeEvent(CType(e.Row, TasksRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the row is marked Deleted, so its values can still be read in a handler.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TasksRowDeleting(Me, New TasksRowChangeEvent(CType(e.Row, TasksRow), e.Action))
        End Sub
    End Class

    Partial Public Class TasksRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Owning table, cached once in the constructor so each accessor reaches its DataColumn
        ''' without casting Me.Table again.
        ''' </summary>
        Private tableTasks As TasksDataTable

        ''' <summary>
        ''' Friend access means rows are created only through the table's NewRowFromBuilder, with a
        ''' builder that DataTable supplies. The cast of Me.Table succeeds because only
        ''' TasksDataTable creates TasksRow.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTasks = CType(Me.Table, TasksDataTable)
        End Sub

        ''' <summary>
        ''' The getter uses CType, which throws InvalidCastException when the field holds DBNull, so
        ''' call IsTaskIdNull first. For a row already in the table, a write outside BeginEdit
        ''' raises TasksRowChanging and TasksRowChanged with action Change.
        ''' </summary>
        Public Property TaskId() As Integer
            Get
                Return CType(Me(Me.tableTasks.TaskIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTasks.TaskIdColumn) = value
            End Set
        End Property

        Public Function IsTaskIdNull() As Boolean
            Return Me.IsNull(Me.tableTasks.TaskIdColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull, the same value a fresh row starts with. Afterwards IsTaskIdNull returns
        ''' True and reading TaskId throws.
        ''' </summary>
        Public Sub SetTaskIdNull()
            Me(Me.tableTasks.TaskIdColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Reading a String column throws on DBNull too, because VB's CType does not turn DBNull
        ''' into Nothing or an empty string. Check IsDescrNull first.
        ''' </summary>
        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableTasks.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableTasks.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property UserName() As String
            Get
                Return CType(Me(Me.tableTasks.UserNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.UserNameColumn) = value
            End Set
        End Property

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableTasks.UserNameColumn)
        End Function

        Public Sub SetUserNameNull()
            Me(Me.tableTasks.UserNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Integer read; a null UserNum throws instead of giving 0, so 0 and null stay distinct.
        ''' </summary>
        Public Property UserNum() As Integer
            Get
                Return CType(Me(Me.tableTasks.UserNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTasks.UserNumColumn) = value
            End Set
        End Property

        Public Function IsUserNumNull() As Boolean
            Return Me.IsNull(Me.tableTasks.UserNumColumn)
        End Function

        Public Sub SetUserNumNull()
            Me(Me.tableTasks.UserNumColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Date read; DBNull throws. Date.MinValue, which is what Nothing converts to, is a real
        ''' stored value here and is not the same as null.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableTasks.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTasks.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableTasks.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableTasks.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTasks.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableTasks.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateDue() As Date
            Get
                Return CType(Me(Me.tableTasks.DateDueColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTasks.DateDueColumn) = value
            End Set
        End Property

        Public Function IsDateDueNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DateDueColumn)
        End Function

        Public Sub SetDateDueNull()
            Me(Me.tableTasks.DateDueColumn) = System.Convert.DBNull
        End Sub

        Public Property Reminder() As Date
            Get
                Return CType(Me(Me.tableTasks.ReminderColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTasks.ReminderColumn) = value
            End Set
        End Property

        Public Function IsReminderNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ReminderColumn)
        End Function

        Public Sub SetReminderNull()
            Me(Me.tableTasks.ReminderColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Closed is stored as an Integer, not a Boolean, so code reading it gets a number. Null
        ''' must be tested with IsClosedNull.
        ''' </summary>
        Public Property Closed() As Integer
            Get
                Return CType(Me(Me.tableTasks.ClosedColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTasks.ClosedColumn) = value
            End Set
        End Property

        Public Function IsClosedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ClosedColumn)
        End Function

        Public Sub SetClosedNull()
            Me(Me.tableTasks.ClosedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Also Integer-typed; the same DBNull rule as Closed applies.
        ''' </summary>
        Public Property GlobalTask() As Integer
            Get
                Return CType(Me(Me.tableTasks.GlobalTaskColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTasks.GlobalTaskColumn) = value
            End Set
        End Property

        Public Function IsGlobalTaskNull() As Boolean
            Return Me.IsNull(Me.tableTasks.GlobalTaskColumn)
        End Function

        Public Sub SetGlobalTaskNull()
            Me(Me.tableTasks.GlobalTaskColumn) = System.Convert.DBNull
        End Sub

        Public Property ContactID() As Integer
            Get
                Return CType(Me(Me.tableTasks.ContactIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTasks.ContactIDColumn) = value
            End Set
        End Property

        Public Function IsContactIDNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ContactIDColumn)
        End Function

        Public Sub SetContactIDNull()
            Me(Me.tableTasks.ContactIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ProfileID is the last column with a typed accessor. Columns added after it in the
        ''' constructor have no Is...Null or Set...Null helpers, so use row.IsNull("Name") and
        ''' assign System.Convert.DBNull through the indexer.
        ''' </summary>
        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableTasks.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTasks.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableTasks.ProfileIDColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event argument pairing the typed row with the DataRowAction. Both fields are set once in the
    ''' constructor and are read-only after that.
    ''' </summary>
    Public Class TasksRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As TasksRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As TasksRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As TasksRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Tells one handler whether the event came from Add, Change, Delete, Commit, Rollback or
        ''' another DataRowAction value.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
