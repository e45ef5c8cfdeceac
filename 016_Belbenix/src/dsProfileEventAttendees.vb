''' <summary>
''' Typed DataSet dsProfileEventAttendees: EventAttendees.
''' Tables and columns are those that frmProfilesMainEvents select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsProfileEventAttendees")>
Partial Public Class dsProfileEventAttendees
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Caches the single EventAttendees table this set owns, so the typed EventAttendees property
    ''' needs no lookup by name; Clone has to re-point it through InitVars because a cloned set
    ''' holds different table objects.
    ''' </summary>
    Private tableEventAttendees As EventAttendeesDataTable

    ''' <summary>
    ''' Builds the whole schema up front: the set gets its name and XML namespace, and then exactly
    ''' one typed table is created and registered. After construction the set is ready to be filled
    ''' or bound with no further setup.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName and Namespace become the root element name and namespace when the set is
        ' written to or read from XML, so renaming either changes the XML this set produces and
        ' accepts.
        Me.DataSetName = "dsProfileEventAttendees"
        Me.Namespace = "http://www.tempuri.org/dsProfileEventAttendees.xsd"
        Me.tableEventAttendees = New EventAttendeesDataTable()
        ' The table has to be in the base Tables collection as well as in the field. Merge, XML
        ' reads and writes, and anything that finds the table by the name EventAttendees work only
        ' on that collection, so without this line they would never see the table the typed
        ' property returns.
        MyBase.Tables.Add(Me.tableEventAttendees)
    End Sub

    ''' <summary>
    ''' Browsable(False) hides the table from property grids. Content visibility tells the designer
    ''' to serialize the table's contents instead of assigning a new table to this read-only
    ''' property.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property EventAttendees() As EventAttendeesDataTable
        Get
            ' Returns the cached field rather than looking in Tables, so it stays correct only
            ' while the field and the collection refer to the same table object, which the
            ' constructor and InitVars keep true.
            Return Me.tableEventAttendees
        End Get
    End Property

    ''' <summary>
    ''' The base clone copies structure only and no rows. The new instance's field can still refer
    ''' to a table other than the one its Tables collection ends up holding, so InitVars re-reads it
    ''' before the clone is returned.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsProfileEventAttendees = CType(MyBase.Clone, dsProfileEventAttendees)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Re-points the cached field at whatever table is registered under the name EventAttendees. If
    ''' no table has that name, the field becomes Nothing. If a table of that name is a plain
    ''' DataTable, the CType throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableEventAttendees = CType(MyBase.Tables("EventAttendees"), EventAttendeesDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by the table's four typed events; the argument carries the already-cast
    ''' typed row and the DataRowAction reported by the base DataTable.
    ''' </summary>
    Public Delegate Sub EventAttendeesRowChangeEventHandler(ByVal sender As Object, ByVal e As EventAttendeesRowChangeEvent)

    <System.Serializable()>
    Partial Public Class EventAttendeesDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Creates the table named EventAttendees with 30 columns and no primary key, unique
        ''' constraint or default values, so every column accepts DBNull and duplicate rows are
        ''' allowed. The order of the Columns.Add calls fixes each column's ordinal, which the
        ''' positional AddEventAttendeesRow overload depends on.
        ''' </summary>
        Public Sub New()
            MyBase.New("EventAttendees")
            ' A fill matches result columns to these by name, so a column renamed here no longer
            ' receives data. A source value that cannot convert to the declared type makes the
            ' fill fail for that row.
            Me.Columns.Add("EventName", GetType(String))
            Me.Columns.Add("EventDate", GetType(Date))
            ' AttendeeID, EventSignUpID, ProfileID and EventID hold zero-based ordinals 2 to 5 and
            ' are all Integer, so a swap between them in the ItemArray would go unnoticed by type
            ' checks.
            Me.Columns.Add("AttendeeID", GetType(Integer))
            Me.Columns.Add("EventSignUpID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("EventID", GetType(Integer))
            Me.Columns.Add("Prefix", GetType(String))
            Me.Columns.Add("FName", GetType(String))
            Me.Columns.Add("MI", GetType(String))
            Me.Columns.Add("LName", GetType(String))
            Me.Columns.Add("Suffix", GetType(String))
            Me.Columns.Add("Title", GetType(String))
            Me.Columns.Add("Email", GetType(String))
            Me.Columns.Add("Phone", GetType(String))
            Me.Columns.Add("Address1", GetType(String))
            Me.Columns.Add("Address2", GetType(String))
            Me.Columns.Add("City", GetType(String))
            Me.Columns.Add("State", GetType(String))
            Me.Columns.Add("Zip", GetType(String))
            Me.Columns.Add("ZipExt", GetType(String))
            ' Attended is the only Boolean column, at ordinal 20. Its typed getter throws on
            ' DBNull, so rows loaded with no value here need IsAttendedNull checked first.
            Me.Columns.Add("Attended", GetType(Boolean))
            Me.Columns.Add("Custom1", GetType(String))
            Me.Columns.Add("Custom2", GetType(String))
            Me.Columns.Add("Custom3", GetType(String))
            Me.Columns.Add("Custom4", GetType(String))
            Me.Columns.Add("Custom5", GetType(String))
            Me.Columns.Add("Notes", GetType(String))
            ' DateCreated and DateChanged sit at ordinals 27 and 28, next to ChangedBy at 29, the
            ' last column, so the array in AddEventAttendeesRow has exactly 30 entries.
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ChangedBy", GetType(String))
        End Sub

        ''' <summary>
        ''' Each column accessor looks its column up by name on every call and returns Nothing if no
        ''' column of that name exists. A rename in the constructor must be repeated here, or every
        ''' typed row getter and setter for that column fails at run time.
        ''' </summary>
        Public ReadOnly Property EventNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EventName")
            End Get
        End Property

        Public ReadOnly Property EventDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EventDate")
            End Get
        End Property

        Public ReadOnly Property AttendeeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AttendeeID")
            End Get
        End Property

        Public ReadOnly Property EventSignUpIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EventSignUpID")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property EventIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EventID")
            End Get
        End Property

        Public ReadOnly Property PrefixColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Prefix")
            End Get
        End Property

        Public ReadOnly Property FNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("FName")
            End Get
        End Property

        Public ReadOnly Property MIColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MI")
            End Get
        End Property

        Public ReadOnly Property LNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("LName")
            End Get
        End Property

        Public ReadOnly Property SuffixColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Suffix")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property EmailColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Email")
            End Get
        End Property

        Public ReadOnly Property PhoneColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Phone")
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

        ''' <summary>
        ''' Used by the Attended row property and by IsAttendedNull and SetAttendedNull, so all
        ''' three follow this lookup.
        ''' </summary>
        Public ReadOnly Property AttendedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Attended")
            End Get
        End Property

        Public ReadOnly Property Custom1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Custom1")
            End Get
        End Property

        Public ReadOnly Property Custom2Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Custom2")
            End Get
        End Property

        Public ReadOnly Property Custom3Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Custom3")
            End Get
        End Property

        Public ReadOnly Property Custom4Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Custom4")
            End Get
        End Property

        Public ReadOnly Property Custom5Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Custom5")
            End Get
        End Property

        Public ReadOnly Property NotesColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Notes")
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

        ''' <summary>
        ''' Last accessor in column order, matching the last Columns.Add call in the constructor.
        ''' </summary>
        Public ReadOnly Property ChangedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ChangedBy")
            End Get
        End Property

        ''' <summary>
        ''' Equals Rows.Count, which still counts rows that have been deleted but not yet accepted,
        ''' so a loop to Count can reach rows whose typed properties throw when read.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the base row to the typed row; the cast always succeeds because NewRowFromBuilder
        ''' creates every row of this table. An index outside 0 to Count - 1 throws from the Rows
        ''' collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As EventAttendeesRow
            Get
                Return CType(Me.Rows(index), EventAttendeesRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised by the OnRowChanging override before a change is applied; the handler gets the
        ''' typed row and the action, for example Add or Change.
        ''' </summary>
        Public Event EventAttendeesRowChanging As EventAttendeesRowChangeEventHandler
        ''' <summary>
        ''' Raised after a change is applied, once the base class has run its own RowChanged
        ''' handling.
        ''' </summary>
        Public Event EventAttendeesRowChanged As EventAttendeesRowChangeEventHandler
        ''' <summary>
        ''' Raised when Delete is called on a row, before it is marked deleted.
        ''' </summary>
        Public Event EventAttendeesRowDeleting As EventAttendeesRowChangeEventHandler
        ''' <summary>
        ''' Raised after a row is marked deleted, when reading its current field values already
        ''' throws.
        ''' </summary>
        Public Event EventAttendeesRowDeleted As EventAttendeesRowChangeEventHandler

        ''' <summary>
        ''' The row has to come from NewEventAttendeesRow on this same table and must not already be
        ''' attached; adding it raises the Changing and Changed events with action Add.
        ''' </summary>
        Public Overloads Sub AddEventAttendeesRow(ByVal row As EventAttendeesRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds, fills and attaches a row in one call. Because the Date, Integer and Boolean
        ''' parameters are value types, this overload cannot leave those columns as DBNull; use
        ''' NewEventAttendeesRow and the typed setters when they must stay null.
        ''' </summary>
        Public Overloads Function AddEventAttendeesRow(ByVal EventName As String, ByVal EventDate As Date, ByVal AttendeeID As Integer, ByVal EventSignUpID As Integer, ByVal ProfileID As Integer, ByVal EventID As Integer, ByVal Prefix As String, ByVal FName As String, ByVal MI As String, ByVal LName As String, ByVal Suffix As String, ByVal Title As String, ByVal Email As String, ByVal Phone As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal ZipExt As String, ByVal Attended As Boolean, ByVal Custom1 As String, ByVal Custom2 As String, ByVal Custom3 As String, ByVal Custom4 As String, ByVal Custom5 As String, ByVal Notes As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ChangedBy As String) As EventAttendeesRow
            Dim row As EventAttendeesRow = CType(Me.NewRow, EventAttendeesRow)
            ' Values go in by position, not by name, so this array must list the parameters in
            ' constructor column order. For example, passing AttendeeID and EventSignUpID in
            ' swapped positions stores each in the other's column without any error, while
            ' swapping EventName and EventDate fails when the event name text cannot be converted
            ' to Date.
            row.ItemArray = New Object() {EventName, EventDate, AttendeeID, EventSignUpID, ProfileID, EventID, Prefix, FName, MI, LName, Suffix, Title, Email, Phone, Address1, Address2, City, State, Zip, ZipExt, Attended, Custom1, Custom2, Custom3, Custom4, Custom5, Notes, DateCreated, DateChanged, ChangedBy}
            ' Adding the row is the step that raises the row events; if an exception is thrown
            ' there, the row stays detached and is not returned.
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row in which every column is DBNull, since no defaults are set; it
        ''' joins the table only when passed to AddEventAttendeesRow.
        ''' </summary>
        Public Function NewEventAttendeesRow() As EventAttendeesRow
            Return CType(Me.NewRow, EventAttendeesRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the table outright instead of marking it deleted, so an
        ''' adapter update afterwards has no deleted row to act on; calling Delete on the row keeps
        ''' it until the change is accepted.
        ''' </summary>
        Public Sub RemoveEventAttendeesRow(ByVal row As EventAttendeesRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates the base Rows collection, so a For Each over the table yields every row,
        ''' including deleted ones, as objects to be cast to EventAttendeesRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Base Clone and Copy create new tables through this override, so copies of this table are
        ''' typed tables rather than plain DataTables.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New EventAttendeesDataTable()
        End Function

        ''' <summary>
        ''' The base NewRow creates rows through this override, which is why every cast to
        ''' EventAttendeesRow in this table and in the event overrides succeeds.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New EventAttendeesRow(builder)
        End Function

        ''' <summary>
        ''' Reports the typed row class to the base DataTable wherever it needs the row type rather
        ''' than a row instance.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(EventAttendeesRow)
        End Function

        ''' <summary>
        ''' The base handler runs first, so the plain RowChanged event fires before the typed
        ''' EventAttendeesRowChanged event for the same change.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent EventAttendeesRowChanged(Me, New EventAttendeesRowChangeEvent(CType(e.Row, EventAttendeesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Handlers of the typed Changing event run after the base RowChanging handlers and before
        ''' the change is applied.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent EventAttendeesRowChanging(Me, New EventAttendeesRowChangeEvent(CType(e.Row, EventAttendeesRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row passed on is already in the deleted state here, so handlers can read only its
        ''' original values, not its current ones.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent EventAttendeesRowDeleted(Me, New EventAttendeesRowChangeEvent(CType(e.Row, EventAttendeesRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is still readable here because it has not yet been marked deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent EventAttendeesRowDeleting(Me, New EventAttendeesRowChangeEvent(CType(e.Row, EventAttendeesRow), e.Action))
        End Sub
    End Class

    Partial Public Class EventAttendeesRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Table reference cached when the row is built; a row stays tied to the table that created
        ''' it, so every typed accessor below can use this field instead of casting Me.Table each
        ''' time.
        ''' </summary>
        Private tableEventAttendees As EventAttendeesDataTable

        ''' <summary>
        ''' Friend, so rows are created only through the table's NewRowFromBuilder and never with
        ''' New from outside this assembly.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEventAttendees = CType(Me.Table, EventAttendeesDataTable)
        End Sub

        Public Property EventName() As String
            Get
                ' Each typed getter casts the stored value with CType. When the column holds
                ' DBNull that cast throws InvalidCastException, so callers check the matching
                ' IsXxxNull function first, as with IsEventNameNull here.
                Return CType(Me(Me.tableEventAttendees.EventNameColumn), String)
            End Get
            Set(ByVal value As String)
                ' Setters store straight into the row's column, which raises the table's Changing
                ' and Changed events when the row is attached and marks it modified once it has
                ' been accepted.
                Me(Me.tableEventAttendees.EventNameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' This and the other IsXxxNull functions are the only way to read a possibly-null column
        ''' without an exception, because the typed getters do not map DBNull to a default value.
        ''' </summary>
        Public Function IsEventNameNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.EventNameColumn)
        End Function

        ''' <summary>
        ''' This and the other SetXxxNull procedures store System.Convert.DBNull, the same DBNull
        ''' value a fill leaves for null data, so IsEventNameNull then returns True.
        ''' </summary>
        Public Sub SetEventNameNull()
            Me(Me.tableEventAttendees.EventNameColumn) = System.Convert.DBNull
        End Sub

        Public Property EventDate() As Date
            Get
                ' EventDate is stored as Date; a DBNull value here throws on read like any other
                ' column.
                Return CType(Me(Me.tableEventAttendees.EventDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableEventAttendees.EventDateColumn) = value
            End Set
        End Property

        Public Function IsEventDateNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.EventDateColumn)
        End Function

        Public Sub SetEventDateNull()
            Me(Me.tableEventAttendees.EventDateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The four integer ID properties return Integer, which cannot represent a missing value,
        ''' so a null AttendeeID must be detected with IsAttendedIDNull's counterpart
        ''' IsAttendeeIDNull before reading.
        ''' </summary>
        Public Property AttendeeID() As Integer
            Get
                Return CType(Me(Me.tableEventAttendees.AttendeeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventAttendees.AttendeeIDColumn) = value
            End Set
        End Property

        Public Function IsAttendeeIDNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.AttendeeIDColumn)
        End Function

        Public Sub SetAttendeeIDNull()
            Me(Me.tableEventAttendees.AttendeeIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same pattern as AttendeeID, reading the EventSignUpID column at ordinal 3.
        ''' </summary>
        Public Property EventSignUpID() As Integer
            Get
                Return CType(Me(Me.tableEventAttendees.EventSignUpIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventAttendees.EventSignUpIDColumn) = value
            End Set
        End Property

        Public Function IsEventSignUpIDNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.EventSignUpIDColumn)
        End Function

        Public Sub SetEventSignUpIDNull()
            Me(Me.tableEventAttendees.EventSignUpIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same pattern, reading ProfileID at ordinal 4.
        ''' </summary>
        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableEventAttendees.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventAttendees.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableEventAttendees.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same pattern, reading EventID at ordinal 5.
        ''' </summary>
        Public Property EventID() As Integer
            Get
                Return CType(Me(Me.tableEventAttendees.EventIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventAttendees.EventIDColumn) = value
            End Set
        End Property

        Public Function IsEventIDNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.EventIDColumn)
        End Function

        Public Sub SetEventIDNull()
            Me(Me.tableEventAttendees.EventIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Prefix() As String
            Get
                Return CType(Me(Me.tableEventAttendees.PrefixColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.PrefixColumn) = value
            End Set
        End Property

        Public Function IsPrefixNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.PrefixColumn)
        End Function

        Public Sub SetPrefixNull()
            Me(Me.tableEventAttendees.PrefixColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The name and contact text properties in this block each wrap one String column; reading
        ''' a null one throws, while an empty string reads back normally.
        ''' </summary>
        Public Property FName() As String
            Get
                Return CType(Me(Me.tableEventAttendees.FNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.FNameColumn) = value
            End Set
        End Property

        Public Function IsFNameNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.FNameColumn)
        End Function

        Public Sub SetFNameNull()
            Me(Me.tableEventAttendees.FNameColumn) = System.Convert.DBNull
        End Sub

        Public Property MI() As String
            Get
                Return CType(Me(Me.tableEventAttendees.MIColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.MIColumn) = value
            End Set
        End Property

        Public Function IsMINull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.MIColumn)
        End Function

        Public Sub SetMINull()
            Me(Me.tableEventAttendees.MIColumn) = System.Convert.DBNull
        End Sub

        Public Property LName() As String
            Get
                Return CType(Me(Me.tableEventAttendees.LNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.LNameColumn) = value
            End Set
        End Property

        Public Function IsLNameNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.LNameColumn)
        End Function

        Public Sub SetLNameNull()
            Me(Me.tableEventAttendees.LNameColumn) = System.Convert.DBNull
        End Sub

        Public Property Suffix() As String
            Get
                Return CType(Me(Me.tableEventAttendees.SuffixColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.SuffixColumn) = value
            End Set
        End Property

        Public Function IsSuffixNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.SuffixColumn)
        End Function

        Public Sub SetSuffixNull()
            Me(Me.tableEventAttendees.SuffixColumn) = System.Convert.DBNull
        End Sub

        Public Property Title() As String
            Get
                Return CType(Me(Me.tableEventAttendees.TitleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.TitleColumn) = value
            End Set
        End Property

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.tableEventAttendees.TitleColumn) = System.Convert.DBNull
        End Sub

        Public Property Email() As String
            Get
                Return CType(Me(Me.tableEventAttendees.EmailColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.EmailColumn) = value
            End Set
        End Property

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableEventAttendees.EmailColumn) = System.Convert.DBNull
        End Sub

        Public Property Phone() As String
            Get
                Return CType(Me(Me.tableEventAttendees.PhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.PhoneColumn) = value
            End Set
        End Property

        Public Function IsPhoneNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.PhoneColumn)
        End Function

        Public Sub SetPhoneNull()
            Me(Me.tableEventAttendees.PhoneColumn) = System.Convert.DBNull
        End Sub

        Public Property Address1() As String
            Get
                Return CType(Me(Me.tableEventAttendees.Address1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.Address1Column) = value
            End Set
        End Property

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableEventAttendees.Address1Column) = System.Convert.DBNull
        End Sub

        Public Property Address2() As String
            Get
                Return CType(Me(Me.tableEventAttendees.Address2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.Address2Column) = value
            End Set
        End Property

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableEventAttendees.Address2Column) = System.Convert.DBNull
        End Sub

        Public Property City() As String
            Get
                Return CType(Me(Me.tableEventAttendees.CityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.CityColumn) = value
            End Set
        End Property

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableEventAttendees.CityColumn) = System.Convert.DBNull
        End Sub

        Public Property State() As String
            Get
                Return CType(Me(Me.tableEventAttendees.StateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.StateColumn) = value
            End Set
        End Property

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableEventAttendees.StateColumn) = System.Convert.DBNull
        End Sub

        Public Property Zip() As String
            Get
                Return CType(Me(Me.tableEventAttendees.ZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.ZipColumn) = value
            End Set
        End Property

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableEventAttendees.ZipColumn) = System.Convert.DBNull
        End Sub

        Public Property ZipExt() As String
            Get
                Return CType(Me(Me.tableEventAttendees.ZipExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.ZipExtColumn) = value
            End Set
        End Property

        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.ZipExtColumn)
        End Function

        Public Sub SetZipExtNull()
            Me(Me.tableEventAttendees.ZipExtColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A null Attended throws on read rather than reading back as False, so code that treats a
        ''' missing value as not attended has to test IsAttendedNull first.
        ''' </summary>
        Public Property Attended() As Boolean
            Get
                Return CType(Me(Me.tableEventAttendees.AttendedColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableEventAttendees.AttendedColumn) = value
            End Set
        End Property

        Public Function IsAttendedNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.AttendedColumn)
        End Function

        Public Sub SetAttendedNull()
            Me(Me.tableEventAttendees.AttendedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Custom1 to Custom5 are five independent String columns at ordinals 21 to 25, each
        ''' following the same null rules as the other text columns.
        ''' </summary>
        Public Property Custom1() As String
            Get
                Return CType(Me(Me.tableEventAttendees.Custom1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.Custom1Column) = value
            End Set
        End Property

        Public Function IsCustom1Null() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.Custom1Column)
        End Function

        Public Sub SetCustom1Null()
            Me(Me.tableEventAttendees.Custom1Column) = System.Convert.DBNull
        End Sub

        Public Property Custom2() As String
            Get
                Return CType(Me(Me.tableEventAttendees.Custom2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.Custom2Column) = value
            End Set
        End Property

        Public Function IsCustom2Null() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.Custom2Column)
        End Function

        Public Sub SetCustom2Null()
            Me(Me.tableEventAttendees.Custom2Column) = System.Convert.DBNull
        End Sub

        Public Property Custom3() As String
            Get
                Return CType(Me(Me.tableEventAttendees.Custom3Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.Custom3Column) = value
            End Set
        End Property

        Public Function IsCustom3Null() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.Custom3Column)
        End Function

        Public Sub SetCustom3Null()
            Me(Me.tableEventAttendees.Custom3Column) = System.Convert.DBNull
        End Sub

        Public Property Custom4() As String
            Get
                Return CType(Me(Me.tableEventAttendees.Custom4Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.Custom4Column) = value
            End Set
        End Property

        Public Function IsCustom4Null() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.Custom4Column)
        End Function

        Public Sub SetCustom4Null()
            Me(Me.tableEventAttendees.Custom4Column) = System.Convert.DBNull
        End Sub

        Public Property Custom5() As String
            Get
                Return CType(Me(Me.tableEventAttendees.Custom5Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.Custom5Column) = value
            End Set
        End Property

        Public Function IsCustom5Null() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.Custom5Column)
        End Function

        Public Sub SetCustom5Null()
            Me(Me.tableEventAttendees.Custom5Column) = System.Convert.DBNull
        End Sub

        Public Property Notes() As String
            Get
                Return CType(Me(Me.tableEventAttendees.NotesColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.NotesColumn) = value
            End Set
        End Property

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            Me(Me.tableEventAttendees.NotesColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DateCreated and DateChanged follow the same rule as EventDate: a null value has to be
        ''' tested with its IsXxxNull function before reading.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableEventAttendees.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableEventAttendees.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableEventAttendees.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableEventAttendees.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableEventAttendees.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableEventAttendees.DateChangedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ChangedBy, the last column, completes the set of typed members, which repeats the same
        ''' get, set, IsNull and SetNull pattern for each column.
        ''' </summary>
        Public Property ChangedBy() As String
            Get
                Return CType(Me(Me.tableEventAttendees.ChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventAttendees.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendees.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableEventAttendees.ChangedByColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event argument passed to the four typed row events, pairing the affected typed row with the
    ''' DataRowAction the base table reported.
    ''' </summary>
    Public Class EventAttendeesRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Both fields are set only in the constructor and exposed through read-only properties, so
        ''' an argument cannot be changed after it is raised.
        ''' </summary>
        Private eventRow As EventAttendeesRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' The row arrives already cast by the table's On overrides; no check is made here, so a
        ''' Nothing row is stored as given.
        ''' </summary>
        Public Sub New(ByVal row As EventAttendeesRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' The same row object that is in the table, so changes a handler makes through it act on
        ''' the live row.
        ''' </summary>
        Public ReadOnly Property Row() As EventAttendeesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' For example Add when AddEventAttendeesRow attaches a row, Change when a setter updates
        ''' it, and Delete for the deleting and deleted events.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
