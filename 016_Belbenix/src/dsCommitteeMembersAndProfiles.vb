''' <summary>
''' Typed DataSet dsCommitteeMembersAndProfiles: CommitteeMember.
''' Tables and columns are those that frmCommitteeMain, frmCommitteeMeetingInsert, frmCommitteeMeetingMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsCommitteeMembersAndProfiles")>
Partial Public Class dsCommitteeMembersAndProfiles
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the set's only table. The constructor and InitVars are the only code
    ''' that assigns it, and the CommitteeMember property hands it out. It must always be the same
    ''' object that Tables holds under "CommitteeMember".
    ''' </summary>
    Private tableCommitteeMember As CommitteeMemberDataTable

    ''' <summary>
    ''' Builds the set with exactly one empty table. The table is created and cached before it is
    ''' added to Tables, so the field and the collection entry are one object from the start.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsCommitteeMembersAndProfiles"
        Me.Namespace = "http://www.tempuri.org/dsCommitteeMembersAndProfiles.xsd"
        Me.tableCommitteeMember = New CommitteeMemberDataTable()
        MyBase.Tables.Add(Me.tableCommitteeMember)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CommitteeMember() As CommitteeMemberDataTable
        Get
            Return Me.tableCommitteeMember
        End Get
    End Property

    ''' <summary>
    ''' The base Clone produces a new set of this type with the table structure copied but no rows.
    ''' The clone's cached field need not point at the table the clone actually holds, so InitVars
    ''' re-reads it by name before the clone is returned. Without that call the clone's typed
    ''' CommitteeMember property could reach a table outside its own Tables collection.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsCommitteeMembersAndProfiles = CType(MyBase.Clone, dsCommitteeMembersAndProfiles)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Re-points the cached field at the table stored under "CommitteeMember". If no table has that
    ''' name, the lookup yields Nothing and the typed property then returns Nothing too.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableCommitteeMember = CType(MyBase.Tables("CommitteeMember"), CommitteeMemberDataTable)
    End Sub

    ''' <summary>
    ''' Handler signature shared by the four typed row events below; the raising table is passed as
    ''' sender.
    ''' </summary>
    Public Delegate Sub CommitteeMemberRowChangeEventHandler(ByVal sender As Object, ByVal e As CommitteeMemberRowChangeEvent)

    <System.Serializable()>
    Partial Public Class CommitteeMemberDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' AddCommitteeMemberRow fills the columns through ItemArray by position, in the order they
        ''' are added here. Inserting or moving a column means changing that method's array as well.
        ''' No column declares a primary key, uniqueness, auto-increment, default value or
        ''' AllowDBNull False. So duplicate CommitteeMemberID values are accepted, and every column
        ''' of a new row starts as DBNull.
        ''' </summary>
        Public Sub New()
            MyBase.New("CommitteeMember")
            Me.Columns.Add("CommitteeMemberID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("OrgProfileID", GetType(Integer))
            Me.Columns.Add("ProfileName", GetType(String))
            Me.Columns.Add("OrgName", GetType(String))
            Me.Columns.Add("Title", GetType(String))
            Me.Columns.Add("Active", GetType(Boolean))
            Me.Columns.Add("MemberSince", GetType(Date))
            Me.Columns.Add("DateInactive", GetType(Date))
        End Sub

        ''' <summary>
        ''' Each column accessor looks its column up by name on every call. The string must match
        ''' the name used in the constructor; otherwise it returns Nothing, and the row properties
        ''' that pass it to the indexer fail.
        ''' </summary>
        Public ReadOnly Property CommitteeMemberIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CommitteeMemberID")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property OrgProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OrgProfileID")
            End Get
        End Property

        Public ReadOnly Property ProfileNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileName")
            End Get
        End Property

        Public ReadOnly Property OrgNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OrgName")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property ActiveColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Active")
            End Get
        End Property

        Public ReadOnly Property MemberSinceColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MemberSince")
            End Get
        End Property

        Public ReadOnly Property DateInactiveColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateInactive")
            End Get
        End Property

        ''' <summary>
        ''' Counts every row in the collection, including rows marked Deleted that have not yet been
        ''' accepted. It can therefore exceed the number of live members.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' An index below zero or at or above Count throws from the row collection. The cast holds
        ''' because NewRowFromBuilder makes every row of this table a CommitteeMemberRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As CommitteeMemberRow
            Get
                Return CType(Me.Rows(index), CommitteeMemberRow)
            End Get
        End Property

        ''' <summary>
        ''' Each typed event is raised by the overrides below right after the matching base
        ''' DataTable event. Handlers of the untyped RowChanging, RowChanged, RowDeleting and
        ''' RowDeleted therefore run first.
        ''' </summary>
        Public Event CommitteeMemberRowChanging As CommitteeMemberRowChangeEventHandler
        Public Event CommitteeMemberRowChanged As CommitteeMemberRowChangeEventHandler
        Public Event CommitteeMemberRowDeleting As CommitteeMemberRowChangeEventHandler
        Public Event CommitteeMemberRowDeleted As CommitteeMemberRowChangeEventHandler

        ''' <summary>
        ''' The row must come from NewCommitteeMemberRow on this table and not already be attached,
        ''' or the row collection throws. Adding it raises the changing and changed events with
        ''' action Add.
        ''' </summary>
        Public Overloads Sub AddCommitteeMemberRow(ByVal row As CommitteeMemberRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Fills all nine columns in constructor order, so each parameter maps to the column at the
        ''' same position. Integer, Boolean and Date parameters cannot carry DBNull. A member
        ''' without a DateInactive must be built another way: call NewCommitteeMemberRow, then
        ''' SetDateInactiveNull, then the single-argument overload.
        ''' </summary>
        Public Overloads Function AddCommitteeMemberRow(ByVal CommitteeMemberID As Integer, ByVal ProfileID As Integer, ByVal OrgProfileID As Integer, ByVal ProfileName As String, ByVal OrgName As String, ByVal Title As String, ByVal Active As Boolean, ByVal MemberSince As Date, ByVal DateInactive As Date) As CommitteeMemberRow
            Dim row As CommitteeMemberRow = CType(Me.NewRow, CommitteeMemberRow)
            ' Setting ItemArray before Rows.Add puts every value in place before the add events
            ' fire, so handlers see a complete row.
            row.ItemArray = New Object() {CommitteeMemberID, ProfileID, OrgProfileID, ProfileName, OrgName, Title, Active, MemberSince, DateInactive}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row whose columns are all DBNull. It is not part of Rows until passed
        ''' to AddCommitteeMemberRow.
        ''' </summary>
        Public Function NewCommitteeMemberRow() As CommitteeMemberRow
            Return CType(Me.NewRow, CommitteeMemberRow)
        End Function

        ''' <summary>
        ''' Rows.Remove deletes the row and accepts the deletion in one step. The row leaves the
        ''' table at once, and a data adapter will not see it as a pending delete. Call Delete on
        ''' the row when the database row has to go too.
        ''' </summary>
        Public Sub RemoveCommitteeMemberRow(ByVal row As CommitteeMemberRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Yields the rows as Object, castable to CommitteeMemberRow. Rows marked Deleted are
        ''' included, and reading their current values throws, so loops that may meet deletions
        ''' should check RowState first.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base class calls this when it needs a fresh table of the same shape, as during Clone
        ''' or Copy. The copy is therefore again a typed table that creates typed rows.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New CommitteeMemberDataTable()
        End Function

        ''' <summary>
        ''' Every row this table creates passes through here. This is what lets Item, the event
        ''' overrides and the casts elsewhere assume CommitteeMemberRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New CommitteeMemberRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base class which element type to use for row arrays, so arrays returned by
        ''' Select can be cast to CommitteeMemberRow().
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CommitteeMemberRow)
        End Function

        ''' <summary>
        ''' The base call runs first, so an untyped handler that throws stops the typed event from
        ''' being raised at all.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CommitteeMemberRowChanged(Me, New CommitteeMemberRowChangeEvent(CType(e.Row, CommitteeMemberRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CommitteeMemberRowChanging(Me, New CommitteeMemberRowChangeEvent(CType(e.Row, CommitteeMemberRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CommitteeMemberRowDeleted(Me, New CommitteeMemberRowChangeEvent(CType(e.Row, CommitteeMemberRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CommitteeMemberRowDeleting(Me, New CommitteeMemberRowChangeEvent(CType(e.Row, CommitteeMemberRow), e.Action))
        End Sub
    End Class

    Partial Public Class CommitteeMemberRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The owning table, cast once at construction, so each property can reach its column
        ''' without casting Me.Table on every access.
        ''' </summary>
        Private tableCommitteeMember As CommitteeMemberDataTable

        ''' <summary>
        ''' Only NewRowFromBuilder calls this. The builder ties the row to its table before the
        ''' constructor casts Me.Table.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCommitteeMember = CType(Me.Table, CommitteeMemberDataTable)
        End Sub

        ''' <summary>
        ''' Reading any typed property on a column that holds DBNull throws InvalidCastException
        ''' from the CType conversion. Callers must call the matching Is...Null method first, for
        ''' example IsDateInactiveNull before reading DateInactive. The same applies to every
        ''' property of this row.
        ''' </summary>
        Public Property CommitteeMemberID() As Integer
            Get
                Return CType(Me(Me.tableCommitteeMember.CommitteeMemberIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Assigning through the indexer on an attached row raises
                ' CommitteeMemberRowChanging and CommitteeMemberRowChanged with action Change.
                Me(Me.tableCommitteeMember.CommitteeMemberIDColumn) = value
            End Set
        End Property

        Public Function IsCommitteeMemberIDNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMember.CommitteeMemberIDColumn)
        End Function

        ''' <summary>
        ''' Storing DBNull is the only way to clear this column, because the Integer property cannot
        ''' hold a missing value.
        ''' </summary>
        Public Sub SetCommitteeMemberIDNull()
            Me(Me.tableCommitteeMember.CommitteeMemberIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableCommitteeMember.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCommitteeMember.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMember.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableCommitteeMember.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property OrgProfileID() As Integer
            Get
                Return CType(Me(Me.tableCommitteeMember.OrgProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCommitteeMember.OrgProfileIDColumn) = value
            End Set
        End Property

        Public Function IsOrgProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMember.OrgProfileIDColumn)
        End Function

        Public Sub SetOrgProfileIDNull()
            Me(Me.tableCommitteeMember.OrgProfileIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' For the String columns the getter also throws on DBNull. An unset ProfileName is not
        ''' read back as Nothing or as an empty string.
        ''' </summary>
        Public Property ProfileName() As String
            Get
                Return CType(Me(Me.tableCommitteeMember.ProfileNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommitteeMember.ProfileNameColumn) = value
            End Set
        End Property

        Public Function IsProfileNameNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMember.ProfileNameColumn)
        End Function

        Public Sub SetProfileNameNull()
            Me(Me.tableCommitteeMember.ProfileNameColumn) = System.Convert.DBNull
        End Sub

        Public Property OrgName() As String
            Get
                Return CType(Me(Me.tableCommitteeMember.OrgNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommitteeMember.OrgNameColumn) = value
            End Set
        End Property

        Public Function IsOrgNameNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMember.OrgNameColumn)
        End Function

        Public Sub SetOrgNameNull()
            Me(Me.tableCommitteeMember.OrgNameColumn) = System.Convert.DBNull
        End Sub

        Public Property Title() As String
            Get
                Return CType(Me(Me.tableCommitteeMember.TitleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCommitteeMember.TitleColumn) = value
            End Set
        End Property

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMember.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.tableCommitteeMember.TitleColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Active has no default, so a row added without setting it holds DBNull and this getter
        ''' throws until a value is stored.
        ''' </summary>
        Public Property Active() As Boolean
            Get
                Return CType(Me(Me.tableCommitteeMember.ActiveColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableCommitteeMember.ActiveColumn) = value
            End Set
        End Property

        Public Function IsActiveNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMember.ActiveColumn)
        End Function

        Public Sub SetActiveNull()
            Me(Me.tableCommitteeMember.ActiveColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' MemberSince and DateInactive are independent. Nothing here requires DateInactive to
        ''' follow MemberSince or to be set only when Active is False.
        ''' </summary>
        Public Property MemberSince() As Date
            Get
                Return CType(Me(Me.tableCommitteeMember.MemberSinceColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCommitteeMember.MemberSinceColumn) = value
            End Set
        End Property

        Public Function IsMemberSinceNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMember.MemberSinceColumn)
        End Function

        Public Sub SetMemberSinceNull()
            Me(Me.tableCommitteeMember.MemberSinceColumn) = System.Convert.DBNull
        End Sub

        Public Property DateInactive() As Date
            Get
                Return CType(Me(Me.tableCommitteeMember.DateInactiveColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCommitteeMember.DateInactiveColumn) = value
            End Set
        End Property

        Public Function IsDateInactiveNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMember.DateInactiveColumn)
        End Function

        Public Sub SetDateInactiveNull()
            Me(Me.tableCommitteeMember.DateInactiveColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event data for the four typed events. It holds the typed row and the DataRowAction passed by
    ''' the base table, such as Add, Change or Delete.
    ''' </summary>
    Public Class CommitteeMemberRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As CommitteeMemberRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As CommitteeMemberRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CommitteeMemberRow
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
