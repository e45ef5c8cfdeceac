''' <summary>
''' Typed DataSet dsCapWizProfileActions: CapWiz_ProfileActions.
''' Tables and columns are those that CapWiz_ProfileActionsTableAdapter, IG_CapWiz, frmCQRollCallData, frmCapWizData and others select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsCapWizProfileActions")>
Partial Public Class dsCapWizProfileActions
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the one table the set holds. The constructor fills it, InitVars
    ''' refreshes it, and the typed property returns it without a lookup.
    ''' </summary>
    Private tableCapWiz_ProfileActions As CapWiz_ProfileActionsDataTable

    ''' <summary>
    ''' Builds the schema entirely in code: one table and its columns, with no relations and no
    ''' constraints, so nothing here rejects duplicate IDs or missing values.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName becomes the root element name when the set is written as XML, and it matches
        ' the XmlRoot attribute on the class.
        Me.DataSetName = "dsCapWizProfileActions"
        ' The namespace is written into XML and schema output and is compared when XML is read
        ' back, so XML saved under a different namespace may not map onto this table.
        Me.Namespace = "http://www.tempuri.org/dsCapWizProfileActions.xsd"
        Me.tableCapWiz_ProfileActions = New CapWiz_ProfileActionsDataTable()
        ' Adding through MyBase.Tables registers the table under the name CapWiz_ProfileActions.
        ' InitVars looks it up by that same literal, so both must change together.
        MyBase.Tables.Add(Me.tableCapWiz_ProfileActions)
    End Sub

    ''' <summary>
    ''' Browsable(False) hides the table from the property grid, and Content visibility has the
    ''' designer serialize the table's contents instead of assigning the reference.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CapWiz_ProfileActions() As CapWiz_ProfileActionsDataTable
        Get
            Return Me.tableCapWiz_ProfileActions
        End Get
    End Property

    ''' <summary>
    ''' Clone copies the schema without rows. The base method builds the new instance and its tables
    ''' itself, so the typed field in the copy must be re-pointed before the copy is returned.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        ' The cast succeeds because the base Clone creates an object of the runtime type, which is
        ' this class or a subclass of it.
        Dim cln As dsCapWizProfileActions = CType(MyBase.Clone, dsCapWizProfileActions)
        ' Without this call, the clone's CapWiz_ProfileActions property could return a table other
        ' than the one in its Tables collection. Rows added through that property would then not
        ' belong to the clone.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Rebinds the cached field by name. If no table of that name exists, the indexer yields
    ''' Nothing and so does the field; if a table of that name has another type, the cast throws
    ''' InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableCapWiz_ProfileActions = CType(MyBase.Tables("CapWiz_ProfileActions"), CapWiz_ProfileActionsDataTable)
    End Sub

    ''' <summary>
    ''' Handler shape for the four typed row events. Listeners receive the table as sender and a
    ''' typed argument in place of the base DataRowChangeEventArgs.
    ''' </summary>
    Public Delegate Sub CapWiz_ProfileActionsRowChangeEventHandler(ByVal sender As Object, ByVal e As CapWiz_ProfileActionsRowChangeEvent)

    <System.Serializable()>
    Partial Public Class CapWiz_ProfileActionsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The base constructor sets the table name that InitVars relies on. Columns are added in a
        ''' fixed order that is also the positional order of ItemArray, so the value array in
        ''' AddCapWiz_ProfileActionsRow must list values in exactly this sequence; inserting or
        ''' moving a column here shifts every later value.
        ''' </summary>
        Public Sub New()
            MyBase.New("CapWiz_ProfileActions")
            ' ID is an ordinary Integer column with no primary key, unique constraint or
            ' auto-increment. Two rows may share an ID, and a new row's ID stays DBNull until it
            ' is set.
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("capwiz_id", GetType(Integer))
            ' Date columns hold System.DateTime values. Like every column here, they keep the
            ' default AllowDBNull of True, so a missing date is stored as DBNull.
            Me.Columns.Add("action_date", GetType(Date))
            Me.Columns.Add("recipient_full", GetType(String))
            Me.Columns.Add("alert", GetType(String))
            Me.Columns.Add("subject", GetType(String))
            Me.Columns.Add("intended_delivery_method", GetType(String))
            Me.Columns.Add("actual_delivery_method", GetType(String))
            Me.Columns.Add("delivery_status", GetType(String))
            Me.Columns.Add("alert_id", GetType(Integer))
            Me.Columns.Add("message_id", GetType(Integer))
            Me.Columns.Add("federal_district", GetType(String))
            Me.Columns.Add("last_update", GetType(Date))
            Me.Columns.Add("state_district_upper", GetType(String))
            Me.Columns.Add("state_district_lower", GetType(String))
            Me.Columns.Add("subscription_status", GetType(String))
            Me.Columns.Add("RepType", GetType(String))
            Me.Columns.Add("district", GetType(String))
            Me.Columns.Add("first_name", GetType(String))
            Me.Columns.Add("full_description", GetType(String))
            Me.Columns.Add("last_name", GetType(String))
            Me.Columns.Add("office", GetType(String))
            Me.Columns.Add("party", GetType(String))
            Me.Columns.Add("seat_id", GetType(String))
            Me.Columns.Add("title", GetType(String))
            Me.Columns.Add("url", GetType(String))
            ' date_sent is the last of the 28 columns, at index 27 in ItemArray; for example,
            ' message_id is at index 11 and last_update at index 13.
            Me.Columns.Add("date_sent", GetType(Date))
        End Sub

        ''' <summary>
        ''' Each column property looks its column up by name on every call instead of caching it. If
        ''' a name here and in the constructor ever differ, the lookup returns Nothing, and the row
        ''' accessor that passes it to the row indexer fails.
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

        Public ReadOnly Property federal_districtColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("federal_district")
            End Get
        End Property

        Public ReadOnly Property last_updateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("last_update")
            End Get
        End Property

        Public ReadOnly Property state_district_upperColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("state_district_upper")
            End Get
        End Property

        Public ReadOnly Property state_district_lowerColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("state_district_lower")
            End Get
        End Property

        Public ReadOnly Property subscription_statusColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("subscription_status")
            End Get
        End Property

        Public ReadOnly Property RepTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RepType")
            End Get
        End Property

        Public ReadOnly Property districtColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("district")
            End Get
        End Property

        Public ReadOnly Property first_nameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("first_name")
            End Get
        End Property

        Public ReadOnly Property full_descriptionColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("full_description")
            End Get
        End Property

        Public ReadOnly Property last_nameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("last_name")
            End Get
        End Property

        Public ReadOnly Property officeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("office")
            End Get
        End Property

        Public ReadOnly Property partyColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("party")
            End Get
        End Property

        Public ReadOnly Property seat_idColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("seat_id")
            End Get
        End Property

        Public ReadOnly Property titleColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("title")
            End Get
        End Property

        Public ReadOnly Property urlColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("url")
            End Get
        End Property

        Public ReadOnly Property date_sentColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("date_sent")
            End Get
        End Property

        ''' <summary>
        ''' Count mirrors Rows.Count, which includes rows marked Deleted until changes are accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Default indexer, so table(0) returns the first row as a typed row. The cast holds
        ''' because NewRowFromBuilder builds this table's rows as CapWiz_ProfileActionsRow; an index
        ''' outside 0 to Count minus 1 makes Rows throw IndexOutOfRangeException.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As CapWiz_ProfileActionsRow
            Get
                Return CType(Me.Rows(index), CapWiz_ProfileActionsRow)
            End Get
        End Property

        ''' <summary>
        ''' Each of these is raised by the matching On... override after the base method, so
        ''' handlers of the base RowChanged, RowChanging, RowDeleting and RowDeleted events run
        ''' before the typed ones.
        ''' </summary>
        Public Event CapWiz_ProfileActionsRowChanging As CapWiz_ProfileActionsRowChangeEventHandler
        Public Event CapWiz_ProfileActionsRowChanged As CapWiz_ProfileActionsRowChangeEventHandler
        Public Event CapWiz_ProfileActionsRowDeleting As CapWiz_ProfileActionsRowChangeEventHandler
        Public Event CapWiz_ProfileActionsRowDeleted As CapWiz_ProfileActionsRowChangeEventHandler

        ''' <summary>
        ''' The row should come from NewCapWiz_ProfileActionsRow on this table. Rows.Add throws
        ''' ArgumentException for a row that already belongs to a table, including this one.
        ''' </summary>
        Public Overloads Sub AddCapWiz_ProfileActionsRow(ByVal row As CapWiz_ProfileActionsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Every column receives a value. The Integer and Date parameters are value types, so this
        ''' overload cannot leave those columns DBNull; a caller that needs a null there must use
        ''' NewCapWiz_ProfileActionsRow and the Set...Null methods.
        ''' </summary>
        Public Overloads Function AddCapWiz_ProfileActionsRow(ByVal ID As Integer, ByVal ProfileID As Integer, ByVal capwiz_id As Integer, ByVal action_date As Date, ByVal recipient_full As String, ByVal alert As String, ByVal subject As String, ByVal intended_delivery_method As String, ByVal actual_delivery_method As String, ByVal delivery_status As String, ByVal alert_id As Integer, ByVal message_id As Integer, ByVal federal_district As String, ByVal last_update As Date, ByVal state_district_upper As String, ByVal state_district_lower As String, ByVal subscription_status As String, ByVal RepType As String, ByVal district As String, ByVal first_name As String, ByVal full_description As String, ByVal last_name As String, ByVal office As String, ByVal party As String, ByVal seat_id As String, ByVal title As String, ByVal url As String, ByVal date_sent As Date) As CapWiz_ProfileActionsRow
            Dim row As CapWiz_ProfileActionsRow = CType(Me.NewRow, CapWiz_ProfileActionsRow)
            ' Values are matched to columns by position, so swapping two String arguments, such as
            ' first_name and last_name, stores each in the other's column without any error.
            row.ItemArray = New Object() {ID, ProfileID, capwiz_id, action_date, recipient_full, alert, subject, intended_delivery_method, actual_delivery_method, delivery_status, alert_id, message_id, federal_district, last_update, state_district_upper, state_district_lower, subscription_status, RepType, district, first_name, full_description, last_name, office, party, seat_id, title, url, date_sent}
            ' Adding raises RowChanging and then RowChanged with action Add, and the row's
            ' RowState becomes Added.
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row with the table's schema. Every column is DBNull until set, and
        ''' the row is not in Rows until it is passed to AddCapWiz_ProfileActionsRow.
        ''' </summary>
        Public Function NewCapWiz_ProfileActionsRow() As CapWiz_ProfileActionsRow
            Return CType(Me.NewRow, CapWiz_ProfileActionsRow)
        End Function

        Public Sub RemoveCapWiz_ProfileActionsRow(ByVal row As CapWiz_ProfileActionsRow)
            ' Rows.Remove acts like Delete followed by AcceptChanges. The deleting events fire,
            ' but the row leaves the collection and no pending deletion is left in the table's
            ' changes.
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows directly, so For Each over the table yields the typed rows as Object,
        ''' including rows marked Deleted; reading a field of such a row throws
        ''' DeletedRowInaccessibleException.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable's Clone and Copy call CreateInstance, so copies come back as this typed table
        ''' rather than a plain DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New CapWiz_ProfileActionsDataTable()
        End Function

        ''' <summary>
        ''' NewRow calls this, which is why the casts to CapWiz_ProfileActionsRow in this table and
        ''' in its callers succeed for rows the table creates.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New CapWiz_ProfileActionsRow(builder)
        End Function

        ''' <summary>
        ''' Reports the typed row class to the base table, which uses it when building row arrays
        ''' such as those returned by Select, so those arrays can be cast to the typed row array.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CapWiz_ProfileActionsRow)
        End Function

        ''' <summary>
        ''' Calling the base first lets handlers of the base RowChanged event see the change before
        ''' the typed event does. The cast of e.Row is valid because rows here are built by
        ''' NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' e.Action tells which change happened. For example, it is Add after
            ' AddCapWiz_ProfileActionsRow, Change after a property setter and Commit after
            ' AcceptChanges.
            RaiseEvent CapWiz_ProfileActionsRowChanged(Me, New CapWiz_ProfileActionsRowChangeEvent(CType(e.Row, CapWiz_ProfileActionsRow), e.Action))
        End Sub

        ''' <summary>
        ''' RowChanging fires before the new value is stored. An exception thrown by a handler here,
        ''' base or typed, propagates to the code that made the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CapWiz_ProfileActionsRowChanging(Me, New CapWiz_ProfileActionsRowChangeEvent(CType(e.Row, CapWiz_ProfileActionsRow), e.Action))
        End Sub

        ''' <summary>
        ''' RowDeleted fires after Delete has marked the row. Its current values can then no longer
        ''' be read, only its Original version.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CapWiz_ProfileActionsRowDeleted(Me, New CapWiz_ProfileActionsRowChangeEvent(CType(e.Row, CapWiz_ProfileActionsRow), e.Action))
        End Sub

        ''' <summary>
        ''' RowDeleting fires before the row is marked, while its current values are still readable,
        ''' so handlers that need the row's data should use this event.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CapWiz_ProfileActionsRowDeleting(Me, New CapWiz_ProfileActionsRowChangeEvent(CType(e.Row, CapWiz_ProfileActionsRow), e.Action))
        End Sub
    End Class

    Partial Public Class CapWiz_ProfileActionsRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Typed reference to the owning table, cached once so each accessor can reach its column
        ''' object without casting Me.Table again.
        ''' </summary>
        Private tableCapWiz_ProfileActions As CapWiz_ProfileActionsDataTable

        ''' <summary>
        ''' Friend, so code outside the assembly cannot construct rows directly and must go through
        ''' the table's NewRow, which calls NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is already set by the base constructor. The cast holds when the builder
            ' comes from a CapWiz_ProfileActionsDataTable, as it does in NewRowFromBuilder.
            Me.tableCapWiz_ProfileActions = CType(Me.Table, CapWiz_ProfileActionsDataTable)
        End Sub

        Public Property ID() As Integer
            Get
                ' Reading a DBNull column through a typed getter fails because CType of DBNull to
                ' Integer throws InvalidCastException, so check IsIDNull before reading ID. Every
                ' getter below follows the same rule, including the String and Date ones.
                Return CType(Me(Me.tableCapWiz_ProfileActions.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Assigning through the row indexer raises the table's RowChanging and RowChanged
                ' events and moves an unchanged row to Modified.
                Me(Me.tableCapWiz_ProfileActions.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' IsNull tests the current value, so it returns True for a new row from
        ''' NewCapWiz_ProfileActionsRow until ID is assigned.
        ''' </summary>
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.IDColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull instead of a number. Afterwards IsIDNull returns True, and the ID getter
        ''' throws until a value is assigned again.
        ''' </summary>
        Public Sub SetIDNull()
            Me(Me.tableCapWiz_ProfileActions.IDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ProfileID has no relation to any other table in the set, so nothing checks that the
        ''' number refers to an existing row.
        ''' </summary>
        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_ProfileActions.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableCapWiz_ProfileActions.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' capwiz_id and ID are both plain Integer columns. The table enforces no link or
        ''' uniqueness between them, so equal values in two rows are accepted.
        ''' </summary>
        Public Property capwiz_id() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.capwiz_idColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_ProfileActions.capwiz_idColumn) = value
            End Set
        End Property

        Public Function Iscapwiz_idNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.capwiz_idColumn)
        End Function

        Public Sub Setcapwiz_idNull()
            Me(Me.tableCapWiz_ProfileActions.capwiz_idColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Returns the stored DateTime as it is. This accessor performs no time zone or Kind
        ''' conversion, and the column's DateTimeMode is left at its default.
        ''' </summary>
        Public Property action_date() As Date
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.action_dateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCapWiz_ProfileActions.action_dateColumn) = value
            End Set
        End Property

        Public Function Isaction_dateNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.action_dateColumn)
        End Function

        Public Sub Setaction_dateNull()
            Me(Me.tableCapWiz_ProfileActions.action_dateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A missing recipient_full must be detected with Isrecipient_fullNull, not by comparing
        ''' the property with Nothing, because the getter throws before any comparison can run.
        ''' </summary>
        Public Property recipient_full() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.recipient_fullColumn), String)
            End Get
            Set(ByVal value As String)
                ' The column has no MaxLength set, so a string of any length is accepted here.
                Me(Me.tableCapWiz_ProfileActions.recipient_fullColumn) = value
            End Set
        End Property

        Public Function Isrecipient_fullNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.recipient_fullColumn)
        End Function

        Public Sub Setrecipient_fullNull()
            Me(Me.tableCapWiz_ProfileActions.recipient_fullColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' alert and alert_id are unrelated as far as the table is concerned: setting one never
        ''' changes or checks the other.
        ''' </summary>
        Public Property alert() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.alertColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.alertColumn) = value
            End Set
        End Property

        Public Function IsalertNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.alertColumn)
        End Function

        Public Sub SetalertNull()
            Me(Me.tableCapWiz_ProfileActions.alertColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' To show a missing subject as blank text, test IssubjectNull first, for example
        ''' If(row.IssubjectNull(), String.Empty, row.subject); reading subject alone throws on
        ''' DBNull.
        ''' </summary>
        Public Property subject() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.subjectColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.subjectColumn) = value
            End Set
        End Property

        Public Function IssubjectNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.subjectColumn)
        End Function

        Public Sub SetsubjectNull()
            Me(Me.tableCapWiz_ProfileActions.subjectColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' intended_delivery_method and actual_delivery_method are independent free-text columns.
        ''' Nothing here compares them or restricts their values.
        ''' </summary>
        Public Property intended_delivery_method() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.intended_delivery_methodColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.intended_delivery_methodColumn) = value
            End Set
        End Property

        Public Function Isintended_delivery_methodNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.intended_delivery_methodColumn)
        End Function

        Public Sub Setintended_delivery_methodNull()
            Me(Me.tableCapWiz_ProfileActions.intended_delivery_methodColumn) = System.Convert.DBNull
        End Sub

        Public Property actual_delivery_method() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.actual_delivery_methodColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.actual_delivery_methodColumn) = value
            End Set
        End Property

        Public Function Isactual_delivery_methodNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.actual_delivery_methodColumn)
        End Function

        Public Sub Setactual_delivery_methodNull()
            Me(Me.tableCapWiz_ProfileActions.actual_delivery_methodColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' delivery_status accepts any text. The table holds no list of allowed statuses, so a
        ''' misspelled value is stored unchanged.
        ''' </summary>
        Public Property delivery_status() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.delivery_statusColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.delivery_statusColumn) = value
            End Set
        End Property

        Public Function Isdelivery_statusNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.delivery_statusColumn)
        End Function

        Public Sub Setdelivery_statusNull()
            Me(Me.tableCapWiz_ProfileActions.delivery_statusColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The setter takes a plain Integer, so a caller holding a Nullable(Of Integer) must call
        ''' Setalert_idNull when it has no value instead of passing the nullable directly.
        ''' </summary>
        Public Property alert_id() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.alert_idColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_ProfileActions.alert_idColumn) = value
            End Set
        End Property

        Public Function Isalert_idNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.alert_idColumn)
        End Function

        Public Sub Setalert_idNull()
            Me(Me.tableCapWiz_ProfileActions.alert_idColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Setting message_id to 0 stores 0, and Ismessage_idNull then reports False, because zero
        ''' is a value and not a null.
        ''' </summary>
        Public Property message_id() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.message_idColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_ProfileActions.message_idColumn) = value
            End Set
        End Property

        Public Function Ismessage_idNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.message_idColumn)
        End Function

        Public Sub Setmessage_idNull()
            Me(Me.tableCapWiz_ProfileActions.message_idColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' federal_district is stored as text, so "07" and "7" are different values and do not
        ''' match in comparisons or filters.
        ''' </summary>
        Public Property federal_district() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.federal_districtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.federal_districtColumn) = value
            End Set
        End Property

        Public Function Isfederal_districtNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.federal_districtColumn)
        End Function

        Public Sub Setfederal_districtNull()
            Me(Me.tableCapWiz_ProfileActions.federal_districtColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Comparing rows by last_update compares full DateTime values, including the time of day,
        ''' so two rows on the same day but at different times are not equal.
        ''' </summary>
        Public Property last_update() As Date
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.last_updateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCapWiz_ProfileActions.last_updateColumn) = value
            End Set
        End Property

        Public Function Islast_updateNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.last_updateColumn)
        End Function

        Public Sub Setlast_updateNull()
            Me(Me.tableCapWiz_ProfileActions.last_updateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' state_district_upper and state_district_lower are separate String columns, so a row may
        ''' fill either, both or neither.
        ''' </summary>
        Public Property state_district_upper() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.state_district_upperColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.state_district_upperColumn) = value
            End Set
        End Property

        Public Function Isstate_district_upperNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.state_district_upperColumn)
        End Function

        Public Sub Setstate_district_upperNull()
            Me(Me.tableCapWiz_ProfileActions.state_district_upperColumn) = System.Convert.DBNull
        End Sub

        Public Property state_district_lower() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.state_district_lowerColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.state_district_lowerColumn) = value
            End Set
        End Property

        Public Function Isstate_district_lowerNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.state_district_lowerColumn)
        End Function

        Public Sub Setstate_district_lowerNull()
            Me(Me.tableCapWiz_ProfileActions.state_district_lowerColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' subscription_status is free text, and no value is checked against a fixed set.
        ''' </summary>
        Public Property subscription_status() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.subscription_statusColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.subscription_statusColumn) = value
            End Set
        End Property

        Public Function Issubscription_statusNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.subscription_statusColumn)
        End Function

        Public Sub Setsubscription_statusNull()
            Me(Me.tableCapWiz_ProfileActions.subscription_statusColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Lookups by the string "RepType" match this column case-insensitively unless another
        ''' column name differs from it only in case, in which case the exact case is required.
        ''' </summary>
        Public Property RepType() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.RepTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.RepTypeColumn) = value
            End Set
        End Property

        Public Function IsRepTypeNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.RepTypeColumn)
        End Function

        Public Sub SetRepTypeNull()
            Me(Me.tableCapWiz_ProfileActions.RepTypeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' district is kept apart from federal_district and the two state district columns. The
        ''' table does not derive or copy any of them from another.
        ''' </summary>
        Public Property district() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.districtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.districtColumn) = value
            End Set
        End Property

        Public Function IsdistrictNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.districtColumn)
        End Function

        Public Sub SetdistrictNull()
            Me(Me.tableCapWiz_ProfileActions.districtColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' first_name and last_name are stored separately from recipient_full, and setting either
        ''' one does not update recipient_full.
        ''' </summary>
        Public Property first_name() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.first_nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.first_nameColumn) = value
            End Set
        End Property

        Public Function Isfirst_nameNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.first_nameColumn)
        End Function

        Public Sub Setfirst_nameNull()
            Me(Me.tableCapWiz_ProfileActions.first_nameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' full_description accepts text of any length, because no MaxLength is set on the column.
        ''' </summary>
        Public Property full_description() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.full_descriptionColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.full_descriptionColumn) = value
            End Set
        End Property

        Public Function Isfull_descriptionNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.full_descriptionColumn)
        End Function

        Public Sub Setfull_descriptionNull()
            Me(Me.tableCapWiz_ProfileActions.full_descriptionColumn) = System.Convert.DBNull
        End Sub

        Public Property last_name() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.last_nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.last_nameColumn) = value
            End Set
        End Property

        Public Function Islast_nameNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.last_nameColumn)
        End Function

        Public Sub Setlast_nameNull()
            Me(Me.tableCapWiz_ProfileActions.last_nameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' office and party are independent text columns with no lookup list, so any string is
        ''' stored as given.
        ''' </summary>
        Public Property office() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.officeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.officeColumn) = value
            End Set
        End Property

        Public Function IsofficeNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.officeColumn)
        End Function

        Public Sub SetofficeNull()
            Me(Me.tableCapWiz_ProfileActions.officeColumn) = System.Convert.DBNull
        End Sub

        Public Property party() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.partyColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.partyColumn) = value
            End Set
        End Property

        Public Function IspartyNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.partyColumn)
        End Function

        Public Sub SetpartyNull()
            Me(Me.tableCapWiz_ProfileActions.partyColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' seat_id is a String column even though the other identifiers are Integer, so sorting by
        ''' it orders text: "10" comes before "9".
        ''' </summary>
        Public Property seat_id() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.seat_idColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.seat_idColumn) = value
            End Set
        End Property

        Public Function Isseat_idNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.seat_idColumn)
        End Function

        Public Sub Setseat_idNull()
            Me(Me.tableCapWiz_ProfileActions.seat_idColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' title is plain text and is kept unchanged, with no trimming or case change in these
        ''' accessors.
        ''' </summary>
        Public Property title() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.titleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.titleColumn) = value
            End Set
        End Property

        Public Function IstitleNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.titleColumn)
        End Function

        Public Sub SettitleNull()
            Me(Me.tableCapWiz_ProfileActions.titleColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' url is stored as plain text, and neither accessor checks that the value is a well-formed
        ''' address.
        ''' </summary>
        Public Property url() As String
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.urlColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_ProfileActions.urlColumn) = value
            End Set
        End Property

        Public Function IsurlNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.urlColumn)
        End Function

        Public Sub SeturlNull()
            Me(Me.tableCapWiz_ProfileActions.urlColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' date_sent is a third Date column alongside action_date and last_update. The row keeps
        ''' all three independently and never orders or compares them.
        ''' </summary>
        Public Property date_sent() As Date
            Get
                Return CType(Me(Me.tableCapWiz_ProfileActions.date_sentColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCapWiz_ProfileActions.date_sentColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Like every Is...Null method here, this reads the row's current version, so it throws
        ''' DeletedRowInaccessibleException on a row marked Deleted.
        ''' </summary>
        Public Function Isdate_sentNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_ProfileActions.date_sentColumn)
        End Function

        ''' <summary>
        ''' Writing DBNull counts as a change: it raises the change events and, for an unchanged
        ''' row, sets RowState to Modified.
        ''' </summary>
        Public Sub Setdate_sentNull()
            Me(Me.tableCapWiz_ProfileActions.date_sentColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Carries the typed row and its DataRowAction into the four typed events. A new instance is
    ''' created for each raised event, and it holds the same row reference as the base event.
    ''' </summary>
    Public Class CapWiz_ProfileActionsRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Both fields are set once by the constructor and exposed read-only, so handlers cannot
        ''' replace the row or action they receive.
        ''' </summary>
        Private eventRow As CapWiz_ProfileActionsRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As CapWiz_ProfileActionsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Row is the live row held by the table, so a handler that changes its fields changes the
        ''' table and raises further change events.
        ''' </summary>
        Public ReadOnly Property Row() As CapWiz_ProfileActionsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Action distinguishes Add, Change, Delete, Commit, Rollback and the other DataRowAction
        ''' values; for the Deleting and Deleted events it is Delete.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
