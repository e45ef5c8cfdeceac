''' <summary>
''' Typed DataSet dsCommittee: Committee.
''' Tables and columns are those that frmCommitteeBrowser, frmCommitteeMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsCommittee")>
Partial Public Class dsCommittee
    Inherits System.Data.DataSet

    ''' <summary>
    ''' The typed Committee property reads this cached table, so it must be the same object that
    ''' Tables holds. The constructor sets it, and InitVars sets it again after a clone.
    ''' </summary>
    Private tableCommittee As CommitteeDataTable

    ''' <summary>
    ''' Creates and registers the single Committee table, so every new dsCommittee already has all
    ''' 21 columns.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsCommittee"
        Me.Namespace = "http://www.tempuri.org/dsCommittee.xsd"
        Me.tableCommittee = New CommitteeDataTable()
        MyBase.Tables.Add(Me.tableCommittee)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Committee() As CommitteeDataTable
        Get
            Return Me.tableCommittee
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone produces a new dsCommittee with a copied schema but no rows. InitVars then
    ''' points the clone's field at the table in the clone's own Tables collection, so the Committee
    ''' property and Tables agree.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsCommittee = CType(MyBase.Clone, dsCommittee)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Finds the table by the name "Committee". A missing table leaves the field Nothing, and a
    ''' table of another class under that name makes the cast throw InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableCommittee = CType(MyBase.Tables("Committee"), CommitteeDataTable)
    End Sub

    ''' <summary>
    ''' The four typed Committee row events share this signature, and each handler receives a
    ''' CommitteeRowChangeEvent whose Row is already a CommitteeRow.
    ''' </summary>
    Public Delegate Sub CommitteeRowChangeEventHandler(ByVal sender As Object, ByVal e As CommitteeRowChangeEvent)

    <System.Serializable()>
    Partial Public Class CommitteeDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The Add order sets ordinals 0 to 20, which AddCommitteeRow relies on. For example,
        ''' Active is at 5, StartDate at 7, IsPublic at 14 and MeetZipExt at 20. No AllowDBNull,
        ''' default value or key is set, so the Boolean and Date columns hold DBNull until a value
        ''' is assigned, not False or Date.MinValue.
        ''' </summary>
        Public Sub New()
            MyBase.New("Committee")
            Me.Columns.Add("CommitteeID", GetType(Integer))
            Me.Columns.Add("AffCode", GetType(String))
            Me.Columns.Add("CommitteeType", GetType(String))
            Me.Columns.Add("Name", GetType(String))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("Active", GetType(Boolean))
            Me.Columns.Add("OnGoing", GetType(Boolean))
            Me.Columns.Add("StartDate", GetType(Date))
            Me.Columns.Add("EndDate", GetType(Date))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ChangedBy", GetType(String))
            Me.Columns.Add("AssignedTo", GetType(String))
            Me.Columns.Add("Notes", GetType(String))
            Me.Columns.Add("IsPublic", GetType(Boolean))
            Me.Columns.Add("MeetAddress1", GetType(String))
            Me.Columns.Add("MeetAddress2", GetType(String))
            Me.Columns.Add("MeetCity", GetType(String))
            Me.Columns.Add("MeetState", GetType(String))
            Me.Columns.Add("MeetZip", GetType(String))
            Me.Columns.Add("MeetZipExt", GetType(String))
        End Sub

        ''' <summary>
        ''' Looks up the column by name on every call instead of caching it. A renamed column makes
        ''' this return Nothing, and each typed accessor that uses it then fails.
        ''' </summary>
        Public ReadOnly Property CommitteeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CommitteeID")
            End Get
        End Property

        Public ReadOnly Property AffCodeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AffCode")
            End Get
        End Property

        Public ReadOnly Property CommitteeTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CommitteeType")
            End Get
        End Property

        ''' <summary>
        ''' Refers to the column whose name is "Name"; it is separate from the table's own name,
        ''' "Committee".
        ''' </summary>
        Public ReadOnly Property NameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Name")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property ActiveColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Active")
            End Get
        End Property

        Public ReadOnly Property OnGoingColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OnGoing")
            End Get
        End Property

        Public ReadOnly Property StartDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("StartDate")
            End Get
        End Property

        Public ReadOnly Property EndDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EndDate")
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

        Public ReadOnly Property AssignedToColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AssignedTo")
            End Get
        End Property

        Public ReadOnly Property NotesColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Notes")
            End Get
        End Property

        Public ReadOnly Property IsPublicColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("IsPublic")
            End Get
        End Property

        Public ReadOnly Property MeetAddress1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("MeetAddress1")
            End Get
        End Property

        Public ReadOnly Property MeetAddress2Column() As System.Data.DataColumn
            Get
                Return Me.Columns("MeetAddress2")
            End Get
        End Property

        Public ReadOnly Property MeetCityColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MeetCity")
            End Get
        End Property

        Public ReadOnly Property MeetStateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MeetState")
            End Get
        End Property

        Public ReadOnly Property MeetZipColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MeetZip")
            End Get
        End Property

        Public ReadOnly Property MeetZipExtColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MeetZipExt")
            End Get
        End Property

        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted whose changes have not yet
        ''' been accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Throws IndexOutOfRangeException for an index that is negative or not below Count. The
        ''' cast holds because this table creates only CommitteeRow objects.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As CommitteeRow
            Get
                Return CType(Me.Rows(index), CommitteeRow)
            End Get
        End Property

        Public Event CommitteeRowChanging As CommitteeRowChangeEventHandler
        Public Event CommitteeRowChanged As CommitteeRowChangeEventHandler
        Public Event CommitteeRowDeleting As CommitteeRowChangeEventHandler
        Public Event CommitteeRowDeleted As CommitteeRowChangeEventHandler

        ''' <summary>
        ''' Accepts only a row created by NewCommitteeRow on this same table that has not yet been
        ''' added; anything else makes Rows.Add throw.
        ''' </summary>
        Public Overloads Sub AddCommitteeRow(ByVal row As CommitteeRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Assigns all 21 arguments to ItemArray in column order, adds the row, and returns it,
        ''' raising RowChanging and RowChanged with DataRowAction.Add. If two Date arguments are
        ''' swapped, such as StartDate and EndDate, no error occurs because both columns are Date.
        ''' Active, OnGoing, IsPublic and the four Date parameters are value types and cannot carry
        ''' DBNull, so a row with an unknown EndDate has to be built with NewCommitteeRow and
        ''' SetEndDateNull.
        ''' </summary>
        Public Overloads Function AddCommitteeRow(ByVal CommitteeID As Integer, ByVal AffCode As String, ByVal CommitteeType As String, ByVal Name As String, ByVal Descr As String, ByVal Active As Boolean, ByVal OnGoing As Boolean, ByVal StartDate As Date, ByVal EndDate As Date, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ChangedBy As String, ByVal AssignedTo As String, ByVal Notes As String, ByVal IsPublic As Boolean, ByVal MeetAddress1 As String, ByVal MeetAddress2 As String, ByVal MeetCity As String, ByVal MeetState As String, ByVal MeetZip As String, ByVal MeetZipExt As String) As CommitteeRow
            Dim row As CommitteeRow = CType(Me.NewRow, CommitteeRow)
            row.ItemArray = New Object() {CommitteeID, AffCode, CommitteeType, Name, Descr, Active, OnGoing, StartDate, EndDate, DateCreated, DateChanged, ChangedBy, AssignedTo, Notes, IsPublic, MeetAddress1, MeetAddress2, MeetCity, MeetState, MeetZip, MeetZipExt}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The returned row is detached, with all columns DBNull. Setting its properties raises no
        ''' table events until it is added.
        ''' </summary>
        Public Function NewCommitteeRow() As CommitteeRow
            Return CType(Me.NewRow, CommitteeRow)
        End Function

        ''' <summary>
        ''' Removes the row from the table entirely instead of marking it Deleted, so an adapter has
        ''' no deleted row to send afterwards. Calling Delete on the row leaves it marked for the
        ''' adapter.
        ''' </summary>
        Public Sub RemoveCommitteeRow(ByVal row As CommitteeRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' For Each over the table yields Object items taken from Rows; callers cast them to
        ''' CommitteeRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable.Clone and Copy call this method, so copied tables keep the CommitteeDataTable
        ''' type and its typed members.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New CommitteeDataTable()
        End Function

        ''' <summary>
        ''' Every row the table creates, through NewRow or through the base table's loading, is
        ''' built here as a CommitteeRow. That is what makes the casts to CommitteeRow in Item,
        ''' AddCommitteeRow and the events valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New CommitteeRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base DataTable which row class it holds, so arrays of rows it builds
        ''' internally use CommitteeRow.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CommitteeRow)
        End Function

        ''' <summary>
        ''' The base method runs before the typed event is raised, so untyped RowChanged handlers
        ''' see the change first.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CommitteeRowChanged(Me, New CommitteeRowChangeEvent(CType(e.Row, CommitteeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CommitteeRowChanging(Me, New CommitteeRowChangeEvent(CType(e.Row, CommitteeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CommitteeRowDeleted(Me, New CommitteeRowChangeEvent(CType(e.Row, CommitteeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before a row is deleted, with e.Action set to Delete.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CommitteeRowDeleting(Me, New CommitteeRowChangeEvent(CType(e.Row, CommitteeRow), e.Action))
        End Sub
    End Class

    Partial Public Class CommitteeRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Cached once per row in the constructor; the Table that the builder supplies is always a
        ''' CommitteeDataTable.
        ''' </summary>
        Private tableCommittee As CommitteeDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCommittee = CType(Me.Table, CommitteeDataTable)
        End Sub

        ''' <summary>
        ''' The getter throws InvalidCastException while the value is DBNull, which is the state of
        ''' every new row. Test IsCommitteeIDNull before reading.
        ''' </summary>
        Public Property CommitteeID() As Integer
            Get
                Return CType(Me(Me.tableCommittee.CommitteeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCommittee.CommitteeIDColumn) = value
            End Set
        End Property

        Public Function IsCommitteeIDNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.CommitteeIDColumn)
        End Function

        Public Sub SetCommitteeIDNull()
            Me(Me.tableCommittee.CommitteeIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Converting DBNull to String with CType throws, so a null AffCode does not read as
        ''' Nothing. Check IsAffCodeNull first.
        ''' </summary>
        Public Property AffCode() As String
            Get
                Return CType(Me(Me.tableCommittee.AffCodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommittee.AffCodeColumn) = value
            End Set
        End Property

        Public Function IsAffCodeNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.AffCodeColumn)
        End Function

        Public Sub SetAffCodeNull()
            Me(Me.tableCommittee.AffCodeColumn) = System.Convert.DBNull
        End Sub

        Public Property CommitteeType() As String
            Get
                Return CType(Me(Me.tableCommittee.CommitteeTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommittee.CommitteeTypeColumn) = value
            End Set
        End Property

        Public Function IsCommitteeTypeNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.CommitteeTypeColumn)
        End Function

        Public Sub SetCommitteeTypeNull()
            Me(Me.tableCommittee.CommitteeTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property Name() As String
            Get
                Return CType(Me(Me.tableCommittee.NameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommittee.NameColumn) = value
            End Set
        End Property

        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.NameColumn)
        End Function

        Public Sub SetNameNull()
            Me(Me.tableCommittee.NameColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableCommittee.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommittee.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableCommittee.DescrColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A null Active does not read as False. The cast from DBNull throws, so callers must check
        ''' IsActiveNull.
        ''' </summary>
        Public Property Active() As Boolean
            Get
                Return CType(Me(Me.tableCommittee.ActiveColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableCommittee.ActiveColumn) = value
            End Set
        End Property

        Public Function IsActiveNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.ActiveColumn)
        End Function

        Public Sub SetActiveNull()
            Me(Me.tableCommittee.ActiveColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' OnGoing and the date columns are stored independently; the row does not tie OnGoing to
        ''' whether EndDate is set.
        ''' </summary>
        Public Property OnGoing() As Boolean
            Get
                Return CType(Me(Me.tableCommittee.OnGoingColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableCommittee.OnGoingColumn) = value
            End Set
        End Property

        Public Function IsOnGoingNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.OnGoingColumn)
        End Function

        Public Sub SetOnGoingNull()
            Me(Me.tableCommittee.OnGoingColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Reading a DBNull StartDate throws rather than yielding Date.MinValue. The row does not
        ''' check StartDate against EndDate.
        ''' </summary>
        Public Property StartDate() As Date
            Get
                Return CType(Me(Me.tableCommittee.StartDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCommittee.StartDateColumn) = value
            End Set
        End Property

        Public Function IsStartDateNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.StartDateColumn)
        End Function

        Public Sub SetStartDateNull()
            Me(Me.tableCommittee.StartDateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' EndDate follows the same DBNull rule as StartDate; SetEndDateNull stores DBNull, which
        ''' IsEndDateNull then reports.
        ''' </summary>
        Public Property EndDate() As Date
            Get
                Return CType(Me(Me.tableCommittee.EndDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCommittee.EndDateColumn) = value
            End Set
        End Property

        Public Function IsEndDateNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.EndDateColumn)
        End Function

        Public Sub SetEndDateNull()
            Me(Me.tableCommittee.EndDateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The row does not fill this column itself; it changes only when a caller assigns it or
        ''' when the table is loaded.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableCommittee.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCommittee.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableCommittee.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Assigning DateChanged does not touch ChangedBy or any other column; callers must keep
        ''' them together if both are wanted.
        ''' </summary>
        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableCommittee.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCommittee.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableCommittee.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Return CType(Me(Me.tableCommittee.ChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommittee.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableCommittee.ChangedByColumn) = System.Convert.DBNull
        End Sub

        Public Property AssignedTo() As String
            Get
                Return CType(Me(Me.tableCommittee.AssignedToColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommittee.AssignedToColumn) = value
            End Set
        End Property

        Public Function IsAssignedToNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.AssignedToColumn)
        End Function

        Public Sub SetAssignedToNull()
            Me(Me.tableCommittee.AssignedToColumn) = System.Convert.DBNull
        End Sub

        Public Property Notes() As String
            Get
                Return CType(Me(Me.tableCommittee.NotesColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommittee.NotesColumn) = value
            End Set
        End Property

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            Me(Me.tableCommittee.NotesColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' This property is named IsPublic, so its null test below is named IsIsPublicNull.
        ''' </summary>
        Public Property IsPublic() As Boolean
            Get
                Return CType(Me(Me.tableCommittee.IsPublicColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableCommittee.IsPublicColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Reports True when the value is DBNull, and reading IsPublic in that state would throw.
        ''' </summary>
        Public Function IsIsPublicNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.IsPublicColumn)
        End Function

        Public Sub SetIsPublicNull()
            Me(Me.tableCommittee.IsPublicColumn) = System.Convert.DBNull
        End Sub

        Public Property MeetAddress1() As String
            Get
                Return CType(Me(Me.tableCommittee.MeetAddress1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommittee.MeetAddress1Column) = value
            End Set
        End Property

        Public Function IsMeetAddress1Null() As Boolean
            Return Me.IsNull(Me.tableCommittee.MeetAddress1Column)
        End Function

        Public Sub SetMeetAddress1Null()
            Me(Me.tableCommittee.MeetAddress1Column) = System.Convert.DBNull
        End Sub

        Public Property MeetAddress2() As String
            Get
                Return CType(Me(Me.tableCommittee.MeetAddress2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommittee.MeetAddress2Column) = value
            End Set
        End Property

        Public Function IsMeetAddress2Null() As Boolean
            Return Me.IsNull(Me.tableCommittee.MeetAddress2Column)
        End Function

        Public Sub SetMeetAddress2Null()
            Me(Me.tableCommittee.MeetAddress2Column) = System.Convert.DBNull
        End Sub

        Public Property MeetCity() As String
            Get
                Return CType(Me(Me.tableCommittee.MeetCityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommittee.MeetCityColumn) = value
            End Set
        End Property

        Public Function IsMeetCityNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.MeetCityColumn)
        End Function

        Public Sub SetMeetCityNull()
            Me(Me.tableCommittee.MeetCityColumn) = System.Convert.DBNull
        End Sub

        Public Property MeetState() As String
            Get
                Return CType(Me(Me.tableCommittee.MeetStateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommittee.MeetStateColumn) = value
            End Set
        End Property

        Public Function IsMeetStateNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.MeetStateColumn)
        End Function

        Public Sub SetMeetStateNull()
            Me(Me.tableCommittee.MeetStateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' MeetZip and MeetZipExt are separate String columns, and the row checks neither their
        ''' length nor their format.
        ''' </summary>
        Public Property MeetZip() As String
            Get
                Return CType(Me(Me.tableCommittee.MeetZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommittee.MeetZipColumn) = value
            End Set
        End Property

        Public Function IsMeetZipNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.MeetZipColumn)
        End Function

        Public Sub SetMeetZipNull()
            Me(Me.tableCommittee.MeetZipColumn) = System.Convert.DBNull
        End Sub

        Public Property MeetZipExt() As String
            Get
                Return CType(Me(Me.tableCommittee.MeetZipExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommittee.MeetZipExtColumn) = value
            End Set
        End Property

        Public Function IsMeetZipExtNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.MeetZipExtColumn)
        End Function

        ''' <summary>
        ''' After this call, IsMeetZipExtNull returns True and reading MeetZipExt throws until a new
        ''' value is assigned.
        ''' </summary>
        Public Sub SetMeetZipExtNull()
            Me(Me.tableCommittee.MeetZipExtColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Holds the row and action passed to the typed Committee events. Both are set once in the
    ''' constructor and exposed read-only.
    ''' </summary>
    Public Class CommitteeRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As CommitteeRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As CommitteeRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CommitteeRow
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
