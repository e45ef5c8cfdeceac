''' <summary>
''' Typed DataSet dsProfileChangeRequests: ProfileHT.
''' Tables and columns are those that frmProfileChangeRequests select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsProfileChangeRequests")>
Partial Public Class dsProfileChangeRequests
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the single typed table, read by the ProfileHT property. It must point at
    ''' the same object that sits in MyBase.Tables under the name "ProfileHT". InitVars restores
    ''' that link whenever the Tables collection is rebuilt by some other route.
    ''' </summary>
    Private tableProfileHT As ProfileHTDataTable

    ''' <summary>
    ''' The constructor builds the whole schema up front, so a new instance already holds one empty
    ''' ProfileHT table with its 47 columns. It needs no XSD or database round trip.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName and Namespace are the root element name and XML namespace used when the data
        ' set is written or read as XML. DataSetName matches the XmlRootAttribute name on the
        ' class, so both serialization paths use the same root.
        Me.DataSetName = "dsProfileChangeRequests"
        Me.Namespace = "http://www.tempuri.org/dsProfileChangeRequests.xsd"
        ' The table is created and stored in the field before it is added to Tables. Adding it
        ' also sets its DataSet, so the typed field and the untyped collection share one table
        ' object.
        Me.tableProfileHT = New ProfileHTDataTable()
        MyBase.Tables.Add(Me.tableProfileHT)
    End Sub

    ''' <summary>
    ''' Browsable(False) keeps the table out of the property grid.
    ''' DesignerSerializationVisibility.Content makes the designer serialize the table's contents
    ''' rather than assign the property, which a ReadOnly property could not take.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property ProfileHT() As ProfileHTDataTable
        Get
            ' This returns the cached field, not a lookup by name. After any operation that
            ' replaces the table inside Tables, it returns the new table only once InitVars has
            ' run.
            Return Me.tableProfileHT
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone copies the schema but no rows. It fills the copy's Tables itself, so the copy's
    ''' cached field must be re-read afterwards.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        ' The cast succeeds because the base Clone creates its result from the runtime type, which
        ' is dsProfileChangeRequests here.
        Dim cln As dsProfileChangeRequests = CType(MyBase.Clone, dsProfileChangeRequests)
        ' Without this call, the clone's ProfileHT property could return a table that is not in
        ' the clone's Tables collection. Rows added through it would then be invisible to
        ' Tables("ProfileHT"), and the reverse would also hold.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' InitVars re-reads the field by name from Tables. If no table called "ProfileHT" exists, the
    ''' lookup yields Nothing and the field becomes Nothing. If the table under that name is a plain
    ''' DataTable, CType throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableProfileHT = CType(MyBase.Tables("ProfileHT"), ProfileHTDataTable)
    End Sub

    ''' <summary>
    ''' One signature serves all four typed row events. The handler gets the table as sender and a
    ''' ProfileHTRowChangeEvent carrying the row and the DataRowAction.
    ''' </summary>
    Public Delegate Sub ProfileHTRowChangeEventHandler(ByVal sender As Object, ByVal e As ProfileHTRowChangeEvent)

    <System.Serializable()>
    Partial Public Class ProfileHTDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The table name "ProfileHT" passed to the base constructor is the key that InitVars and
        ''' any Tables("ProfileHT") lookup depend on. Renaming it here breaks those lookups.
        ''' </summary>
        Public Sub New()
            MyBase.New("ProfileHT")
            ' Column order is significant: it fixes each column's ordinal, and AddProfileHTRow
            ' fills values by position in this exact order. Every column is added with default
            ' settings, so each one allows DBNull. No primary key or unique constraint is
            ' declared, so two rows with the same ProfileHTID are both accepted.
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("ProfileHTID", GetType(Integer))
            Me.Columns.Add("ActionCode", GetType(String))
            Me.Columns.Add("SourceCode", GetType(String))
            Me.Columns.Add("ResultCode", GetType(String))
            ' Date columns hold System.DateTime values. When a Date parameter of AddProfileHTRow
            ' is left at its default, it stores DateTime.MinValue rather than DBNull.
            Me.Columns.Add("DateSubmitted", GetType(Date))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("OrgName", GetType(String))
            Me.Columns.Add("Prefix", GetType(String))
            Me.Columns.Add("FirstName", GetType(String))
            Me.Columns.Add("MI", GetType(String))
            Me.Columns.Add("LastName", GetType(String))
            Me.Columns.Add("Suffix", GetType(String))
            Me.Columns.Add("ReportName", GetType(String))
            Me.Columns.Add("Address1", GetType(String))
            Me.Columns.Add("Address2", GetType(String))
            Me.Columns.Add("City", GetType(String))
            Me.Columns.Add("State", GetType(String))
            Me.Columns.Add("Zip", GetType(String))
            Me.Columns.Add("ZipExt", GetType(String))
            Me.Columns.Add("County", GetType(String))
            Me.Columns.Add("Country", GetType(String))
            Me.Columns.Add("WorkPhone", GetType(String))
            Me.Columns.Add("Ext", GetType(String))
            Me.Columns.Add("HomePhone", GetType(String))
            Me.Columns.Add("PhoneDefault", GetType(String))
            Me.Columns.Add("Fax", GetType(String))
            Me.Columns.Add("Email", GetType(String))
            Me.Columns.Add("Website", GetType(String))
            ' EmployeesFT and EmployeesPT are Integer columns, so any value written must convert
            ' to a 32-bit integer. A string such as "12" is converted when assigned through the
            ' untyped indexer, while text that does not parse makes the assignment throw.
            Me.Columns.Add("EmployeesFT", GetType(Integer))
            Me.Columns.Add("EmployeesPT", GetType(Integer))
            ' The column name is spelled PreferedContact, and the accessor and row property use
            ' the same spelling. Every string lookup must match it exactly, or it returns Nothing.
            Me.Columns.Add("PreferedContact", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ChangedBy", GetType(String))
            Me.Columns.Add("ChangedByEmail", GetType(String))
            Me.Columns.Add("ChangedByPhone", GetType(String))
            Me.Columns.Add("Notes", GetType(String))
            Me.Columns.Add("RelationID", GetType(Integer))
            Me.Columns.Add("RelProfileID", GetType(Integer))
            Me.Columns.Add("InvRelationType", GetType(String))
            Me.Columns.Add("InvRelationTypeID", GetType(Integer))
            Me.Columns.Add("Title", GetType(String))
            ' ReceivesCommunication and MainContact are Boolean columns that still allow DBNull. A
            ' row can therefore hold True, False or null, and a reader has to test
            ' IsReceivesCommunicationNull or IsMainContactNull before reading the value.
            Me.Columns.Add("ReceivesCommunication", GetType(Boolean))
            Me.Columns.Add("MainContact", GetType(Boolean))
            Me.Columns.Add("RelationChange", GetType(String))
            Me.Columns.Add("InheritAddressFrom", GetType(String))
        End Sub

        ''' <summary>
        ''' Each xxxColumn accessor below does a name lookup in Columns on every call instead of
        ''' caching a DataColumn. Looking up a name that is not in the table returns Nothing, so a
        ''' renamed column shows up only as a NullReferenceException or a wrong null test in the row
        ''' properties.
        ''' </summary>
        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property ProfileHTIDColumn() As System.Data.DataColumn
            Get
                ' The row properties call these accessors on every get and set. The cost of a name
                ' lookup is paid for each field read, which matters in loops over many rows.
                Return Me.Columns("ProfileHTID")
            End Get
        End Property

        Public ReadOnly Property ActionCodeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ActionCode")
            End Get
        End Property

        Public ReadOnly Property SourceCodeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SourceCode")
            End Get
        End Property

        Public ReadOnly Property ResultCodeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ResultCode")
            End Get
        End Property

        Public ReadOnly Property DateSubmittedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateSubmitted")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property OrgNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OrgName")
            End Get
        End Property

        Public ReadOnly Property PrefixColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Prefix")
            End Get
        End Property

        Public ReadOnly Property FirstNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("FirstName")
            End Get
        End Property

        Public ReadOnly Property MIColumn() As System.Data.DataColumn
            Get
                ' The column is named MI and is read and written under that exact name. Its
                ' MIColumn accessor follows the same pattern as the others.
                Return Me.Columns("MI")
            End Get
        End Property

        Public ReadOnly Property LastNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("LastName")
            End Get
        End Property

        Public ReadOnly Property SuffixColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Suffix")
            End Get
        End Property

        Public ReadOnly Property ReportNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReportName")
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

        Public ReadOnly Property CountyColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("County")
            End Get
        End Property

        Public ReadOnly Property CountryColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Country")
            End Get
        End Property

        Public ReadOnly Property WorkPhoneColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("WorkPhone")
            End Get
        End Property

        Public ReadOnly Property ExtColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Ext")
            End Get
        End Property

        Public ReadOnly Property HomePhoneColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("HomePhone")
            End Get
        End Property

        Public ReadOnly Property PhoneDefaultColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PhoneDefault")
            End Get
        End Property

        Public ReadOnly Property FaxColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Fax")
            End Get
        End Property

        Public ReadOnly Property EmailColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Email")
            End Get
        End Property

        Public ReadOnly Property WebsiteColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Website")
            End Get
        End Property

        Public ReadOnly Property EmployeesFTColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EmployeesFT")
            End Get
        End Property

        Public ReadOnly Property EmployeesPTColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EmployeesPT")
            End Get
        End Property

        Public ReadOnly Property PreferedContactColumn() As System.Data.DataColumn
            Get
                ' The accessor name keeps the column's spelling, so code searching for a
                ' differently spelled name finds neither the column nor this property.
                Return Me.Columns("PreferedContact")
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

        Public ReadOnly Property ChangedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ChangedBy")
            End Get
        End Property

        Public ReadOnly Property ChangedByEmailColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ChangedByEmail")
            End Get
        End Property

        Public ReadOnly Property ChangedByPhoneColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ChangedByPhone")
            End Get
        End Property

        Public ReadOnly Property NotesColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Notes")
            End Get
        End Property

        Public ReadOnly Property RelationIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RelationID")
            End Get
        End Property

        Public ReadOnly Property RelProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RelProfileID")
            End Get
        End Property

        Public ReadOnly Property InvRelationTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvRelationType")
            End Get
        End Property

        Public ReadOnly Property InvRelationTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvRelationTypeID")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property ReceivesCommunicationColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReceivesCommunication")
            End Get
        End Property

        Public ReadOnly Property MainContactColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MainContact")
            End Get
        End Property

        Public ReadOnly Property RelationChangeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RelationChange")
            End Get
        End Property

        Public ReadOnly Property InheritAddressFromColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InheritAddressFrom")
            End Get
        End Property

        ''' <summary>
        ''' Count just reports Rows.Count, including rows already marked Deleted but not yet
        ''' accepted. It is hidden from the property grid.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The default property lets callers write table(0) to get a typed row. An index outside 0
        ''' to Count - 1 throws IndexOutOfRangeException from the Rows collection. The cast holds
        ''' because NewRowFromBuilder creates every row as ProfileHTRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ProfileHTRow
            Get
                Return CType(Me.Rows(index), ProfileHTRow)
            End Get
        End Property

        ''' <summary>
        ''' These four events are raised only from the OnRow... overrides below, each right after
        ''' the matching untyped DataTable event. Handlers of the untyped RowChanging, RowChanged,
        ''' RowDeleting and RowDeleted therefore run before handlers of these typed ones.
        ''' </summary>
        Public Event ProfileHTRowChanging As ProfileHTRowChangeEventHandler
        Public Event ProfileHTRowChanged As ProfileHTRowChangeEventHandler
        Public Event ProfileHTRowDeleting As ProfileHTRowChangeEventHandler
        Public Event ProfileHTRowDeleted As ProfileHTRowChangeEventHandler

        ''' <summary>
        ''' This overload attaches a row made by NewProfileHTRow. Rows.Add throws ArgumentException
        ''' if the row already belongs to this or another table. Adding fires the Changing and
        ''' Changed events with DataRowAction.Add.
        ''' </summary>
        Public Overloads Sub AddProfileHTRow(ByVal row As ProfileHTRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The parameters follow the column order of the constructor exactly. Integer, Date and
        ''' Boolean parameters are value types, so this overload cannot store DBNull in those
        ''' columns. Callers needing nulls there should build the row with NewProfileHTRow and call
        ''' the SetxxxNull methods.
        ''' </summary>
        Public Overloads Function AddProfileHTRow(ByVal Descr As String, ByVal ProfileHTID As Integer, ByVal ActionCode As String, ByVal SourceCode As String, ByVal ResultCode As String, ByVal DateSubmitted As Date, ByVal ProfileID As Integer, ByVal OrgName As String, ByVal Prefix As String, ByVal FirstName As String, ByVal MI As String, ByVal LastName As String, ByVal Suffix As String, ByVal ReportName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal ZipExt As String, ByVal County As String, ByVal Country As String, ByVal WorkPhone As String, ByVal Ext As String, ByVal HomePhone As String, ByVal PhoneDefault As String, ByVal Fax As String, ByVal Email As String, ByVal Website As String, ByVal EmployeesFT As Integer, ByVal EmployeesPT As Integer, ByVal PreferedContact As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ChangedBy As String, ByVal ChangedByEmail As String, ByVal ChangedByPhone As String, ByVal Notes As String, ByVal RelationID As Integer, ByVal RelProfileID As Integer, ByVal InvRelationType As String, ByVal InvRelationTypeID As Integer, ByVal Title As String, ByVal ReceivesCommunication As Boolean, ByVal MainContact As Boolean, ByVal RelationChange As String, ByVal InheritAddressFrom As String) As ProfileHTRow
            Dim row As ProfileHTRow = CType(Me.NewRow, ProfileHTRow)
            ' ItemArray assigns by position: element k goes to the column with ordinal k. For
            ' example, the 30th element, EmployeesFT, lands at ordinal 29, the EmployeesFT column.
            ' Reordering either this array or the Columns.Add calls silently puts values in the
            ' wrong columns, or throws where the types do not convert.
            row.ItemArray = New Object() {Descr, ProfileHTID, ActionCode, SourceCode, ResultCode, DateSubmitted, ProfileID, OrgName, Prefix, FirstName, MI, LastName, Suffix, ReportName, Address1, Address2, City, State, Zip, ZipExt, County, Country, WorkPhone, Ext, HomePhone, PhoneDefault, Fax, Email, Website, EmployeesFT, EmployeesPT, PreferedContact, DateCreated, DateChanged, ChangedBy, ChangedByEmail, ChangedByPhone, Notes, RelationID, RelProfileID, InvRelationType, InvRelationTypeID, Title, ReceivesCommunication, MainContact, RelationChange, InheritAddressFrom}
            ' The row is filled before it is attached, so the Add events see a complete row. The
            ' same row object is returned for further typed access.
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' NewRow creates a detached row through NewRowFromBuilder, carrying this table's schema.
        ''' It stays out of Rows, and out of Count and enumeration, until AddProfileHTRow attaches
        ''' it.
        ''' </summary>
        Public Function NewProfileHTRow() As ProfileHTRow
            Return CType(Me.NewRow, ProfileHTRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the table at once rather than marking it Deleted. No
        ''' pending delete is left for a later data adapter update. The row must belong to this
        ''' table, otherwise the Rows collection throws.
        ''' </summary>
        Public Sub RemoveProfileHTRow(ByVal row As ProfileHTRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumeration walks Rows, so For Each over the table yields ProfileHTRow objects typed as
        ''' Object. Callers cast each item or declare the loop variable as ProfileHTRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable.Clone and Copy call CreateInstance to make the new table. Overriding it keeps
        ''' copies typed as ProfileHTDataTable, which InitVars' cast in a cloned data set relies on.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ProfileHTDataTable()
        End Function

        ''' <summary>
        ''' Every row this table builds, whether from NewRow, ItemArray loading or a fill, goes
        ''' through here. That makes all the CType(..., ProfileHTRow) casts in this class and in the
        ''' events valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ProfileHTRow(builder)
        End Function

        ''' <summary>
        ''' GetRowType reports ProfileHTRow to DataTable, which uses it when it creates row arrays
        ''' such as the result of Select. Those arrays can then be cast to ProfileHTRow().
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ProfileHTRow)
        End Function

        ''' <summary>
        ''' The base call comes first, so the untyped RowChanged event and internal bookkeeping
        ''' finish before typed listeners see the row. e.Action tells which kind of change it was,
        ''' for example Add from AddProfileHTRow or Change from a property setter.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ProfileHTRowChanged(Me, New ProfileHTRowChangeEvent(CType(e.Row, ProfileHTRow), e.Action))
        End Sub

        ''' <summary>
        ''' RowChanging fires before the new value is committed to the row. An exception thrown from
        ''' a typed ProfileHTRowChanging handler propagates out of the assignment or Add that caused
        ''' it, and that change is not applied.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ProfileHTRowChanging(Me, New ProfileHTRowChangeEvent(CType(e.Row, ProfileHTRow), e.Action))
        End Sub

        ''' <summary>
        ''' When RowDeleted fires, the row's RowState is already Deleted. Reading its typed
        ''' properties in a handler throws DeletedRowInaccessibleException; only the row reference
        ''' and e.Action are usable.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ProfileHTRowDeleted(Me, New ProfileHTRowChangeEvent(CType(e.Row, ProfileHTRow), e.Action))
        End Sub

        ''' <summary>
        ''' RowDeleting fires while the row still holds its current values, so this is the last
        ''' point where a handler can read fields such as ProfileHTID through the typed properties.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ProfileHTRowDeleting(Me, New ProfileHTRowChangeEvent(CType(e.Row, ProfileHTRow), e.Action))
        End Sub
    End Class

    Partial Public Class ProfileHTRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Each row caches its owning typed table once. Every property and null helper gets its
        ''' column through this field instead of calling Me.Table and casting each time.
        ''' </summary>
        Private tableProfileHT As ProfileHTDataTable

        ''' <summary>
        ''' The constructor is Friend because rows are created only through DataRowBuilder, inside
        ''' NewRowFromBuilder. Code outside the assembly must go through NewProfileHTRow.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast holds because the only caller is ProfileHTDataTable.NewRowFromBuilder, so
            ' Me.Table is always a ProfileHTDataTable.
            Me.tableProfileHT = CType(Me.Table, ProfileHTDataTable)
        End Sub

        Public Property Descr() As String
            Get
                ' The getter casts the stored value directly. When the column holds DBNull, CType
                ' throws InvalidCastException, so callers test IsDescrNull first. The same holds
                ' for every property in this class.
                Return CType(Me(Me.tableProfileHT.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                ' Each setter writes through the row indexer. Outside BeginEdit/EndEdit that fires
                ' RowChanging and RowChanged with DataRowAction.Change immediately, and it marks
                ' an Unchanged row as Modified.
                Me(Me.tableProfileHT.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.DescrColumn)
        End Function

        ''' <summary>
        ''' System.Convert.DBNull is DBNull.Value. Writing it is the only way to clear a column
        ''' through the typed API, since the setters take non-nullable types for Integer, Date and
        ''' Boolean columns.
        ''' </summary>
        Public Sub SetDescrNull()
            Me(Me.tableProfileHT.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileHTID() As Integer
            Get
                ' ProfileHTID is a plain Integer column with no key or identity settings. Its
                ' value is whatever the caller or a fill supplies. After SetProfileHTIDNull, this
                ' getter throws until a number is assigned again.
                Return CType(Me(Me.tableProfileHT.ProfileHTIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfileHT.ProfileHTIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' IsNull compares the stored value with DBNull. It returns False for an empty string or
        ''' zero, so 0 and "" count as real values, not nulls.
        ''' </summary>
        Public Function IsProfileHTIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.ProfileHTIDColumn)
        End Function

        Public Sub SetProfileHTIDNull()
            Me(Me.tableProfileHT.ProfileHTIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ActionCode() As String
            Get
                Return CType(Me(Me.tableProfileHT.ActionCodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.ActionCodeColumn) = value
            End Set
        End Property

        Public Function IsActionCodeNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.ActionCodeColumn)
        End Function

        Public Sub SetActionCodeNull()
            Me(Me.tableProfileHT.ActionCodeColumn) = System.Convert.DBNull
        End Sub

        Public Property SourceCode() As String
            Get
                Return CType(Me(Me.tableProfileHT.SourceCodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.SourceCodeColumn) = value
            End Set
        End Property

        Public Function IsSourceCodeNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.SourceCodeColumn)
        End Function

        Public Sub SetSourceCodeNull()
            Me(Me.tableProfileHT.SourceCodeColumn) = System.Convert.DBNull
        End Sub

        Public Property ResultCode() As String
            Get
                Return CType(Me(Me.tableProfileHT.ResultCodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.ResultCodeColumn) = value
            End Set
        End Property

        Public Function IsResultCodeNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.ResultCodeColumn)
        End Function

        Public Sub SetResultCodeNull()
            Me(Me.tableProfileHT.ResultCodeColumn) = System.Convert.DBNull
        End Sub

        Public Property DateSubmitted() As Date
            Get
                ' DateSubmitted returns a DateTime with no conversion. Reading it after
                ' SetDateSubmittedNull throws InvalidCastException rather than returning
                ' DateTime.MinValue.
                Return CType(Me(Me.tableProfileHT.DateSubmittedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfileHT.DateSubmittedColumn) = value
            End Set
        End Property

        Public Function IsDateSubmittedNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.DateSubmittedColumn)
        End Function

        Public Sub SetDateSubmittedNull()
            Me(Me.tableProfileHT.DateSubmittedColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                ' ProfileID is read the same way as ProfileHTID. Nothing in this table ties the
                ' two together or checks that a ProfileID exists elsewhere.
                Return CType(Me(Me.tableProfileHT.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfileHT.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableProfileHT.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property OrgName() As String
            Get
                Return CType(Me(Me.tableProfileHT.OrgNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.OrgNameColumn) = value
            End Set
        End Property

        Public Function IsOrgNameNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.OrgNameColumn)
        End Function

        Public Sub SetOrgNameNull()
            Me(Me.tableProfileHT.OrgNameColumn) = System.Convert.DBNull
        End Sub

        Public Property Prefix() As String
            Get
                Return CType(Me(Me.tableProfileHT.PrefixColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.PrefixColumn) = value
            End Set
        End Property

        Public Function IsPrefixNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.PrefixColumn)
        End Function

        Public Sub SetPrefixNull()
            Me(Me.tableProfileHT.PrefixColumn) = System.Convert.DBNull
        End Sub

        Public Property FirstName() As String
            Get
                Return CType(Me(Me.tableProfileHT.FirstNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.FirstNameColumn) = value
            End Set
        End Property

        Public Function IsFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.FirstNameColumn)
        End Function

        Public Sub SetFirstNameNull()
            Me(Me.tableProfileHT.FirstNameColumn) = System.Convert.DBNull
        End Sub

        Public Property MI() As String
            Get
                Return CType(Me(Me.tableProfileHT.MIColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.MIColumn) = value
            End Set
        End Property

        Public Function IsMINull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.MIColumn)
        End Function

        Public Sub SetMINull()
            Me(Me.tableProfileHT.MIColumn) = System.Convert.DBNull
        End Sub

        Public Property LastName() As String
            Get
                Return CType(Me(Me.tableProfileHT.LastNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.LastNameColumn) = value
            End Set
        End Property

        Public Function IsLastNameNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.LastNameColumn)
        End Function

        Public Sub SetLastNameNull()
            Me(Me.tableProfileHT.LastNameColumn) = System.Convert.DBNull
        End Sub

        Public Property Suffix() As String
            Get
                Return CType(Me(Me.tableProfileHT.SuffixColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.SuffixColumn) = value
            End Set
        End Property

        Public Function IsSuffixNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.SuffixColumn)
        End Function

        Public Sub SetSuffixNull()
            Me(Me.tableProfileHT.SuffixColumn) = System.Convert.DBNull
        End Sub

        Public Property ReportName() As String
            Get
                Return CType(Me(Me.tableProfileHT.ReportNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.ReportNameColumn) = value
            End Set
        End Property

        Public Function IsReportNameNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.ReportNameColumn)
        End Function

        Public Sub SetReportNameNull()
            Me(Me.tableProfileHT.ReportNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The address and contact string properties below follow the pattern: getter casts, setter
        ''' writes through the indexer, and Is/Set...Null test or store DBNull. None of them trims
        ''' or checks length.
        ''' </summary>
        Public Property Address1() As String
            Get
                Return CType(Me(Me.tableProfileHT.Address1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.Address1Column) = value
            End Set
        End Property

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableProfileHT.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableProfileHT.Address1Column) = System.Convert.DBNull
        End Sub

        Public Property Address2() As String
            Get
                Return CType(Me(Me.tableProfileHT.Address2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.Address2Column) = value
            End Set
        End Property

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableProfileHT.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableProfileHT.Address2Column) = System.Convert.DBNull
        End Sub

        Public Property City() As String
            Get
                Return CType(Me(Me.tableProfileHT.CityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.CityColumn) = value
            End Set
        End Property

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableProfileHT.CityColumn) = System.Convert.DBNull
        End Sub

        Public Property State() As String
            Get
                Return CType(Me(Me.tableProfileHT.StateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.StateColumn) = value
            End Set
        End Property

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableProfileHT.StateColumn) = System.Convert.DBNull
        End Sub

        Public Property Zip() As String
            Get
                Return CType(Me(Me.tableProfileHT.ZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.ZipColumn) = value
            End Set
        End Property

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableProfileHT.ZipColumn) = System.Convert.DBNull
        End Sub

        Public Property ZipExt() As String
            Get
                Return CType(Me(Me.tableProfileHT.ZipExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.ZipExtColumn) = value
            End Set
        End Property

        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.ZipExtColumn)
        End Function

        Public Sub SetZipExtNull()
            Me(Me.tableProfileHT.ZipExtColumn) = System.Convert.DBNull
        End Sub

        Public Property County() As String
            Get
                Return CType(Me(Me.tableProfileHT.CountyColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.CountyColumn) = value
            End Set
        End Property

        Public Function IsCountyNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.CountyColumn)
        End Function

        Public Sub SetCountyNull()
            Me(Me.tableProfileHT.CountyColumn) = System.Convert.DBNull
        End Sub

        Public Property Country() As String
            Get
                Return CType(Me(Me.tableProfileHT.CountryColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.CountryColumn) = value
            End Set
        End Property

        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.CountryColumn)
        End Function

        Public Sub SetCountryNull()
            Me(Me.tableProfileHT.CountryColumn) = System.Convert.DBNull
        End Sub

        Public Property WorkPhone() As String
            Get
                Return CType(Me(Me.tableProfileHT.WorkPhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.WorkPhoneColumn) = value
            End Set
        End Property

        Public Function IsWorkPhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.WorkPhoneColumn)
        End Function

        Public Sub SetWorkPhoneNull()
            Me(Me.tableProfileHT.WorkPhoneColumn) = System.Convert.DBNull
        End Sub

        Public Property Ext() As String
            Get
                Return CType(Me(Me.tableProfileHT.ExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.ExtColumn) = value
            End Set
        End Property

        Public Function IsExtNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.ExtColumn)
        End Function

        Public Sub SetExtNull()
            Me(Me.tableProfileHT.ExtColumn) = System.Convert.DBNull
        End Sub

        Public Property HomePhone() As String
            Get
                Return CType(Me(Me.tableProfileHT.HomePhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.HomePhoneColumn) = value
            End Set
        End Property

        Public Function IsHomePhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.HomePhoneColumn)
        End Function

        Public Sub SetHomePhoneNull()
            Me(Me.tableProfileHT.HomePhoneColumn) = System.Convert.DBNull
        End Sub

        Public Property PhoneDefault() As String
            Get
                Return CType(Me(Me.tableProfileHT.PhoneDefaultColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.PhoneDefaultColumn) = value
            End Set
        End Property

        Public Function IsPhoneDefaultNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.PhoneDefaultColumn)
        End Function

        Public Sub SetPhoneDefaultNull()
            Me(Me.tableProfileHT.PhoneDefaultColumn) = System.Convert.DBNull
        End Sub

        Public Property Fax() As String
            Get
                Return CType(Me(Me.tableProfileHT.FaxColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.FaxColumn) = value
            End Set
        End Property

        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.FaxColumn)
        End Function

        Public Sub SetFaxNull()
            Me(Me.tableProfileHT.FaxColumn) = System.Convert.DBNull
        End Sub

        Public Property Email() As String
            Get
                Return CType(Me(Me.tableProfileHT.EmailColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.EmailColumn) = value
            End Set
        End Property

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableProfileHT.EmailColumn) = System.Convert.DBNull
        End Sub

        Public Property Website() As String
            Get
                Return CType(Me(Me.tableProfileHT.WebsiteColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.WebsiteColumn) = value
            End Set
        End Property

        Public Function IsWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.WebsiteColumn)
        End Function

        Public Sub SetWebsiteNull()
            Me(Me.tableProfileHT.WebsiteColumn) = System.Convert.DBNull
        End Sub

        Public Property EmployeesFT() As Integer
            Get
                ' For example, after a fill stores 25 here, EmployeesFT returns 25. After
                ' SetEmployeesFTNull, IsEmployeesFTNull returns True and reading EmployeesFT
                ' throws InvalidCastException.
                Return CType(Me(Me.tableProfileHT.EmployeesFTColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfileHT.EmployeesFTColumn) = value
            End Set
        End Property

        Public Function IsEmployeesFTNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.EmployeesFTColumn)
        End Function

        ''' <summary>
        ''' This is the only typed way to leave an employee count empty. Assigning 0 stores zero,
        ''' which IsEmployeesFTNull reports as not null.
        ''' </summary>
        Public Sub SetEmployeesFTNull()
            Me(Me.tableProfileHT.EmployeesFTColumn) = System.Convert.DBNull
        End Sub

        Public Property EmployeesPT() As Integer
            Get
                Return CType(Me(Me.tableProfileHT.EmployeesPTColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfileHT.EmployeesPTColumn) = value
            End Set
        End Property

        Public Function IsEmployeesPTNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.EmployeesPTColumn)
        End Function

        Public Sub SetEmployeesPTNull()
            Me(Me.tableProfileHT.EmployeesPTColumn) = System.Convert.DBNull
        End Sub

        Public Property PreferedContact() As String
            Get
                Return CType(Me(Me.tableProfileHT.PreferedContactColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.PreferedContactColumn) = value
            End Set
        End Property

        Public Function IsPreferedContactNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.PreferedContactColumn)
        End Function

        Public Sub SetPreferedContactNull()
            Me(Me.tableProfileHT.PreferedContactColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                ' DateCreated and DateChanged are separate columns. This class never updates
                ' either one by itself when another property changes; they hold only what is
                ' written to them.
                Return CType(Me(Me.tableProfileHT.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfileHT.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableProfileHT.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableProfileHT.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfileHT.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableProfileHT.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Return CType(Me(Me.tableProfileHT.ChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableProfileHT.ChangedByColumn) = System.Convert.DBNull
        End Sub

        Public Property ChangedByEmail() As String
            Get
                Return CType(Me(Me.tableProfileHT.ChangedByEmailColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.ChangedByEmailColumn) = value
            End Set
        End Property

        Public Function IsChangedByEmailNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.ChangedByEmailColumn)
        End Function

        Public Sub SetChangedByEmailNull()
            Me(Me.tableProfileHT.ChangedByEmailColumn) = System.Convert.DBNull
        End Sub

        Public Property ChangedByPhone() As String
            Get
                Return CType(Me(Me.tableProfileHT.ChangedByPhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.ChangedByPhoneColumn) = value
            End Set
        End Property

        Public Function IsChangedByPhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.ChangedByPhoneColumn)
        End Function

        Public Sub SetChangedByPhoneNull()
            Me(Me.tableProfileHT.ChangedByPhoneColumn) = System.Convert.DBNull
        End Sub

        Public Property Notes() As String
            Get
                Return CType(Me(Me.tableProfileHT.NotesColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.NotesColumn) = value
            End Set
        End Property

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            Me(Me.tableProfileHT.NotesColumn) = System.Convert.DBNull
        End Sub

        Public Property RelationID() As Integer
            Get
                ' RelationID, RelProfileID and InvRelationTypeID are Integer columns read like
                ' ProfileID. A row can carry a null RelationID while other integer columns hold
                ' values, so each one needs its own null test.
                Return CType(Me(Me.tableProfileHT.RelationIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfileHT.RelationIDColumn) = value
            End Set
        End Property

        Public Function IsRelationIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.RelationIDColumn)
        End Function

        Public Sub SetRelationIDNull()
            Me(Me.tableProfileHT.RelationIDColumn) = System.Convert.DBNull
        End Sub

        Public Property RelProfileID() As Integer
            Get
                Return CType(Me(Me.tableProfileHT.RelProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfileHT.RelProfileIDColumn) = value
            End Set
        End Property

        Public Function IsRelProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.RelProfileIDColumn)
        End Function

        Public Sub SetRelProfileIDNull()
            Me(Me.tableProfileHT.RelProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property InvRelationType() As String
            Get
                Return CType(Me(Me.tableProfileHT.InvRelationTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.InvRelationTypeColumn) = value
            End Set
        End Property

        Public Function IsInvRelationTypeNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.InvRelationTypeColumn)
        End Function

        Public Sub SetInvRelationTypeNull()
            Me(Me.tableProfileHT.InvRelationTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property InvRelationTypeID() As Integer
            Get
                Return CType(Me(Me.tableProfileHT.InvRelationTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfileHT.InvRelationTypeIDColumn) = value
            End Set
        End Property

        Public Function IsInvRelationTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.InvRelationTypeIDColumn)
        End Function

        Public Sub SetInvRelationTypeIDNull()
            Me(Me.tableProfileHT.InvRelationTypeIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Title() As String
            Get
                Return CType(Me(Me.tableProfileHT.TitleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.TitleColumn) = value
            End Set
        End Property

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.tableProfileHT.TitleColumn) = System.Convert.DBNull
        End Sub

        Public Property ReceivesCommunication() As Boolean
            Get
                ' Reading ReceivesCommunication on a null column throws instead of returning
                ' False. Code that treats null as False must check IsReceivesCommunicationNull and
                ' pick the value itself.
                Return CType(Me(Me.tableProfileHT.ReceivesCommunicationColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfileHT.ReceivesCommunicationColumn) = value
            End Set
        End Property

        Public Function IsReceivesCommunicationNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.ReceivesCommunicationColumn)
        End Function

        Public Sub SetReceivesCommunicationNull()
            Me(Me.tableProfileHT.ReceivesCommunicationColumn) = System.Convert.DBNull
        End Sub

        Public Property MainContact() As Boolean
            Get
                ' MainContact follows the same three-state rule as ReceivesCommunication. Nothing
                ' in the table limits how many rows hold True.
                Return CType(Me(Me.tableProfileHT.MainContactColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfileHT.MainContactColumn) = value
            End Set
        End Property

        Public Function IsMainContactNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.MainContactColumn)
        End Function

        Public Sub SetMainContactNull()
            Me(Me.tableProfileHT.MainContactColumn) = System.Convert.DBNull
        End Sub

        Public Property RelationChange() As String
            Get
                Return CType(Me(Me.tableProfileHT.RelationChangeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.RelationChangeColumn) = value
            End Set
        End Property

        Public Function IsRelationChangeNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.RelationChangeColumn)
        End Function

        Public Sub SetRelationChangeNull()
            Me(Me.tableProfileHT.RelationChangeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' InheritAddressFrom is the last column, ordinal 46. It is also the last element of the
        ''' ItemArray built in AddProfileHTRow.
        ''' </summary>
        Public Property InheritAddressFrom() As String
            Get
                Return CType(Me(Me.tableProfileHT.InheritAddressFromColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileHT.InheritAddressFromColumn) = value
            End Set
        End Property

        Public Function IsInheritAddressFromNull() As Boolean
            Return Me.IsNull(Me.tableProfileHT.InheritAddressFromColumn)
        End Function

        Public Sub SetInheritAddressFromNull()
            Me(Me.tableProfileHT.InheritAddressFromColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' The event argument pairs the affected typed row with the DataRowAction reported by the base
    ''' DataTable event. All four typed events share this type.
    ''' </summary>
    Public Class ProfileHTRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As ProfileHTRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Only the row reference is stored. A handler that reads the row later sees its current
        ''' values, not the values at the moment the event was raised.
        ''' </summary>
        Public Sub New(ByVal row As ProfileHTRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' The row is typed already, so handlers need no cast. For a Deleted event, the row's
        ''' fields can no longer be read through it.
        ''' </summary>
        Public ReadOnly Property Row() As ProfileHTRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Action is Add for rows attached by AddProfileHTRow, Change for property setters and
        ''' Delete for deletions. Other DataRowAction values come from operations in the base
        ''' DataTable, such as accepting or rolling back changes.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
