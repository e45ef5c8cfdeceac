''' <summary>
''' Typed DataSet dsUsers: Users, DashboardReports.
''' Tables and columns are those that frmDashboardReports, frmInvoiceApplyCollectionRep, frmInvoicesMain, frmSettings and others select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsUsers")>
Partial Public Class dsUsers
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the Users table, so the typed property needs no lookup by name. The
    ''' constructor and InitVars set it. After Clone, InitVars re-reads it so that it refers to the
    ''' table the clone's own Tables collection holds.
    ''' </summary>
    Private tableUsers As UsersDataTable
    ''' <summary>
    ''' Cached reference to the DashboardReports table. It is kept in step with Tables the same way
    ''' as tableUsers: set in the constructor and re-read by InitVars after Clone.
    ''' </summary>
    Private tableDashboardReports As DashboardReportsDataTable

    ''' <summary>
    ''' Builds the empty schema: it names the set, then creates each typed table and registers it in
    ''' Tables. As a result, ds.Tables("Users") and ds.Users return the same object, and the set
    ''' starts with two tables and no rows.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName and Namespace are written as the root element name and namespace when the
        ' set is saved with WriteXml or WriteXmlSchema.
        Me.DataSetName = "dsUsers"
        Me.Namespace = "http://www.tempuri.org/dsUsers.xsd"
        ' The tables are added in this order, so by position Tables(0) is Users and Tables(1) is
        ' DashboardReports.
        Me.tableUsers = New UsersDataTable()
        MyBase.Tables.Add(Me.tableUsers)
        Me.tableDashboardReports = New DashboardReportsDataTable()
        MyBase.Tables.Add(Me.tableDashboardReports)
    End Sub

    ''' <summary>
    ''' Returns the cached table. Browsable(False) hides it from the property grid.
    ''' DesignerSerializationVisibility.Content tells the designer to serialize the table's contents
    ''' rather than the reference.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Users() As UsersDataTable
        Get
            Return Me.tableUsers
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property DashboardReports() As DashboardReportsDataTable
        Get
            Return Me.tableDashboardReports
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone produces a new dsUsers with the same schema and no rows. Its tables are copied
    ''' through each table's CreateInstance override, so they stay typed. The clone's fields still
    ''' hold whatever its constructor assigned, so InitVars must run before the clone is returned;
    ''' otherwise Users and DashboardReports on the clone could return tables that are not in its
    ''' Tables collection.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsUsers = CType(MyBase.Clone, dsUsers)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks tables up by the names "Users" and "DashboardReports". These must match the names the
    ''' table constructors pass to MyBase.New. If no table has that name, CType yields Nothing and
    ''' the typed property returns Nothing. If a table under that name is not the typed class, CType
    ''' throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableUsers = CType(MyBase.Tables("Users"), UsersDataTable)
        Me.tableDashboardReports = CType(MyBase.Tables("DashboardReports"), DashboardReportsDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events of UsersDataTable. The raising table is passed
    ''' as sender.
    ''' </summary>
    Public Delegate Sub UsersRowChangeEventHandler(ByVal sender As Object, ByVal e As UsersRowChangeEvent)

    <System.Serializable()>
    Partial Public Class UsersDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Defines nine columns in a fixed order. AddUsersRow fills them by position, so this order
        ''' is part of its contract: UserName is index 0, UserNum 1, ProfileId 2, and so on up to
        ''' Email at 8. No primary key, unique constraint or AllowDBNull = False is set. Duplicate
        ''' UserName or UserNum values are therefore accepted, and every column of a new row starts
        ''' as DBNull.
        ''' </summary>
        Public Sub New()
            MyBase.New("Users")
            Me.Columns.Add("UserName", GetType(String))
            Me.Columns.Add("UserNum", GetType(Integer))
            Me.Columns.Add("ProfileId", GetType(Integer))
            Me.Columns.Add("FullName", GetType(String))
            Me.Columns.Add("Pass", GetType(String))
            Me.Columns.Add("LevelCode", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("Email", GetType(String))
        End Sub

        ''' <summary>
        ''' Each column accessor looks its column up by name on every call rather than caching it.
        ''' If a name here drifts from the constructor's string, the lookup returns Nothing and
        ''' every row property using it throws.
        ''' </summary>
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

        Public ReadOnly Property ProfileIdColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileId")
            End Get
        End Property

        Public ReadOnly Property FullNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("FullName")
            End Get
        End Property

        Public ReadOnly Property PassColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Pass")
            End Get
        End Property

        Public ReadOnly Property LevelCodeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("LevelCode")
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

        Public ReadOnly Property EmailColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Email")
            End Get
        End Property

        ''' <summary>
        ''' Mirrors Rows.Count. That count includes rows whose RowState is Deleted until
        ''' AcceptChanges removes them, so it can exceed the number of rows whose typed properties
        ''' can still be read.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the indexed row to UsersRow. An index outside 0 to Count - 1 throws from Rows.
        ''' Reading typed properties of a Deleted row returned here throws
        ''' DeletedRowInaccessibleException.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As UsersRow
            Get
                Return CType(Me.Rows(index), UsersRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised by the On* overrides below, each after the matching untyped DataTable event. The
        ''' Changing and Deleting events come before the change is applied; Changed and Deleted come
        ''' after.
        ''' </summary>
        Public Event UsersRowChanging As UsersRowChangeEventHandler
        Public Event UsersRowChanged As UsersRowChangeEventHandler
        Public Event UsersRowDeleting As UsersRowChangeEventHandler
        Public Event UsersRowDeleted As UsersRowChangeEventHandler

        ''' <summary>
        ''' Appends a row usually obtained from NewUsersRow and filled by the caller. Rows.Add
        ''' throws if the row belongs to another table or is already in this one.
        ''' </summary>
        Public Overloads Sub AddUsersRow(ByVal row As UsersRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Creates, fills and appends a row in one step. Arguments map to columns by index, so
        ''' reordering either this list or the constructor silently swaps values of the same type,
        ''' such as FullName and Pass. Integer and Date parameters cannot carry DBNull. To leave
        ''' UserNum, ProfileId or a date empty, use NewUsersRow, call the SetXNull methods, then
        ''' AddUsersRow(row).
        ''' </summary>
        Public Overloads Function AddUsersRow(ByVal UserName As String, ByVal UserNum As Integer, ByVal ProfileId As Integer, ByVal FullName As String, ByVal Pass As String, ByVal LevelCode As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal Email As String) As UsersRow
            Dim row As UsersRow = CType(Me.NewRow, UsersRow)
            row.ItemArray = New Object() {UserName, UserNum, ProfileId, FullName, Pass, LevelCode, DateCreated, DateChanged, Email}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the cast holds. The row is detached, with
        ''' every column DBNull, until it is passed to AddUsersRow.
        ''' </summary>
        Public Function NewUsersRow() As UsersRow
            Return CType(Me.NewRow, UsersRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the table at once instead of marking it Deleted. A
        ''' later adapter Update therefore sees no deletion for it; row.Delete() is the call that
        ''' leaves a Deleted row behind for Update.
        ''' </summary>
        Public Sub RemoveUsersRow(ByVal row As UsersRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows as plain Objects, including rows in the Deleted state. A For Each typed
        ''' as UsersRow works because every row of this table is built by NewRowFromBuilder.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable.Clone and Copy create the new table through this override. Returning the typed
        ''' class keeps the CType in dsUsers.InitVars valid after the set is cloned.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New UsersDataTable()
        End Function

        ''' <summary>
        ''' The base table builds every row through this override, which is why the casts in
        ''' NewUsersRow, Item and the event overrides do not fail.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New UsersRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base table which element type to use when it builds row arrays. For example,
        ''' the result of Select can be cast to UsersRow().
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(UsersRow)
        End Function

        ''' <summary>
        ''' The base call comes first, so handlers of the untyped RowChanged event run before
        ''' UsersRowChanged handlers. e.Action is passed on unchanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent UsersRowChanged(Me, New UsersRowChangeEvent(CType(e.Row, UsersRow), e.Action))
        End Sub

        ''' <summary>
        ''' The untyped RowChanging handlers run before UsersRowChanging. The proposed values are
        ''' already visible on e.Row at this point.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent UsersRowChanging(Me, New UsersRowChangeEvent(CType(e.Row, UsersRow), e.Action))
        End Sub

        ''' <summary>
        ''' By the time UsersRowDeleted runs, e.Row is Deleted or Detached. Its typed properties
        ''' then throw, and only the Original version can be read through the untyped indexer.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent UsersRowDeleted(Me, New UsersRowChangeEvent(CType(e.Row, UsersRow), e.Action))
        End Sub

        ''' <summary>
        ''' UsersRowDeleting runs while the row still has current values, so typed properties can be
        ''' read here but not in UsersRowDeleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent UsersRowDeleting(Me, New UsersRowChangeEvent(CType(e.Row, UsersRow), e.Action))
        End Sub
    End Class

    Partial Public Class UsersRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The owning table is captured once, so each property reaches its column without
        ''' re-casting Me.Table. A row never moves to another table.
        ''' </summary>
        Private tableUsers As UsersDataTable

        ''' <summary>
        ''' Friend, so rows of this type come from NewRowFromBuilder rather than from outside code.
        ''' The builder has already bound the row to its table when Me.Table is read.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUsers = CType(Me.Table, UsersDataTable)
        End Sub

        ''' <summary>
        ''' The getter casts the stored value directly. When the column holds DBNull, CType throws
        ''' InvalidCastException, so callers check IsUserNameNull first. Every typed getter in this
        ''' class behaves the same way.
        ''' </summary>
        Public Property UserName() As String
            Get
                Return CType(Me(Me.tableUsers.UserNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableUsers.UserNameColumn) = value
            End Set
        End Property

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableUsers.UserNameColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull so that IsUserNameNull becomes True and the getter throws until a value is
        ''' set again.
        ''' </summary>
        Public Sub SetUserNameNull()
            Me(Me.tableUsers.UserNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' An Integer column with no default, so a row fresh from NewUsersRow throws on this getter
        ''' until UserNum is assigned.
        ''' </summary>
        Public Property UserNum() As Integer
            Get
                Return CType(Me(Me.tableUsers.UserNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableUsers.UserNumColumn) = value
            End Set
        End Property

        Public Function IsUserNumNull() As Boolean
            Return Me.IsNull(Me.tableUsers.UserNumColumn)
        End Function

        Public Sub SetUserNumNull()
            Me(Me.tableUsers.UserNumColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ProfileId is a plain Integer column. No relation or constraint in this set ties it to
        ''' any other table.
        ''' </summary>
        Public Property ProfileId() As Integer
            Get
                Return CType(Me(Me.tableUsers.ProfileIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableUsers.ProfileIdColumn) = value
            End Set
        End Property

        Public Function IsProfileIdNull() As Boolean
            Return Me.IsNull(Me.tableUsers.ProfileIdColumn)
        End Function

        Public Sub SetProfileIdNull()
            Me(Me.tableUsers.ProfileIdColumn) = System.Convert.DBNull
        End Sub

        Public Property FullName() As String
            Get
                Return CType(Me(Me.tableUsers.FullNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableUsers.FullNameColumn) = value
            End Set
        End Property

        Public Function IsFullNameNull() As Boolean
            Return Me.IsNull(Me.tableUsers.FullNameColumn)
        End Function

        Public Sub SetFullNameNull()
            Me(Me.tableUsers.FullNameColumn) = System.Convert.DBNull
        End Sub

        Public Property Pass() As String
            Get
                Return CType(Me(Me.tableUsers.PassColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableUsers.PassColumn) = value
            End Set
        End Property

        Public Function IsPassNull() As Boolean
            Return Me.IsNull(Me.tableUsers.PassColumn)
        End Function

        Public Sub SetPassNull()
            Me(Me.tableUsers.PassColumn) = System.Convert.DBNull
        End Sub

        Public Property LevelCode() As String
            Get
                Return CType(Me(Me.tableUsers.LevelCodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableUsers.LevelCodeColumn) = value
            End Set
        End Property

        Public Function IsLevelCodeNull() As Boolean
            Return Me.IsNull(Me.tableUsers.LevelCodeColumn)
        End Function

        Public Sub SetLevelCodeNull()
            Me(Me.tableUsers.LevelCodeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DateCreated is not filled automatically here. A new row holds DBNull in this column
        ''' until the caller sets it.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableUsers.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableUsers.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableUsers.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableUsers.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DateChanged is not updated when other columns change. Callers set it themselves, or it
        ''' stays as loaded.
        ''' </summary>
        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableUsers.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableUsers.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableUsers.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableUsers.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property Email() As String
            Get
                Return CType(Me(Me.tableUsers.EmailColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableUsers.EmailColumn) = value
            End Set
        End Property

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableUsers.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableUsers.EmailColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event arguments that pair the affected row with the DataRowAction reported by the base
    ''' table.
    ''' </summary>
    Public Class UsersRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As UsersRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Stores a reference to the live row, not a copy, so values read from Row in a handler
        ''' reflect the row's state at the time they are read.
        ''' </summary>
        Public Sub New(ByVal row As UsersRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As UsersRow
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

    ''' <summary>
    ''' Signature shared by the four typed row events of DashboardReportsDataTable.
    ''' </summary>
    Public Delegate Sub DashboardReportsRowChangeEventHandler(ByVal sender As Object, ByVal e As DashboardReportsRowChangeEvent)

    <System.Serializable()>
    Partial Public Class DashboardReportsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Defines five columns in a fixed order: ID 0, UserNum 1, TabName 2, TabPosition 3,
        ''' ReportPath 4. ID is neither a primary key nor AutoIncrement, so the caller supplies it
        ''' and duplicates are accepted. UserNum shares a name with the Users column, but no
        ''' DataRelation links the two tables.
        ''' </summary>
        Public Sub New()
            MyBase.New("DashboardReports")
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("UserNum", GetType(Integer))
            Me.Columns.Add("TabName", GetType(String))
            Me.Columns.Add("TabPosition", GetType(Integer))
            Me.Columns.Add("ReportPath", GetType(String))
        End Sub

        Public ReadOnly Property IDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property UserNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UserNum")
            End Get
        End Property

        Public ReadOnly Property TabNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TabName")
            End Get
        End Property

        Public ReadOnly Property TabPositionColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TabPosition")
            End Get
        End Property

        Public ReadOnly Property ReportPathColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReportPath")
            End Get
        End Property

        ''' <summary>
        ''' Mirrors Rows.Count, so rows marked Deleted but not yet accepted are counted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts by position. The order is insertion order, not TabPosition; sorting by tab
        ''' position needs a DataView or Select with a sort.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As DashboardReportsRow
            Get
                Return CType(Me.Rows(index), DashboardReportsRow)
            End Get
        End Property

        Public Event DashboardReportsRowChanging As DashboardReportsRowChangeEventHandler
        Public Event DashboardReportsRowChanged As DashboardReportsRowChangeEventHandler
        Public Event DashboardReportsRowDeleting As DashboardReportsRowChangeEventHandler
        Public Event DashboardReportsRowDeleted As DashboardReportsRowChangeEventHandler

        Public Overloads Sub AddDashboardReportsRow(ByVal row As DashboardReportsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Fills by position in the constructor's order. For example, AddDashboardReportsRow(5, 2,
        ''' "Sales", 0, path) stores 5 in ID, 2 in UserNum, "Sales" in TabName, 0 in TabPosition and
        ''' path in ReportPath. Because the parameters are value types or strings, ID, UserNum and
        ''' TabPosition cannot be left null through this overload.
        ''' </summary>
        Public Overloads Function AddDashboardReportsRow(ByVal ID As Integer, ByVal UserNum As Integer, ByVal TabName As String, ByVal TabPosition As Integer, ByVal ReportPath As String) As DashboardReportsRow
            Dim row As DashboardReportsRow = CType(Me.NewRow, DashboardReportsRow)
            row.ItemArray = New Object() {ID, UserNum, TabName, TabPosition, ReportPath}
            Me.Rows.Add(row)
            Return row
        End Function

        Public Function NewDashboardReportsRow() As DashboardReportsRow
            Return CType(Me.NewRow, DashboardReportsRow)
        End Function

        ''' <summary>
        ''' Removes the row outright, so an adapter Update does not issue a delete for it.
        ''' </summary>
        Public Sub RemoveDashboardReportsRow(ByVal row As DashboardReportsRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Used by DataTable.Clone and Copy, keeping cloned tables typed so that dsUsers.InitVars
        ''' can cast them.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New DashboardReportsDataTable()
        End Function

        ''' <summary>
        ''' Every row of this table is built here, so the typed casts elsewhere hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New DashboardReportsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(DashboardReportsRow)
        End Function

        ''' <summary>
        ''' Untyped RowChanged handlers run first, then DashboardReportsRowChanged, with e.Action
        ''' passed on unchanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DashboardReportsRowChanged(Me, New DashboardReportsRowChangeEvent(CType(e.Row, DashboardReportsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DashboardReportsRowChanging(Me, New DashboardReportsRowChangeEvent(CType(e.Row, DashboardReportsRow), e.Action))
        End Sub

        ''' <summary>
        ''' When DashboardReportsRowDeleted runs, the row's typed properties throw because its
        ''' current values are gone.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DashboardReportsRowDeleted(Me, New DashboardReportsRowChangeEvent(CType(e.Row, DashboardReportsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DashboardReportsRowDeleting(Me, New DashboardReportsRowChangeEvent(CType(e.Row, DashboardReportsRow), e.Action))
        End Sub
    End Class

    Partial Public Class DashboardReportsRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Owning table captured at construction, so column accessors are reached without
        ''' re-casting.
        ''' </summary>
        Private tableDashboardReports As DashboardReportsDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDashboardReports = CType(Me.Table, DashboardReportsDataTable)
        End Sub

        ''' <summary>
        ''' Throws InvalidCastException if ID is DBNull. A row from NewDashboardReportsRow has
        ''' DBNull in ID until it is set.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableDashboardReports.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDashboardReports.IDColumn) = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableDashboardReports.IDColumn)
        End Function

        Public Sub SetIDNull()
            Me(Me.tableDashboardReports.IDColumn) = System.Convert.DBNull
        End Sub

        Public Property UserNum() As Integer
            Get
                Return CType(Me(Me.tableDashboardReports.UserNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDashboardReports.UserNumColumn) = value
            End Set
        End Property

        Public Function IsUserNumNull() As Boolean
            Return Me.IsNull(Me.tableDashboardReports.UserNumColumn)
        End Function

        Public Sub SetUserNumNull()
            Me(Me.tableDashboardReports.UserNumColumn) = System.Convert.DBNull
        End Sub

        Public Property TabName() As String
            Get
                Return CType(Me(Me.tableDashboardReports.TabNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDashboardReports.TabNameColumn) = value
            End Set
        End Property

        Public Function IsTabNameNull() As Boolean
            Return Me.IsNull(Me.tableDashboardReports.TabNameColumn)
        End Function

        Public Sub SetTabNameNull()
            Me(Me.tableDashboardReports.TabNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' TabPosition is stored as given. Nothing here keeps positions unique or contiguous across
        ''' rows with the same UserNum.
        ''' </summary>
        Public Property TabPosition() As Integer
            Get
                Return CType(Me(Me.tableDashboardReports.TabPositionColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDashboardReports.TabPositionColumn) = value
            End Set
        End Property

        Public Function IsTabPositionNull() As Boolean
            Return Me.IsNull(Me.tableDashboardReports.TabPositionColumn)
        End Function

        Public Sub SetTabPositionNull()
            Me(Me.tableDashboardReports.TabPositionColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ReportPath is a String column with no length limit set, so any length is held in memory.
        ''' </summary>
        Public Property ReportPath() As String
            Get
                Return CType(Me(Me.tableDashboardReports.ReportPathColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDashboardReports.ReportPathColumn) = value
            End Set
        End Property

        Public Function IsReportPathNull() As Boolean
            Return Me.IsNull(Me.tableDashboardReports.ReportPathColumn)
        End Function

        Public Sub SetReportPathNull()
            Me(Me.tableDashboardReports.ReportPathColumn) = System.Convert.DBNull
        End Sub
    End Class

    Public Class DashboardReportsRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As DashboardReportsRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Keeps references to the live row and the action. The row's values may change after the
        ''' event has fired.
        ''' </summary>
        Public Sub New(ByVal row As DashboardReportsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As DashboardReportsRow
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
