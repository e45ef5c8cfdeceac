''' <summary>
''' Typed DataSet dsBudgetUsers: Users.
''' Tables and columns are those that frmBudget select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsBudgetUsers")>
Partial Public Class dsBudgetUsers
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Caches the single Users table so the Users property needs no name lookup; InitVars must
    ''' rebind it whenever Tables is rebuilt, as in Clone.
    ''' </summary>
    Private tableUsers As UsersDataTable

    Public Sub New()
        MyBase.New()
        ' DataSetName and Namespace become the root element name and XML namespace when the set is
        ' written or read as XML; the class attribute uses the same root name.
        Me.DataSetName = "dsBudgetUsers"
        Me.Namespace = "http://www.tempuri.org/dsBudgetUsers.xsd"
        ' The table is created and registered in Tables here, so each new set holds one Users
        ' table, empty until something fills it.
        Me.tableUsers = New UsersDataTable()
        MyBase.Tables.Add(Me.tableUsers)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Users() As UsersDataTable
        Get
            Return Me.tableUsers
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone builds a new set whose tables are copied as structure only, without rows,
    ''' through the table's CreateInstance. The field set by the new instance's constructor can then
    ''' point at a table outside its Tables, so InitVars rebinds it by name before the clone is
    ''' returned.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsBudgetUsers = CType(MyBase.Clone, dsBudgetUsers)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by the name "Users"; if no such table exists the field becomes Nothing,
    ''' and a table of another type under that name makes the cast throw.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableUsers = CType(MyBase.Tables("Users"), UsersDataTable)
    End Sub

    Public Delegate Sub UsersRowChangeEventHandler(ByVal sender As Object, ByVal e As UsersRowChangeEvent)

    <System.Serializable()>
    Partial Public Class UsersDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The order of these columns is the order ItemArray follows: index 0 is UserName and index
        ''' 1 is UserNum.
        ''' </summary>
        Public Sub New()
            MyBase.New("Users")
            Me.Columns.Add("UserName", GetType(String))
            Me.Columns.Add("UserNum", GetType(Integer))
        End Sub

        ''' <summary>
        ''' Each column property looks its column up by name on every call, so these names must
        ''' match the ones added in the constructor.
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

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast holds for rows made by this table, because NewRowFromBuilder creates UsersRow.
        ''' An index outside 0 to Count - 1 throws from the Rows collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As UsersRow
            Get
                Return CType(Me.Rows(index), UsersRow)
            End Get
        End Property

        Public Event UsersRowChanging As UsersRowChangeEventHandler
        Public Event UsersRowChanged As UsersRowChangeEventHandler
        Public Event UsersRowDeleting As UsersRowChangeEventHandler
        Public Event UsersRowDeleted As UsersRowChangeEventHandler

        ''' <summary>
        ''' The row should come from NewUsersRow on this same table; the Rows collection rejects a
        ''' row that is already in a table.
        ''' </summary>
        Public Overloads Sub AddUsersRow(ByVal row As UsersRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Values are placed by position, so AddUsersRow("A", 7) gives UserName "A" and UserNum 7.
        ''' Adding raises the Changing and Changed events with action Add.
        ''' </summary>
        Public Overloads Function AddUsersRow(ByVal UserName As String, ByVal UserNum As Integer) As UsersRow
            Dim row As UsersRow = CType(Me.NewRow, UsersRow)
            row.ItemArray = New Object() {UserName, UserNum}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The new row is detached: it has the table's columns but stays out of Rows until it is
        ''' passed to AddUsersRow.
        ''' </summary>
        Public Function NewUsersRow() As UsersRow
            Return CType(Me.NewRow, UsersRow)
        End Function

        ''' <summary>
        ''' Rows.Remove deletes the row and accepts that change at once, so the row leaves the table
        ''' entirely and no pending deletion is left for a data adapter to send.
        ''' </summary>
        Public Sub RemoveUsersRow(ByVal row As UsersRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates the Rows collection and yields Object items, which callers cast to UsersRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The framework calls this when the table is cloned or copied, so those copies stay typed.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New UsersDataTable()
        End Function

        ''' <summary>
        ''' Every NewRow call goes through here, which is why the casts to UsersRow elsewhere hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New UsersRow(builder)
        End Function

        ''' <summary>
        ''' Lets the framework build row arrays of this type, so results such as Select can be cast
        ''' to UsersRow arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(UsersRow)
        End Function

        ''' <summary>
        ''' The base handler runs first, so ordinary RowChanged subscribers are told before the
        ''' typed event; with no subscribers, RaiseEvent does nothing.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent UsersRowChanged(Me, New UsersRowChangeEvent(CType(e.Row, UsersRow), e.Action))
        End Sub

        ''' <summary>
        ''' A handler that throws here aborts the pending change, because the exception propagates
        ''' out of the call that made it.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent UsersRowChanging(Me, New UsersRowChangeEvent(CType(e.Row, UsersRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent UsersRowDeleted(Me, New UsersRowChangeEvent(CType(e.Row, UsersRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent UsersRowDeleting(Me, New UsersRowChangeEvent(CType(e.Row, UsersRow), e.Action))
        End Sub
    End Class

    Partial Public Class UsersRow
        Inherits System.Data.DataRow

        Private tableUsers As UsersDataTable

        ''' <summary>
        ''' The builder attaches the row to its table, so Me.Table is already this UsersDataTable
        ''' and is cached for the column lookups.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUsers = CType(Me.Table, UsersDataTable)
        End Sub

        Public Property UserName() As String
            Get
                ' A null cell holds DBNull, which this cast cannot convert, so it throws; check
                ' IsUserNameNull first.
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
        ''' DBNull is how a DataRow marks a missing value; after this call IsUserNameNull returns
        ''' True.
        ''' </summary>
        Public Sub SetUserNameNull()
            Me(Me.tableUsers.UserNameColumn) = System.Convert.DBNull
        End Sub

        Public Property UserNum() As Integer
            Get
                ' The same null rule applies here: test IsUserNumNull before reading, because
                ' DBNull cannot become an Integer.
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
    End Class

    ''' <summary>
    ''' Event data pairs the affected row with the DataRowAction the table reported, such as Add,
    ''' Change or Delete.
    ''' </summary>
    Public Class UsersRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As UsersRow
        Private eventAction As System.Data.DataRowAction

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
End Class
