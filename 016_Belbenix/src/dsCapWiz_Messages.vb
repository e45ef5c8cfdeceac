''' <summary>
''' Typed DataSet dsCapWiz_Messages: CapWiz_Messages.
''' Tables and columns are those that CapWiz_MessagesTableAdapter, IG_CapWiz select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsCapWiz_Messages")>
Partial Public Class dsCapWiz_Messages
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the single table this set holds. The CapWiz_Messages property returns
    ''' it. InitVars must refresh it whenever the Tables collection gets new table objects, as it
    ''' does after Clone.
    ''' </summary>
    Private tableCapWiz_Messages As CapWiz_MessagesDataTable

    ''' <summary>
    ''' Builds the whole schema in code: it names the set, sets its XML namespace for serialization,
    ''' then creates and registers the one table. A new instance can be filled right away without
    ''' loading a schema.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsCapWiz_Messages"
        Me.Namespace = "http://www.tempuri.org/dsCapWiz_Messages.xsd"
        Me.tableCapWiz_Messages = New CapWiz_MessagesDataTable()
        ' Registering through MyBase.Tables makes the table reachable by name, which InitVars
        ' relies on. Base DataSet operations only see tables in this collection, not the cached
        ' field.
        MyBase.Tables.Add(Me.tableCapWiz_Messages)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CapWiz_Messages() As CapWiz_MessagesDataTable
        Get
            Return Me.tableCapWiz_Messages
        End Get
    End Property

    ''' <summary>
    ''' Copies the schema without the data. The base call produces the copy and its tables. InitVars
    ''' then points the copy's cached field at the table inside the copy's own Tables collection;
    ''' without it, the clone's CapWiz_Messages property could hand back a table that is not part of
    ''' the clone.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsCapWiz_Messages = CType(MyBase.Clone, dsCapWiz_Messages)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by the name "CapWiz_Messages". If no such table exists the field becomes
    ''' Nothing. If the table under that name is not a CapWiz_MessagesDataTable, the CType throws
    ''' InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableCapWiz_Messages = CType(MyBase.Tables("CapWiz_Messages"), CapWiz_MessagesDataTable)
    End Sub

    ''' <summary>
    ''' One signature shared by all four row events of the table. Handlers receive the typed row and
    ''' the DataRowAction through CapWiz_MessagesRowChangeEvent.
    ''' </summary>
    Public Delegate Sub CapWiz_MessagesRowChangeEventHandler(ByVal sender As Object, ByVal e As CapWiz_MessagesRowChangeEvent)

    <System.Serializable()>
    Partial Public Class CapWiz_MessagesDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The order of these Add calls fixes the positions that AddCapWiz_MessagesRow fills
        ''' through ItemArray: ID is index 0 and message_id is index 7. No key, unique constraint or
        ''' non-null rule is set, so duplicate IDs and DBNull fields are all accepted.
        ''' </summary>
        Public Sub New()
            MyBase.New("CapWiz_Messages")
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("capwiz_id", GetType(Integer))
            Me.Columns.Add("date_sent", GetType(Date))
            Me.Columns.Add("event_id", GetType(Integer))
            Me.Columns.Add("subject", GetType(String))
            Me.Columns.Add("delivery_status", GetType(String))
            Me.Columns.Add("message_id", GetType(Integer))
        End Sub

        ''' <summary>
        ''' Each column property looks its column up by name on every call. Renaming a column in the
        ''' constructor without renaming it here makes the property return Nothing, and the row
        ''' accessors that use it then fail.
        ''' </summary>
        Public ReadOnly Property IDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property capwiz_idColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("capwiz_id")
            End Get
        End Property

        Public ReadOnly Property date_sentColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("date_sent")
            End Get
        End Property

        Public ReadOnly Property event_idColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("event_id")
            End Get
        End Property

        Public ReadOnly Property subjectColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("subject")
            End Get
        End Property

        Public ReadOnly Property delivery_statusColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("delivery_status")
            End Get
        End Property

        Public ReadOnly Property message_idColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("message_id")
            End Get
        End Property

        ''' <summary>
        ''' Rows.Count includes rows marked Deleted that have not yet been accepted, so it can
        ''' exceed the number of live rows.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Returns the row at a zero-based position. An index outside 0 to Count - 1 throws from
        ''' Rows. The cast holds because NewRowFromBuilder makes every row of this table a
        ''' CapWiz_MessagesRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As CapWiz_MessagesRow
            Get
                Return CType(Me.Rows(index), CapWiz_MessagesRow)
            End Get
        End Property

        Public Event CapWiz_MessagesRowChanging As CapWiz_MessagesRowChangeEventHandler
        Public Event CapWiz_MessagesRowChanged As CapWiz_MessagesRowChangeEventHandler
        Public Event CapWiz_MessagesRowDeleting As CapWiz_MessagesRowChangeEventHandler
        Public Event CapWiz_MessagesRowDeleted As CapWiz_MessagesRowChangeEventHandler

        ''' <summary>
        ''' Adds a row built with NewCapWiz_MessagesRow. A row that already belongs to a table is
        ''' rejected by Rows.Add with an ArgumentException.
        ''' </summary>
        Public Overloads Sub AddCapWiz_MessagesRow(ByVal row As CapWiz_MessagesRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Fills a new row by position and appends it. Example: AddCapWiz_MessagesRow(1, 5, 10, d,
        ''' 3, "Hi", "sent", 7) yields ID 1, ProfileID 5, capwiz_id 10, date_sent d, event_id 3,
        ''' subject "Hi", delivery_status "sent", message_id 7. The Integer and Date parameters
        ''' cannot carry null, so a row that needs DBNull there must be built with
        ''' NewCapWiz_MessagesRow and the SetXNull methods, then added through the other overload.
        ''' </summary>
        Public Overloads Function AddCapWiz_MessagesRow(ByVal ID As Integer, ByVal ProfileID As Integer, ByVal capwiz_id As Integer, ByVal date_sent As Date, ByVal event_id As Integer, ByVal subject As String, ByVal delivery_status As String, ByVal message_id As Integer) As CapWiz_MessagesRow
            ' NewRow goes through NewRowFromBuilder, which is why this cast cannot fail.
            Dim row As CapWiz_MessagesRow = CType(Me.NewRow, CapWiz_MessagesRow)
            row.ItemArray = New Object() {ID, ProfileID, capwiz_id, date_sent, event_id, subject, delivery_status, message_id}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row whose fields are all DBNull. It joins the table only once passed
        ''' to AddCapWiz_MessagesRow.
        ''' </summary>
        Public Function NewCapWiz_MessagesRow() As CapWiz_MessagesRow
            Return CType(Me.NewRow, CapWiz_MessagesRow)
        End Function

        ''' <summary>
        ''' Rows.Remove detaches the row at once instead of marking it Deleted, so no pending
        ''' deletion is left in the table for later change processing.
        ''' </summary>
        Public Sub RemoveCapWiz_MessagesRow(ByVal row As CapWiz_MessagesRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Yields the underlying DataRow objects as Object. A For Each loop can still declare its
        ''' variable as CapWiz_MessagesRow, since every row has that type.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base class calls this whenever it needs a new empty table of the same kind, as in
        ''' Clone and Copy, so those copies stay typed.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New CapWiz_MessagesDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New CapWiz_MessagesRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base class which row type to use when it creates row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CapWiz_MessagesRow)
        End Function

        ''' <summary>
        ''' Each of these overrides runs the base handler first, which raises the untyped DataTable
        ''' event, and then raises the typed event with the row cast to CapWiz_MessagesRow. Handlers
        ''' of the untyped events therefore run before typed handlers for the same change.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CapWiz_MessagesRowChanged(Me, New CapWiz_MessagesRowChangeEvent(CType(e.Row, CapWiz_MessagesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CapWiz_MessagesRowChanging(Me, New CapWiz_MessagesRowChangeEvent(CType(e.Row, CapWiz_MessagesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CapWiz_MessagesRowDeleted(Me, New CapWiz_MessagesRowChangeEvent(CType(e.Row, CapWiz_MessagesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CapWiz_MessagesRowDeleting(Me, New CapWiz_MessagesRowChangeEvent(CType(e.Row, CapWiz_MessagesRow), e.Action))
        End Sub
    End Class

    Partial Public Class CapWiz_MessagesRow
        Inherits System.Data.DataRow

        Private tableCapWiz_Messages As CapWiz_MessagesDataTable

        ''' <summary>
        ''' Reached only through NewRowFromBuilder. It caches the owning table so each accessor can
        ''' reach its column objects without casting Me.Table again.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCapWiz_Messages = CType(Me.Table, CapWiz_MessagesDataTable)
        End Sub

        ''' <summary>
        ''' The Integer and Date getters convert the stored value directly, so reading a field that
        ''' holds DBNull throws InvalidCastException. Call the matching IsXNull function first.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_Messages.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_Messages.IDColumn) = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Messages.IDColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull through the ordinary row indexer, so it raises the same row change events
        ''' as any other edit.
        ''' </summary>
        Public Sub SetIDNull()
            Me(Me.tableCapWiz_Messages.IDColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_Messages.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_Messages.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Messages.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableCapWiz_Messages.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property capwiz_id() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_Messages.capwiz_idColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_Messages.capwiz_idColumn) = value
            End Set
        End Property

        Public Function Iscapwiz_idNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Messages.capwiz_idColumn)
        End Function

        Public Sub Setcapwiz_idNull()
            Me(Me.tableCapWiz_Messages.capwiz_idColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' date_sent is the one Date field of this row. Like the Integer fields, it has no
        ''' null-safe getter.
        ''' </summary>
        Public Property date_sent() As Date
            Get
                Return CType(Me(Me.tableCapWiz_Messages.date_sentColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCapWiz_Messages.date_sentColumn) = value
            End Set
        End Property

        Public Function Isdate_sentNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Messages.date_sentColumn)
        End Function

        Public Sub Setdate_sentNull()
            Me(Me.tableCapWiz_Messages.date_sentColumn) = System.Convert.DBNull
        End Sub

        Public Property event_id() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_Messages.event_idColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_Messages.event_idColumn) = value
            End Set
        End Property

        Public Function Isevent_idNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Messages.event_idColumn)
        End Function

        Public Sub Setevent_idNull()
            Me(Me.tableCapWiz_Messages.event_idColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' subject and delivery_status are the only String fields. The remaining six fields are
        ''' Integer or Date.
        ''' </summary>
        Public Property subject() As String
            Get
                Return CType(Me(Me.tableCapWiz_Messages.subjectColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Messages.subjectColumn) = value
            End Set
        End Property

        Public Function IssubjectNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Messages.subjectColumn)
        End Function

        Public Sub SetsubjectNull()
            Me(Me.tableCapWiz_Messages.subjectColumn) = System.Convert.DBNull
        End Sub

        Public Property delivery_status() As String
            Get
                Return CType(Me(Me.tableCapWiz_Messages.delivery_statusColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Messages.delivery_statusColumn) = value
            End Set
        End Property

        Public Function Isdelivery_statusNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Messages.delivery_statusColumn)
        End Function

        Public Sub Setdelivery_statusNull()
            Me(Me.tableCapWiz_Messages.delivery_statusColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' message_id is the last column, index 7 in ItemArray. Reading it while Ismessage_idNull
        ''' is True fails the Integer conversion.
        ''' </summary>
        Public Property message_id() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_Messages.message_idColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_Messages.message_idColumn) = value
            End Set
        End Property

        Public Function Ismessage_idNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Messages.message_idColumn)
        End Function

        Public Sub Setmessage_idNull()
            Me(Me.tableCapWiz_Messages.message_idColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Carries the affected row and the kind of change, such as Add, Change or Delete, to the typed
    ''' event handlers. Both values are fixed when the object is built and cannot be changed
    ''' afterwards.
    ''' </summary>
    Public Class CapWiz_MessagesRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As CapWiz_MessagesRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As CapWiz_MessagesRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CapWiz_MessagesRow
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
