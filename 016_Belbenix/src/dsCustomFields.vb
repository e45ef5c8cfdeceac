''' <summary>
''' Typed DataSet dsCustomFields: CustomFields.
''' Tables and columns are those that frmCustomFieldsMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsCustomFields")>
Partial Public Class dsCustomFields
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the one table this DataSet holds. The CustomFields property returns it
    ''' without a name lookup, so it has to be the same object that sits in Tables; the constructor
    ''' and InitVars set it that way.
    ''' </summary>
    Private tableCustomFields As CustomFieldsDataTable

    ''' <summary>
    ''' Builds the schema in code rather than loading an XSD, so a new dsCustomFields comes ready to
    ''' fill with one empty CustomFields table.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName and Namespace are what WriteXml and WriteXmlSchema emit as the root element
        ' name and XML namespace.
        Me.DataSetName = "dsCustomFields"
        Me.Namespace = "http://www.tempuri.org/dsCustomFields.xsd"
        Me.tableCustomFields = New CustomFieldsDataTable()
        ' Adding the table to MyBase.Tables is what makes it take part in fills, merges, Clone and
        ' XML. Setting the field alone would not.
        MyBase.Tables.Add(Me.tableCustomFields)
    End Sub

    ''' <summary>
    ''' Browsable(False) hides the table from the property grid. Content visibility has the designer
    ''' serialize the table's contents rather than the reference.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CustomFields() As CustomFieldsDataTable
        Get
            Return Me.tableCustomFields
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone copies the schema into a new dsCustomFields but no rows. InitVars then
    ''' re-points the copy's cached field, so its CustomFields property returns the table held in
    ''' the copy's own Tables collection.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsCustomFields = CType(MyBase.Clone, dsCustomFields)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Finds the table by the name "CustomFields". The CType works because cloned tables come from
    ''' CreateInstance and so are of the typed class. If no table has that name, Tables returns
    ''' Nothing and the field becomes Nothing.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableCustomFields = CType(MyBase.Tables("CustomFields"), CustomFieldsDataTable)
    End Sub

    ''' <summary>
    ''' Handlers of the four typed row events get the row already cast to CustomFieldsRow, together
    ''' with the DataRowAction behind the change.
    ''' </summary>
    Public Delegate Sub CustomFieldsRowChangeEventHandler(ByVal sender As Object, ByVal e As CustomFieldsRowChangeEvent)

    <System.Serializable()>
    Partial Public Class CustomFieldsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The order of the Add calls fixes the ItemArray positions that AddCustomFieldsRow relies
        ''' on: index 0 is CustomFieldID and index 8 is AvailableOnWebsite. Columns added this way
        ''' allow DBNull and have no default. No primary key is set, so Rows.Find cannot be used on
        ''' this table and duplicate CustomFieldID values are accepted.
        ''' </summary>
        Public Sub New()
            MyBase.New("CustomFields")
            Me.Columns.Add("CustomFieldID", GetType(Integer))
            Me.Columns.Add("Name", GetType(String))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("DisplayType", GetType(String))
            Me.Columns.Add("DataType", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ChangedBy", GetType(String))
            Me.Columns.Add("AvailableOnWebsite", GetType(Boolean))
        End Sub

        ''' <summary>
        ''' Each column accessor looks its column up by name on every call. If a column is renamed
        ''' in the constructor, the string here must change too; otherwise the accessor returns
        ''' Nothing and the row properties that use it fail.
        ''' </summary>
        Public ReadOnly Property CustomFieldIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CustomFieldID")
            End Get
        End Property

        Public ReadOnly Property NameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Name")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property DisplayTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DisplayType")
            End Get
        End Property

        Public ReadOnly Property DataTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DataType")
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

        Public ReadOnly Property AvailableOnWebsiteColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AvailableOnWebsite")
            End Get
        End Property

        ''' <summary>
        ''' Same value as Rows.Count, so rows that are marked Deleted but not yet accepted are still
        ''' counted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The index is zero-based into Rows, and an out-of-range index throws
        ''' IndexOutOfRangeException. The cast matches because rows are built through
        ''' NewRowFromBuilder. The result can be a Deleted row, and reading its typed properties
        ''' then throws DeletedRowInaccessibleException.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As CustomFieldsRow
            Get
                Return CType(Me.Rows(index), CustomFieldsRow)
            End Get
        End Property

        ''' <summary>
        ''' Each of these is raised by the matching On... override below, after the base class has
        ''' raised the plain DataTable event.
        ''' </summary>
        Public Event CustomFieldsRowChanging As CustomFieldsRowChangeEventHandler
        Public Event CustomFieldsRowChanged As CustomFieldsRowChangeEventHandler
        Public Event CustomFieldsRowDeleting As CustomFieldsRowChangeEventHandler
        Public Event CustomFieldsRowDeleted As CustomFieldsRowChangeEventHandler

        ''' <summary>
        ''' The row must come from this table's NewCustomFieldsRow and must not already be attached.
        ''' Rows.Add throws ArgumentException for a row of another table or one that is already in a
        ''' table.
        ''' </summary>
        Public Overloads Sub AddCustomFieldsRow(ByVal row As CustomFieldsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Values are matched to columns by position, so the arguments follow the constructor's
        ''' column order. For example, (7, "Colour", ...) stores 7 in CustomFieldID and "Colour" in
        ''' Name. A Nothing string stores the column default, which here is DBNull. The row enters
        ''' the table in the Added state.
        ''' </summary>
        Public Overloads Function AddCustomFieldsRow(ByVal CustomFieldID As Integer, ByVal Name As String, ByVal Descr As String, ByVal DisplayType As String, ByVal DataType As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ChangedBy As String, ByVal AvailableOnWebsite As Boolean) As CustomFieldsRow
            Dim row As CustomFieldsRow = CType(Me.NewRow, CustomFieldsRow)
            row.ItemArray = New Object() {CustomFieldID, Name, Descr, DisplayType, DataType, DateCreated, DateChanged, ChangedBy, AvailableOnWebsite}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row whose columns all hold DBNull. It joins the table only when it is
        ''' passed to AddCustomFieldsRow.
        ''' </summary>
        Public Function NewCustomFieldsRow() As CustomFieldsRow
            Return CType(Me.NewRow, CustomFieldsRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out entirely rather than marking it Deleted, so no deletion
        ''' stays tracked in the table's changes. The row's own Delete method is the one that keeps
        ''' it.
        ''' </summary>
        Public Sub RemoveCustomFieldsRow(ByVal row As CustomFieldsRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows directly. For Each over the table therefore yields CustomFieldsRow
        ''' objects typed as Object, and deleted-but-unaccepted rows are included.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable.Clone and Copy call this, so copies of the table stay of the typed class.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New CustomFieldsDataTable()
        End Function

        ''' <summary>
        ''' DataTable calls this whenever it makes a row, through NewRow or while loading data. This
        ''' is why every row here is a CustomFieldsRow and the casts elsewhere hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New CustomFieldsRow(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable which row class it builds, for example when it allocates the typed
        ''' arrays returned by Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CustomFieldsRow)
        End Function

        ''' <summary>
        ''' The base call runs first and raises the plain RowChanged event. The typed event follows
        ''' with the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CustomFieldsRowChanged(Me, New CustomFieldsRowChangeEvent(CType(e.Row, CustomFieldsRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is updated only after the Changing events return, so a handler of either
        ''' Changing event that throws stops the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CustomFieldsRowChanging(Me, New CustomFieldsRowChangeEvent(CType(e.Row, CustomFieldsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CustomFieldsRowDeleted(Me, New CustomFieldsRowChangeEvent(CType(e.Row, CustomFieldsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Deleting is raised while the row's values can still be read. By the time Deleted is
        ''' raised, reading the row's typed properties throws DeletedRowInaccessibleException.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CustomFieldsRowDeleting(Me, New CustomFieldsRowChangeEvent(CType(e.Row, CustomFieldsRow), e.Action))
        End Sub
    End Class

    Partial Public Class CustomFieldsRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The row's typed table, cached once in the constructor so that each property reaches its
        ''' column without casting Me.Table again.
        ''' </summary>
        Private tableCustomFields As CustomFieldsDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is set by the base constructor from the builder. It is the table that
            ' called NewRowFromBuilder, so the cast matches.
            Me.tableCustomFields = CType(Me.Table, CustomFieldsDataTable)
        End Sub

        ''' <summary>
        ''' The getter casts the stored value. On DBNull, such as a row fresh from
        ''' NewCustomFieldsRow, CType throws InvalidCastException, so check IsCustomFieldIDNull
        ''' first. The same holds for every typed getter in this class, the String ones included.
        ''' </summary>
        Public Property CustomFieldID() As Integer
            Get
                Return CType(Me(Me.tableCustomFields.CustomFieldIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCustomFields.CustomFieldIDColumn) = value
            End Set
        End Property

        Public Function IsCustomFieldIDNull() As Boolean
            Return Me.IsNull(Me.tableCustomFields.CustomFieldIDColumn)
        End Function

        Public Sub SetCustomFieldIDNull()
            ' Convert.DBNull is DBNull.Value. Every column here allows it, so IsCustomFieldIDNull
            ' returns True afterwards.
            Me(Me.tableCustomFields.CustomFieldIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Name() As String
            Get
                Return CType(Me(Me.tableCustomFields.NameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCustomFields.NameColumn) = value
            End Set
        End Property

        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableCustomFields.NameColumn)
        End Function

        Public Sub SetNameNull()
            Me(Me.tableCustomFields.NameColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableCustomFields.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCustomFields.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableCustomFields.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableCustomFields.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property DisplayType() As String
            Get
                Return CType(Me(Me.tableCustomFields.DisplayTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCustomFields.DisplayTypeColumn) = value
            End Set
        End Property

        Public Function IsDisplayTypeNull() As Boolean
            Return Me.IsNull(Me.tableCustomFields.DisplayTypeColumn)
        End Function

        Public Sub SetDisplayTypeNull()
            Me(Me.tableCustomFields.DisplayTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property DataType() As String
            Get
                Return CType(Me(Me.tableCustomFields.DataTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCustomFields.DataTypeColumn) = value
            End Set
        End Property

        Public Function IsDataTypeNull() As Boolean
            Return Me.IsNull(Me.tableCustomFields.DataTypeColumn)
        End Function

        Public Sub SetDataTypeNull()
            Me(Me.tableCustomFields.DataTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableCustomFields.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCustomFields.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableCustomFields.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableCustomFields.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableCustomFields.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCustomFields.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableCustomFields.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableCustomFields.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Return CType(Me(Me.tableCustomFields.ChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCustomFields.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableCustomFields.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableCustomFields.ChangedByColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The getter does not turn DBNull into False; a missing value throws like the others.
        ''' IsAvailableOnWebsiteNull tells an unknown value apart from False.
        ''' </summary>
        Public Property AvailableOnWebsite() As Boolean
            Get
                Return CType(Me(Me.tableCustomFields.AvailableOnWebsiteColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableCustomFields.AvailableOnWebsiteColumn) = value
            End Set
        End Property

        Public Function IsAvailableOnWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableCustomFields.AvailableOnWebsiteColumn)
        End Function

        Public Sub SetAvailableOnWebsiteNull()
            Me(Me.tableCustomFields.AvailableOnWebsiteColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event arguments for the typed events. A new one is built for each raise, and it holds a
    ''' reference to the row, not a copy.
    ''' </summary>
    Public Class CustomFieldsRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As CustomFieldsRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As CustomFieldsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CustomFieldsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' This is the DataRowAction from the underlying event, for example Add for a newly
        ''' attached row, Change for an edit and Delete for a deletion.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
