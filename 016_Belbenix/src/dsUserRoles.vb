''' <summary>
''' Typed DataSet dsUserRoles: UserRoles.
''' Tables and columns are those that frmUserInsert, frmUserRoleQuickTasks select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsUserRoles")>
Partial Public Class dsUserRoles
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the set's only table. UserRoles returns it without a lookup, so Clone
    ''' refreshes it through InitVars.
    ''' </summary>
    Private tableUserRoles As UserRolesDataTable

    Public Sub New()
        MyBase.New()
        ' Name and namespace applied when the set is written or read as XML.
        Me.DataSetName = "dsUserRoles"
        Me.Namespace = "http://www.tempuri.org/dsUserRoles.xsd"
        ' Each instance starts with one empty UserRoles table. No key is defined, so two rows may
        ' share a RoleID.
        Me.tableUserRoles = New UserRolesDataTable()
        MyBase.Tables.Add(Me.tableUserRoles)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property UserRoles() As UserRolesDataTable
        Get
            Return Me.tableUserRoles
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        ' MyBase.Clone copies the structure without rows into a new dsUserRoles. InitVars then
        ' makes the field refer to the table copy the clone actually holds.
        Dim cln As dsUserRoles = CType(MyBase.Clone, dsUserRoles)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' Looks the table up by the name "UserRoles": the field becomes Nothing if no such table
        ' exists, and the cast throws InvalidCastException if a plain DataTable sits there.
        Me.tableUserRoles = CType(MyBase.Tables("UserRoles"), UserRolesDataTable)
    End Sub

    Public Delegate Sub UserRolesRowChangeEventHandler(ByVal sender As Object, ByVal e As UserRolesRowChangeEvent)

    <System.Serializable()>
    Partial Public Class UserRolesDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Public Sub New()
            ' This name must match the lookup in InitVars.
            MyBase.New("UserRoles")
            ' AddUserRolesRow fills ItemArray by position in this order of RoleID, Role and Descr,
            ' so reordering these lines changes where its values land.
            Me.Columns.Add("RoleID", GetType(Integer))
            Me.Columns.Add("Role", GetType(String))
            Me.Columns.Add("Descr", GetType(String))
        End Sub

        Public ReadOnly Property RoleIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RoleID")
            End Get
        End Property

        Public ReadOnly Property RoleColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Role")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                ' Includes rows marked Deleted that have not yet been accepted.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UserRolesRow
            Get
                ' An index outside 0 to Count - 1 throws IndexOutOfRangeException. Every row is a
                ' UserRolesRow because of NewRowFromBuilder.
                Return CType(Me.Rows(index), UserRolesRow)
            End Get
        End Property

        Public Event UserRolesRowChanging As UserRolesRowChangeEventHandler
        Public Event UserRolesRowChanged As UserRolesRowChangeEventHandler
        Public Event UserRolesRowDeleting As UserRolesRowChangeEventHandler
        Public Event UserRolesRowDeleted As UserRolesRowChangeEventHandler

        Public Overloads Sub AddUserRolesRow(ByVal row As UserRolesRow)
            ' Throws ArgumentException if the row already belongs to this or another table.
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddUserRolesRow(ByVal RoleID As Integer, ByVal Role As String, ByVal Descr As String) As UserRolesRow
            Dim row As UserRolesRow = CType(Me.NewRow, UserRolesRow)
            ' Positional fill: AddUserRolesRow(2, role, descr) puts 2 in RoleID, role in Role and
            ' descr in Descr, then attaches the row and returns it.
            row.ItemArray = New Object() {RoleID, Role, Descr}
            Me.Rows.Add(row)
            Return row
        End Function

        Public Function NewUserRolesRow() As UserRolesRow
            ' The row is detached and all three columns are DBNull until set; it joins the table
            ' only through AddUserRolesRow.
            Return CType(Me.NewRow, UserRolesRow)
        End Function

        Public Sub RemoveUserRolesRow(ByVal row As UserRolesRow)
            ' Rows.Remove drops the row outright rather than marking it Deleted, so a data adapter
            ' has no delete to send for it.
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Yields UserRolesRow objects as Object, including rows marked Deleted, whose current
            ' values cannot be read.
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            ' DataTable.Clone and Copy call this, keeping copies typed so InitVars' cast succeeds.
            Return New UserRolesDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            ' Makes every row this table creates a UserRolesRow, which the casts in Item,
            ' AddUserRolesRow and NewUserRolesRow rely on.
            Return New UserRolesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(UserRolesRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The untyped RowChanged event is raised inside the base call, before the typed
            ' UserRolesRowChanged event; e.Action passes through unchanged.
            RaiseEvent UserRolesRowChanged(Me, New UserRolesRowChangeEvent(CType(e.Row, UserRolesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent UserRolesRowChanging(Me, New UserRolesRowChangeEvent(CType(e.Row, UserRolesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' The row is already Deleted, so handlers can read Row and Action but not its current
            ' column values.
            RaiseEvent UserRolesRowDeleted(Me, New UserRolesRowChangeEvent(CType(e.Row, UserRolesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' Raised while the row's values are still readable, before it is marked Deleted.
            RaiseEvent UserRolesRowDeleting(Me, New UserRolesRowChangeEvent(CType(e.Row, UserRolesRow), e.Action))
        End Sub
    End Class

    Partial Public Class UserRolesRow
        Inherits System.Data.DataRow

        Private tableUserRoles As UserRolesDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Captures the typed table once, so the accessors below reach their columns without
            ' casting Table each time.
            Me.tableUserRoles = CType(Me.Table, UserRolesDataTable)
        End Sub

        Public Property RoleID() As Integer
            Get
                ' Throws InvalidCastException when RoleID holds DBNull; check IsRoleIDNull first.
                Return CType(Me(Me.tableUserRoles.RoleIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableUserRoles.RoleIDColumn) = value
            End Set
        End Property

        Public Function IsRoleIDNull() As Boolean
            Return Me.IsNull(Me.tableUserRoles.RoleIDColumn)
        End Function

        Public Sub SetRoleIDNull()
            ' The only way to store a null RoleID, since the setter takes a non-nullable Integer.
            Me(Me.tableUserRoles.RoleIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Role() As String
            Get
                ' DBNull cannot be cast to String, so a null Role throws InvalidCastException;
                ' check IsRoleNull first.
                Return CType(Me(Me.tableUserRoles.RoleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableUserRoles.RoleColumn) = value
            End Set
        End Property

        Public Function IsRoleNull() As Boolean
            Return Me.IsNull(Me.tableUserRoles.RoleColumn)
        End Function

        Public Sub SetRoleNull()
            Me(Me.tableUserRoles.RoleColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                ' Same rule for Descr: check IsDescrNull before reading.
                Return CType(Me(Me.tableUserRoles.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableUserRoles.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableUserRoles.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableUserRoles.DescrColumn) = System.Convert.DBNull
        End Sub
    End Class

    Public Class UserRolesRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As UserRolesRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As UserRolesRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            ' Stored by reference once and exposed read-only, so handlers see the live row and
            ' cannot swap it.
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As UserRolesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                ' The DataRowAction of the base event, such as Add, Change or Delete.
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
