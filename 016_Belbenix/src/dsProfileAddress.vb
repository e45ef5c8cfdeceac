''' <summary>
''' Typed DataSet dsProfileAddress: ProfileAddress.
''' Tables and columns are those that frmProfilesMainAddresses select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsProfileAddress")>
Partial Public Class dsProfileAddress
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the ProfileAddress table. The constructor sets it, and InitVars resets
    ''' it on a clone.
    ''' </summary>
    Private tableProfileAddress As ProfileAddressDataTable

    ''' <summary>
    ''' Builds the set with exactly one table, named "ProfileAddress". InitVars looks the table up
    ''' by that exact name.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsProfileAddress"
        Me.Namespace = "http://www.tempuri.org/dsProfileAddress.xsd"
        ' Creating the table before adding it means the cached field and the Tables entry are the
        ' same object.
        Me.tableProfileAddress = New ProfileAddressDataTable()
        MyBase.Tables.Add(Me.tableProfileAddress)
    End Sub

    ''' <summary>
    ''' Browsable(False) hides the table from the property grid. Content makes the designer
    ''' serialize the table's contents rather than the reference.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property ProfileAddress() As ProfileAddressDataTable
        Get
            Return Me.tableProfileAddress
        End Get
    End Property

    ''' <summary>
    ''' The base Clone returns a new dsProfileAddress holding the schema but no rows. InitVars then
    ''' points the copy's field at the table in the copy's own collection, so ProfileAddress on the
    ''' clone does not return the table its constructor created.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsProfileAddress = CType(MyBase.Clone, dsProfileAddress)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' If the name here and the one in ProfileAddressDataTable's constructor ever differ, the
    ''' lookup yields Nothing and ProfileAddress on a clone returns Nothing.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableProfileAddress = CType(MyBase.Tables("ProfileAddress"), ProfileAddressDataTable)
    End Sub

    ''' <summary>
    ''' Handler signature for the four typed row events, delivering the row already cast to
    ''' ProfileAddressRow.
    ''' </summary>
    Public Delegate Sub ProfileAddressRowChangeEventHandler(ByVal sender As Object, ByVal e As ProfileAddressRowChangeEvent)

    <System.Serializable()>
    Partial Public Class ProfileAddressDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Adds eighteen columns, none with a key, default value or non-null rule, so a new row
        ''' starts with every column DBNull. The positional AddProfileAddressRow overload relies on
        ''' this order: 0 is ID, 6 is Zip, 12 is ProfileDefault and 17 is DateChanged.
        ''' </summary>
        Public Sub New()
            MyBase.New("ProfileAddress")
            ' ID is an ordinary Integer column with no primary key, auto-increment or uniqueness,
            ' so the caller supplies the value and duplicates are accepted.
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("Address1", GetType(String))
            Me.Columns.Add("Address2", GetType(String))
            Me.Columns.Add("City", GetType(String))
            Me.Columns.Add("State", GetType(String))
            ' Zip and ZipExt are String columns, so a value such as "01234" keeps its leading
            ' zero, which an Integer column would drop.
            Me.Columns.Add("Zip", GetType(String))
            Me.Columns.Add("ZipExt", GetType(String))
            Me.Columns.Add("County", GetType(String))
            Me.Columns.Add("Country", GetType(String))
            ' AddressTypeID and AddressType are both stored. Nothing in this class keeps them
            ' consistent with each other.
            Me.Columns.Add("AddressTypeID", GetType(Integer))
            Me.Columns.Add("AddressType", GetType(String))
            ' ProfileDefault is a plain Boolean per row. Nothing here limits a ProfileID to a
            ' single True, so several addresses of one profile can all be flagged.
            Me.Columns.Add("ProfileDefault", GetType(Boolean))
            Me.Columns.Add("StartDate", GetType(Date))
            Me.Columns.Add("EndDate", GetType(Date))
            Me.Columns.Add("Descr", GetType(String))
            ' DateCreated and DateChanged are not filled automatically; editing another column
            ' leaves DateChanged as it was.
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
        End Sub

        ''' <summary>
        ''' Column accessors look the column up by name on each call. A mismatch with the
        ''' constructor returns Nothing, and the row properties that use it then fail.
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

        Public ReadOnly Property AddressTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AddressTypeID")
            End Get
        End Property

        Public ReadOnly Property AddressTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AddressType")
            End Get
        End Property

        Public ReadOnly Property ProfileDefaultColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileDefault")
            End Get
        End Property

        Public ReadOnly Property StartDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("StartDate")
            End Get
        End Property

        Public ReadOnly Property EndDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EndDate")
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

        ''' <summary>
        ''' Same value as Rows.Count, which includes rows marked Deleted until changes are accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Valid for indexes 0 to Count - 1; other values make Rows(index) throw. The cast holds
        ''' because NewRowFromBuilder creates every row as a ProfileAddressRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ProfileAddressRow
            Get
                Return CType(Me.Rows(index), ProfileAddressRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed forms of the base row events, raised by the overrides further down after the base
        ''' events fire.
        ''' </summary>
        Public Event ProfileAddressRowChanging As ProfileAddressRowChangeEventHandler
        Public Event ProfileAddressRowChanged As ProfileAddressRowChangeEventHandler
        Public Event ProfileAddressRowDeleting As ProfileAddressRowChangeEventHandler
        Public Event ProfileAddressRowDeleted As ProfileAddressRowChangeEventHandler

        ''' <summary>
        ''' Pass a row made by NewProfileAddressRow. A row already attached to any table is rejected
        ''' by the collection.
        ''' </summary>
        Public Overloads Sub AddProfileAddressRow(ByVal row As ProfileAddressRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' One-call create-and-add. The Integer, Boolean and Date parameters cannot carry null, so
        ''' for an address without, say, an EndDate, call SetEndDateNull afterwards or build the row
        ''' field by field from NewProfileAddressRow.
        ''' </summary>
        Public Overloads Function AddProfileAddressRow(ByVal ID As Integer, ByVal ProfileID As Integer, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal ZipExt As String, ByVal County As String, ByVal Country As String, ByVal AddressTypeID As Integer, ByVal AddressType As String, ByVal ProfileDefault As Boolean, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Descr As String, ByVal DateCreated As Date, ByVal DateChanged As Date) As ProfileAddressRow
            Dim row As ProfileAddressRow = CType(Me.NewRow, ProfileAddressRow)
            ' Array position must equal column position. For example, ProfileDefault is the
            ' thirteenth argument, index 12, and reaches the ProfileDefault column only because
            ' that column was added thirteenth.
            row.ItemArray = New Object() {ID, ProfileID, Address1, Address2, City, State, Zip, ZipExt, County, Country, AddressTypeID, AddressType, ProfileDefault, StartDate, EndDate, Descr, DateCreated, DateChanged}
            ' Adding raises RowChanging and RowChanged with Action Add, which the typed
            ' ProfileAddressRowChanging and ProfileAddressRowChanged events pass on.
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The row is detached, with all columns DBNull, and is neither enumerated nor counted
        ''' until AddProfileAddressRow attaches it.
        ''' </summary>
        Public Function NewProfileAddressRow() As ProfileAddressRow
            Return CType(Me.NewRow, ProfileAddressRow)
        End Function

        ''' <summary>
        ''' Drops the row from the collection instead of marking it Deleted, so an adapter update
        ''' afterwards has no record of it to delete. Call the row's Delete method when the stored
        ''' address must be removed.
        ''' </summary>
        Public Sub RemoveProfileAddressRow(ByVal row As ProfileAddressRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Walks Rows directly. Each item is a ProfileAddressRow, so a For Each loop can use that
        ''' type for its variable.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Used by the base table when cloning or copying, so the result is again a
        ''' ProfileAddressDataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ProfileAddressDataTable()
        End Function

        ''' <summary>
        ''' All rows the table creates pass through here, which is why casting rows to
        ''' ProfileAddressRow elsewhere in this class succeeds.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ProfileAddressRow(builder)
        End Function

        ''' <summary>
        ''' Lets the base table build arrays of the typed row class, for instance from Select, that
        ''' can be cast to ProfileAddressRow().
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ProfileAddressRow)
        End Function

        ''' <summary>
        ''' Untyped RowChanged subscribers run in the base call before typed subscribers are
        ''' notified.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ProfileAddressRowChanged(Me, New ProfileAddressRowChangeEvent(CType(e.Row, ProfileAddressRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before the change is applied. An exception from a handler reaches the caller that
        ''' made the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ProfileAddressRowChanging(Me, New ProfileAddressRowChangeEvent(CType(e.Row, ProfileAddressRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is already marked Deleted when this fires, and reading its current values
        ''' throws, so handlers should use only its identity or original version.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ProfileAddressRowDeleted(Me, New ProfileAddressRowChangeEvent(CType(e.Row, ProfileAddressRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before the delete, while current values such as ProfileID and Address1 can still
        ''' be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ProfileAddressRowDeleting(Me, New ProfileAddressRowChangeEvent(CType(e.Row, ProfileAddressRow), e.Action))
        End Sub
    End Class

    Partial Public Class ProfileAddressRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Owner table cached at construction, so each property reaches its column without
        ''' recasting Me.Table.
        ''' </summary>
        Private tableProfileAddress As ProfileAddressDataTable

        ''' <summary>
        ''' Friend, so outside code cannot call it and rows come only through the table. The base
        ''' constructor has already tied the row to the building table, so the cast returns that
        ''' table.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProfileAddress = CType(Me.Table, ProfileAddressDataTable)
        End Sub

        ''' <summary>
        ''' CType of DBNull to Integer throws InvalidCastException, so a row whose ID was never set
        ''' must be checked with IsIDNull before this getter is read.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableProfileAddress.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Setting a value on an attached row outside BeginEdit raises the changing and
                ' changed events at once, with Action Change.
                Me(Me.tableProfileAddress.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Each IsXxxNull method guards the getter of the same name; this one reports whether ID
        ''' holds DBNull.
        ''' </summary>
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.IDColumn)
        End Function

        Public Sub SetIDNull()
            ' Writes DBNull, after which IsIDNull returns True and the ID getter throws.
            Me(Me.tableProfileAddress.IDColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableProfileAddress.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfileAddress.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableProfileAddress.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String getters also throw on DBNull rather than returning Nothing or an empty string, so
        ''' an empty Address1 column must be tested with IsAddress1Null.
        ''' </summary>
        Public Property Address1() As String
            Get
                Return CType(Me(Me.tableProfileAddress.Address1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileAddress.Address1Column) = value
            End Set
        End Property

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableProfileAddress.Address1Column) = System.Convert.DBNull
        End Sub

        Public Property Address2() As String
            Get
                Return CType(Me(Me.tableProfileAddress.Address2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileAddress.Address2Column) = value
            End Set
        End Property

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableProfileAddress.Address2Column) = System.Convert.DBNull
        End Sub

        Public Property City() As String
            Get
                Return CType(Me(Me.tableProfileAddress.CityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileAddress.CityColumn) = value
            End Set
        End Property

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableProfileAddress.CityColumn) = System.Convert.DBNull
        End Sub

        Public Property State() As String
            Get
                Return CType(Me(Me.tableProfileAddress.StateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileAddress.StateColumn) = value
            End Set
        End Property

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableProfileAddress.StateColumn) = System.Convert.DBNull
        End Sub

        Public Property Zip() As String
            Get
                Return CType(Me(Me.tableProfileAddress.ZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileAddress.ZipColumn) = value
            End Set
        End Property

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableProfileAddress.ZipColumn) = System.Convert.DBNull
        End Sub

        Public Property ZipExt() As String
            Get
                Return CType(Me(Me.tableProfileAddress.ZipExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileAddress.ZipExtColumn) = value
            End Set
        End Property

        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.ZipExtColumn)
        End Function

        Public Sub SetZipExtNull()
            Me(Me.tableProfileAddress.ZipExtColumn) = System.Convert.DBNull
        End Sub

        Public Property County() As String
            Get
                Return CType(Me(Me.tableProfileAddress.CountyColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileAddress.CountyColumn) = value
            End Set
        End Property

        Public Function IsCountyNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.CountyColumn)
        End Function

        Public Sub SetCountyNull()
            Me(Me.tableProfileAddress.CountyColumn) = System.Convert.DBNull
        End Sub

        Public Property Country() As String
            Get
                Return CType(Me(Me.tableProfileAddress.CountryColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileAddress.CountryColumn) = value
            End Set
        End Property

        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.CountryColumn)
        End Function

        Public Sub SetCountryNull()
            Me(Me.tableProfileAddress.CountryColumn) = System.Convert.DBNull
        End Sub

        Public Property AddressTypeID() As Integer
            Get
                Return CType(Me(Me.tableProfileAddress.AddressTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfileAddress.AddressTypeIDColumn) = value
            End Set
        End Property

        Public Function IsAddressTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.AddressTypeIDColumn)
        End Function

        Public Sub SetAddressTypeIDNull()
            Me(Me.tableProfileAddress.AddressTypeIDColumn) = System.Convert.DBNull
        End Sub

        Public Property AddressType() As String
            Get
                Return CType(Me(Me.tableProfileAddress.AddressTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileAddress.AddressTypeColumn) = value
            End Set
        End Property

        Public Function IsAddressTypeNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.AddressTypeColumn)
        End Function

        Public Sub SetAddressTypeNull()
            Me(Me.tableProfileAddress.AddressTypeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A null ProfileDefault throws here instead of reading as False, so code that treats
        ''' missing as not-default must call IsProfileDefaultNull first.
        ''' </summary>
        Public Property ProfileDefault() As Boolean
            Get
                Return CType(Me(Me.tableProfileAddress.ProfileDefaultColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfileAddress.ProfileDefaultColumn) = value
            End Set
        End Property

        Public Function IsProfileDefaultNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.ProfileDefaultColumn)
        End Function

        Public Sub SetProfileDefaultNull()
            Me(Me.tableProfileAddress.ProfileDefaultColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' An unset StartDate throws from this getter rather than yielding a default date.
        ''' </summary>
        Public Property StartDate() As Date
            Get
                Return CType(Me(Me.tableProfileAddress.StartDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfileAddress.StartDateColumn) = value
            End Set
        End Property

        Public Function IsStartDateNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.StartDateColumn)
        End Function

        Public Sub SetStartDateNull()
            Me(Me.tableProfileAddress.StartDateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Nothing compares EndDate with StartDate, so any pair of dates is stored as given.
        ''' </summary>
        Public Property EndDate() As Date
            Get
                Return CType(Me(Me.tableProfileAddress.EndDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfileAddress.EndDateColumn) = value
            End Set
        End Property

        Public Function IsEndDateNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.EndDateColumn)
        End Function

        Public Sub SetEndDateNull()
            Me(Me.tableProfileAddress.EndDateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' No MaxLength is set on Descr, so long text is held without truncation in memory.
        ''' </summary>
        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableProfileAddress.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileAddress.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableProfileAddress.DescrColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The value is whatever the caller or loader supplied; this class never stamps the
        ''' creation time itself.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableProfileAddress.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfileAddress.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableProfileAddress.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Changing other properties does not touch this column; callers that track edits must set
        ''' DateChanged themselves.
        ''' </summary>
        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableProfileAddress.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfileAddress.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableProfileAddress.DateChangedColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event data for the typed row events, holding the affected row and the action that triggered
    ''' it, both set once and exposed read-only.
    ''' </summary>
    Public Class ProfileAddressRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As ProfileAddressRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As ProfileAddressRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ProfileAddressRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Carries the base event's action, such as Add, Change or Delete, so one handler can
        ''' branch on the kind of change.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
