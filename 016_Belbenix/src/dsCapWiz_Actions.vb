''' <summary>
''' Typed DataSet dsCapWiz_Actions: CapWiz_Actions.
''' Tables and columns are those that CapWiz_ActionsTableAdapter, IG_CapWiz select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsCapWiz_Actions")>
Partial Public Class dsCapWiz_Actions
    Inherits System.Data.DataSet

    ''' <summary>
    ''' The single typed table this DataSet exposes. The field is a cached reference, so whenever
    ''' the Tables collection gets a new table object, InitVars must run again. Otherwise the
    ''' CapWiz_Actions property returns a table that is not in Tables.
    ''' </summary>
    Private tableCapWiz_Actions As CapWiz_ActionsDataTable

    ''' <summary>
    ''' Builds the table with its thirteen columns and adds it to Tables under the name
    ''' "CapWiz_Actions". InitVars later looks the table up by that name, so renaming it in only one
    ''' place leaves the typed property Nothing after a Clone.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsCapWiz_Actions"
        Me.Namespace = "http://www.tempuri.org/dsCapWiz_Actions.xsd"
        Me.tableCapWiz_Actions = New CapWiz_ActionsDataTable()
        MyBase.Tables.Add(Me.tableCapWiz_Actions)
    End Sub

    ''' <summary>
    ''' Hidden from the property grid, while the designer serializes the table's contents rather
    ''' than the reference to it.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CapWiz_Actions() As CapWiz_ActionsDataTable
        Get
            Return Me.tableCapWiz_Actions
        End Get
    End Property

    ''' <summary>
    ''' The base Clone returns a new dsCapWiz_Actions with this schema but none of the rows, and
    ''' with its own table object. InitVars then re-points the clone's cached field at that table.
    ''' Without it, the clone's CapWiz_Actions property would return a table that is not in the
    ''' clone's Tables.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsCapWiz_Actions = CType(MyBase.Clone, dsCapWiz_Actions)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by name. If no table has that name, the lookup yields Nothing, so the
    ''' typed property returns Nothing instead of failing here.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableCapWiz_Actions = CType(MyBase.Tables("CapWiz_Actions"), CapWiz_ActionsDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events, so handlers get the row already cast to
    ''' CapWiz_ActionsRow.
    ''' </summary>
    Public Delegate Sub CapWiz_ActionsRowChangeEventHandler(ByVal sender As Object, ByVal e As CapWiz_ActionsRowChangeEvent)

    <System.Serializable()>
    Partial Public Class CapWiz_ActionsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' AddCapWiz_ActionsRow fills ItemArray by position, so it depends on the column order
        ''' fixed here: ID is index 0, ProfileID is 1 and message_id is 12. No column changes
        ''' AllowDBNull, so every column accepts DBNull, which is why each typed row property has a
        ''' matching IsXNull and SetXNull pair. No primary key is set, so rows with duplicate ID
        ''' values are accepted.
        ''' </summary>
        Public Sub New()
            MyBase.New("CapWiz_Actions")
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("capwiz_id", GetType(Integer))
            Me.Columns.Add("action_date", GetType(Date))
            Me.Columns.Add("event_id", GetType(Integer))
            Me.Columns.Add("recipient_full", GetType(String))
            Me.Columns.Add("alert", GetType(String))
            Me.Columns.Add("subject", GetType(String))
            Me.Columns.Add("intended_delivery_method", GetType(String))
            Me.Columns.Add("actual_delivery_method", GetType(String))
            Me.Columns.Add("delivery_status", GetType(String))
            Me.Columns.Add("alert_id", GetType(Integer))
            Me.Columns.Add("message_id", GetType(Integer))
        End Sub

        ''' <summary>
        ''' Each column property looks its column up by name on every call instead of caching it. If
        ''' a column is renamed or removed, the property returns Nothing and the row accessor that
        ''' uses it fails.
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

        Public ReadOnly Property action_dateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("action_date")
            End Get
        End Property

        Public ReadOnly Property event_idColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("event_id")
            End Get
        End Property

        Public ReadOnly Property recipient_fullColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("recipient_full")
            End Get
        End Property

        Public ReadOnly Property alertColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("alert")
            End Get
        End Property

        Public ReadOnly Property subjectColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("subject")
            End Get
        End Property

        Public ReadOnly Property intended_delivery_methodColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("intended_delivery_method")
            End Get
        End Property

        Public ReadOnly Property actual_delivery_methodColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("actual_delivery_method")
            End Get
        End Property

        Public ReadOnly Property delivery_statusColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("delivery_status")
            End Get
        End Property

        Public ReadOnly Property alert_idColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("alert_id")
            End Get
        End Property

        Public ReadOnly Property message_idColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("message_id")
            End Get
        End Property

        ''' <summary>
        ''' Equal to Rows.Count. This includes rows marked Deleted until AcceptChanges removes them
        ''' from the collection.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast always succeeds because NewRowFromBuilder makes every row of this table a
        ''' CapWiz_ActionsRow. An index outside 0 to Count-1 throws from the Rows collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As CapWiz_ActionsRow
            Get
                Return CType(Me.Rows(index), CapWiz_ActionsRow)
            End Get
        End Property

        ''' <summary>
        ''' Each typed event is raised by the matching override below, right after the base
        ''' DataTable event, so untyped handlers run first. Changing and Deleting fire before the
        ''' change takes effect, so a handler can throw to stop it.
        ''' </summary>
        Public Event CapWiz_ActionsRowChanging As CapWiz_ActionsRowChangeEventHandler
        Public Event CapWiz_ActionsRowChanged As CapWiz_ActionsRowChangeEventHandler
        Public Event CapWiz_ActionsRowDeleting As CapWiz_ActionsRowChangeEventHandler
        Public Event CapWiz_ActionsRowDeleted As CapWiz_ActionsRowChangeEventHandler

        ''' <summary>
        ''' The row must be detached and come from this table's NewRow or NewCapWiz_ActionsRow. The
        ''' base collection rejects a row that already belongs to a table.
        ''' </summary>
        Public Overloads Sub AddCapWiz_ActionsRow(ByVal row As CapWiz_ActionsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Creates, fills and adds a row in one call. The arguments map by position to the columns
        ''' defined in the constructor, so a new column must be added both there and in this array
        ''' at the same index. Integer and Date parameters cannot carry DBNull. To store a null,
        ''' create the row with NewCapWiz_ActionsRow, call the SetXNull method, then add the row.
        ''' </summary>
        Public Overloads Function AddCapWiz_ActionsRow(ByVal ID As Integer, ByVal ProfileID As Integer, ByVal capwiz_id As Integer, ByVal action_date As Date, ByVal event_id As Integer, ByVal recipient_full As String, ByVal alert As String, ByVal subject As String, ByVal intended_delivery_method As String, ByVal actual_delivery_method As String, ByVal delivery_status As String, ByVal alert_id As Integer, ByVal message_id As Integer) As CapWiz_ActionsRow
            Dim row As CapWiz_ActionsRow = CType(Me.NewRow, CapWiz_ActionsRow)
            row.ItemArray = New Object() {ID, ProfileID, capwiz_id, action_date, event_id, recipient_full, alert, subject, intended_delivery_method, actual_delivery_method, delivery_status, alert_id, message_id}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row whose columns hold DBNull, because no column sets a DefaultValue.
        ''' The row is not in Rows, and Count does not include it, until it is added.
        ''' </summary>
        Public Function NewCapWiz_ActionsRow() As CapWiz_ActionsRow
            Return CType(Me.NewRow, CapWiz_ActionsRow)
        End Function

        ''' <summary>
        ''' Removes the row from the collection outright instead of marking it Deleted. A data
        ''' adapter update run afterwards therefore has no deleted row to send to the database.
        ''' </summary>
        Public Sub RemoveCapWiz_ActionsRow(ByVal row As CapWiz_ActionsRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates the untyped Rows collection. A For Each loop with a CapWiz_ActionsRow
        ''' variable still works because every row here is of that type.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base class calls this when it needs another table of the same shape, such as during
        ''' Clone or Copy, so the copies stay typed.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New CapWiz_ActionsDataTable()
        End Function

        ''' <summary>
        ''' This hook makes NewRow, and therefore every row the table holds, a CapWiz_ActionsRow.
        ''' The casts in Item, AddCapWiz_ActionsRow and the event overrides rely on it.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New CapWiz_ActionsRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base class which row type to use for the row arrays it builds, such as the
        ''' result of Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CapWiz_ActionsRow)
        End Function

        ''' <summary>
        ''' The base call runs first, so untyped RowChanged handlers run before the typed event.
        ''' e.Action tells whether the row was added, changed, committed or rolled back.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CapWiz_ActionsRowChanged(Me, New CapWiz_ActionsRowChangeEvent(CType(e.Row, CapWiz_ActionsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CapWiz_ActionsRowChanging(Me, New CapWiz_ActionsRowChangeEvent(CType(e.Row, CapWiz_ActionsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CapWiz_ActionsRowDeleted(Me, New CapWiz_ActionsRowChangeEvent(CType(e.Row, CapWiz_ActionsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CapWiz_ActionsRowDeleting(Me, New CapWiz_ActionsRowChangeEvent(CType(e.Row, CapWiz_ActionsRow), e.Action))
        End Sub
    End Class

    Partial Public Class CapWiz_ActionsRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Cached at construction from the table the builder binds the row to, so each accessor
        ''' below uses the typed table without casting Me.Table again.
        ''' </summary>
        Private tableCapWiz_Actions As CapWiz_ActionsDataTable

        ''' <summary>
        ''' Friend, so rows are created only through the table's NewRowFromBuilder, which guarantees
        ''' the cast of Me.Table succeeds.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCapWiz_Actions = CType(Me.Table, CapWiz_ActionsDataTable)
        End Sub

        ''' <summary>
        ''' The getter casts the stored value directly, so reading ID while it holds DBNull throws
        ''' InvalidCastException; call IsIDNull first. On a row already in the table, the setter
        ''' raises the table's changing and changed events.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_Actions.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_Actions.IDColumn) = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Actions.IDColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull. After that, IsIDNull returns True and the ID getter throws until a value
        ''' is set again.
        ''' </summary>
        Public Sub SetIDNull()
            Me(Me.tableCapWiz_Actions.IDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same pattern as ID: a direct cast in the getter, so check IsProfileIDNull before reading
        ''' a row that may lack a value.
        ''' </summary>
        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_Actions.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_Actions.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Actions.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableCapWiz_Actions.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property capwiz_id() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_Actions.capwiz_idColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_Actions.capwiz_idColumn) = value
            End Set
        End Property

        Public Function Iscapwiz_idNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Actions.capwiz_idColumn)
        End Function

        Public Sub Setcapwiz_idNull()
            Me(Me.tableCapWiz_Actions.capwiz_idColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Date column under the same null rule. A row made by NewCapWiz_ActionsRow holds DBNull
        ''' here until a value is set, so reading action_date before then throws.
        ''' </summary>
        Public Property action_date() As Date
            Get
                Return CType(Me(Me.tableCapWiz_Actions.action_dateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCapWiz_Actions.action_dateColumn) = value
            End Set
        End Property

        Public Function Isaction_dateNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Actions.action_dateColumn)
        End Function

        Public Sub Setaction_dateNull()
            Me(Me.tableCapWiz_Actions.action_dateColumn) = System.Convert.DBNull
        End Sub

        Public Property event_id() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_Actions.event_idColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_Actions.event_idColumn) = value
            End Set
        End Property

        Public Function Isevent_idNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Actions.event_idColumn)
        End Function

        Public Sub Setevent_idNull()
            Me(Me.tableCapWiz_Actions.event_idColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The String getters are no gentler: DBNull is not turned into Nothing, so the cast throws
        ''' and Isrecipient_fullNull is the required check.
        ''' </summary>
        Public Property recipient_full() As String
            Get
                Return CType(Me(Me.tableCapWiz_Actions.recipient_fullColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Actions.recipient_fullColumn) = value
            End Set
        End Property

        Public Function Isrecipient_fullNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Actions.recipient_fullColumn)
        End Function

        Public Sub Setrecipient_fullNull()
            Me(Me.tableCapWiz_Actions.recipient_fullColumn) = System.Convert.DBNull
        End Sub

        Public Property alert() As String
            Get
                Return CType(Me(Me.tableCapWiz_Actions.alertColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Actions.alertColumn) = value
            End Set
        End Property

        Public Function IsalertNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Actions.alertColumn)
        End Function

        Public Sub SetalertNull()
            Me(Me.tableCapWiz_Actions.alertColumn) = System.Convert.DBNull
        End Sub

        Public Property subject() As String
            Get
                Return CType(Me(Me.tableCapWiz_Actions.subjectColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Actions.subjectColumn) = value
            End Set
        End Property

        Public Function IssubjectNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Actions.subjectColumn)
        End Function

        Public Sub SetsubjectNull()
            Me(Me.tableCapWiz_Actions.subjectColumn) = System.Convert.DBNull
        End Sub

        Public Property intended_delivery_method() As String
            Get
                Return CType(Me(Me.tableCapWiz_Actions.intended_delivery_methodColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Actions.intended_delivery_methodColumn) = value
            End Set
        End Property

        Public Function Isintended_delivery_methodNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Actions.intended_delivery_methodColumn)
        End Function

        Public Sub Setintended_delivery_methodNull()
            Me(Me.tableCapWiz_Actions.intended_delivery_methodColumn) = System.Convert.DBNull
        End Sub

        Public Property actual_delivery_method() As String
            Get
                Return CType(Me(Me.tableCapWiz_Actions.actual_delivery_methodColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Actions.actual_delivery_methodColumn) = value
            End Set
        End Property

        Public Function Isactual_delivery_methodNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Actions.actual_delivery_methodColumn)
        End Function

        Public Sub Setactual_delivery_methodNull()
            Me(Me.tableCapWiz_Actions.actual_delivery_methodColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' delivery_status follows the String pattern; any test of its text must first rule out
        ''' DBNull with Isdelivery_statusNull.
        ''' </summary>
        Public Property delivery_status() As String
            Get
                Return CType(Me(Me.tableCapWiz_Actions.delivery_statusColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Actions.delivery_statusColumn) = value
            End Set
        End Property

        Public Function Isdelivery_statusNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Actions.delivery_statusColumn)
        End Function

        Public Sub Setdelivery_statusNull()
            Me(Me.tableCapWiz_Actions.delivery_statusColumn) = System.Convert.DBNull
        End Sub

        Public Property alert_id() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_Actions.alert_idColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_Actions.alert_idColumn) = value
            End Set
        End Property

        Public Function Isalert_idNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Actions.alert_idColumn)
        End Function

        Public Sub Setalert_idNull()
            Me(Me.tableCapWiz_Actions.alert_idColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' message_id is the last column, index 12, matching the final element of the ItemArray
        ''' built in AddCapWiz_ActionsRow.
        ''' </summary>
        Public Property message_id() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_Actions.message_idColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_Actions.message_idColumn) = value
            End Set
        End Property

        Public Function Ismessage_idNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Actions.message_idColumn)
        End Function

        ''' <summary>
        ''' As with every SetXNull method, this writes DBNull through the row indexer, so a row in
        ''' the table raises the same change events as a normal assignment.
        ''' </summary>
        Public Sub Setmessage_idNull()
            Me(Me.tableCapWiz_Actions.message_idColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event arguments for the typed row events. The row and the action are fixed at construction
    ''' and exposed read-only.
    ''' </summary>
    Public Class CapWiz_ActionsRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' For a Deleted event this row is already in the Deleted state, and reading its current
        ''' column values throws DeletedRowInaccessibleException.
        ''' </summary>
        Private eventRow As CapWiz_ActionsRow
        ''' <summary>
        ''' The DataRowAction the base event reported, passed through unchanged.
        ''' </summary>
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As CapWiz_ActionsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CapWiz_ActionsRow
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
