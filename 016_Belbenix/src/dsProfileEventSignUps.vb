''' <summary>
''' Typed DataSet dsProfileEventSignUps: EventSignUps.
''' Tables and columns are those that frmProfilesMainEvents select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsProfileEventSignUps")>
Partial Public Class dsProfileEventSignUps
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the one EventSignUps table, so the EventSignUps property does not look
    ''' the table up by name on every call. The constructor sets it, and InitVars sets it again
    ''' after a clone.
    ''' </summary>
    Private tableEventSignUps As EventSignUpsDataTable

    ''' <summary>
    ''' Builds the set with exactly one table already in place, so callers can fill EventSignUps
    ''' straight away without adding it themselves.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName becomes the root element name when the set is written as XML. Namespace
        ' becomes the XML namespace of the written data and schema, so changing either changes the
        ' XML that ReadXml later expects.
        Me.DataSetName = "dsProfileEventSignUps"
        Me.Namespace = "http://www.tempuri.org/dsProfileEventSignUps.xsd"
        ' The table's own constructor names it "EventSignUps". InitVars finds the table again by
        ' that exact name, so the name passed to the base constructor and the name InitVars looks
        ' up must stay identical.
        Me.tableEventSignUps = New EventSignUpsDataTable()
        ' The table has to be registered in the base Tables collection, not only kept in the
        ' field. Otherwise merging, XML output and data binding through the DataSet would not see
        ' it.
        MyBase.Tables.Add(Me.tableEventSignUps)
    End Sub

    ''' <summary>
    ''' Browsable(False) keeps the table out of the property grid. Content visibility makes the
    ''' designer serialize the table's contents rather than replace the table object.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property EventSignUps() As EventSignUpsDataTable
        Get
            ' Returns the cached field, not Tables("EventSignUps"). The two agree only while the
            ' field is refreshed after operations that rebuild Tables, which is why Clone calls
            ' InitVars.
            Return Me.tableEventSignUps
        End Get
    End Property

    ''' <summary>
    ''' Gives back a schema-only copy typed as this class. Rows are not copied, because the base
    ''' DataSet.Clone copies structure only.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        ' The base clone creates a new instance of this class and fills its Tables with copied
        ' tables. The constructor of that instance has already set its field to a table that may
        ' no longer be the one held in Tables.
        Dim cln As dsProfileEventSignUps = CType(MyBase.Clone, dsProfileEventSignUps)
        ' Re-points the clone's field at the table actually in its Tables collection. Without
        ' this, cln.EventSignUps could return a table that is not part of the clone, and rows
        ' added to it would never reach the clone's XML or merges.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Friend so that only code in this assembly, such as Clone, can re-sync the field. If no table
    ''' named "EventSignUps" exists, the field becomes Nothing. If a table of that name exists but
    ''' is a plain DataTable, the CType throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableEventSignUps = CType(MyBase.Tables("EventSignUps"), EventSignUpsDataTable)
    End Sub

    ''' <summary>
    ''' Typed counterpart of DataRowChangeEventHandler, so handlers receive an EventSignUpsRow
    ''' directly instead of casting e.Row themselves.
    ''' </summary>
    Public Delegate Sub EventSignUpsRowChangeEventHandler(ByVal sender As Object, ByVal e As EventSignUpsRowChangeEvent)

    <System.Serializable()>
    Partial Public Class EventSignUpsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Defines the table's schema in code: 31 columns in a fixed order. No primary key, default
        ''' values or AllowDBNull = False are set. So every column accepts DBNull, a fresh row
        ''' starts with DBNull in every field, and duplicate EventSignUpID values are accepted.
        ''' Rows.Find throws MissingPrimaryKeyException because no key exists.
        ''' </summary>
        Public Sub New()
            MyBase.New("EventSignUps")
            ' The order of these Add calls is the order AddEventSignUpsRow relies on when it
            ' assigns ItemArray by position. Inserting, removing or reordering a column here means
            ' editing that array in the same way, or values land in the wrong columns or fail type
            ' conversion.
            Me.Columns.Add("EventName", GetType(String))
            ' Date columns hold System.DateTime. A database value read through an adapter must
            ' convert to DateTime, and DBNull is kept as DBNull rather than a default date.
            Me.Columns.Add("EventDate", GetType(Date))
            Me.Columns.Add("ItemDescr", GetType(String))
            ' The ID columns are Int32, so values from the adapter that do not fit in 32 bits
            ' cannot be stored here.
            Me.Columns.Add("EventSignUpID", GetType(Integer))
            Me.Columns.Add("EventID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("FName", GetType(String))
            Me.Columns.Add("LName", GetType(String))
            Me.Columns.Add("Phone", GetType(String))
            Me.Columns.Add("Ext", GetType(String))
            Me.Columns.Add("Email", GetType(String))
            Me.Columns.Add("Address1", GetType(String))
            Me.Columns.Add("Address2", GetType(String))
            Me.Columns.Add("City", GetType(String))
            Me.Columns.Add("State", GetType(String))
            Me.Columns.Add("Zip", GetType(String))
            Me.Columns.Add("ZipExt", GetType(String))
            Me.Columns.Add("Comments", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ReminderType", GetType(String))
            Me.Columns.Add("Prefix", GetType(String))
            Me.Columns.Add("Suffix", GetType(String))
            Me.Columns.Add("Attendees", GetType(Integer))
            Me.Columns.Add("OrgProfileID", GetType(Integer))
            ' Paid, Attended and OrgInd are Boolean columns. Because nulls are allowed, each can
            ' hold three states (True, False or DBNull), and the row getters throw on the third.
            Me.Columns.Add("Paid", GetType(Boolean))
            Me.Columns.Add("Attended", GetType(Boolean))
            Me.Columns.Add("EventPriceID", GetType(Integer))
            ' Amount is stored as a binary floating-point Double, so sums of amounts can show
            ' rounding in the last digits.
            Me.Columns.Add("Amount", GetType(Double))
            Me.Columns.Add("OrgInd", GetType(Boolean))
            Me.Columns.Add("OrgName", GetType(String))
        End Sub

        ''' <summary>
        ''' Each Column accessor looks the column up by name every time it is called. If a name here
        ''' stops matching a name in the constructor, the accessor returns Nothing, and every row
        ''' property that uses it fails when it indexes the row with Nothing.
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

        Public ReadOnly Property ItemDescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ItemDescr")
            End Get
        End Property

        Public ReadOnly Property EventSignUpIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EventSignUpID")
            End Get
        End Property

        Public ReadOnly Property EventIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EventID")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property FNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("FName")
            End Get
        End Property

        Public ReadOnly Property LNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("LName")
            End Get
        End Property

        Public ReadOnly Property PhoneColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Phone")
            End Get
        End Property

        Public ReadOnly Property ExtColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Ext")
            End Get
        End Property

        Public ReadOnly Property EmailColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Email")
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

        Public ReadOnly Property CommentsColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Comments")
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

        Public ReadOnly Property ReminderTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReminderType")
            End Get
        End Property

        Public ReadOnly Property PrefixColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Prefix")
            End Get
        End Property

        Public ReadOnly Property SuffixColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Suffix")
            End Get
        End Property

        Public ReadOnly Property AttendeesColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Attendees")
            End Get
        End Property

        Public ReadOnly Property OrgProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OrgProfileID")
            End Get
        End Property

        Public ReadOnly Property PaidColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Paid")
            End Get
        End Property

        Public ReadOnly Property AttendedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Attended")
            End Get
        End Property

        Public ReadOnly Property EventPriceIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EventPriceID")
            End Get
        End Property

        Public ReadOnly Property AmountColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Amount")
            End Get
        End Property

        Public ReadOnly Property OrgIndColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OrgInd")
            End Get
        End Property

        Public ReadOnly Property OrgNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OrgName")
            End Get
        End Property

        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted but not yet accepted. So Count
        ''' can be larger than the number of rows a grid shows.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Index is zero-based into Rows. An index outside 0 to Count - 1 throws
        ''' IndexOutOfRangeException. The cast holds because NewRowFromBuilder makes every row in
        ''' this table an EventSignUpsRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As EventSignUpsRow
            Get
                Return CType(Me.Rows(index), EventSignUpsRow)
            End Get
        End Property

        ''' <summary>
        ''' Each typed event fires from the matching On... override below, after the untyped
        ''' DataTable event of the same kind has already run.
        ''' </summary>
        Public Event EventSignUpsRowChanging As EventSignUpsRowChangeEventHandler
        Public Event EventSignUpsRowChanged As EventSignUpsRowChangeEventHandler
        Public Event EventSignUpsRowDeleting As EventSignUpsRowChangeEventHandler
        Public Event EventSignUpsRowDeleted As EventSignUpsRowChangeEventHandler

        ''' <summary>
        ''' The row must have been created by this table's NewEventSignUpsRow and not yet added.
        ''' Adding a row that belongs to another table, or adding the same row twice, makes Rows.Add
        ''' throw ArgumentException.
        ''' </summary>
        Public Overloads Sub AddEventSignUpsRow(ByVal row As EventSignUpsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds, fills and adds a row in one call. Because the parameters are value types or
        ''' strings, this overload cannot store DBNull in the Date, Integer, Boolean or Double
        ''' columns. For nulls, use NewEventSignUpsRow, set the fields and the Set...Null methods,
        ''' then call the other overload.
        ''' </summary>
        Public Overloads Function AddEventSignUpsRow(ByVal EventName As String, ByVal EventDate As Date, ByVal ItemDescr As String, ByVal EventSignUpID As Integer, ByVal EventID As Integer, ByVal ProfileID As Integer, ByVal FName As String, ByVal LName As String, ByVal Phone As String, ByVal Ext As String, ByVal Email As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal ZipExt As String, ByVal Comments As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ReminderType As String, ByVal Prefix As String, ByVal Suffix As String, ByVal Attendees As Integer, ByVal OrgProfileID As Integer, ByVal Paid As Boolean, ByVal Attended As Boolean, ByVal EventPriceID As Integer, ByVal Amount As Double, ByVal OrgInd As Boolean, ByVal OrgName As String) As EventSignUpsRow
            Dim row As EventSignUpsRow = CType(Me.NewRow, EventSignUpsRow)
            ' Values are matched to columns purely by position. For example, the Attendees
            ' argument sits at index 23, the 24th column added in the constructor. If it were
            ' passed as 3, the row's Attendees property would then read back 3. A value the column
            ' cannot convert makes the ItemArray assignment throw before the row is added.
            row.ItemArray = New Object() {EventName, EventDate, ItemDescr, EventSignUpID, EventID, ProfileID, FName, LName, Phone, Ext, Email, Address1, Address2, City, State, Zip, ZipExt, Comments, DateCreated, DateChanged, ReminderType, Prefix, Suffix, Attendees, OrgProfileID, Paid, Attended, EventPriceID, Amount, OrgInd, OrgName}
            ' Adding the row raises RowChanging and RowChanged with action Add, so typed handlers
            ' see the row only after all 31 values are already in it.
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The returned row is detached, holds DBNull in every column, and is not in Rows until it
        ''' is passed to AddEventSignUpsRow.
        ''' </summary>
        Public Function NewEventSignUpsRow() As EventSignUpsRow
            Return CType(Me.NewRow, EventSignUpsRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once instead of marking it Deleted. A
        ''' DataAdapter update therefore has no deleted row to send a DELETE for; use the row's
        ''' Delete method when the database row should go too.
        ''' </summary>
        Public Sub RemoveEventSignUpsRow(ByVal row As EventSignUpsRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' DataTable does not itself implement IEnumerable. This lets a For Each loop run directly
        ''' over the table, yielding the DataRow objects in Rows, including rows in the Deleted
        ''' state, whose fields throw if read.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The framework calls this when it clones or copies the table. Returning the typed class
        ''' keeps the copy an EventSignUpsDataTable, which InitVars needs for its cast to succeed.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New EventSignUpsDataTable()
        End Function

        ''' <summary>
        ''' NewRow calls this to make each row, which is why the casts to EventSignUpsRow elsewhere
        ''' in this class succeed for every row created through the table.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New EventSignUpsRow(builder)
        End Function

        ''' <summary>
        ''' Tells the framework which row class to use when it builds arrays of rows, such as the
        ''' results of Select, so those arrays hold EventSignUpsRow elements.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(EventSignUpsRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            ' The base call first raises the untyped RowChanged event. The typed event then
            ' follows with the same row and action wrapped in an EventSignUpsRowChangeEvent.
            MyBase.OnRowChanged(e)
            RaiseEvent EventSignUpsRowChanged(Me, New EventSignUpsRowChangeEvent(CType(e.Row, EventSignUpsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Raised before the change is applied, so handlers of EventSignUpsRowChanging can
            ' still read the row's current values.
            MyBase.OnRowChanging(e)
            RaiseEvent EventSignUpsRowChanging(Me, New EventSignUpsRowChangeEvent(CType(e.Row, EventSignUpsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            ' The row is already in the Deleted state here, so a typed handler reading its fields
            ' throws DeletedRowInaccessibleException. Only its identity and the action are usable.
            MyBase.OnRowDeleted(e)
            RaiseEvent EventSignUpsRowDeleted(Me, New EventSignUpsRowChangeEvent(CType(e.Row, EventSignUpsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Raised while the row can still be read, which makes EventSignUpsRowDeleting the last
            ' point where a handler can inspect a row's values before deletion.
            MyBase.OnRowDeleting(e)
            RaiseEvent EventSignUpsRowDeleting(Me, New EventSignUpsRowChangeEvent(CType(e.Row, EventSignUpsRow), e.Action))
        End Sub
    End Class

    Partial Public Class EventSignUpsRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Each row keeps its own table reference, so its properties reach the typed Column
        ''' accessors without casting Me.Table on every read or write.
        ''' </summary>
        Private tableEventSignUps As EventSignUpsDataTable

        ''' <summary>
        ''' Friend, so outside code cannot build rows directly. Rows come from NewRow through
        ''' NewRowFromBuilder, where the builder has already tied the row to an
        ''' EventSignUpsDataTable, so the cast below holds.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEventSignUps = CType(Me.Table, EventSignUpsDataTable)
        End Sub

        ''' <summary>
        ''' Getter and setter go through the table's EventNameColumn accessor, so a column renamed
        ''' in the constructor but not in that accessor breaks this property too.
        ''' </summary>
        Public Property EventName() As String
            Get
                ' CType of a DBNull field to String throws InvalidCastException, not Nothing.
                ' Check IsEventNameNull first on any row where the column may be empty.
                Return CType(Me(Me.tableEventSignUps.EventNameColumn), String)
            End Get
            Set(ByVal value As String)
                ' Assigning Nothing stores no text but is not the same as SetEventNameNull. Call
                ' that method when the field must read as DBNull to IsEventNameNull and to the
                ' database.
                Me(Me.tableEventSignUps.EventNameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Reports whether the field holds DBNull. It is the guard every getter in this class
        ''' needs, because none of them converts DBNull to a default value.
        ''' </summary>
        Public Function IsEventNameNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.EventNameColumn)
        End Function

        ''' <summary>
        ''' Convert.DBNull is the same value as DBNull.Value. After this call, IsEventNameNull
        ''' returns True and the EventName getter throws.
        ''' </summary>
        Public Sub SetEventNameNull()
            Me(Me.tableEventSignUps.EventNameColumn) = System.Convert.DBNull
        End Sub

        Public Property EventDate() As Date
            Get
                ' For a row returned by NewEventSignUpsRow and never filled, this cast throws,
                ' because the field starts as DBNull and there is no default date.
                Return CType(Me(Me.tableEventSignUps.EventDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableEventSignUps.EventDateColumn) = value
            End Set
        End Property

        Public Function IsEventDateNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.EventDateColumn)
        End Function

        Public Sub SetEventDateNull()
            Me(Me.tableEventSignUps.EventDateColumn) = System.Convert.DBNull
        End Sub

        Public Property ItemDescr() As String
            Get
                Return CType(Me(Me.tableEventSignUps.ItemDescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventSignUps.ItemDescrColumn) = value
            End Set
        End Property

        Public Function IsItemDescrNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.ItemDescrColumn)
        End Function

        Public Sub SetItemDescrNull()
            Me(Me.tableEventSignUps.ItemDescrColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Integer fields are stored boxed. Setting EventSignUpID to 42 stores 42, and the getter
        ''' unboxes it back. The setter takes an Integer, so a null ID can only be written through
        ''' SetEventSignUpIDNull.
        ''' </summary>
        Public Property EventSignUpID() As Integer
            Get
                Return CType(Me(Me.tableEventSignUps.EventSignUpIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventSignUps.EventSignUpIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing stops two rows from holding the same EventSignUpID, since the table has no key.
        ''' Code that treats the ID as unique must check for itself.
        ''' </summary>
        Public Function IsEventSignUpIDNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.EventSignUpIDColumn)
        End Function

        Public Sub SetEventSignUpIDNull()
            Me(Me.tableEventSignUps.EventSignUpIDColumn) = System.Convert.DBNull
        End Sub

        Public Property EventID() As Integer
            Get
                Return CType(Me(Me.tableEventSignUps.EventIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventSignUps.EventIDColumn) = value
            End Set
        End Property

        Public Function IsEventIDNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.EventIDColumn)
        End Function

        Public Sub SetEventIDNull()
            Me(Me.tableEventSignUps.EventIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableEventSignUps.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventSignUps.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableEventSignUps.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property FName() As String
            Get
                Return CType(Me(Me.tableEventSignUps.FNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventSignUps.FNameColumn) = value
            End Set
        End Property

        Public Function IsFNameNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.FNameColumn)
        End Function

        Public Sub SetFNameNull()
            Me(Me.tableEventSignUps.FNameColumn) = System.Convert.DBNull
        End Sub

        Public Property LName() As String
            Get
                Return CType(Me(Me.tableEventSignUps.LNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventSignUps.LNameColumn) = value
            End Set
        End Property

        Public Function IsLNameNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.LNameColumn)
        End Function

        Public Sub SetLNameNull()
            Me(Me.tableEventSignUps.LNameColumn) = System.Convert.DBNull
        End Sub

        Public Property Phone() As String
            Get
                Return CType(Me(Me.tableEventSignUps.PhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventSignUps.PhoneColumn) = value
            End Set
        End Property

        Public Function IsPhoneNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.PhoneColumn)
        End Function

        Public Sub SetPhoneNull()
            Me(Me.tableEventSignUps.PhoneColumn) = System.Convert.DBNull
        End Sub

        Public Property Ext() As String
            Get
                Return CType(Me(Me.tableEventSignUps.ExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventSignUps.ExtColumn) = value
            End Set
        End Property

        Public Function IsExtNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.ExtColumn)
        End Function

        Public Sub SetExtNull()
            Me(Me.tableEventSignUps.ExtColumn) = System.Convert.DBNull
        End Sub

        Public Property Email() As String
            Get
                Return CType(Me(Me.tableEventSignUps.EmailColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventSignUps.EmailColumn) = value
            End Set
        End Property

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableEventSignUps.EmailColumn) = System.Convert.DBNull
        End Sub

        Public Property Address1() As String
            Get
                Return CType(Me(Me.tableEventSignUps.Address1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventSignUps.Address1Column) = value
            End Set
        End Property

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableEventSignUps.Address1Column) = System.Convert.DBNull
        End Sub

        Public Property Address2() As String
            Get
                Return CType(Me(Me.tableEventSignUps.Address2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventSignUps.Address2Column) = value
            End Set
        End Property

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableEventSignUps.Address2Column) = System.Convert.DBNull
        End Sub

        Public Property City() As String
            Get
                Return CType(Me(Me.tableEventSignUps.CityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventSignUps.CityColumn) = value
            End Set
        End Property

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableEventSignUps.CityColumn) = System.Convert.DBNull
        End Sub

        Public Property State() As String
            Get
                Return CType(Me(Me.tableEventSignUps.StateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventSignUps.StateColumn) = value
            End Set
        End Property

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableEventSignUps.StateColumn) = System.Convert.DBNull
        End Sub

        Public Property Zip() As String
            Get
                Return CType(Me(Me.tableEventSignUps.ZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventSignUps.ZipColumn) = value
            End Set
        End Property

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableEventSignUps.ZipColumn) = System.Convert.DBNull
        End Sub

        Public Property ZipExt() As String
            Get
                Return CType(Me(Me.tableEventSignUps.ZipExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventSignUps.ZipExtColumn) = value
            End Set
        End Property

        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.ZipExtColumn)
        End Function

        Public Sub SetZipExtNull()
            Me(Me.tableEventSignUps.ZipExtColumn) = System.Convert.DBNull
        End Sub

        Public Property Comments() As String
            Get
                Return CType(Me(Me.tableEventSignUps.CommentsColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventSignUps.CommentsColumn) = value
            End Set
        End Property

        Public Function IsCommentsNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.CommentsColumn)
        End Function

        Public Sub SetCommentsNull()
            Me(Me.tableEventSignUps.CommentsColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableEventSignUps.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableEventSignUps.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableEventSignUps.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableEventSignUps.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableEventSignUps.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableEventSignUps.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property ReminderType() As String
            Get
                Return CType(Me(Me.tableEventSignUps.ReminderTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventSignUps.ReminderTypeColumn) = value
            End Set
        End Property

        Public Function IsReminderTypeNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.ReminderTypeColumn)
        End Function

        Public Sub SetReminderTypeNull()
            Me(Me.tableEventSignUps.ReminderTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property Prefix() As String
            Get
                Return CType(Me(Me.tableEventSignUps.PrefixColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventSignUps.PrefixColumn) = value
            End Set
        End Property

        Public Function IsPrefixNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.PrefixColumn)
        End Function

        Public Sub SetPrefixNull()
            Me(Me.tableEventSignUps.PrefixColumn) = System.Convert.DBNull
        End Sub

        Public Property Suffix() As String
            Get
                Return CType(Me(Me.tableEventSignUps.SuffixColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventSignUps.SuffixColumn) = value
            End Set
        End Property

        Public Function IsSuffixNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.SuffixColumn)
        End Function

        Public Sub SetSuffixNull()
            Me(Me.tableEventSignUps.SuffixColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Attendees has no range check. Zero or negative counts are stored as given.
        ''' </summary>
        Public Property Attendees() As Integer
            Get
                ' On a row whose Attendees field is DBNull, this getter throws
                ' InvalidCastException rather than returning 0, so totals over many rows need
                ' IsAttendeesNull per row.
                Return CType(Me(Me.tableEventSignUps.AttendeesColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventSignUps.AttendeesColumn) = value
            End Set
        End Property

        Public Function IsAttendeesNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.AttendeesColumn)
        End Function

        Public Sub SetAttendeesNull()
            Me(Me.tableEventSignUps.AttendeesColumn) = System.Convert.DBNull
        End Sub

        Public Property OrgProfileID() As Integer
            Get
                Return CType(Me(Me.tableEventSignUps.OrgProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventSignUps.OrgProfileIDColumn) = value
            End Set
        End Property

        Public Function IsOrgProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.OrgProfileIDColumn)
        End Function

        Public Sub SetOrgProfileIDNull()
            Me(Me.tableEventSignUps.OrgProfileIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Reading Paid on a row where it was never set throws. Test IsPaidNull first if an unset
        ''' state must be told apart from False.
        ''' </summary>
        Public Property Paid() As Boolean
            Get
                Return CType(Me(Me.tableEventSignUps.PaidColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableEventSignUps.PaidColumn) = value
            End Set
        End Property

        Public Function IsPaidNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.PaidColumn)
        End Function

        Public Sub SetPaidNull()
            Me(Me.tableEventSignUps.PaidColumn) = System.Convert.DBNull
        End Sub

        Public Property Attended() As Boolean
            Get
                Return CType(Me(Me.tableEventSignUps.AttendedColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableEventSignUps.AttendedColumn) = value
            End Set
        End Property

        Public Function IsAttendedNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.AttendedColumn)
        End Function

        Public Sub SetAttendedNull()
            Me(Me.tableEventSignUps.AttendedColumn) = System.Convert.DBNull
        End Sub

        Public Property EventPriceID() As Integer
            Get
                Return CType(Me(Me.tableEventSignUps.EventPriceIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventSignUps.EventPriceIDColumn) = value
            End Set
        End Property

        Public Function IsEventPriceIDNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.EventPriceIDColumn)
        End Function

        Public Sub SetEventPriceIDNull()
            Me(Me.tableEventSignUps.EventPriceIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The Double round-trips exactly through the column. For example, setting Amount to 12.5
        ''' reads back as 12.5, while values with no exact binary form can show small differences
        ''' once they are added up.
        ''' </summary>
        Public Property Amount() As Double
            Get
                Return CType(Me(Me.tableEventSignUps.AmountColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableEventSignUps.AmountColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' A True result means Amount holds DBNull. It can never mean zero, because 0 is stored as
        ''' an ordinary Double.
        ''' </summary>
        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.AmountColumn)
        End Function

        Public Sub SetAmountNull()
            Me(Me.tableEventSignUps.AmountColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' OrgInd, OrgProfileID and OrgName are separate columns, and nothing here keeps them
        ''' consistent with each other. For instance, OrgInd can be True while OrgProfileID is
        ''' DBNull.
        ''' </summary>
        Public Property OrgInd() As Boolean
            Get
                Return CType(Me(Me.tableEventSignUps.OrgIndColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableEventSignUps.OrgIndColumn) = value
            End Set
        End Property

        Public Function IsOrgIndNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.OrgIndColumn)
        End Function

        Public Sub SetOrgIndNull()
            Me(Me.tableEventSignUps.OrgIndColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Last of the 31 typed properties. Each one follows the same getter, setter, Is...Null and
        ''' Set...Null pattern, so a new column needs all four members plus its Column accessor, a
        ''' constructor Add and its place in AddEventSignUpsRow.
        ''' </summary>
        Public Property OrgName() As String
            Get
                Return CType(Me(Me.tableEventSignUps.OrgNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventSignUps.OrgNameColumn) = value
            End Set
        End Property

        Public Function IsOrgNameNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.OrgNameColumn)
        End Function

        ''' <summary>
        ''' After this call, IsOrgNameNull returns True and the OrgName getter throws until a value
        ''' is set again.
        ''' </summary>
        Public Sub SetOrgNameNull()
            Me(Me.tableEventSignUps.OrgNameColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event data for the four typed row events. It carries the affected row and the action from
    ''' DataRowChangeEventArgs.
    ''' </summary>
    Public Class EventSignUpsRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As EventSignUpsRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Row and action are fixed at construction and exposed read-only, so every handler of one
        ''' raised event sees the same pair.
        ''' </summary>
        Public Sub New(ByVal row As EventSignUpsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' For a Deleted event the row is already marked Deleted, so only its RowState and identity
        ''' can be read safely, not its fields.
        ''' </summary>
        Public ReadOnly Property Row() As EventSignUpsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Tells handlers what happened to the row, such as Add, Change, Delete or Commit, so one
        ''' handler can tell an insert apart from an edit.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
