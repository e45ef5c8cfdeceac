''' <summary>
''' Typed DataSet dsCapWiz_Profiles: CapWiz_Profiles.
''' Tables and columns are those that CapWiz_ProfilesTableAdapter, IG_CapWiz, frmCQRollCallData, frmCapWizData select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsCapWiz_Profiles")>
Partial Public Class dsCapWiz_Profiles
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Holds the only table of this data set. The constructor sets it, and InitVars sets it again
    ''' after Clone, so it always refers to the table that sits in this instance's own Tables
    ''' collection.
    ''' </summary>
    Private tableCapWiz_Profiles As CapWiz_ProfilesDataTable

    ''' <summary>
    ''' Builds the data set with exactly one table, so callers can use the CapWiz_Profiles property
    ''' as soon as the constructor returns. The table has to be created and added to Tables before
    ''' anything reads it, because InitVars and the base class both find it through Tables and not
    ''' through the field.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName is the root element name that WriteXml writes and ReadXml expects, so
        ' changing it makes XML written before the change no longer match.
        Me.DataSetName = "dsCapWiz_Profiles"
        Me.Namespace = "http://www.tempuri.org/dsCapWiz_Profiles.xsd"
        ' The table constructor names the table "CapWiz_Profiles", and InitVars looks it up by
        ' exactly that string.
        Me.tableCapWiz_Profiles = New CapWiz_ProfilesDataTable()
        ' Adding the table to Tables is what makes it belong to the data set. Without this line
        ' the field would point at a detached table, and the lookup in InitVars on a clone would
        ' find nothing.
        MyBase.Tables.Add(Me.tableCapWiz_Profiles)
    End Sub

    ''' <summary>
    ''' Browsable(False) hides the table from the property grid. Content visibility makes the
    ''' designer serialize what the table holds instead of assigning the property, since the
    ''' property is read-only.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CapWiz_Profiles() As CapWiz_ProfilesDataTable
        Get
            ' Returns the cached field and does not search Tables by name, so the field must be
            ' kept in step with Tables, which is the job of InitVars.
            Return Me.tableCapWiz_Profiles
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies the schema but not the rows. The copy's table is a new object in the
    ''' copy's Tables collection, so the private field of the copy must be re-read by name.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsCapWiz_Profiles = CType(MyBase.Clone, dsCapWiz_Profiles)
        ' Without this call, the clone's CapWiz_Profiles property could return a table other than
        ' the one in its own Tables collection. Code that filled or read the clone through the
        ' property would then miss its real table.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by name. If no table of that name exists, Tables returns Nothing and the
    ''' field becomes Nothing. If a table of that name is not a CapWiz_ProfilesDataTable, the CType
    ''' throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableCapWiz_Profiles = CType(MyBase.Tables("CapWiz_Profiles"), CapWiz_ProfilesDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by all four typed row events. The event argument carries the typed row and
    ''' the DataRowAction, so handlers need no cast from DataRow.
    ''' </summary>
    Public Delegate Sub CapWiz_ProfilesRowChangeEventHandler(ByVal sender As Object, ByVal e As CapWiz_ProfilesRowChangeEvent)

    <System.Serializable()>
    Partial Public Class CapWiz_ProfilesDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Defines the 28 columns in a fixed order. AddCapWiz_ProfilesRow fills a row by position,
        ''' so this order and that method's array must change together. No primary key, unique
        ''' constraint, default value or non-null rule is set, so every column accepts DBNull and
        ''' duplicate values are stored without complaint.
        ''' </summary>
        Public Sub New()
            MyBase.New("CapWiz_Profiles")
            ' ID is an ordinary Integer column, not a key and not auto-incrementing. Two rows with
            ' the same ID are both kept, and a new row's ID stays DBNull until it is assigned.
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("capwiz_id", GetType(Integer))
            Me.Columns.Add("subscription_status", GetType(String))
            Me.Columns.Add("federal_district", GetType(String))
            Me.Columns.Add("state_district_upper", GetType(String))
            Me.Columns.Add("state_district_lower", GetType(String))
            ' last_update, action_date and date_sent are the only Date columns. The typed row
            ' properties for these three return Date and throw on DBNull, just as the Integer ones
            ' do.
            Me.Columns.Add("last_update", GetType(Date))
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
            ' action_date begins the group of message-related columns that runs to the end of the
            ' list. They share the table and each row with the profile columns above them, and
            ' each can be DBNull on its own.
            Me.Columns.Add("action_date", GetType(Date))
            Me.Columns.Add("actual_delivery_method", GetType(String))
            Me.Columns.Add("alert", GetType(String))
            Me.Columns.Add("alert_id", GetType(Integer))
            Me.Columns.Add("delivery_status", GetType(String))
            Me.Columns.Add("intended_delivery_method", GetType(String))
            Me.Columns.Add("message_id", GetType(Integer))
            Me.Columns.Add("recipient_full", GetType(String))
            Me.Columns.Add("subject", GetType(String))
            Me.Columns.Add("date_sent", GetType(Date))
        End Sub

        ''' <summary>
        ''' Each column accessor looks its column up by name on every call. If a column is renamed
        ''' in the constructor but not here, the accessor returns Nothing, and the matching row
        ''' property then fails when it indexes the row.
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

        Public ReadOnly Property subscription_statusColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("subscription_status")
            End Get
        End Property

        Public ReadOnly Property federal_districtColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("federal_district")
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

        ''' <summary>
        ''' The typed last_update property reads through this accessor. A name mismatch here breaks
        ''' only that one property, not the whole row.
        ''' </summary>
        Public ReadOnly Property last_updateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("last_update")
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

        ''' <summary>
        ''' Used by the action_date row property and its null helpers. Like every accessor in this
        ''' table, it does not cache the column.
        ''' </summary>
        Public ReadOnly Property action_dateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("action_date")
            End Get
        End Property

        Public ReadOnly Property actual_delivery_methodColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("actual_delivery_method")
            End Get
        End Property

        Public ReadOnly Property alertColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("alert")
            End Get
        End Property

        Public ReadOnly Property alert_idColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("alert_id")
            End Get
        End Property

        Public ReadOnly Property delivery_statusColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("delivery_status")
            End Get
        End Property

        Public ReadOnly Property intended_delivery_methodColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("intended_delivery_method")
            End Get
        End Property

        ''' <summary>
        ''' Returns the message_id column by name, so the string must match the one used in the
        ''' constructor exactly.
        ''' </summary>
        Public ReadOnly Property message_idColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("message_id")
            End Get
        End Property

        Public ReadOnly Property recipient_fullColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("recipient_full")
            End Get
        End Property

        Public ReadOnly Property subjectColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("subject")
            End Get
        End Property

        Public ReadOnly Property date_sentColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("date_sent")
            End Get
        End Property

        ''' <summary>
        ''' Counts every row in Rows, including rows marked Deleted that are not yet accepted. It
        ''' can therefore be larger than the number of rows whose fields can still be read.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Default property, so table(i) returns a typed row. An index outside 0 to Count minus 1
        ''' throws IndexOutOfRangeException. The cast succeeds because every row in this table is
        ''' built by NewRowFromBuilder.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As CapWiz_ProfilesRow
            Get
                Return CType(Me.Rows(index), CapWiz_ProfilesRow)
            End Get
        End Property

        ''' <summary>
        ''' The four typed events are raised by the On* overrides below, each after the matching
        ''' plain DataTable event has fired.
        ''' </summary>
        Public Event CapWiz_ProfilesRowChanging As CapWiz_ProfilesRowChangeEventHandler
        Public Event CapWiz_ProfilesRowChanged As CapWiz_ProfilesRowChangeEventHandler
        Public Event CapWiz_ProfilesRowDeleting As CapWiz_ProfilesRowChangeEventHandler
        Public Event CapWiz_ProfilesRowDeleted As CapWiz_ProfilesRowChangeEventHandler

        ''' <summary>
        ''' Appends a row that was made by NewCapWiz_ProfilesRow on this table and then filled.
        ''' Adding a row that already belongs to a table throws ArgumentException.
        ''' </summary>
        Public Overloads Sub AddCapWiz_ProfilesRow(ByVal row As CapWiz_ProfilesRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds and appends a row in one call. Every Integer and Date parameter is a value type,
        ''' so this overload cannot leave those columns DBNull. For that, use NewCapWiz_ProfilesRow,
        ''' the Set...Null methods and then the one-argument overload.
        ''' </summary>
        Public Overloads Function AddCapWiz_ProfilesRow(ByVal ID As Integer, ByVal ProfileID As Integer, ByVal capwiz_id As Integer, ByVal subscription_status As String, ByVal federal_district As String, ByVal state_district_upper As String, ByVal state_district_lower As String, ByVal last_update As Date, ByVal RepType As String, ByVal district As String, ByVal first_name As String, ByVal full_description As String, ByVal last_name As String, ByVal office As String, ByVal party As String, ByVal seat_id As String, ByVal title As String, ByVal url As String, ByVal action_date As Date, ByVal actual_delivery_method As String, ByVal alert As String, ByVal alert_id As Integer, ByVal delivery_status As String, ByVal intended_delivery_method As String, ByVal message_id As Integer, ByVal recipient_full As String, ByVal subject As String, ByVal date_sent As Date) As CapWiz_ProfilesRow
            Dim row As CapWiz_ProfilesRow = CType(Me.NewRow, CapWiz_ProfilesRow)
            ' Values map by position: element 0 goes to ID, element 7 to last_update, element 18
            ' to action_date and element 27 to date_sent. If a column is inserted in the
            ' constructor without changing this array, values shift. A string landing in an
            ' Integer or Date column then throws ArgumentException.
            row.ItemArray = New Object() {ID, ProfileID, capwiz_id, subscription_status, federal_district, state_district_upper, state_district_lower, last_update, RepType, district, first_name, full_description, last_name, office, party, seat_id, title, url, action_date, actual_delivery_method, alert, alert_id, delivery_status, intended_delivery_method, message_id, recipient_full, subject, date_sent}
            ' Rows.Add raises RowChanging and RowChanged with action Add, so the typed
            ' CapWiz_ProfilesRowChanging and CapWiz_ProfilesRowChanged events fire before the row
            ' is returned.
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The new row has this table as its Table, so the typed properties work on it, but it is
        ''' not in Rows until AddCapWiz_ProfilesRow is called. Every column starts as DBNull,
        ''' because the constructor sets no default values.
        ''' </summary>
        Public Function NewCapWiz_ProfilesRow() As CapWiz_ProfilesRow
            Return CType(Me.NewRow, CapWiz_ProfilesRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once instead of marking it Deleted.
        ''' An adapter update therefore sees no pending delete for it, which row.Delete would have
        ''' left.
        ''' </summary>
        Public Sub RemoveCapWiz_ProfilesRow(ByVal row As CapWiz_ProfilesRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates the Rows collection directly. Each item is a CapWiz_ProfilesRow typed as
        ''' Object, so a loop written as For Each r As CapWiz_ProfilesRow casts each item without
        ''' error.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable.Clone and Copy call this to create the new table, so copies of this table stay
        ''' CapWiz_ProfilesDataTable and keep the typed members.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New CapWiz_ProfilesDataTable()
        End Function

        ''' <summary>
        ''' NewRow, and so NewCapWiz_ProfilesRow, fills in tables and adds rows through this
        ''' factory. It is what lets the casts to CapWiz_ProfilesRow throughout the class succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New CapWiz_ProfilesRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base table which row class it creates, matching the type made in
        ''' NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CapWiz_ProfilesRow)
        End Function

        ''' <summary>
        ''' The base call comes first, so handlers attached to the plain RowChanged event run before
        ''' the typed event. e.Action tells handlers why the row changed, for example Add, Change or
        ''' Commit.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CapWiz_ProfilesRowChanged(Me, New CapWiz_ProfilesRowChangeEvent(CType(e.Row, CapWiz_ProfilesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the change is stored. An exception thrown from a handler here stops the
        ''' change, so a handler can act as a check on each change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CapWiz_ProfilesRowChanging(Me, New CapWiz_ProfilesRowChangeEvent(CType(e.Row, CapWiz_ProfilesRow), e.Action))
        End Sub

        ''' <summary>
        ''' By this point the row is in the Deleted state. Reading its typed properties from the
        ''' handler throws DeletedRowInaccessibleException, so handlers should use only e.Row's
        ''' state here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CapWiz_ProfilesRowDeleted(Me, New CapWiz_ProfilesRowChangeEvent(CType(e.Row, CapWiz_ProfilesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised while the row's current values can still be read, which makes it the place to
        ''' capture data from a row that is about to be deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CapWiz_ProfilesRowDeleting(Me, New CapWiz_ProfilesRowChangeEvent(CType(e.Row, CapWiz_ProfilesRow), e.Action))
        End Sub
    End Class

    Partial Public Class CapWiz_ProfilesRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Caches this row's table so that each property reaches its DataColumn without casting
        ''' Me.Table every time. It is set once in the constructor, since a row stays bound to the
        ''' table that created it.
        ''' </summary>
        Private tableCapWiz_Profiles As CapWiz_ProfilesDataTable

        ''' <summary>
        ''' Friend, so rows come only from the table's NewRowFromBuilder. The builder has already
        ''' bound the row to its table, which is why Me.Table can be cast here.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCapWiz_Profiles = CType(Me.Table, CapWiz_ProfilesDataTable)
        End Sub

        ''' <summary>
        ''' The getter casts the stored value with CType. On DBNull, for example the ID of a row
        ''' just made by NewCapWiz_ProfilesRow, it throws InvalidCastException, so call IsIDNull
        ''' first when ID may not be set.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_Profiles.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The null test that must guard the ID getter. It reads the current version of the row.
        ''' </summary>
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.IDColumn)
        End Function

        ''' <summary>
        ''' An Integer property cannot hold Nothing, so this helper is the only typed way to put ID
        ''' back to DBNull.
        ''' </summary>
        Public Sub SetIDNull()
            Me(Me.tableCapWiz_Profiles.IDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ProfileID behaves like ID. It throws on DBNull and has its own IsProfileIDNull and
        ''' SetProfileIDNull helpers.
        ''' </summary>
        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_Profiles.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableCapWiz_Profiles.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same Integer pattern. Call Iscapwiz_idNull before reading when the value may be absent.
        ''' </summary>
        Public Property capwiz_id() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.capwiz_idColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_Profiles.capwiz_idColumn) = value
            End Set
        End Property

        Public Function Iscapwiz_idNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.capwiz_idColumn)
        End Function

        Public Sub Setcapwiz_idNull()
            Me(Me.tableCapWiz_Profiles.capwiz_idColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String columns follow the same rule. CType of DBNull to String throws
        ''' InvalidCastException instead of returning Nothing or an empty string, so
        ''' Issubscription_statusNull must guard the read.
        ''' </summary>
        Public Property subscription_status() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.subscription_statusColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.subscription_statusColumn) = value
            End Set
        End Property

        Public Function Issubscription_statusNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.subscription_statusColumn)
        End Function

        Public Sub Setsubscription_statusNull()
            Me(Me.tableCapWiz_Profiles.subscription_statusColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same guarded-read rule. If federal_district was never set, it is DBNull and the getter
        ''' throws.
        ''' </summary>
        Public Property federal_district() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.federal_districtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.federal_districtColumn) = value
            End Set
        End Property

        Public Function Isfederal_districtNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.federal_districtColumn)
        End Function

        Public Sub Setfederal_districtNull()
            Me(Me.tableCapWiz_Profiles.federal_districtColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The upper and lower state district columns are separate. Each can be null on its own, so
        ''' each has its own Is...Null check.
        ''' </summary>
        Public Property state_district_upper() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.state_district_upperColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.state_district_upperColumn) = value
            End Set
        End Property

        Public Function Isstate_district_upperNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.state_district_upperColumn)
        End Function

        Public Sub Setstate_district_upperNull()
            Me(Me.tableCapWiz_Profiles.state_district_upperColumn) = System.Convert.DBNull
        End Sub

        Public Property state_district_lower() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.state_district_lowerColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.state_district_lowerColumn) = value
            End Set
        End Property

        Public Function Isstate_district_lowerNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.state_district_lowerColumn)
        End Function

        Public Sub Setstate_district_lowerNull()
            Me(Me.tableCapWiz_Profiles.state_district_lowerColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A DBNull last_update throws InvalidCastException on read instead of returning a default
        ''' Date, so check Islast_updateNull first.
        ''' </summary>
        Public Property last_update() As Date
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.last_updateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCapWiz_Profiles.last_updateColumn) = value
            End Set
        End Property

        Public Function Islast_updateNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.last_updateColumn)
        End Function

        ''' <summary>
        ''' Writing DBNull is the only way to clear a Date column, since Date is a value type and
        ''' cannot hold Nothing.
        ''' </summary>
        Public Sub Setlast_updateNull()
            Me(Me.tableCapWiz_Profiles.last_updateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' RepType is a plain String column with no set of allowed values, so any text or DBNull is
        ''' stored as given.
        ''' </summary>
        Public Property RepType() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.RepTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.RepTypeColumn) = value
            End Set
        End Property

        Public Function IsRepTypeNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.RepTypeColumn)
        End Function

        Public Sub SetRepTypeNull()
            Me(Me.tableCapWiz_Profiles.RepTypeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' district is a separate column from federal_district and the two state district columns,
        ''' and nothing keeps them consistent with each other.
        ''' </summary>
        Public Property district() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.districtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.districtColumn) = value
            End Set
        End Property

        Public Function IsdistrictNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.districtColumn)
        End Function

        Public Sub SetdistrictNull()
            Me(Me.tableCapWiz_Profiles.districtColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' first_name and last_name are separate columns. Code that shows a full name must check
        ''' both for null before joining them.
        ''' </summary>
        Public Property first_name() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.first_nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.first_nameColumn) = value
            End Set
        End Property

        Public Function Isfirst_nameNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.first_nameColumn)
        End Function

        Public Sub Setfirst_nameNull()
            Me(Me.tableCapWiz_Profiles.first_nameColumn) = System.Convert.DBNull
        End Sub

        Public Property full_description() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.full_descriptionColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.full_descriptionColumn) = value
            End Set
        End Property

        Public Function Isfull_descriptionNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.full_descriptionColumn)
        End Function

        Public Sub Setfull_descriptionNull()
            Me(Me.tableCapWiz_Profiles.full_descriptionColumn) = System.Convert.DBNull
        End Sub

        Public Property last_name() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.last_nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.last_nameColumn) = value
            End Set
        End Property

        Public Function Islast_nameNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.last_nameColumn)
        End Function

        Public Sub Setlast_nameNull()
            Me(Me.tableCapWiz_Profiles.last_nameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same String pattern. Guard with IsofficeNull when the value may be missing.
        ''' </summary>
        Public Property office() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.officeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.officeColumn) = value
            End Set
        End Property

        Public Function IsofficeNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.officeColumn)
        End Function

        Public Sub SetofficeNull()
            Me(Me.tableCapWiz_Profiles.officeColumn) = System.Convert.DBNull
        End Sub

        Public Property party() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.partyColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.partyColumn) = value
            End Set
        End Property

        Public Function IspartyNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.partyColumn)
        End Function

        Public Sub SetpartyNull()
            Me(Me.tableCapWiz_Profiles.partyColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' seat_id is typed as String, not Integer, so values are stored and compared as text.
        ''' </summary>
        Public Property seat_id() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.seat_idColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.seat_idColumn) = value
            End Set
        End Property

        Public Function Isseat_idNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.seat_idColumn)
        End Function

        Public Sub Setseat_idNull()
            Me(Me.tableCapWiz_Profiles.seat_idColumn) = System.Convert.DBNull
        End Sub

        Public Property title() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.titleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.titleColumn) = value
            End Set
        End Property

        Public Function IstitleNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.titleColumn)
        End Function

        Public Sub SettitleNull()
            Me(Me.tableCapWiz_Profiles.titleColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' url is stored as plain text and is not checked for format.
        ''' </summary>
        Public Property url() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.urlColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.urlColumn) = value
            End Set
        End Property

        Public Function IsurlNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.urlColumn)
        End Function

        Public Sub SeturlNull()
            Me(Me.tableCapWiz_Profiles.urlColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' action_date throws on DBNull like the other Date properties. Isaction_dateNull is the
        ''' guard.
        ''' </summary>
        Public Property action_date() As Date
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.action_dateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCapWiz_Profiles.action_dateColumn) = value
            End Set
        End Property

        Public Function Isaction_dateNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.action_dateColumn)
        End Function

        Public Sub Setaction_dateNull()
            Me(Me.tableCapWiz_Profiles.action_dateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The actual and intended delivery methods are separate columns that are never compared or
        ''' checked against each other.
        ''' </summary>
        Public Property actual_delivery_method() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.actual_delivery_methodColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.actual_delivery_methodColumn) = value
            End Set
        End Property

        Public Function Isactual_delivery_methodNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.actual_delivery_methodColumn)
        End Function

        Public Sub Setactual_delivery_methodNull()
            Me(Me.tableCapWiz_Profiles.actual_delivery_methodColumn) = System.Convert.DBNull
        End Sub

        Public Property alert() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.alertColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.alertColumn) = value
            End Set
        End Property

        Public Function IsalertNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.alertColumn)
        End Function

        Public Sub SetalertNull()
            Me(Me.tableCapWiz_Profiles.alertColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' alert_id is an Integer, while the alert column beside it is a String. Each can be DBNull
        ''' independently of the other.
        ''' </summary>
        Public Property alert_id() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.alert_idColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_Profiles.alert_idColumn) = value
            End Set
        End Property

        Public Function Isalert_idNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.alert_idColumn)
        End Function

        Public Sub Setalert_idNull()
            Me(Me.tableCapWiz_Profiles.alert_idColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' delivery_status accepts any text. Nothing restricts it to a fixed list of values.
        ''' </summary>
        Public Property delivery_status() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.delivery_statusColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.delivery_statusColumn) = value
            End Set
        End Property

        Public Function Isdelivery_statusNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.delivery_statusColumn)
        End Function

        Public Sub Setdelivery_statusNull()
            Me(Me.tableCapWiz_Profiles.delivery_statusColumn) = System.Convert.DBNull
        End Sub

        Public Property intended_delivery_method() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.intended_delivery_methodColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.intended_delivery_methodColumn) = value
            End Set
        End Property

        Public Function Isintended_delivery_methodNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.intended_delivery_methodColumn)
        End Function

        Public Sub Setintended_delivery_methodNull()
            Me(Me.tableCapWiz_Profiles.intended_delivery_methodColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' message_id is a plain Integer column, not a key, so several rows can hold the same
        ''' value.
        ''' </summary>
        Public Property message_id() As Integer
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.message_idColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCapWiz_Profiles.message_idColumn) = value
            End Set
        End Property

        Public Function Ismessage_idNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.message_idColumn)
        End Function

        Public Sub Setmessage_idNull()
            Me(Me.tableCapWiz_Profiles.message_idColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' recipient_full throws on DBNull like every typed String getter here.
        ''' Isrecipient_fullNull guards it.
        ''' </summary>
        Public Property recipient_full() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.recipient_fullColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.recipient_fullColumn) = value
            End Set
        End Property

        Public Function Isrecipient_fullNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.recipient_fullColumn)
        End Function

        Public Sub Setrecipient_fullNull()
            Me(Me.tableCapWiz_Profiles.recipient_fullColumn) = System.Convert.DBNull
        End Sub

        Public Property subject() As String
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.subjectColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCapWiz_Profiles.subjectColumn) = value
            End Set
        End Property

        Public Function IssubjectNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.subjectColumn)
        End Function

        Public Sub SetsubjectNull()
            Me(Me.tableCapWiz_Profiles.subjectColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' date_sent is the last column, matching element 27 of the ItemArray in
        ''' AddCapWiz_ProfilesRow. A DBNull value throws on read.
        ''' </summary>
        Public Property date_sent() As Date
            Get
                Return CType(Me(Me.tableCapWiz_Profiles.date_sentColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCapWiz_Profiles.date_sentColumn) = value
            End Set
        End Property

        Public Function Isdate_sentNull() As Boolean
            Return Me.IsNull(Me.tableCapWiz_Profiles.date_sentColumn)
        End Function

        ''' <summary>
        ''' Clears date_sent to DBNull, the only way to represent a missing Date in this row.
        ''' </summary>
        Public Sub Setdate_sentNull()
            Me(Me.tableCapWiz_Profiles.date_sentColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Carries the row and the action to handlers of the four typed table events. The On* overrides
    ''' create a new instance for each event raised.
    ''' </summary>
    Public Class CapWiz_ProfilesRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' This is the same row object that is in the table, not a copy, so a handler that changes
        ''' it through Row changes the table's data.
        ''' </summary>
        Private eventRow As CapWiz_ProfilesRow
        ''' <summary>
        ''' Holds the DataRowAction taken from the base event argument, for example Add, Change or
        ''' Delete.
        ''' </summary>
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Stores both values unchanged. There is no null check on row, though the table always
        ''' passes the row that raised the event.
        ''' </summary>
        Public Sub New(ByVal row As CapWiz_ProfilesRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CapWiz_ProfilesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Lets handlers of the shared typed events tell, for example, an insert (Add) apart from
        ''' an edit (Change).
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
