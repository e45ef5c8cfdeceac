''' <summary>
''' Typed DataSet dsEventsHT: EventListHT.
''' Tables and columns are those that frmEventsHT select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsEventsHT")>
Partial Public Class dsEventsHT
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the single table this DataSet holds, so the EventListHT property returns
    ''' it without a name lookup; Clone must rebind it through InitVars so that a copy does not keep
    ''' the source's table.
    ''' </summary>
    Private tableEventListHT As EventListHTDataTable

    ''' <summary>
    ''' Builds the DataSet with exactly one table, EventListHT; DataSetName matches the XmlRoot
    ''' name, and together with Namespace it is the root element name and namespace used when the
    ''' DataSet is written to or read from XML.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsEventsHT"
        Me.Namespace = "http://www.tempuri.org/dsEventsHT.xsd"
        ' The table is created before it is added so that the field and the Tables collection hold
        ' the same instance; InitVars relies on finding it again by the name "EventListHT".
        Me.tableEventListHT = New EventListHTDataTable()
        MyBase.Tables.Add(Me.tableEventListHT)
    End Sub

    ''' <summary>
    ''' Browsable(False) keeps the table out of the property grid, and Content visibility tells the
    ''' designer to serialize the table's contents rather than assign the property, which would fail
    ''' because it is ReadOnly.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property EventListHT() As EventListHTDataTable
        Get
            Return Me.tableEventListHT
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies the schema into a new dsEventsHT but leaves its cached table field
    ''' unreliable, so InitVars repoints it at the clone's own "EventListHT" table; without that
    ''' step, cln.EventListHT could return a table the clone does not own.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsEventsHT = CType(MyBase.Clone, dsEventsHT)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by its name; if no table with that name exists the lookup yields Nothing
    ''' and the field becomes Nothing, and if a table with that name is not an EventListHTDataTable
    ''' the CType throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableEventListHT = CType(MyBase.Tables("EventListHT"), EventListHTDataTable)
    End Sub

    ''' <summary>
    ''' Shared signature for the four typed row events below, so handlers receive an
    ''' EventListHTRowChangeEvent carrying the typed row instead of the untyped
    ''' DataRowChangeEventArgs.
    ''' </summary>
    Public Delegate Sub EventListHTRowChangeEventHandler(ByVal sender As Object, ByVal e As EventListHTRowChangeEvent)

    <System.Serializable()>
    Partial Public Class EventListHTDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Column order here is the order AddEventListHTRow's ItemArray depends on: thirty columns,
        ''' EventID at index 0 through Rejected at index 29, so inserting or moving a column here
        ''' means changing that array in the same way.
        ''' </summary>
        Public Sub New()
            MyBase.New("EventListHT")
            ' No primary key, unique constraint or AllowDBNull restriction is set on any column,
            ' so the table accepts duplicate EventID values and nulls in every column.
            Me.Columns.Add("EventID", GetType(Integer))
            ' EventTime and EndTime are kept as text, not Date, so no time parsing or validation
            ' happens in this table; only EventDate, EventEndDate, DateCreated and DateChanged are
            ' Date.
            Me.Columns.Add("EventTime", GetType(String))
            Me.Columns.Add("EndTime", GetType(String))
            Me.Columns.Add("EventDate", GetType(Date))
            Me.Columns.Add("EventEndDate", GetType(Date))
            Me.Columns.Add("EventType", GetType(String))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("Location", GetType(String))
            Me.Columns.Add("Phone", GetType(String))
            Me.Columns.Add("Email", GetType(String))
            Me.Columns.Add("RelatedWebsite", GetType(String))
            Me.Columns.Add("EventName", GetType(String))
            Me.Columns.Add("MaxAttendees", GetType(Integer))
            Me.Columns.Add("Address1", GetType(String))
            Me.Columns.Add("Address2", GetType(String))
            Me.Columns.Add("City", GetType(String))
            Me.Columns.Add("State", GetType(String))
            Me.Columns.Add("Zip", GetType(String))
            Me.Columns.Add("ZipExt", GetType(String))
            Me.Columns.Add("SpecialRegistrationURL", GetType(String))
            Me.Columns.Add("SponsorMessage", GetType(String))
            Me.Columns.Add("SponsorLogoURL", GetType(String))
            Me.Columns.Add("SponsorWebsite", GetType(String))
            Me.Columns.Add("SponsorName", GetType(String))
            Me.Columns.Add("MapLink", GetType(String))
            Me.Columns.Add("WeatherLink", GetType(String))
            ' Approved and Rejected are two independent Boolean columns; nothing here stops a row
            ' from having both True or both False.
            Me.Columns.Add("Approved", GetType(Boolean))
            Me.Columns.Add("Rejected", GetType(Boolean))
        End Sub

        ''' <summary>
        ''' Each column property looks the column up by name on every call; if the name string
        ''' differs from the one added in the constructor the lookup returns Nothing, and the row
        ''' accessors that pass it to the row indexer then throw.
        ''' </summary>
        Public ReadOnly Property EventIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EventID")
            End Get
        End Property

        Public ReadOnly Property EventTimeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EventTime")
            End Get
        End Property

        Public ReadOnly Property EndTimeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EndTime")
            End Get
        End Property

        Public ReadOnly Property EventDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EventDate")
            End Get
        End Property

        Public ReadOnly Property EventEndDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EventEndDate")
            End Get
        End Property

        Public ReadOnly Property EventTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EventType")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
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

        Public ReadOnly Property LocationColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Location")
            End Get
        End Property

        Public ReadOnly Property PhoneColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Phone")
            End Get
        End Property

        Public ReadOnly Property EmailColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Email")
            End Get
        End Property

        Public ReadOnly Property RelatedWebsiteColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RelatedWebsite")
            End Get
        End Property

        Public ReadOnly Property EventNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EventName")
            End Get
        End Property

        Public ReadOnly Property MaxAttendeesColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MaxAttendees")
            End Get
        End Property

        Public ReadOnly Property Address1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Address1")
            End Get
        End Property

        Public ReadOnly Property Address2Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Address2")
            End Get
        End Property

        Public ReadOnly Property CityColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("City")
            End Get
        End Property

        Public ReadOnly Property StateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("State")
            End Get
        End Property

        Public ReadOnly Property ZipColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Zip")
            End Get
        End Property

        Public ReadOnly Property ZipExtColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ZipExt")
            End Get
        End Property

        Public ReadOnly Property SpecialRegistrationURLColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SpecialRegistrationURL")
            End Get
        End Property

        Public ReadOnly Property SponsorMessageColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SponsorMessage")
            End Get
        End Property

        Public ReadOnly Property SponsorLogoURLColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SponsorLogoURL")
            End Get
        End Property

        Public ReadOnly Property SponsorWebsiteColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SponsorWebsite")
            End Get
        End Property

        Public ReadOnly Property SponsorNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SponsorName")
            End Get
        End Property

        Public ReadOnly Property MapLinkColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MapLink")
            End Get
        End Property

        Public ReadOnly Property WeatherLinkColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("WeatherLink")
            End Get
        End Property

        ''' <summary>
        ''' Approved and Rejected are the last two columns, indexes 28 and 29, matching the tail of
        ''' the ItemArray in AddEventListHTRow.
        ''' </summary>
        Public ReadOnly Property ApprovedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Approved")
            End Get
        End Property

        Public ReadOnly Property RejectedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Rejected")
            End Get
        End Property

        ''' <summary>
        ''' Rows.Count counts every row in the collection, including rows marked Deleted that have
        ''' not yet been accepted, so this can exceed the number of live events.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast never fails for rows built by this table, because NewRowFromBuilder always
        ''' creates EventListHTRow; an index below 0 or at least Count throws.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As EventListHTRow
            Get
                Return CType(Me.Rows(index), EventListHTRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised from the OnRow* overrides below, each right after the base class has raised its
        ''' own untyped event.
        ''' </summary>
        Public Event EventListHTRowChanging As EventListHTRowChangeEventHandler
        Public Event EventListHTRowChanged As EventListHTRowChangeEventHandler
        Public Event EventListHTRowDeleting As EventListHTRowChangeEventHandler
        Public Event EventListHTRowDeleted As EventListHTRowChangeEventHandler

        ''' <summary>
        ''' The row must come from this table's NewEventListHTRow and must not already belong to a
        ''' table; otherwise Rows.Add throws.
        ''' </summary>
        Public Overloads Sub AddEventListHTRow(ByVal row As EventListHTRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Sets all thirty columns in one call, so no column can be left null this way; to leave,
        ''' say, MaxAttendees null, create the row with NewEventListHTRow, call SetMaxAttendeesNull
        ''' and add it with the other overload.
        ''' </summary>
        Public Overloads Function AddEventListHTRow(ByVal EventID As Integer, ByVal EventTime As String, ByVal EndTime As String, ByVal EventDate As Date, ByVal EventEndDate As Date, ByVal EventType As String, ByVal Descr As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal Location As String, ByVal Phone As String, ByVal Email As String, ByVal RelatedWebsite As String, ByVal EventName As String, ByVal MaxAttendees As Integer, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal ZipExt As String, ByVal SpecialRegistrationURL As String, ByVal SponsorMessage As String, ByVal SponsorLogoURL As String, ByVal SponsorWebsite As String, ByVal SponsorName As String, ByVal MapLink As String, ByVal WeatherLink As String, ByVal Approved As Boolean, ByVal Rejected As Boolean) As EventListHTRow
            Dim row As EventListHTRow = CType(Me.NewRow, EventListHTRow)
            ' The array order must match the constructor's column order exactly: for example
            ' EventID lands at index 0, EventName at index 13 and MaxAttendees at index 14; a
            ' swapped pair of same-typed strings would be stored silently in the wrong columns.
            row.ItemArray = New Object() {EventID, EventTime, EndTime, EventDate, EventEndDate, EventType, Descr, DateCreated, DateChanged, Location, Phone, Email, RelatedWebsite, EventName, MaxAttendees, Address1, Address2, City, State, Zip, ZipExt, SpecialRegistrationURL, SponsorMessage, SponsorLogoURL, SponsorWebsite, SponsorName, MapLink, WeatherLink, Approved, Rejected}
            ' Adding the row raises RowChanging and RowChanged with action Add, and so the typed
            ' EventListHTRowChanging and EventListHTRowChanged events as well.
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row with the table's schema; it is not in Rows until passed to
        ''' AddEventListHTRow, so Count does not include it.
        ''' </summary>
        Public Function NewEventListHTRow() As EventListHTRow
            Return CType(Me.NewRow, EventListHTRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection entirely instead of marking it Deleted,
        ''' so an adapter update afterwards has no deleted row to send; use the row's Delete method
        ''' when the removal must reach the database.
        ''' </summary>
        Public Sub RemoveEventListHTRow(ByVal row As EventListHTRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows, so For Each over the table yields every row in it, Deleted ones
        ''' included; each item is an EventListHTRow typed as Object and needs a cast before its
        ''' typed members are used.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Called by DataTable's own copy operations such as Clone and Copy, so copies of this
        ''' table stay EventListHTDataTable with the typed column and row members.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New EventListHTDataTable()
        End Function

        ''' <summary>
        ''' The hook through which NewRow and every row load produce EventListHTRow instances; this
        ''' is what makes the casts in Item, NewEventListHTRow and the event overrides succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New EventListHTRow(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable which row type to use when it builds typed row arrays, keeping them
        ''' consistent with NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(EventListHTRow)
        End Function

        ''' <summary>
        ''' The base call runs first, so handlers on the untyped RowChanged event see the change
        ''' before handlers on EventListHTRowChanged; for example, setting EventName on an attached
        ''' row raises both with action Change.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent EventListHTRowChanged(Me, New EventListHTRowChangeEvent(CType(e.Row, EventListHTRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the change is committed; the typed event carries the same row and action
        ''' as the untyped one.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent EventListHTRowChanging(Me, New EventListHTRowChangeEvent(CType(e.Row, EventListHTRow), e.Action))
        End Sub

        ''' <summary>
        ''' By the time this runs the row's state is Deleted, so reading its current column values
        ''' through the typed properties throws; handlers should use only the row reference and
        ''' Action.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent EventListHTRowDeleted(Me, New EventListHTRowChangeEvent(CType(e.Row, EventListHTRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised while the row still holds its values, which is the last point where a handler can
        ''' read them through the typed properties.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent EventListHTRowDeleting(Me, New EventListHTRowChangeEvent(CType(e.Row, EventListHTRow), e.Action))
        End Sub
    End Class

    Partial Public Class EventListHTRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The row's owning table cast to its typed class, so every accessor can reach the column
        ''' objects without a lookup on the table itself.
        ''' </summary>
        Private tableEventListHT As EventListHTDataTable

        ''' <summary>
        ''' Friend: rows are created only through NewRowFromBuilder, which supplies the
        ''' DataRowBuilder; the cast of Me.Table succeeds because that builder belongs to an
        ''' EventListHTDataTable.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEventListHT = CType(Me.Table, EventListHTDataTable)
        End Sub

        ''' <summary>
        ''' The getter casts the stored value directly, so a null EventID, which the table allows,
        ''' throws InvalidCastException instead of returning 0; check IsEventIDNull first.
        ''' </summary>
        Public Property EventID() As Integer
            Get
                Return CType(Me(Me.tableEventListHT.EventIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventListHT.EventIDColumn) = value
            End Set
        End Property

        Public Function IsEventIDNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.EventIDColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull rather than Nothing; IsEventIDNull then returns True and the EventID
        ''' getter throws until a value is set again.
        ''' </summary>
        Public Sub SetEventIDNull()
            Me(Me.tableEventListHT.EventIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A null EventTime is DBNull, not an empty string or Nothing, so the getter throws instead
        ''' of returning ""; any text, including values that are not times, is accepted by the
        ''' setter.
        ''' </summary>
        Public Property EventTime() As String
            Get
                Return CType(Me(Me.tableEventListHT.EventTimeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.EventTimeColumn) = value
            End Set
        End Property

        Public Function IsEventTimeNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.EventTimeColumn)
        End Function

        Public Sub SetEventTimeNull()
            Me(Me.tableEventListHT.EventTimeColumn) = System.Convert.DBNull
        End Sub

        Public Property EndTime() As String
            Get
                Return CType(Me(Me.tableEventListHT.EndTimeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.EndTimeColumn) = value
            End Set
        End Property

        Public Function IsEndTimeNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.EndTimeColumn)
        End Function

        Public Sub SetEndTimeNull()
            Me(Me.tableEventListHT.EndTimeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same null rule as EventID: a row without EventDate throws InvalidCastException here, so
        ''' IsEventDateNull must be checked before the getter.
        ''' </summary>
        Public Property EventDate() As Date
            Get
                Return CType(Me(Me.tableEventListHT.EventDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableEventListHT.EventDateColumn) = value
            End Set
        End Property

        Public Function IsEventDateNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.EventDateColumn)
        End Function

        Public Sub SetEventDateNull()
            Me(Me.tableEventListHT.EventDateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' EventEndDate is independent of EventDate; nothing in the row or table requires it to be
        ''' on or after EventDate.
        ''' </summary>
        Public Property EventEndDate() As Date
            Get
                Return CType(Me(Me.tableEventListHT.EventEndDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableEventListHT.EventEndDateColumn) = value
            End Set
        End Property

        Public Function IsEventEndDateNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.EventEndDateColumn)
        End Function

        Public Sub SetEventEndDateNull()
            Me(Me.tableEventListHT.EventEndDateColumn) = System.Convert.DBNull
        End Sub

        Public Property EventType() As String
            Get
                Return CType(Me(Me.tableEventListHT.EventTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.EventTypeColumn) = value
            End Set
        End Property

        Public Function IsEventTypeNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.EventTypeColumn)
        End Function

        Public Sub SetEventTypeNull()
            Me(Me.tableEventListHT.EventTypeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Descr follows the string pattern: the getter throws on DBNull, while the setter stores
        ''' whatever text it is given, including an empty string, which counts as not null.
        ''' </summary>
        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableEventListHT.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableEventListHT.DescrColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DateCreated and DateChanged are ordinary columns with no automatic stamping in this
        ''' class; whatever the caller or the loading code supplies is what they hold.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableEventListHT.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableEventListHT.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableEventListHT.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableEventListHT.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableEventListHT.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableEventListHT.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property Location() As String
            Get
                Return CType(Me(Me.tableEventListHT.LocationColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.LocationColumn) = value
            End Set
        End Property

        Public Function IsLocationNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.LocationColumn)
        End Function

        Public Sub SetLocationNull()
            Me(Me.tableEventListHT.LocationColumn) = System.Convert.DBNull
        End Sub

        Public Property Phone() As String
            Get
                Return CType(Me(Me.tableEventListHT.PhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.PhoneColumn) = value
            End Set
        End Property

        Public Function IsPhoneNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.PhoneColumn)
        End Function

        Public Sub SetPhoneNull()
            Me(Me.tableEventListHT.PhoneColumn) = System.Convert.DBNull
        End Sub

        Public Property Email() As String
            Get
                Return CType(Me(Me.tableEventListHT.EmailColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.EmailColumn) = value
            End Set
        End Property

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableEventListHT.EmailColumn) = System.Convert.DBNull
        End Sub

        Public Property RelatedWebsite() As String
            Get
                Return CType(Me(Me.tableEventListHT.RelatedWebsiteColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.RelatedWebsiteColumn) = value
            End Set
        End Property

        Public Function IsRelatedWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.RelatedWebsiteColumn)
        End Function

        Public Sub SetRelatedWebsiteNull()
            Me(Me.tableEventListHT.RelatedWebsiteColumn) = System.Convert.DBNull
        End Sub

        Public Property EventName() As String
            Get
                Return CType(Me(Me.tableEventListHT.EventNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.EventNameColumn) = value
            End Set
        End Property

        Public Function IsEventNameNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.EventNameColumn)
        End Function

        Public Sub SetEventNameNull()
            Me(Me.tableEventListHT.EventNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Integer column, so, like EventID, a null MaxAttendees throws on read rather than reading
        ''' as 0; zero and null are distinct states.
        ''' </summary>
        Public Property MaxAttendees() As Integer
            Get
                Return CType(Me(Me.tableEventListHT.MaxAttendeesColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventListHT.MaxAttendeesColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The only way to tell an unset MaxAttendees from a stored value, because the getter
        ''' cannot return null.
        ''' </summary>
        Public Function IsMaxAttendeesNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.MaxAttendeesColumn)
        End Function

        Public Sub SetMaxAttendeesNull()
            Me(Me.tableEventListHT.MaxAttendeesColumn) = System.Convert.DBNull
        End Sub

        Public Property Address1() As String
            Get
                Return CType(Me(Me.tableEventListHT.Address1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.Address1Column) = value
            End Set
        End Property

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableEventListHT.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableEventListHT.Address1Column) = System.Convert.DBNull
        End Sub

        Public Property Address2() As String
            Get
                Return CType(Me(Me.tableEventListHT.Address2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.Address2Column) = value
            End Set
        End Property

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableEventListHT.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableEventListHT.Address2Column) = System.Convert.DBNull
        End Sub

        Public Property City() As String
            Get
                Return CType(Me(Me.tableEventListHT.CityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.CityColumn) = value
            End Set
        End Property

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableEventListHT.CityColumn) = System.Convert.DBNull
        End Sub

        Public Property State() As String
            Get
                Return CType(Me(Me.tableEventListHT.StateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.StateColumn) = value
            End Set
        End Property

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableEventListHT.StateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Zip and ZipExt are separate text columns with no length or digit checks here; combining
        ''' them for display is left to the caller.
        ''' </summary>
        Public Property Zip() As String
            Get
                Return CType(Me(Me.tableEventListHT.ZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.ZipColumn) = value
            End Set
        End Property

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableEventListHT.ZipColumn) = System.Convert.DBNull
        End Sub

        Public Property ZipExt() As String
            Get
                Return CType(Me(Me.tableEventListHT.ZipExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.ZipExtColumn) = value
            End Set
        End Property

        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.ZipExtColumn)
        End Function

        Public Sub SetZipExtNull()
            Me(Me.tableEventListHT.ZipExtColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The URL and link columns below are plain strings; no format or scheme validation happens
        ''' in the row.
        ''' </summary>
        Public Property SpecialRegistrationURL() As String
            Get
                Return CType(Me(Me.tableEventListHT.SpecialRegistrationURLColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.SpecialRegistrationURLColumn) = value
            End Set
        End Property

        Public Function IsSpecialRegistrationURLNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.SpecialRegistrationURLColumn)
        End Function

        Public Sub SetSpecialRegistrationURLNull()
            Me(Me.tableEventListHT.SpecialRegistrationURLColumn) = System.Convert.DBNull
        End Sub

        Public Property SponsorMessage() As String
            Get
                Return CType(Me(Me.tableEventListHT.SponsorMessageColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.SponsorMessageColumn) = value
            End Set
        End Property

        Public Function IsSponsorMessageNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.SponsorMessageColumn)
        End Function

        Public Sub SetSponsorMessageNull()
            Me(Me.tableEventListHT.SponsorMessageColumn) = System.Convert.DBNull
        End Sub

        Public Property SponsorLogoURL() As String
            Get
                Return CType(Me(Me.tableEventListHT.SponsorLogoURLColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.SponsorLogoURLColumn) = value
            End Set
        End Property

        Public Function IsSponsorLogoURLNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.SponsorLogoURLColumn)
        End Function

        Public Sub SetSponsorLogoURLNull()
            Me(Me.tableEventListHT.SponsorLogoURLColumn) = System.Convert.DBNull
        End Sub

        Public Property SponsorWebsite() As String
            Get
                Return CType(Me(Me.tableEventListHT.SponsorWebsiteColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.SponsorWebsiteColumn) = value
            End Set
        End Property

        Public Function IsSponsorWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.SponsorWebsiteColumn)
        End Function

        Public Sub SetSponsorWebsiteNull()
            Me(Me.tableEventListHT.SponsorWebsiteColumn) = System.Convert.DBNull
        End Sub

        Public Property SponsorName() As String
            Get
                Return CType(Me(Me.tableEventListHT.SponsorNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.SponsorNameColumn) = value
            End Set
        End Property

        Public Function IsSponsorNameNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.SponsorNameColumn)
        End Function

        Public Sub SetSponsorNameNull()
            Me(Me.tableEventListHT.SponsorNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' MapLink and WeatherLink follow the same pattern as the other text columns: throw on
        ''' DBNull, store any text.
        ''' </summary>
        Public Property MapLink() As String
            Get
                Return CType(Me(Me.tableEventListHT.MapLinkColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.MapLinkColumn) = value
            End Set
        End Property

        Public Function IsMapLinkNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.MapLinkColumn)
        End Function

        Public Sub SetMapLinkNull()
            Me(Me.tableEventListHT.MapLinkColumn) = System.Convert.DBNull
        End Sub

        Public Property WeatherLink() As String
            Get
                Return CType(Me(Me.tableEventListHT.WeatherLinkColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventListHT.WeatherLinkColumn) = value
            End Set
        End Property

        Public Function IsWeatherLinkNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.WeatherLinkColumn)
        End Function

        Public Sub SetWeatherLinkNull()
            Me(Me.tableEventListHT.WeatherLinkColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A null Approved throws on read instead of reading as False, so code treating a missing
        ''' flag as not approved must test IsApprovedNull first.
        ''' </summary>
        Public Property Approved() As Boolean
            Get
                Return CType(Me(Me.tableEventListHT.ApprovedColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableEventListHT.ApprovedColumn) = value
            End Set
        End Property

        Public Function IsApprovedNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.ApprovedColumn)
        End Function

        Public Sub SetApprovedNull()
            Me(Me.tableEventListHT.ApprovedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Read and written independently of Approved; no rule here makes one flag clear the other.
        ''' </summary>
        Public Property Rejected() As Boolean
            Get
                Return CType(Me(Me.tableEventListHT.RejectedColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableEventListHT.RejectedColumn) = value
            End Set
        End Property

        Public Function IsRejectedNull() As Boolean
            Return Me.IsNull(Me.tableEventListHT.RejectedColumn)
        End Function

        ''' <summary>
        ''' Like the other SetXNull methods, this marks the column null and raises the row change
        ''' events as an ordinary assignment does.
        ''' </summary>
        Public Sub SetRejectedNull()
            Me(Me.tableEventListHT.RejectedColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event arguments for the typed row events; the row and action are captured when the event is
    ''' raised and never change afterward.
    ''' </summary>
    Public Class EventListHTRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As EventListHTRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' The row is stored by reference, so a handler sees later changes to it through Row; only
        ''' Action is fixed.
        ''' </summary>
        Public Sub New(ByVal row As EventListHTRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As EventListHTRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Mirrors the DataRowAction of the untyped event, for example Add, Change or Delete, so
        ''' handlers can branch on the kind of change.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
