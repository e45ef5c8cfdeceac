''' <summary>
''' Typed DataSet dsProfileSalesOpportunity: SalesOpportunity.
''' Tables and columns are those that frmProfilesMainContacts select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsProfileSalesOpportunity")>
Partial Public Class dsProfileSalesOpportunity
    Inherits System.Data.DataSet

    Private tableSalesOpportunity As SalesOpportunityDataTable

    ''' <summary>
    ''' Builds the set with exactly one table, "SalesOpportunity", whose columns come from the
    ''' table's own constructor. No relations, keys or constraints are added here.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName and Namespace become the root element name and the XML namespace when the
        ' set is written to or read from XML, so changing either one affects how XML saved earlier
        ' is matched.
        Me.DataSetName = "dsProfileSalesOpportunity"
        Me.Namespace = "http://www.tempuri.org/dsProfileSalesOpportunity.xsd"
        ' The typed table is created first and kept in the field, so the SalesOpportunity property
        ' can return it without a name lookup.
        Me.tableSalesOpportunity = New SalesOpportunityDataTable()
        ' Adding the table through MyBase.Tables is what makes it part of the set. If the table
        ' were only kept in the field, anything that works through the set's Tables collection
        ' would not see it.
        MyBase.Tables.Add(Me.tableSalesOpportunity)
    End Sub

    ''' <summary>
    ''' Browsable(False) hides the table from the property grid. Content visibility makes the
    ''' designer serialize the table's contents rather than replace the reference.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property SalesOpportunity() As SalesOpportunityDataTable
        Get
            ' Returns the cached field rather than looking up Tables. On a cloned set this is only
            ' correct because Clone calls InitVars.
            Return Me.tableSalesOpportunity
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        ' The base Clone copies the schema but not the rows, and it creates the new set as this
        ' same type, so the CType succeeds. The clone's table collection is rebuilt from this
        ' set's schema, so its cached field has to be refreshed next.
        Dim cln As dsProfileSalesOpportunity = CType(MyBase.Clone, dsProfileSalesOpportunity)
        ' Without this call, the clone's SalesOpportunity property could return a table that is
        ' not in the clone's own Tables collection.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Re-binds the field by table name. If no table has that name, the field becomes Nothing. If
    ''' the table under that name is a plain DataTable, the CType throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableSalesOpportunity = CType(MyBase.Tables("SalesOpportunity"), SalesOpportunityDataTable)
    End Sub

    ''' <summary>
    ''' One delegate type serves all four row events of the table. Handlers receive the typed row
    ''' and the DataRowAction in a SalesOpportunityRowChangeEvent.
    ''' </summary>
    Public Delegate Sub SalesOpportunityRowChangeEventHandler(ByVal sender As Object, ByVal e As SalesOpportunityRowChangeEvent)

    <System.Serializable()>
    Partial Public Class SalesOpportunityDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The order of these Add calls fixes each column's position, and the ItemArray in
        ''' AddSalesOpportunityRow depends on that order. ItemName is at position 0 and
        ''' InitialPayment at position 35. Inserting or reordering a column here shifts values into
        ''' the wrong columns or makes them fail type conversion. Columns are created with default
        ''' settings, so every one accepts DBNull and none is a key.
        ''' </summary>
        Public Sub New()
            MyBase.New("SalesOpportunity")
            Me.Columns.Add("ItemName", GetType(String))
            Me.Columns.Add("WorkingWithASF", GetType(String))
            Me.Columns.Add("ReferredByASF", GetType(String))
            Me.Columns.Add("UserName", GetType(String))
            ' SalesID is an Integer column with no AutoIncrement and no uniqueness, so duplicate
            ' or missing IDs are accepted by the table itself.
            Me.Columns.Add("SalesID", GetType(Integer))
            Me.Columns.Add("ProfileName", GetType(String))
            Me.Columns.Add("WorkingWithProfileName", GetType(String))
            Me.Columns.Add("ReferredByProfileName", GetType(String))
            Me.Columns.Add("RevenueItemName", GetType(String))
            Me.Columns.Add("AssignedToUserName", GetType(String))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("WorkingWithProfileID", GetType(Integer))
            Me.Columns.Add("ReferredByProfileID", GetType(Integer))
            Me.Columns.Add("ItemNum", GetType(Integer))
            ' Probability is stored as text, so sorting or comparing on it is textual: "9" sorts
            ' after "50", and "100" sorts before "25".
            Me.Columns.Add("Probability", GetType(String))
            ' The column name is spelled EsitmatedClose. Every name-based lookup, including
            ' EsitmatedCloseColumn below, must use that exact spelling or it will not find the
            ' column.
            Me.Columns.Add("EsitmatedClose", GetType(Date))
            Me.Columns.Add("EstimatedAmount", GetType(Decimal))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("AssignedTo", GetType(String))
            ' Closed holds an Integer, while Expired, Lost and Started hold Boolean. Callers store
            ' a number here, not True or False.
            Me.Columns.Add("Closed", GetType(Integer))
            Me.Columns.Add("ClosedDate", GetType(Date))
            Me.Columns.Add("Expired", GetType(Boolean))
            Me.Columns.Add("ExpireDate", GetType(Date))
            Me.Columns.Add("ActualAmount", GetType(Decimal))
            Me.Columns.Add("Source", GetType(String))
            Me.Columns.Add("Lost", GetType(Boolean))
            Me.Columns.Add("LostDate", GetType(Date))
            Me.Columns.Add("LostReason", GetType(String))
            Me.Columns.Add("Started", GetType(Boolean))
            Me.Columns.Add("DateStarted", GetType(Date))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("CreatedBy", GetType(String))
            Me.Columns.Add("LastChangedBy", GetType(String))
            Me.Columns.Add("LastChangeDate", GetType(Date))
            Me.Columns.Add("InitialPayment", GetType(Decimal))
        End Sub

        ''' <summary>
        ''' Each column property looks up its column by name on every call. If a name in the
        ''' constructor changes but the name here does not, the property returns Nothing, and the
        ''' row accessors that pass that column to the row indexer then throw.
        ''' </summary>
        Public ReadOnly Property ItemNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ItemName")
            End Get
        End Property

        Public ReadOnly Property WorkingWithASFColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("WorkingWithASF")
            End Get
        End Property

        Public ReadOnly Property ReferredByASFColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReferredByASF")
            End Get
        End Property

        Public ReadOnly Property UserNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UserName")
            End Get
        End Property

        Public ReadOnly Property SalesIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SalesID")
            End Get
        End Property

        Public ReadOnly Property ProfileNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileName")
            End Get
        End Property

        Public ReadOnly Property WorkingWithProfileNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("WorkingWithProfileName")
            End Get
        End Property

        Public ReadOnly Property ReferredByProfileNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReferredByProfileName")
            End Get
        End Property

        Public ReadOnly Property RevenueItemNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RevenueItemName")
            End Get
        End Property

        Public ReadOnly Property AssignedToUserNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AssignedToUserName")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property WorkingWithProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("WorkingWithProfileID")
            End Get
        End Property

        Public ReadOnly Property ReferredByProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReferredByProfileID")
            End Get
        End Property

        Public ReadOnly Property ItemNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ItemNum")
            End Get
        End Property

        Public ReadOnly Property ProbabilityColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Probability")
            End Get
        End Property

        ''' <summary>
        ''' The string here must match the EsitmatedClose spelling used in the constructor.
        ''' </summary>
        Public ReadOnly Property EsitmatedCloseColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EsitmatedClose")
            End Get
        End Property

        Public ReadOnly Property EstimatedAmountColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EstimatedAmount")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property AssignedToColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AssignedTo")
            End Get
        End Property

        ''' <summary>
        ''' Returns the Integer-typed Closed column. Expression columns or filters built on it
        ''' compare numbers, not booleans.
        ''' </summary>
        Public ReadOnly Property ClosedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Closed")
            End Get
        End Property

        Public ReadOnly Property ClosedDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ClosedDate")
            End Get
        End Property

        Public ReadOnly Property ExpiredColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Expired")
            End Get
        End Property

        Public ReadOnly Property ExpireDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ExpireDate")
            End Get
        End Property

        Public ReadOnly Property ActualAmountColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ActualAmount")
            End Get
        End Property

        Public ReadOnly Property SourceColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Source")
            End Get
        End Property

        Public ReadOnly Property LostColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Lost")
            End Get
        End Property

        Public ReadOnly Property LostDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("LostDate")
            End Get
        End Property

        Public ReadOnly Property LostReasonColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("LostReason")
            End Get
        End Property

        Public ReadOnly Property StartedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Started")
            End Get
        End Property

        Public ReadOnly Property DateStartedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateStarted")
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

        Public ReadOnly Property CreatedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CreatedBy")
            End Get
        End Property

        Public ReadOnly Property LastChangedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("LastChangedBy")
            End Get
        End Property

        Public ReadOnly Property LastChangeDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("LastChangeDate")
            End Get
        End Property

        Public ReadOnly Property InitialPaymentColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InitialPayment")
            End Get
        End Property

        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted that have not yet been
        ''' accepted. It can therefore exceed the number of rows still live. Browsable(False) keeps
        ''' it out of designers.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The index is a zero-based position in Rows, and an index outside the range throws from
        ''' the collection. The cast always succeeds because NewRowFromBuilder only ever creates
        ''' SalesOpportunityRow instances.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As SalesOpportunityRow
            Get
                Return CType(Me.Rows(index), SalesOpportunityRow)
            End Get
        End Property

        ''' <summary>
        ''' These four events are raised by the On* overrides below, each after the base DataTable
        ''' has raised its own untyped event. Handlers of the untyped events therefore run first.
        ''' </summary>
        Public Event SalesOpportunityRowChanging As SalesOpportunityRowChangeEventHandler
        Public Event SalesOpportunityRowChanged As SalesOpportunityRowChangeEventHandler
        Public Event SalesOpportunityRowDeleting As SalesOpportunityRowChangeEventHandler
        Public Event SalesOpportunityRowDeleted As SalesOpportunityRowChangeEventHandler

        ''' <summary>
        ''' The row must be a detached row made by this table's NewSalesOpportunityRow. A row
        ''' already in a table, or one made by another table, makes Rows.Add throw.
        ''' </summary>
        Public Overloads Sub AddSalesOpportunityRow(ByVal row As SalesOpportunityRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The arguments are positional: each one goes to the column at the same position as in the
        ''' constructor. The Integer, Date, Decimal and Boolean parameters cannot carry DBNull. To
        ''' leave, say, ClosedDate empty, create the row with NewSalesOpportunityRow, call
        ''' SetClosedDateNull, then add it.
        ''' </summary>
        Public Overloads Function AddSalesOpportunityRow(ByVal ItemName As String, ByVal WorkingWithASF As String, ByVal ReferredByASF As String, ByVal UserName As String, ByVal SalesID As Integer, ByVal ProfileName As String, ByVal WorkingWithProfileName As String, ByVal ReferredByProfileName As String, ByVal RevenueItemName As String, ByVal AssignedToUserName As String, ByVal ProfileID As Integer, ByVal WorkingWithProfileID As Integer, ByVal ReferredByProfileID As Integer, ByVal ItemNum As Integer, ByVal Probability As String, ByVal EsitmatedClose As Date, ByVal EstimatedAmount As Decimal, ByVal Descr As String, ByVal AssignedTo As String, ByVal Closed As Integer, ByVal ClosedDate As Date, ByVal Expired As Boolean, ByVal ExpireDate As Date, ByVal ActualAmount As Decimal, ByVal Source As String, ByVal Lost As Boolean, ByVal LostDate As Date, ByVal LostReason As String, ByVal Started As Boolean, ByVal DateStarted As Date, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal CreatedBy As String, ByVal LastChangedBy As String, ByVal LastChangeDate As Date, ByVal InitialPayment As Decimal) As SalesOpportunityRow
            Dim row As SalesOpportunityRow = CType(Me.NewRow, SalesOpportunityRow)
            ' Setting ItemArray on the detached row converts each element to its column's type
            ' before the row is added. For example, element 15 lands in EsitmatedClose and element
            ' 19 in Closed.
            row.ItemArray = New Object() {ItemName, WorkingWithASF, ReferredByASF, UserName, SalesID, ProfileName, WorkingWithProfileName, ReferredByProfileName, RevenueItemName, AssignedToUserName, ProfileID, WorkingWithProfileID, ReferredByProfileID, ItemNum, Probability, EsitmatedClose, EstimatedAmount, Descr, AssignedTo, Closed, ClosedDate, Expired, ExpireDate, ActualAmount, Source, Lost, LostDate, LostReason, Started, DateStarted, DateCreated, DateChanged, CreatedBy, LastChangedBy, LastChangeDate, InitialPayment}
            ' Adding the row raises RowChanging and RowChanged with action Add, which reach the
            ' typed events through the overrides below.
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The returned row is detached. It is not counted by Count and raises no add events until
        ''' it is passed to AddSalesOpportunityRow.
        ''' </summary>
        Public Function NewSalesOpportunityRow() As SalesOpportunityRow
            Return CType(Me.NewRow, SalesOpportunityRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection entirely instead of marking it Deleted,
        ''' so change tracking keeps no deleted row to report. Calling Delete on the row, by
        ''' contrast, keeps it as Deleted until AcceptChanges.
        ''' </summary>
        Public Sub RemoveSalesOpportunityRow(ByVal row As SalesOpportunityRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows, so For Each yields items typed as Object, and each one is a
        ''' SalesOpportunityRow. Rows marked Deleted are included, and reading their current values
        ''' throws DeletedRowInaccessibleException.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable's Clone and Copy call this, so copies are SalesOpportunityDataTable instances.
        ''' The new instance already has all 36 columns from its constructor.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New SalesOpportunityDataTable()
        End Function

        ''' <summary>
        ''' NewRow goes through this override. That is why every row in the table is a
        ''' SalesOpportunityRow and why the CType calls in Item, NewSalesOpportunityRow and the
        ''' event overrides succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New SalesOpportunityRow(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable which row type to use when it builds typed row arrays, such as the
        ''' result of Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(SalesOpportunityRow)
        End Function

        ''' <summary>
        ''' The base call comes first, so untyped RowChanged handlers run before the typed ones.
        ''' e.Action reports whether the row was added, changed, committed, rolled back and so on.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SalesOpportunityRowChanged(Me, New SalesOpportunityRowChangeEvent(CType(e.Row, SalesOpportunityRow), e.Action))
        End Sub

        ''' <summary>
        ''' RowChanging fires before the new value is kept. An exception thrown from a handler
        ''' propagates out of the edit, and the change is not applied.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SalesOpportunityRowChanging(Me, New SalesOpportunityRowChangeEvent(CType(e.Row, SalesOpportunityRow), e.Action))
        End Sub

        ''' <summary>
        ''' By the time RowDeleted fires, the row is in the Deleted state. Handlers reading its
        ''' values must ask for DataRowVersion.Original, because current values throw.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SalesOpportunityRowDeleted(Me, New SalesOpportunityRowChangeEvent(CType(e.Row, SalesOpportunityRow), e.Action))
        End Sub

        ''' <summary>
        ''' RowDeleting fires while the row's current values are still readable, before its state
        ''' becomes Deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SalesOpportunityRowDeleting(Me, New SalesOpportunityRowChangeEvent(CType(e.Row, SalesOpportunityRow), e.Action))
        End Sub
    End Class

    Partial Public Class SalesOpportunityRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The typed table is cached at construction, so each accessor reaches its typed column
        ''' property directly instead of casting Me.Table every time.
        ''' </summary>
        Private tableSalesOpportunity As SalesOpportunityDataTable

        ''' <summary>
        ''' Friend access means rows are made only through NewRowFromBuilder, called by the table's
        ''' NewRow. That is why Me.Table is always a SalesOpportunityDataTable in this constructor.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSalesOpportunity = CType(Me.Table, SalesOpportunityDataTable)
        End Sub

        ''' <summary>
        ''' The getter casts the stored value. If the field holds DBNull, CType throws
        ''' InvalidCastException, so check IsItemNameNull first. Every property below follows this
        ''' same pattern.
        ''' </summary>
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tableSalesOpportunity.ItemNameColumn), String)
            End Get
            Set(ByVal value As String)
                ' On a row attached to the table and outside BeginEdit, this assignment raises
                ' RowChanging and RowChanged with action Change.
                Me(Me.tableSalesOpportunity.ItemNameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Returns True only for DBNull. An empty string "" is a real value, so this returns False
        ''' for it.
        ''' </summary>
        Public Function IsItemNameNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ItemNameColumn)
        End Function

        ''' <summary>
        ''' Convert.DBNull is DBNull.Value. Storing it is allowed because every column was created
        ''' with default settings that accept DBNull.
        ''' </summary>
        Public Sub SetItemNameNull()
            Me(Me.tableSalesOpportunity.ItemNameColumn) = System.Convert.DBNull
        End Sub

        Public Property WorkingWithASF() As String
            Get
                ' A DBNull in this field makes the getter throw, so test IsWorkingWithASFNull
                ' before reading.
                Return CType(Me(Me.tableSalesOpportunity.WorkingWithASFColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSalesOpportunity.WorkingWithASFColumn) = value
            End Set
        End Property

        Public Function IsWorkingWithASFNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.WorkingWithASFColumn)
        End Function

        Public Sub SetWorkingWithASFNull()
            Me(Me.tableSalesOpportunity.WorkingWithASFColumn) = System.Convert.DBNull
        End Sub

        Public Property ReferredByASF() As String
            Get
                Return CType(Me(Me.tableSalesOpportunity.ReferredByASFColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSalesOpportunity.ReferredByASFColumn) = value
            End Set
        End Property

        Public Function IsReferredByASFNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ReferredByASFColumn)
        End Function

        Public Sub SetReferredByASFNull()
            Me(Me.tableSalesOpportunity.ReferredByASFColumn) = System.Convert.DBNull
        End Sub

        Public Property UserName() As String
            Get
                Return CType(Me(Me.tableSalesOpportunity.UserNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSalesOpportunity.UserNameColumn) = value
            End Set
        End Property

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.UserNameColumn)
        End Function

        Public Sub SetUserNameNull()
            Me(Me.tableSalesOpportunity.UserNameColumn) = System.Convert.DBNull
        End Sub

        Public Property SalesID() As Integer
            Get
                ' SalesID is a value type and cannot represent a missing value. When the field is
                ' DBNull, the CType throws instead of returning 0.
                Return CType(Me(Me.tableSalesOpportunity.SalesIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSalesOpportunity.SalesIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Use this check before reading SalesID. On a row created by NewSalesOpportunityRow,
        ''' nothing has been stored yet and the field is DBNull.
        ''' </summary>
        Public Function IsSalesIDNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.SalesIDColumn)
        End Function

        Public Sub SetSalesIDNull()
            Me(Me.tableSalesOpportunity.SalesIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileName() As String
            Get
                Return CType(Me(Me.tableSalesOpportunity.ProfileNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSalesOpportunity.ProfileNameColumn) = value
            End Set
        End Property

        Public Function IsProfileNameNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ProfileNameColumn)
        End Function

        Public Sub SetProfileNameNull()
            Me(Me.tableSalesOpportunity.ProfileNameColumn) = System.Convert.DBNull
        End Sub

        Public Property WorkingWithProfileName() As String
            Get
                Return CType(Me(Me.tableSalesOpportunity.WorkingWithProfileNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSalesOpportunity.WorkingWithProfileNameColumn) = value
            End Set
        End Property

        Public Function IsWorkingWithProfileNameNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.WorkingWithProfileNameColumn)
        End Function

        Public Sub SetWorkingWithProfileNameNull()
            Me(Me.tableSalesOpportunity.WorkingWithProfileNameColumn) = System.Convert.DBNull
        End Sub

        Public Property ReferredByProfileName() As String
            Get
                Return CType(Me(Me.tableSalesOpportunity.ReferredByProfileNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSalesOpportunity.ReferredByProfileNameColumn) = value
            End Set
        End Property

        Public Function IsReferredByProfileNameNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ReferredByProfileNameColumn)
        End Function

        Public Sub SetReferredByProfileNameNull()
            Me(Me.tableSalesOpportunity.ReferredByProfileNameColumn) = System.Convert.DBNull
        End Sub

        Public Property RevenueItemName() As String
            Get
                Return CType(Me(Me.tableSalesOpportunity.RevenueItemNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSalesOpportunity.RevenueItemNameColumn) = value
            End Set
        End Property

        Public Function IsRevenueItemNameNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.RevenueItemNameColumn)
        End Function

        Public Sub SetRevenueItemNameNull()
            Me(Me.tableSalesOpportunity.RevenueItemNameColumn) = System.Convert.DBNull
        End Sub

        Public Property AssignedToUserName() As String
            Get
                Return CType(Me(Me.tableSalesOpportunity.AssignedToUserNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSalesOpportunity.AssignedToUserNameColumn) = value
            End Set
        End Property

        Public Function IsAssignedToUserNameNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.AssignedToUserNameColumn)
        End Function

        Public Sub SetAssignedToUserNameNull()
            Me(Me.tableSalesOpportunity.AssignedToUserNameColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                ' A DBNull ProfileID throws on read, so IsProfileIDNull distinguishes a missing
                ' profile from a real ID of 0.
                Return CType(Me(Me.tableSalesOpportunity.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSalesOpportunity.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableSalesOpportunity.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property WorkingWithProfileID() As Integer
            Get
                ' Follows the same null rule as ProfileID. A missing WorkingWithProfileID reads as
                ' an exception, never as 0.
                Return CType(Me(Me.tableSalesOpportunity.WorkingWithProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSalesOpportunity.WorkingWithProfileIDColumn) = value
            End Set
        End Property

        Public Function IsWorkingWithProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.WorkingWithProfileIDColumn)
        End Function

        Public Sub SetWorkingWithProfileIDNull()
            Me(Me.tableSalesOpportunity.WorkingWithProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ReferredByProfileID() As Integer
            Get
                ' Follows the same null rule as ProfileID. A missing ReferredByProfileID reads as
                ' an exception, never as 0.
                Return CType(Me(Me.tableSalesOpportunity.ReferredByProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSalesOpportunity.ReferredByProfileIDColumn) = value
            End Set
        End Property

        Public Function IsReferredByProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ReferredByProfileIDColumn)
        End Function

        Public Sub SetReferredByProfileIDNull()
            Me(Me.tableSalesOpportunity.ReferredByProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ItemNum() As Integer
            Get
                ' ItemNum is an Integer. Nothing in this table ties it to ItemName, so the two
                ' fields are set independently.
                Return CType(Me(Me.tableSalesOpportunity.ItemNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSalesOpportunity.ItemNumColumn) = value
            End Set
        End Property

        Public Function IsItemNumNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ItemNumColumn)
        End Function

        Public Sub SetItemNumNull()
            Me(Me.tableSalesOpportunity.ItemNumColumn) = System.Convert.DBNull
        End Sub

        Public Property Probability() As String
            Get
                ' Returns the text exactly as stored. Arithmetic on a probability needs an
                ' explicit numeric conversion, which fails for non-numeric text.
                Return CType(Me(Me.tableSalesOpportunity.ProbabilityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSalesOpportunity.ProbabilityColumn) = value
            End Set
        End Property

        Public Function IsProbabilityNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ProbabilityColumn)
        End Function

        Public Sub SetProbabilityNull()
            Me(Me.tableSalesOpportunity.ProbabilityColumn) = System.Convert.DBNull
        End Sub

        Public Property EsitmatedClose() As Date
            Get
                ' Date has no null, so an absent close date is visible only through
                ' IsEsitmatedCloseNull. Reading it without that check throws rather than giving a
                ' default date.
                Return CType(Me(Me.tableSalesOpportunity.EsitmatedCloseColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSalesOpportunity.EsitmatedCloseColumn) = value
            End Set
        End Property

        Public Function IsEsitmatedCloseNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.EsitmatedCloseColumn)
        End Function

        Public Sub SetEsitmatedCloseNull()
            Me(Me.tableSalesOpportunity.EsitmatedCloseColumn) = System.Convert.DBNull
        End Sub

        Public Property EstimatedAmount() As Decimal
            Get
                ' Amounts are Decimal, so sums of EstimatedAmount keep exact decimal places; for
                ' example, 0.10 plus 0.20 is exactly 0.30.
                Return CType(Me(Me.tableSalesOpportunity.EstimatedAmountColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSalesOpportunity.EstimatedAmountColumn) = value
            End Set
        End Property

        Public Function IsEstimatedAmountNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.EstimatedAmountColumn)
        End Function

        Public Sub SetEstimatedAmountNull()
            Me(Me.tableSalesOpportunity.EstimatedAmountColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableSalesOpportunity.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSalesOpportunity.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableSalesOpportunity.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property AssignedTo() As String
            Get
                Return CType(Me(Me.tableSalesOpportunity.AssignedToColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSalesOpportunity.AssignedToColumn) = value
            End Set
        End Property

        Public Function IsAssignedToNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.AssignedToColumn)
        End Function

        Public Sub SetAssignedToNull()
            Me(Me.tableSalesOpportunity.AssignedToColumn) = System.Convert.DBNull
        End Sub

        Public Property Closed() As Integer
            Get
                ' Closed is read as an Integer. A stored value of 1 comes back as 1, not True, and
                ' DBNull throws.
                Return CType(Me(Me.tableSalesOpportunity.ClosedColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSalesOpportunity.ClosedColumn) = value
            End Set
        End Property

        Public Function IsClosedNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ClosedColumn)
        End Function

        Public Sub SetClosedNull()
            Me(Me.tableSalesOpportunity.ClosedColumn) = System.Convert.DBNull
        End Sub

        Public Property ClosedDate() As Date
            Get
                ' ClosedDate is independent of Closed. Setting one does not fill or clear the
                ' other.
                Return CType(Me(Me.tableSalesOpportunity.ClosedDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSalesOpportunity.ClosedDateColumn) = value
            End Set
        End Property

        Public Function IsClosedDateNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ClosedDateColumn)
        End Function

        Public Sub SetClosedDateNull()
            Me(Me.tableSalesOpportunity.ClosedDateColumn) = System.Convert.DBNull
        End Sub

        Public Property Expired() As Boolean
            Get
                ' For Boolean fields, DBNull is a third state besides True and False. If
                ' IsExpiredNull is True, the getter throws instead of returning False.
                Return CType(Me(Me.tableSalesOpportunity.ExpiredColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableSalesOpportunity.ExpiredColumn) = value
            End Set
        End Property

        Public Function IsExpiredNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ExpiredColumn)
        End Function

        Public Sub SetExpiredNull()
            Me(Me.tableSalesOpportunity.ExpiredColumn) = System.Convert.DBNull
        End Sub

        Public Property ExpireDate() As Date
            Get
                ' ExpireDate and Expired are stored separately. Neither is derived from the other
                ' or from the current date.
                Return CType(Me(Me.tableSalesOpportunity.ExpireDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSalesOpportunity.ExpireDateColumn) = value
            End Set
        End Property

        Public Function IsExpireDateNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ExpireDateColumn)
        End Function

        Public Sub SetExpireDateNull()
            Me(Me.tableSalesOpportunity.ExpireDateColumn) = System.Convert.DBNull
        End Sub

        Public Property ActualAmount() As Decimal
            Get
                ' ActualAmount and EstimatedAmount are separate Decimal fields, and neither is
                ' computed from the other here.
                Return CType(Me(Me.tableSalesOpportunity.ActualAmountColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSalesOpportunity.ActualAmountColumn) = value
            End Set
        End Property

        Public Function IsActualAmountNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ActualAmountColumn)
        End Function

        Public Sub SetActualAmountNull()
            Me(Me.tableSalesOpportunity.ActualAmountColumn) = System.Convert.DBNull
        End Sub

        Public Property Source() As String
            Get
                Return CType(Me(Me.tableSalesOpportunity.SourceColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSalesOpportunity.SourceColumn) = value
            End Set
        End Property

        Public Function IsSourceNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.SourceColumn)
        End Function

        Public Sub SetSourceNull()
            Me(Me.tableSalesOpportunity.SourceColumn) = System.Convert.DBNull
        End Sub

        Public Property Lost() As Boolean
            Get
                ' Lost follows the same three-state rule as Expired: True, False, or DBNull, which
                ' throws on read.
                Return CType(Me(Me.tableSalesOpportunity.LostColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableSalesOpportunity.LostColumn) = value
            End Set
        End Property

        Public Function IsLostNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.LostColumn)
        End Function

        Public Sub SetLostNull()
            Me(Me.tableSalesOpportunity.LostColumn) = System.Convert.DBNull
        End Sub

        Public Property LostDate() As Date
            Get
                ' LostDate and LostReason are set independently of Lost. A row can hold Lost =
                ' False with a LostDate still stored.
                Return CType(Me(Me.tableSalesOpportunity.LostDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSalesOpportunity.LostDateColumn) = value
            End Set
        End Property

        Public Function IsLostDateNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.LostDateColumn)
        End Function

        Public Sub SetLostDateNull()
            Me(Me.tableSalesOpportunity.LostDateColumn) = System.Convert.DBNull
        End Sub

        Public Property LostReason() As String
            Get
                Return CType(Me(Me.tableSalesOpportunity.LostReasonColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSalesOpportunity.LostReasonColumn) = value
            End Set
        End Property

        Public Function IsLostReasonNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.LostReasonColumn)
        End Function

        Public Sub SetLostReasonNull()
            Me(Me.tableSalesOpportunity.LostReasonColumn) = System.Convert.DBNull
        End Sub

        Public Property Started() As Boolean
            Get
                ' Started follows the same three-state rule: check IsStartedNull before reading
                ' it.
                Return CType(Me(Me.tableSalesOpportunity.StartedColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableSalesOpportunity.StartedColumn) = value
            End Set
        End Property

        Public Function IsStartedNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.StartedColumn)
        End Function

        Public Sub SetStartedNull()
            Me(Me.tableSalesOpportunity.StartedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateStarted() As Date
            Get
                Return CType(Me(Me.tableSalesOpportunity.DateStartedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSalesOpportunity.DateStartedColumn) = value
            End Set
        End Property

        Public Function IsDateStartedNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.DateStartedColumn)
        End Function

        Public Sub SetDateStartedNull()
            Me(Me.tableSalesOpportunity.DateStartedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                ' DateCreated is a plain Date field. Nothing in this class stamps it automatically
                ' when a row is added.
                Return CType(Me(Me.tableSalesOpportunity.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSalesOpportunity.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableSalesOpportunity.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                ' DateChanged and LastChangeDate are two separate columns. Writing one leaves the
                ' other untouched, and neither is updated automatically on edits.
                Return CType(Me(Me.tableSalesOpportunity.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSalesOpportunity.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableSalesOpportunity.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property CreatedBy() As String
            Get
                ' CreatedBy and LastChangedBy are plain strings. Nothing here fills them in when a
                ' row is added or edited.
                Return CType(Me(Me.tableSalesOpportunity.CreatedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSalesOpportunity.CreatedByColumn) = value
            End Set
        End Property

        Public Function IsCreatedByNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.CreatedByColumn)
        End Function

        Public Sub SetCreatedByNull()
            Me(Me.tableSalesOpportunity.CreatedByColumn) = System.Convert.DBNull
        End Sub

        Public Property LastChangedBy() As String
            Get
                Return CType(Me(Me.tableSalesOpportunity.LastChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSalesOpportunity.LastChangedByColumn) = value
            End Set
        End Property

        Public Function IsLastChangedByNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.LastChangedByColumn)
        End Function

        Public Sub SetLastChangedByNull()
            Me(Me.tableSalesOpportunity.LastChangedByColumn) = System.Convert.DBNull
        End Sub

        Public Property LastChangeDate() As Date
            Get
                Return CType(Me(Me.tableSalesOpportunity.LastChangeDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSalesOpportunity.LastChangeDateColumn) = value
            End Set
        End Property

        Public Function IsLastChangeDateNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.LastChangeDateColumn)
        End Function

        Public Sub SetLastChangeDateNull()
            Me(Me.tableSalesOpportunity.LastChangeDateColumn) = System.Convert.DBNull
        End Sub

        Public Property InitialPayment() As Decimal
            Get
                ' InitialPayment is the last column, at position 35, matching the final element of
                ' the ItemArray in AddSalesOpportunityRow.
                Return CType(Me(Me.tableSalesOpportunity.InitialPaymentColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSalesOpportunity.InitialPaymentColumn) = value
            End Set
        End Property

        Public Function IsInitialPaymentNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.InitialPaymentColumn)
        End Function

        ''' <summary>
        ''' Like every Set...Null method here, this stores DBNull through the indexer. On an
        ''' attached row it therefore raises the same change events as an ordinary assignment.
        ''' </summary>
        Public Sub SetInitialPaymentNull()
            Me(Me.tableSalesOpportunity.InitialPaymentColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Carries one typed row and its DataRowAction to typed event handlers. A new instance is built
    ''' for each event, and its values cannot change afterwards.
    ''' </summary>
    Public Class SalesOpportunityRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Holds the row object from the table itself, not a copy.
        ''' </summary>
        Private eventRow As SalesOpportunityRow
        ''' <summary>
        ''' The action the DataTable reported for this event, such as Add, Change or Delete.
        ''' </summary>
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As SalesOpportunityRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Changes made through this reference affect the row in the table. Inside a RowChanging
        ''' handler, such changes can re-trigger change events.
        ''' </summary>
        Public ReadOnly Property Row() As SalesOpportunityRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Lets a handler tell additions, edits, deletions, commits and rollbacks apart without
        ''' comparing row states.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
