''' <summary>
''' Typed DataSet DsProjectTemplate: ProjectTemplate.
''' Tables and columns are those that frmProjectTemplate select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("DsProjectTemplate")>
Partial Public Class DsProjectTemplate
    Inherits System.Data.DataSet

    Private tableProjectTemplate As ProjectTemplateDataTable

    ''' <summary>
    ''' Creates the one ProjectTemplate table and registers it in Tables. The field keeps a typed
    ''' reference so the ProjectTemplate property needs no lookup or cast. DataSetName and Namespace
    ''' are what WriteXml and the XML schema use for the root element and its namespace.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DsProjectTemplate"
        Me.Namespace = "http://www.tempuri.org/DsProjectTemplate.xsd"
        Me.tableProjectTemplate = New ProjectTemplateDataTable()
        MyBase.Tables.Add(Me.tableProjectTemplate)
    End Sub

    ''' <summary>
    ''' Browsable(False) hides the table from the property grid. Content visibility makes the
    ''' designer serialize the table's contents rather than replace the table object.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property ProjectTemplate() As ProjectTemplateDataTable
        Get
            Return Me.tableProjectTemplate
        End Get
    End Property

    ''' <summary>
    ''' DataSet.Clone copies the schema without rows, and DataTable.Clone builds each table through
    ''' CreateInstance below, so the cloned table is again a ProjectTemplateDataTable. InitVars then
    ''' repoints the clone's cached field at the table held in its own Tables collection. Without
    ''' that call, the clone's ProjectTemplate property could return a table that is not the one the
    ''' clone holds.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As DsProjectTemplate = CType(MyBase.Clone, DsProjectTemplate)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by the name "ProjectTemplate". If the table were renamed, the lookup
    ''' would yield Nothing and the property would return Nothing. If the table there were a plain
    ''' DataTable, CType would throw InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableProjectTemplate = CType(MyBase.Tables("ProjectTemplate"), ProjectTemplateDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events on ProjectTemplateDataTable. Each event
    ''' carries the typed row and the DataRowAction taken from the base event.
    ''' </summary>
    Public Delegate Sub ProjectTemplateRowChangeEventHandler(ByVal sender As Object, ByVal e As ProjectTemplateRowChangeEvent)

    <System.Serializable()>
    Partial Public Class ProjectTemplateDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The column order here is the order AddProjectTemplateRow relies on when it fills
        ''' ItemArray by position. No column sets AllowDBNull to False and no primary key is
        ''' declared, so any column may hold DBNull. Duplicate TemplateID values are also accepted
        ''' by the table itself.
        ''' </summary>
        Public Sub New()
            MyBase.New("ProjectTemplate")
            Me.Columns.Add("TemplateID", GetType(Integer))
            Me.Columns.Add("ProjectType", GetType(String))
            Me.Columns.Add("ProjectTypeID", GetType(Integer))
            Me.Columns.Add("MustConfirm", GetType(Boolean))
            Me.Columns.Add("Priority", GetType(Integer))
            Me.Columns.Add("DateDueDays", GetType(Integer))
            Me.Columns.Add("ReminderDateDays", GetType(Integer))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("ProjectTypeID1", GetType(Integer))
            Me.Columns.Add("ProjectType1", GetType(String))
            Me.Columns.Add("Descr1", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
        End Sub

        ''' <summary>
        ''' Each column property looks its column up by name on every call. If a column were renamed
        ''' in the constructor, the property would return Nothing, and the row accessors that index
        ''' by it would then fail.
        ''' </summary>
        Public ReadOnly Property TemplateIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TemplateID")
            End Get
        End Property

        Public ReadOnly Property ProjectTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProjectType")
            End Get
        End Property

        Public ReadOnly Property ProjectTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProjectTypeID")
            End Get
        End Property

        Public ReadOnly Property MustConfirmColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MustConfirm")
            End Get
        End Property

        Public ReadOnly Property PriorityColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Priority")
            End Get
        End Property

        Public ReadOnly Property DateDueDaysColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateDueDays")
            End Get
        End Property

        Public ReadOnly Property ReminderDateDaysColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReminderDateDays")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property ProjectTypeID1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("ProjectTypeID1")
            End Get
        End Property

        Public ReadOnly Property ProjectType1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("ProjectType1")
            End Get
        End Property

        Public ReadOnly Property Descr1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr1")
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
        ''' Equals Rows.Count, which still includes rows marked Deleted until AcceptChanges or an
        ''' update removes them. A loop over Count can therefore reach rows whose current values
        ''' cannot be read.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Indexes straight into Rows, so an index outside 0 to Count minus 1 throws. The cast
        ''' succeeds because NewRowFromBuilder makes every row of this table a ProjectTemplateRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ProjectTemplateRow
            Get
                Return CType(Me.Rows(index), ProjectTemplateRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised from the On* overrides below, after the base DataTable events for the same
        ''' change. Handlers of the typed events therefore run after handlers attached to
        ''' RowChanging, RowChanged, RowDeleting and RowDeleted.
        ''' </summary>
        Public Event ProjectTemplateRowChanging As ProjectTemplateRowChangeEventHandler
        Public Event ProjectTemplateRowChanged As ProjectTemplateRowChangeEventHandler
        Public Event ProjectTemplateRowDeleting As ProjectTemplateRowChangeEventHandler
        Public Event ProjectTemplateRowDeleted As ProjectTemplateRowChangeEventHandler

        ''' <summary>
        ''' Rows.Add throws if the row already belongs to this table or to another table. The row
        ''' must come from NewProjectTemplateRow of this table.
        ''' </summary>
        Public Overloads Sub AddProjectTemplateRow(ByVal row As ProjectTemplateRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Creates the row, fills all thirteen columns by position and adds it in one call. The
        ''' array order must match the column order in the constructor. If a column were inserted or
        ''' moved there, values would land in the wrong columns or fail the column's type
        ''' conversion. The value-type parameters cannot carry DBNull, so use NewProjectTemplateRow
        ''' and the SetXNull methods for a row with null numbers, flags or dates.
        ''' </summary>
        Public Overloads Function AddProjectTemplateRow(ByVal TemplateID As Integer, ByVal ProjectType As String, ByVal ProjectTypeID As Integer, ByVal MustConfirm As Boolean, ByVal Priority As Integer, ByVal DateDueDays As Integer, ByVal ReminderDateDays As Integer, ByVal Descr As String, ByVal ProjectTypeID1 As Integer, ByVal ProjectType1 As String, ByVal Descr1 As String, ByVal DateCreated As Date, ByVal DateChanged As Date) As ProjectTemplateRow
            Dim row As ProjectTemplateRow = CType(Me.NewRow, ProjectTemplateRow)
            row.ItemArray = New Object() {TemplateID, ProjectType, ProjectTypeID, MustConfirm, Priority, DateDueDays, ReminderDateDays, Descr, ProjectTypeID1, ProjectType1, Descr1, DateCreated, DateChanged}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The new row is detached: it has the table's schema but is not in Rows until passed to
        ''' AddProjectTemplateRow. The cast holds because NewRow goes through NewRowFromBuilder.
        ''' </summary>
        Public Function NewProjectTemplateRow() As ProjectTemplateRow
            Return CType(Me.NewRow, ProjectTemplateRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out entirely instead of leaving it marked Deleted. A later
        ''' adapter update therefore sends no delete for it; call Delete on the row when the
        ''' database row must go.
        ''' </summary>
        Public Sub RemoveProjectTemplateRow(ByVal row As ProjectTemplateRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows, including rows marked Deleted. Items come out typed as Object and need
        ''' a cast to ProjectTemplateRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Called by DataTable when it clones or copies itself, so the copy keeps the typed class
        ''' and its typed members.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ProjectTemplateDataTable()
        End Function

        ''' <summary>
        ''' The single point where rows of this table are built. It is why every cast from DataRow
        ''' to ProjectTemplateRow in this class succeeds.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ProjectTemplateRow(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable which type to use when it allocates row arrays, such as the result of
        ''' Select. Those arrays can then be cast to ProjectTemplateRow().
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ProjectTemplateRow)
        End Function

        ''' <summary>
        ''' The base call runs first so the untyped RowChanged handlers see the change before the
        ''' typed event. e.Action is passed on unchanged, for example Add, Change or Commit.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ProjectTemplateRowChanged(Me, New ProjectTemplateRowChangeEvent(CType(e.Row, ProjectTemplateRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the change is applied. An exception thrown from a handler here propagates
        ''' out of the assignment or Add that triggered it.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ProjectTemplateRowChanging(Me, New ProjectTemplateRowChangeEvent(CType(e.Row, ProjectTemplateRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ProjectTemplateRowDeleted(Me, New ProjectTemplateRowChangeEvent(CType(e.Row, ProjectTemplateRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised when Delete is called, while the row's values are still readable. In the matching
        ''' Deleted event the row is already marked Deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ProjectTemplateRowDeleting(Me, New ProjectTemplateRowChangeEvent(CType(e.Row, ProjectTemplateRow), e.Action))
        End Sub
    End Class

    Partial Public Class ProjectTemplateRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Cached at construction from the row's own table, so each accessor resolves its column
        ''' without casting Table again.
        ''' </summary>
        Private tableProjectTemplate As ProjectTemplateDataTable

        ''' <summary>
        ''' Friend so that, outside this assembly, rows can only be created through the table's
        ''' NewRow path.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProjectTemplate = CType(Me.Table, ProjectTemplateDataTable)
        End Sub

        Public Property TemplateID() As Integer
            Get
                ' CType throws InvalidCastException when the cell holds DBNull. For example, after
                ' SetTemplateIDNull, reading TemplateID throws, so check IsTemplateIDNull first.
                ' The same holds for every typed getter below.
                Return CType(Me(Me.tableProjectTemplate.TemplateIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProjectTemplate.TemplateIDColumn) = value
            End Set
        End Property

        Public Function IsTemplateIDNull() As Boolean
            ' Tests the current version of the cell. For a row marked Deleted, IsNull itself
            ' throws because no current version exists.
            Return Me.IsNull(Me.tableProjectTemplate.TemplateIDColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull.Value rather than a default such as 0. The row then reports the column as
        ''' null and the getter throws until a real value is set.
        ''' </summary>
        Public Sub SetTemplateIDNull()
            Me(Me.tableProjectTemplate.TemplateIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ProjectType() As String
            Get
                ' String columns behave like the numeric ones: CType of DBNull to String throws
                ' rather than returning Nothing or an empty string. Guard with IsProjectTypeNull.
                Return CType(Me(Me.tableProjectTemplate.ProjectTypeColumn), String)
            End Get
            Set(ByVal value As String)
                ' Assigning Nothing to a string property stores it through the DataRow indexer.
                ' The typed setter itself adds no null check.
                Me(Me.tableProjectTemplate.ProjectTypeColumn) = value
            End Set
        End Property

        Public Function IsProjectTypeNull() As Boolean
            Return Me.IsNull(Me.tableProjectTemplate.ProjectTypeColumn)
        End Function

        Public Sub SetProjectTypeNull()
            Me(Me.tableProjectTemplate.ProjectTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property ProjectTypeID() As Integer
            Get
                Return CType(Me(Me.tableProjectTemplate.ProjectTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProjectTemplate.ProjectTypeIDColumn) = value
            End Set
        End Property

        Public Function IsProjectTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableProjectTemplate.ProjectTypeIDColumn)
        End Function

        Public Sub SetProjectTypeIDNull()
            Me(Me.tableProjectTemplate.ProjectTypeIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A DBNull flag cannot be read as False; IsMustConfirmNull must be tested before the
        ''' getter.
        ''' </summary>
        Public Property MustConfirm() As Boolean
            Get
                Return CType(Me(Me.tableProjectTemplate.MustConfirmColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProjectTemplate.MustConfirmColumn) = value
            End Set
        End Property

        Public Function IsMustConfirmNull() As Boolean
            Return Me.IsNull(Me.tableProjectTemplate.MustConfirmColumn)
        End Function

        Public Sub SetMustConfirmNull()
            Me(Me.tableProjectTemplate.MustConfirmColumn) = System.Convert.DBNull
        End Sub

        Public Property Priority() As Integer
            Get
                Return CType(Me(Me.tableProjectTemplate.PriorityColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProjectTemplate.PriorityColumn) = value
            End Set
        End Property

        Public Function IsPriorityNull() As Boolean
            Return Me.IsNull(Me.tableProjectTemplate.PriorityColumn)
        End Function

        Public Sub SetPriorityNull()
            Me(Me.tableProjectTemplate.PriorityColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DateDueDays and ReminderDateDays are plain integers stored without range checks. Zero
        ''' and negative values are accepted as they are.
        ''' </summary>
        Public Property DateDueDays() As Integer
            Get
                Return CType(Me(Me.tableProjectTemplate.DateDueDaysColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProjectTemplate.DateDueDaysColumn) = value
            End Set
        End Property

        Public Function IsDateDueDaysNull() As Boolean
            Return Me.IsNull(Me.tableProjectTemplate.DateDueDaysColumn)
        End Function

        Public Sub SetDateDueDaysNull()
            Me(Me.tableProjectTemplate.DateDueDaysColumn) = System.Convert.DBNull
        End Sub

        Public Property ReminderDateDays() As Integer
            Get
                Return CType(Me(Me.tableProjectTemplate.ReminderDateDaysColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProjectTemplate.ReminderDateDaysColumn) = value
            End Set
        End Property

        Public Function IsReminderDateDaysNull() As Boolean
            Return Me.IsNull(Me.tableProjectTemplate.ReminderDateDaysColumn)
        End Function

        Public Sub SetReminderDateDaysNull()
            Me(Me.tableProjectTemplate.ReminderDateDaysColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableProjectTemplate.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProjectTemplate.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableProjectTemplate.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableProjectTemplate.DescrColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ProjectTypeID1, ProjectType1 and Descr1 are independent columns. Nothing in this class
        ''' keeps them equal to ProjectTypeID, ProjectType or Descr.
        ''' </summary>
        Public Property ProjectTypeID1() As Integer
            Get
                Return CType(Me(Me.tableProjectTemplate.ProjectTypeID1Column), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProjectTemplate.ProjectTypeID1Column) = value
            End Set
        End Property

        Public Function IsProjectTypeID1Null() As Boolean
            Return Me.IsNull(Me.tableProjectTemplate.ProjectTypeID1Column)
        End Function

        Public Sub SetProjectTypeID1Null()
            Me(Me.tableProjectTemplate.ProjectTypeID1Column) = System.Convert.DBNull
        End Sub

        Public Property ProjectType1() As String
            Get
                Return CType(Me(Me.tableProjectTemplate.ProjectType1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProjectTemplate.ProjectType1Column) = value
            End Set
        End Property

        Public Function IsProjectType1Null() As Boolean
            Return Me.IsNull(Me.tableProjectTemplate.ProjectType1Column)
        End Function

        Public Sub SetProjectType1Null()
            Me(Me.tableProjectTemplate.ProjectType1Column) = System.Convert.DBNull
        End Sub

        Public Property Descr1() As String
            Get
                Return CType(Me(Me.tableProjectTemplate.Descr1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProjectTemplate.Descr1Column) = value
            End Set
        End Property

        Public Function IsDescr1Null() As Boolean
            Return Me.IsNull(Me.tableProjectTemplate.Descr1Column)
        End Function

        Public Sub SetDescr1Null()
            Me(Me.tableProjectTemplate.Descr1Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Dates are stored as given, including their Kind and time part. The table applies no
        ''' conversion.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableProjectTemplate.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProjectTemplate.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableProjectTemplate.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableProjectTemplate.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Like every setter here, this raises the table's RowChanging and RowChanged events
        ''' through the overrides above. For a row already in Rows, it also sets the row state to
        ''' Modified.
        ''' </summary>
        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableProjectTemplate.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProjectTemplate.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableProjectTemplate.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableProjectTemplate.DateChangedColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Arguments for the four typed events. It pairs the row with the DataRowAction that the base
    ''' event reported.
    ''' </summary>
    Public Class ProjectTemplateRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As ProjectTemplateRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Stores the row and action as given. The row is the live table row, so a handler that
        ''' changes its values changes the table.
        ''' </summary>
        Public Sub New(ByVal row As ProjectTemplateRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ProjectTemplateRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Distinguishes, for example, an Add from a Change or a Commit within the same
        ''' ProjectTemplateRowChanged event.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
