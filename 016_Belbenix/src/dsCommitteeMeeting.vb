''' <summary>
''' Typed DataSet dsCommitteeMeeting: CommitteeMeeting.
''' Tables and columns are those that frmCommitteeMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsCommitteeMeeting")>
Partial Public Class dsCommitteeMeeting
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Holds the set's only table. The CommitteeMeeting property returns this field, so it has to
    ''' point at the table inside this instance's Tables collection. That is why Clone re-points it
    ''' through InitVars.
    ''' </summary>
    Private tableCommitteeMeeting As CommitteeMeetingDataTable

    ''' <summary>
    ''' Builds the schema right away. The typed table and all its columns exist as soon as the set
    ''' is constructed, before any fill, so callers can bind to an empty set or read its column
    ''' objects.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName and Namespace become the root element name and namespace when the set is
        ' written to or read from XML. Changing either one changes the XML that other code sees.
        Me.DataSetName = "dsCommitteeMeeting"
        Me.Namespace = "http://www.tempuri.org/dsCommitteeMeeting.xsd"
        Me.tableCommitteeMeeting = New CommitteeMeetingDataTable()
        ' Adding through MyBase.Tables registers the table under the name "CommitteeMeeting",
        ' which is the key InitVars uses to find it again.
        MyBase.Tables.Add(Me.tableCommitteeMeeting)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CommitteeMeeting() As CommitteeMeetingDataTable
        Get
            ' Returns the cached field instead of looking the table up by name. It is only as
            ' current as the last assignment made by the constructor or by InitVars.
            Return Me.tableCommitteeMeeting
        End Get
    End Property

    ''' <summary>
    ''' DataSet.Clone copies the schema but no rows. The typed clone's cached field can disagree
    ''' with its own Tables collection until InitVars runs.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        ' The cast holds because the base Clone builds an instance of the runtime type, and the
        ' table inside it is recreated through CreateInstance, so it stays typed.
        Dim cln As dsCommitteeMeeting = CType(MyBase.Clone, dsCommitteeMeeting)
        ' Without this call, the clone's CommitteeMeeting property would keep the table its own
        ' constructor created. That table need not be the one now held in the clone's Tables, so
        ' rows added through the property could end up outside the cloned set.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up again by name. If no table of that name is present, the field becomes
    ''' Nothing; if a table of that name exists but is a plain DataTable, the CType throws
    ''' InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableCommitteeMeeting = CType(MyBase.Tables("CommitteeMeeting"), CommitteeMeetingDataTable)
    End Sub

    ''' <summary>
    ''' One signature serves all four row events. The sender is the table, and e carries the row,
    ''' already cast to CommitteeMeetingRow, together with the DataRowAction.
    ''' </summary>
    Public Delegate Sub CommitteeMeetingRowChangeEventHandler(ByVal sender As Object, ByVal e As CommitteeMeetingRowChangeEvent)

    <System.Serializable()>
    Partial Public Class CommitteeMeetingDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The order of these adds fixes each column's ordinal: MeetingID is 0, Title 2,
        ''' MeetingDate 4, DateCreated 15 and ChangedBy 17. The ItemArray in AddCommitteeMeetingRow
        ''' depends on that order. No primary key, unique constraint or AllowDBNull setting is made,
        ''' so the table accepts duplicate MeetingID values and DBNull in every column.
        ''' </summary>
        Public Sub New()
            ' This table name is the one InitVars passes to Tables to find the table again.
            MyBase.New("CommitteeMeeting")
            Me.Columns.Add("MeetingID", GetType(Integer))
            Me.Columns.Add("CommitteeID", GetType(Integer))
            Me.Columns.Add("Title", GetType(String))
            Me.Columns.Add("Purpose", GetType(String))
            Me.Columns.Add("MeetingDate", GetType(Date))
            ' MeetingTime is plain text kept apart from MeetingDate, so the table does no time
            ' parsing or checking on it.
            Me.Columns.Add("MeetingTime", GetType(String))
            Me.Columns.Add("MeetingAgenda", GetType(String))
            Me.Columns.Add("MeetingMinutes", GetType(String))
            Me.Columns.Add("Notes", GetType(String))
            Me.Columns.Add("MeetingAddress1", GetType(String))
            Me.Columns.Add("MeetingAddress2", GetType(String))
            Me.Columns.Add("MeetingCity", GetType(String))
            Me.Columns.Add("MeetingState", GetType(String))
            Me.Columns.Add("MeetingZip", GetType(String))
            Me.Columns.Add("MeetingZipExt", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ChangedBy", GetType(String))
        End Sub

        ''' <summary>
        ''' Each column accessor looks its column up by name on every call. If a name here stops
        ''' matching the constructor, the accessor returns Nothing and the typed row members that
        ''' use it fail.
        ''' </summary>
        Public ReadOnly Property MeetingIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MeetingID")
            End Get
        End Property

        Public ReadOnly Property CommitteeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CommitteeID")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property PurposeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Purpose")
            End Get
        End Property

        Public ReadOnly Property MeetingDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MeetingDate")
            End Get
        End Property

        Public ReadOnly Property MeetingTimeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MeetingTime")
            End Get
        End Property

        Public ReadOnly Property MeetingAgendaColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MeetingAgenda")
            End Get
        End Property

        Public ReadOnly Property MeetingMinutesColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MeetingMinutes")
            End Get
        End Property

        Public ReadOnly Property NotesColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Notes")
            End Get
        End Property

        Public ReadOnly Property MeetingAddress1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("MeetingAddress1")
            End Get
        End Property

        Public ReadOnly Property MeetingAddress2Column() As System.Data.DataColumn
            Get
                Return Me.Columns("MeetingAddress2")
            End Get
        End Property

        Public ReadOnly Property MeetingCityColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MeetingCity")
            End Get
        End Property

        Public ReadOnly Property MeetingStateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MeetingState")
            End Get
        End Property

        Public ReadOnly Property MeetingZipColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MeetingZip")
            End Get
        End Property

        Public ReadOnly Property MeetingZipExtColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MeetingZipExt")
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

        Public ReadOnly Property ChangedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ChangedBy")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                ' Counts every entry in Rows, including rows marked Deleted, which stay in the
                ' collection until AcceptChanges.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CommitteeMeetingRow
            Get
                ' An index outside 0 to Count-1 throws from the Rows indexer. The cast holds
                ' because NewRowFromBuilder makes every row of this table a CommitteeMeetingRow.
                Return CType(Me.Rows(index), CommitteeMeetingRow)
            End Get
        End Property

        ''' <summary>
        ''' The On... overrides below raise these events after the base DataTable events, passing
        ''' the row already typed.
        ''' </summary>
        Public Event CommitteeMeetingRowChanging As CommitteeMeetingRowChangeEventHandler
        Public Event CommitteeMeetingRowChanged As CommitteeMeetingRowChangeEventHandler
        Public Event CommitteeMeetingRowDeleting As CommitteeMeetingRowChangeEventHandler
        Public Event CommitteeMeetingRowDeleted As CommitteeMeetingRowChangeEventHandler

        Public Overloads Sub AddCommitteeMeetingRow(ByVal row As CommitteeMeetingRow)
            ' The row must be a detached row created by this table, for example by
            ' NewCommitteeMeetingRow; Rows.Add rejects a row that already belongs to a table.
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The Date parameters cannot be null, so this overload cannot leave MeetingDate,
        ''' DateCreated or DateChanged as DBNull. For such rows, use NewCommitteeMeetingRow, call
        ''' the Set...Null methods, then add the row.
        ''' </summary>
        Public Overloads Function AddCommitteeMeetingRow(ByVal MeetingID As Integer, ByVal CommitteeID As Integer, ByVal Title As String, ByVal Purpose As String, ByVal MeetingDate As Date, ByVal MeetingTime As String, ByVal MeetingAgenda As String, ByVal MeetingMinutes As String, ByVal Notes As String, ByVal MeetingAddress1 As String, ByVal MeetingAddress2 As String, ByVal MeetingCity As String, ByVal MeetingState As String, ByVal MeetingZip As String, ByVal MeetingZipExt As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ChangedBy As String) As CommitteeMeetingRow
            Dim row As CommitteeMeetingRow = CType(Me.NewRow, CommitteeMeetingRow)
            ' Values are assigned by position, so the array must hold all 18 values in the
            ' constructor's column order. For example, the fifth entry lands in MeetingDate
            ' (ordinal 4) and the last in ChangedBy (ordinal 17).
            row.ItemArray = New Object() {MeetingID, CommitteeID, Title, Purpose, MeetingDate, MeetingTime, MeetingAgenda, MeetingMinutes, Notes, MeetingAddress1, MeetingAddress2, MeetingCity, MeetingState, MeetingZip, MeetingZipExt, DateCreated, DateChanged, ChangedBy}
            ' Adding raises the changing and changed events with action Add, and the row enters
            ' the table in the Added state.
            Me.Rows.Add(row)
            Return row
        End Function

        Public Function NewCommitteeMeetingRow() As CommitteeMeetingRow
            ' The new row is detached: it is not in Rows and is not counted until it is passed to
            ' AddCommitteeMeetingRow.
            Return CType(Me.NewRow, CommitteeMeetingRow)
        End Function

        Public Sub RemoveCommitteeMeetingRow(ByVal row As CommitteeMeetingRow)
            ' Rows.Remove takes the row out of the collection outright rather than marking it
            ' Deleted. A later adapter Update therefore sends no delete for it; the row's own
            ' Delete marks it instead.
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Walks the underlying Rows collection. Loop items are typed as Object, can be cast to
            ' CommitteeMeetingRow, and include rows in the Deleted state.
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            ' DataTable.Clone and Copy call this to create the new instance, which keeps their
            ' copies typed. The cast in InitVars depends on it.
            Return New CommitteeMeetingDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            ' Every row this table creates, whether through NewRow or while being filled, comes
            ' from here. This is what lets every CType to CommitteeMeetingRow in this class
            ' succeed.
            Return New CommitteeMeetingRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' Tells the base table which row type to use when it allocates arrays of rows.
            Return GetType(CommitteeMeetingRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            ' The base call runs first, so plain RowChanged handlers see the change before the
            ' typed event fires. e.Action tells Add, Change, Commit and the other actions apart.
            MyBase.OnRowChanged(e)
            RaiseEvent CommitteeMeetingRowChanged(Me, New CommitteeMeetingRowChangeEvent(CType(e.Row, CommitteeMeetingRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Fires before the proposed values are committed. An exception thrown by a handler
            ' here propagates out of the call that changed the row.
            MyBase.OnRowChanging(e)
            RaiseEvent CommitteeMeetingRowChanging(Me, New CommitteeMeetingRowChangeEvent(CType(e.Row, CommitteeMeetingRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' By now the row is deleted, so reading its current typed values throws. Only the row
            ' reference and the action are dependable here.
            RaiseEvent CommitteeMeetingRowDeleted(Me, New CommitteeMeetingRowChangeEvent(CType(e.Row, CommitteeMeetingRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' Fires while the row still holds its current values, so handlers can still read them.
            RaiseEvent CommitteeMeetingRowDeleting(Me, New CommitteeMeetingRowChangeEvent(CType(e.Row, CommitteeMeetingRow), e.Action))
        End Sub
    End Class

    Partial Public Class CommitteeMeetingRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Set once when the row is built. Every typed property uses it to reach the column objects
        ''' of the row's own table.
        ''' </summary>
        Private tableCommitteeMeeting As CommitteeMeetingDataTable

        ''' <summary>
        ''' Friend, so rows come only from the table's NewRowFromBuilder. The cast throws if the
        ''' builder's table is not a CommitteeMeetingDataTable.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCommitteeMeeting = CType(Me.Table, CommitteeMeetingDataTable)
        End Sub

        Public Property MeetingID() As Integer
            Get
                ' If the column holds DBNull, this CType throws InvalidCastException, so test
                ' IsMeetingIDNull first on rows that may lack an ID.
                Return CType(Me(Me.tableCommitteeMeeting.MeetingIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Assigning a column raises the table's changing and changed events and moves an
                ' Unchanged row to Modified.
                Me(Me.tableCommitteeMeeting.MeetingIDColumn) = value
            End Set
        End Property

        Public Function IsMeetingIDNull() As Boolean
            ' True when the row's current value for the column is DBNull.
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingIDColumn)
        End Function

        Public Sub SetMeetingIDNull()
            ' DBNull is the only way to clear this Integer column, since the setter accepts only
            ' an Integer.
            Me(Me.tableCommitteeMeeting.MeetingIDColumn) = System.Convert.DBNull
        End Sub

        Public Property CommitteeID() As Integer
            Get
                Return CType(Me(Me.tableCommitteeMeeting.CommitteeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCommitteeMeeting.CommitteeIDColumn) = value
            End Set
        End Property

        Public Function IsCommitteeIDNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.CommitteeIDColumn)
        End Function

        Public Sub SetCommitteeIDNull()
            Me(Me.tableCommitteeMeeting.CommitteeIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Title() As String
            Get
                ' Text columns throw InvalidCastException on DBNull just as the numeric ones do.
                ' An empty string is a different value from DBNull; only DBNull makes IsTitleNull
                ' True.
                Return CType(Me(Me.tableCommitteeMeeting.TitleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommitteeMeeting.TitleColumn) = value
            End Set
        End Property

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.tableCommitteeMeeting.TitleColumn) = System.Convert.DBNull
        End Sub

        Public Property Purpose() As String
            Get
                Return CType(Me(Me.tableCommitteeMeeting.PurposeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommitteeMeeting.PurposeColumn) = value
            End Set
        End Property

        Public Function IsPurposeNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.PurposeColumn)
        End Function

        Public Sub SetPurposeNull()
            Me(Me.tableCommitteeMeeting.PurposeColumn) = System.Convert.DBNull
        End Sub

        Public Property MeetingDate() As Date
            Get
                ' Dates work the same way: a missing MeetingDate must be detected with
                ' IsMeetingDateNull before this getter is used.
                Return CType(Me(Me.tableCommitteeMeeting.MeetingDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCommitteeMeeting.MeetingDateColumn) = value
            End Set
        End Property

        Public Function IsMeetingDateNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingDateColumn)
        End Function

        Public Sub SetMeetingDateNull()
            Me(Me.tableCommitteeMeeting.MeetingDateColumn) = System.Convert.DBNull
        End Sub

        Public Property MeetingTime() As String
            Get
                ' Returns the stored text as is; no time formatting is applied.
                Return CType(Me(Me.tableCommitteeMeeting.MeetingTimeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommitteeMeeting.MeetingTimeColumn) = value
            End Set
        End Property

        Public Function IsMeetingTimeNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingTimeColumn)
        End Function

        Public Sub SetMeetingTimeNull()
            Me(Me.tableCommitteeMeeting.MeetingTimeColumn) = System.Convert.DBNull
        End Sub

        Public Property MeetingAgenda() As String
            Get
                Return CType(Me(Me.tableCommitteeMeeting.MeetingAgendaColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommitteeMeeting.MeetingAgendaColumn) = value
            End Set
        End Property

        Public Function IsMeetingAgendaNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingAgendaColumn)
        End Function

        Public Sub SetMeetingAgendaNull()
            Me(Me.tableCommitteeMeeting.MeetingAgendaColumn) = System.Convert.DBNull
        End Sub

        Public Property MeetingMinutes() As String
            Get
                Return CType(Me(Me.tableCommitteeMeeting.MeetingMinutesColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommitteeMeeting.MeetingMinutesColumn) = value
            End Set
        End Property

        Public Function IsMeetingMinutesNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingMinutesColumn)
        End Function

        Public Sub SetMeetingMinutesNull()
            Me(Me.tableCommitteeMeeting.MeetingMinutesColumn) = System.Convert.DBNull
        End Sub

        Public Property Notes() As String
            Get
                Return CType(Me(Me.tableCommitteeMeeting.NotesColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommitteeMeeting.NotesColumn) = value
            End Set
        End Property

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            Me(Me.tableCommitteeMeeting.NotesColumn) = System.Convert.DBNull
        End Sub

        Public Property MeetingAddress1() As String
            Get
                Return CType(Me(Me.tableCommitteeMeeting.MeetingAddress1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommitteeMeeting.MeetingAddress1Column) = value
            End Set
        End Property

        Public Function IsMeetingAddress1Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingAddress1Column)
        End Function

        Public Sub SetMeetingAddress1Null()
            Me(Me.tableCommitteeMeeting.MeetingAddress1Column) = System.Convert.DBNull
        End Sub

        Public Property MeetingAddress2() As String
            Get
                Return CType(Me(Me.tableCommitteeMeeting.MeetingAddress2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommitteeMeeting.MeetingAddress2Column) = value
            End Set
        End Property

        Public Function IsMeetingAddress2Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingAddress2Column)
        End Function

        Public Sub SetMeetingAddress2Null()
            Me(Me.tableCommitteeMeeting.MeetingAddress2Column) = System.Convert.DBNull
        End Sub

        Public Property MeetingCity() As String
            Get
                Return CType(Me(Me.tableCommitteeMeeting.MeetingCityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommitteeMeeting.MeetingCityColumn) = value
            End Set
        End Property

        Public Function IsMeetingCityNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingCityColumn)
        End Function

        Public Sub SetMeetingCityNull()
            Me(Me.tableCommitteeMeeting.MeetingCityColumn) = System.Convert.DBNull
        End Sub

        Public Property MeetingState() As String
            Get
                Return CType(Me(Me.tableCommitteeMeeting.MeetingStateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommitteeMeeting.MeetingStateColumn) = value
            End Set
        End Property

        Public Function IsMeetingStateNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingStateColumn)
        End Function

        Public Sub SetMeetingStateNull()
            Me(Me.tableCommitteeMeeting.MeetingStateColumn) = System.Convert.DBNull
        End Sub

        Public Property MeetingZip() As String
            Get
                Return CType(Me(Me.tableCommitteeMeeting.MeetingZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommitteeMeeting.MeetingZipColumn) = value
            End Set
        End Property

        Public Function IsMeetingZipNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingZipColumn)
        End Function

        Public Sub SetMeetingZipNull()
            Me(Me.tableCommitteeMeeting.MeetingZipColumn) = System.Convert.DBNull
        End Sub

        Public Property MeetingZipExt() As String
            Get
                Return CType(Me(Me.tableCommitteeMeeting.MeetingZipExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommitteeMeeting.MeetingZipExtColumn) = value
            End Set
        End Property

        Public Function IsMeetingZipExtNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingZipExtColumn)
        End Function

        Public Sub SetMeetingZipExtNull()
            Me(Me.tableCommitteeMeeting.MeetingZipExtColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                ' DateCreated is stored exactly as given; nothing in this row or table fills it
                ' in.
                Return CType(Me(Me.tableCommitteeMeeting.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCommitteeMeeting.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableCommitteeMeeting.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableCommitteeMeeting.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                ' DateChanged and ChangedBy change only when code assigns them; ordinary edits to
                ' other columns leave them as they were.
                Me(Me.tableCommitteeMeeting.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableCommitteeMeeting.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Return CType(Me(Me.tableCommitteeMeeting.ChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommitteeMeeting.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableCommitteeMeeting.ChangedByColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Arguments for the four typed row events. They capture the row and the action once, at
    ''' construction, and expose both read-only.
    ''' </summary>
    Public Class CommitteeMeetingRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As CommitteeMeetingRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As CommitteeMeetingRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CommitteeMeetingRow
            Get
                ' This is the table's own row object, so changes made through it show up in the
                ' table.
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                ' Carries the action from the base event, for example Add when a row is first
                ' added or Delete when it is deleted.
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
