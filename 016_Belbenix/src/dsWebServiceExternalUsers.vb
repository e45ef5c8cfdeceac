''' <summary>
''' Typed DataSet dsWebServiceExternalUsers: WebServiceExternalUsers.
''' Tables and columns are those that WebServiceExternalUsersTableAdapter, frmWebServiceAccess select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsWebServiceExternalUsers")>
Partial Public Class dsWebServiceExternalUsers
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Typed handle on the one table this DataSet holds. It is set in the constructor and re-read
    ''' by InitVars after Clone, so it has to refer to the instance inside Tables rather than to
    ''' some other copy.
    ''' </summary>
    Private tableWebServiceExternalUsers As WebServiceExternalUsersDataTable

    ''' <summary>
    ''' Builds the table and registers it in Tables. The table name set by the table's own
    ''' constructor is the key InitVars later uses to find it again.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsWebServiceExternalUsers"
        Me.Namespace = "http://www.tempuri.org/dsWebServiceExternalUsers.xsd"
        Me.tableWebServiceExternalUsers = New WebServiceExternalUsersDataTable()
        MyBase.Tables.Add(Me.tableWebServiceExternalUsers)
    End Sub

    ''' <summary>
    ''' Hidden from property grids. With Content visibility, designer serialization writes the
    ''' table's contents instead of replacing the reference.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property WebServiceExternalUsers() As WebServiceExternalUsersDataTable
        Get
            Return Me.tableWebServiceExternalUsers
        End Get
    End Property

    ''' <summary>
    ''' DataSet.Clone copies the schema but no rows. The base call hands back a new
    ''' dsWebServiceExternalUsers whose Tables holds a copied table, so InitVars re-reads the typed
    ''' field from the clone's own Tables before the clone is returned; without it the
    ''' WebServiceExternalUsers property on the clone would not be tied to the table in that
    ''' collection.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsWebServiceExternalUsers = CType(MyBase.Clone, dsWebServiceExternalUsers)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by the name given in WebServiceExternalUsersDataTable's constructor. If
    ''' no table has that name, the field becomes Nothing. If a table of another class sits under
    ''' that name, the CType throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableWebServiceExternalUsers = CType(MyBase.Tables("WebServiceExternalUsers"), WebServiceExternalUsersDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events. Handlers receive the table as sender and the
    ''' row already cast to WebServiceExternalUsersRow.
    ''' </summary>
    Public Delegate Sub WebServiceExternalUsersRowChangeEventHandler(ByVal sender As Object, ByVal e As WebServiceExternalUsersRowChangeEvent)

    <System.Serializable()>
    Partial Public Class WebServiceExternalUsersDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Public Sub New()
            ' The name passed here must stay WebServiceExternalUsers, because InitVars finds the
            ' table by that exact string.
            MyBase.New("WebServiceExternalUsers")
            ' Columns are defined in the order ID, Username, PassKey.
            ' AddWebServiceExternalUsersRow fills ItemArray by position, so reordering these lines
            ' would put values in the wrong columns or fail the Integer conversion for ID. No key,
            ' unique or not-null rule is set, so duplicate IDs and DBNull values are accepted.
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("Username", GetType(String))
            Me.Columns.Add("PassKey", GetType(String))
        End Sub

        ''' <summary>
        ''' Each column accessor looks its column up by name on every call instead of caching it.
        ''' The row properties call these on every get and set.
        ''' </summary>
        Public ReadOnly Property IDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property UsernameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Username")
            End Get
        End Property

        Public ReadOnly Property PassKeyColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PassKey")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at a zero-based position. An index outside 0 to Count - 1 throws from the
        ''' Rows collection. The cast holds because NewRowFromBuilder makes every row of this table
        ''' a WebServiceExternalUsersRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As WebServiceExternalUsersRow
            Get
                Return CType(Me.Rows(index), WebServiceExternalUsersRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed counterparts of the DataTable row events. Each On... override raises them after
        ''' its base call, so handlers of the untyped RowChanged family are notified first.
        ''' </summary>
        Public Event WebServiceExternalUsersRowChanging As WebServiceExternalUsersRowChangeEventHandler
        Public Event WebServiceExternalUsersRowChanged As WebServiceExternalUsersRowChangeEventHandler
        Public Event WebServiceExternalUsersRowDeleting As WebServiceExternalUsersRowChangeEventHandler
        Public Event WebServiceExternalUsersRowDeleted As WebServiceExternalUsersRowChangeEventHandler

        Public Overloads Sub AddWebServiceExternalUsersRow(ByVal row As WebServiceExternalUsersRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Creates the row through NewRow so it is typed, then assigns all three values at once.
        ''' Example: AddWebServiceExternalUsersRow(7, "x", "y") adds a row whose ID reads 7; a
        ''' second call with ID 7 is not rejected because no key exists. The row is returned after
        ''' it has been added.
        ''' </summary>
        Public Overloads Function AddWebServiceExternalUsersRow(ByVal ID As Integer, ByVal Username As String, ByVal PassKey As String) As WebServiceExternalUsersRow
            Dim row As WebServiceExternalUsersRow = CType(Me.NewRow, WebServiceExternalUsersRow)
            row.ItemArray = New Object() {ID, Username, PassKey}
            Me.Rows.Add(row)
            Return row
        End Function

        Public Function NewWebServiceExternalUsersRow() As WebServiceExternalUsersRow
            Return CType(Me.NewRow, WebServiceExternalUsersRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection outright rather than marking it Deleted,
        ''' so its RowState becomes Detached.
        ''' </summary>
        Public Sub RemoveWebServiceExternalUsersRow(ByVal row As WebServiceExternalUsersRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows, yielding each row as Object; callers cast to
        ''' WebServiceExternalUsersRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Runs when the table is cloned or copied, so the copy is again of this typed class. The
        ''' cast in InitVars depends on that.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New WebServiceExternalUsersDataTable()
        End Function

        ''' <summary>
        ''' Makes NewRow produce WebServiceExternalUsersRow instances. The casts in Item,
        ''' NewWebServiceExternalUsersRow and the On... overrides rely on this.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New WebServiceExternalUsersRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(WebServiceExternalUsersRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent WebServiceExternalUsersRowChanged(Me, New WebServiceExternalUsersRowChangeEvent(CType(e.Row, WebServiceExternalUsersRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent WebServiceExternalUsersRowChanging(Me, New WebServiceExternalUsersRowChangeEvent(CType(e.Row, WebServiceExternalUsersRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent WebServiceExternalUsersRowDeleted(Me, New WebServiceExternalUsersRowChangeEvent(CType(e.Row, WebServiceExternalUsersRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent WebServiceExternalUsersRowDeleting(Me, New WebServiceExternalUsersRowChangeEvent(CType(e.Row, WebServiceExternalUsersRow), e.Action))
        End Sub
    End Class

    Partial Public Class WebServiceExternalUsersRow
        Inherits System.Data.DataRow

        Private tableWebServiceExternalUsers As WebServiceExternalUsersDataTable

        ''' <summary>
        ''' Caches the owning table at construction; every typed property reaches its column through
        ''' this field.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableWebServiceExternalUsers = CType(Me.Table, WebServiceExternalUsersDataTable)
        End Sub

        ''' <summary>
        ''' Reading ID when the cell holds DBNull throws InvalidCastException, so callers test
        ''' IsIDNull first. The Username and PassKey getters behave the same way.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableWebServiceExternalUsers.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableWebServiceExternalUsers.IDColumn) = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableWebServiceExternalUsers.IDColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull. This is accepted because the column was created without a not-null rule.
        ''' </summary>
        Public Sub SetIDNull()
            Me(Me.tableWebServiceExternalUsers.IDColumn) = System.Convert.DBNull
        End Sub

        Public Property Username() As String
            Get
                Return CType(Me(Me.tableWebServiceExternalUsers.UsernameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableWebServiceExternalUsers.UsernameColumn) = value
            End Set
        End Property

        Public Function IsUsernameNull() As Boolean
            Return Me.IsNull(Me.tableWebServiceExternalUsers.UsernameColumn)
        End Function

        Public Sub SetUsernameNull()
            Me(Me.tableWebServiceExternalUsers.UsernameColumn) = System.Convert.DBNull
        End Sub

        Public Property PassKey() As String
            Get
                Return CType(Me(Me.tableWebServiceExternalUsers.PassKeyColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableWebServiceExternalUsers.PassKeyColumn) = value
            End Set
        End Property

        Public Function IsPassKeyNull() As Boolean
            Return Me.IsNull(Me.tableWebServiceExternalUsers.PassKeyColumn)
        End Function

        Public Sub SetPassKeyNull()
            Me(Me.tableWebServiceExternalUsers.PassKeyColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event argument carrying the affected row and the DataRowAction that the base DataTable event
    ''' reported, for example Add, Change or Delete.
    ''' </summary>
    Public Class WebServiceExternalUsersRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As WebServiceExternalUsersRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As WebServiceExternalUsersRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As WebServiceExternalUsersRow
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
