''' <summary>
''' Typed DataSet dsCategoryPickList: ListingCategory.
''' Tables and columns are those that frmListingsMain, frmTemplateManager2, frmURLDialogPicker, sql:daListingCategory select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsCategoryPickList")>
Partial Public Class dsCategoryPickList
    Inherits System.Data.DataSet

    Private tableListingCategory As ListingCategoryDataTable

    ''' <summary>
    ''' Sets DataSetName and Namespace, which DataSet uses as the root element name and namespace
    ''' when it reads or writes XML. It then creates the one ListingCategory table and registers it
    ''' in Tables, so that the typed property and a lookup by name such as Tables("ListingCategory")
    ''' both reach the same object.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsCategoryPickList"
        Me.Namespace = "http://www.tempuri.org/dsCategoryPickList.xsd"
        Me.tableListingCategory = New ListingCategoryDataTable()
        ' Without this Add, the table would live only in the field. Operations that walk Tables,
        ' such as Clone, Merge, XML output and binding by member name, would not see it.
        MyBase.Tables.Add(Me.tableListingCategory)
    End Sub

    ''' <summary>
    ''' Browsable False keeps the table out of the property grid. Content tells the designer to
    ''' serialize the table's contents instead of assigning a new table to this read-only property.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property ListingCategory() As ListingCategoryDataTable
        Get
            Return Me.tableListingCategory
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone builds a new dsCategoryPickList that has the same schema and no rows, and it
    ''' places its own table objects in Tables. InitVars then re-reads the field from Tables.
    ''' Without that step, the clone's ListingCategory property could return a table that is not the
    ''' one in the clone's collection.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsCategoryPickList = CType(MyBase.Clone, dsCategoryPickList)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Finds the table by its name. The result is Nothing if no table has that name, and CType
    ''' throws InvalidCastException if the table with that name is not a ListingCategoryDataTable.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableListingCategory = CType(MyBase.Tables("ListingCategory"), ListingCategoryDataTable)
    End Sub

    ''' <summary>
    ''' One signature is shared by all four typed row events.
    ''' </summary>
    Public Delegate Sub ListingCategoryRowChangeEventHandler(ByVal sender As Object, ByVal e As ListingCategoryRowChangeEvent)

    <System.Serializable()>
    Partial Public Class ListingCategoryDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The order of columns here is a contract: the value overload of AddListingCategoryRow
        ''' assigns ItemArray by position, so that parameter list must stay in this order. Making
        ''' CategoryID the primary key also makes it unique and non-null, and it is what lets
        ''' Rows.Find work in FindByCategoryID.
        ''' </summary>
        Public Sub New()
            MyBase.New("ListingCategory")
            Me.Columns.Add("Category", GetType(String))
            Me.Columns.Add("CategoryID", GetType(Integer))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("Keywords", GetType(String))
            Me.Columns.Add("SICCode", GetType(String))
            Me.Columns.Add("NAICSCode", GetType(String))
            Me.Columns.Add("OtherCode1", GetType(String))
            Me.Columns.Add("OtherCode2", GetType(String))
            ' DateCreated and DateChanged are typed as Date. ADO.NET therefore converts assigned
            ' values to DateTime and rejects values it cannot convert.
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ChangedBy", GetType(String))
            Me.PrimaryKey = New System.Data.DataColumn() {Me.Columns("CategoryID")}
        End Sub

        ''' <summary>
        ''' Each column accessor looks up its column by name on every call. If a column were renamed
        ''' or removed, the accessor would return Nothing, and the row property that passes it to
        ''' the row indexer would throw.
        ''' </summary>
        Public ReadOnly Property CategoryColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Category")
            End Get
        End Property

        Public ReadOnly Property CategoryIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CategoryID")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property KeywordsColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Keywords")
            End Get
        End Property

        Public ReadOnly Property SICCodeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SICCode")
            End Get
        End Property

        Public ReadOnly Property NAICSCodeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("NAICSCode")
            End Get
        End Property

        Public ReadOnly Property OtherCode1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("OtherCode1")
            End Get
        End Property

        Public ReadOnly Property OtherCode2Column() As System.Data.DataColumn
            Get
                Return Me.Columns("OtherCode2")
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

        ''' <summary>
        ''' Counts every entry in Rows, which includes rows marked Deleted until AcceptChanges
        ''' removes them.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' An index outside 0 to Count-1 throws. The cast succeeds because NewRowFromBuilder makes
        ''' every row of this table a ListingCategoryRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ListingCategoryRow
            Get
                Return CType(Me.Rows(index), ListingCategoryRow)
            End Get
        End Property

        ''' <summary>
        ''' These are raised by the On... overrides below, each after the matching base-class
        ''' handler has run.
        ''' </summary>
        Public Event ListingCategoryRowChanging As ListingCategoryRowChangeEventHandler
        Public Event ListingCategoryRowChanged As ListingCategoryRowChangeEventHandler
        Public Event ListingCategoryRowDeleting As ListingCategoryRowChangeEventHandler
        Public Event ListingCategoryRowDeleted As ListingCategoryRowChangeEventHandler

        ''' <summary>
        ''' The row must come from this table's NewListingCategoryRow and must not be attached
        ''' already, or Rows.Add throws. A CategoryID already present makes the add fail with a
        ''' ConstraintException.
        ''' </summary>
        Public Overloads Sub AddListingCategoryRow(ByVal row As ListingCategoryRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Values go into ItemArray by position. For example, the second argument lands in
        ''' CategoryID because CategoryID is the second column. The Date parameters cannot carry a
        ''' null, so call SetDateCreatedNull or SetDateChangedNull after adding if a date is
        ''' unknown. A duplicate CategoryID makes Rows.Add throw, and the row is not added.
        ''' </summary>
        Public Overloads Function AddListingCategoryRow(ByVal Category As String, ByVal CategoryID As Integer, ByVal Descr As String, ByVal Keywords As String, ByVal SICCode As String, ByVal NAICSCode As String, ByVal OtherCode1 As String, ByVal OtherCode2 As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ChangedBy As String) As ListingCategoryRow
            Dim row As ListingCategoryRow = CType(Me.NewRow, ListingCategoryRow)
            row.ItemArray = New Object() {Category, CategoryID, Descr, Keywords, SICCode, NAICSCode, OtherCode1, OtherCode2, DateCreated, DateChanged, ChangedBy}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Searches through the primary-key index. For example, FindByCategoryID(7) returns the row
        ''' whose CategoryID is 7, or Nothing if there is none.
        ''' </summary>
        Public Function FindByCategoryID(ByVal CategoryID As Integer) As ListingCategoryRow
            Return CType(Me.Rows.Find(New Object() {CategoryID}), ListingCategoryRow)
        End Function

        ''' <summary>
        ''' Returns a detached row with default values. It stays outside the table until it is
        ''' passed to AddListingCategoryRow.
        ''' </summary>
        Public Function NewListingCategoryRow() As ListingCategoryRow
            Return CType(Me.NewRow, ListingCategoryRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out at once instead of marking it Deleted, so a data adapter
        ''' Update has no pending delete to send for it. Use row.Delete when the removal must reach
        ''' the database.
        ''' </summary>
        Public Sub RemoveListingCategoryRow(ByVal row As ListingCategoryRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows as plain objects. Callers cast each item, typically with For Each r As
        ''' ListingCategoryRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base class calls this when it needs another table of this kind, for example when
        ''' cloning or copying, so copies stay typed.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ListingCategoryDataTable()
        End Function

        ''' <summary>
        ''' Every row this table creates, through NewRow, loading or filling, is built here as a
        ''' ListingCategoryRow. The casts in Item, FindByCategoryID and the event overrides rely on
        ''' this.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ListingCategoryRow(builder)
        End Function

        ''' <summary>
        ''' Gives the base class the element type for the row arrays it allocates, so arrays of rows
        ''' from this table hold ListingCategoryRow objects.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ListingCategoryRow)
        End Function

        ''' <summary>
        ''' Base handlers run first, then the typed event. e.Action tells handlers whether the row
        ''' was added, changed, committed, rolled back and so on.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ListingCategoryRowChanged(Me, New ListingCategoryRowChangeEvent(CType(e.Row, ListingCategoryRow), e.Action))
        End Sub

        ''' <summary>
        ''' An exception thrown by a handler here propagates out of the call that was changing the
        ''' row.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ListingCategoryRowChanging(Me, New ListingCategoryRowChangeEvent(CType(e.Row, ListingCategoryRow), e.Action))
        End Sub

        ''' <summary>
        ''' By the time this fires the row is marked Deleted, so reading its column properties in a
        ''' handler throws DeletedRowInaccessibleException.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ListingCategoryRowDeleted(Me, New ListingCategoryRowChangeEvent(CType(e.Row, ListingCategoryRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the row's state becomes Deleted, so a handler can still read its current
        ''' values.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ListingCategoryRowDeleting(Me, New ListingCategoryRowChangeEvent(CType(e.Row, ListingCategoryRow), e.Action))
        End Sub
    End Class

    Partial Public Class ListingCategoryRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Cached once at construction so each property can reach the typed column accessors
        ''' without casting Me.Table on every call.
        ''' </summary>
        Private tableListingCategory As ListingCategoryDataTable

        ''' <summary>
        ''' Friend access means rows are made only through the table's NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableListingCategory = CType(Me.Table, ListingCategoryDataTable)
        End Sub

        ''' <summary>
        ''' Each getter in this class casts the stored object. When the column holds DBNull the cast
        ''' throws InvalidCastException, so check the matching Is...Null function first. Each setter
        ''' writes through the row indexer, which raises the table's RowChanging and RowChanged
        ''' events.
        ''' </summary>
        Public Property Category() As String
            Get
                Return CType(Me(Me.tableListingCategory.CategoryColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableListingCategory.CategoryColumn) = value
            End Set
        End Property

        Public Function IsCategoryNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.CategoryColumn)
        End Function

        ''' <summary>
        ''' System.Convert.DBNull is the value the row stores for "no value". Nothing would not play
        ''' that role here.
        ''' </summary>
        Public Sub SetCategoryNull()
            Me(Me.tableListingCategory.CategoryColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Setting CategoryID to a value that another row in the table already holds breaks the
        ''' primary-key uniqueness and throws.
        ''' </summary>
        Public Property CategoryID() As Integer
            Get
                Return CType(Me(Me.tableListingCategory.CategoryIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableListingCategory.CategoryIDColumn) = value
            End Set
        End Property

        Public Function IsCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.CategoryIDColumn)
        End Function

        ''' <summary>
        ''' CategoryID is the primary key, which does not allow nulls, so this conflicts with that
        ''' constraint on a row in the table.
        ''' </summary>
        Public Sub SetCategoryIDNull()
            Me(Me.tableListingCategory.CategoryIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableListingCategory.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableListingCategory.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableListingCategory.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property Keywords() As String
            Get
                Return CType(Me(Me.tableListingCategory.KeywordsColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableListingCategory.KeywordsColumn) = value
            End Set
        End Property

        Public Function IsKeywordsNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.KeywordsColumn)
        End Function

        Public Sub SetKeywordsNull()
            Me(Me.tableListingCategory.KeywordsColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' SICCode, NAICSCode, OtherCode1 and OtherCode2 are plain strings. The table applies no
        ''' length or format rule to them.
        ''' </summary>
        Public Property SICCode() As String
            Get
                Return CType(Me(Me.tableListingCategory.SICCodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableListingCategory.SICCodeColumn) = value
            End Set
        End Property

        Public Function IsSICCodeNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.SICCodeColumn)
        End Function

        Public Sub SetSICCodeNull()
            Me(Me.tableListingCategory.SICCodeColumn) = System.Convert.DBNull
        End Sub

        Public Property NAICSCode() As String
            Get
                Return CType(Me(Me.tableListingCategory.NAICSCodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableListingCategory.NAICSCodeColumn) = value
            End Set
        End Property

        Public Function IsNAICSCodeNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.NAICSCodeColumn)
        End Function

        Public Sub SetNAICSCodeNull()
            Me(Me.tableListingCategory.NAICSCodeColumn) = System.Convert.DBNull
        End Sub

        Public Property OtherCode1() As String
            Get
                Return CType(Me(Me.tableListingCategory.OtherCode1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableListingCategory.OtherCode1Column) = value
            End Set
        End Property

        Public Function IsOtherCode1Null() As Boolean
            Return Me.IsNull(Me.tableListingCategory.OtherCode1Column)
        End Function

        Public Sub SetOtherCode1Null()
            Me(Me.tableListingCategory.OtherCode1Column) = System.Convert.DBNull
        End Sub

        Public Property OtherCode2() As String
            Get
                Return CType(Me(Me.tableListingCategory.OtherCode2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableListingCategory.OtherCode2Column) = value
            End Set
        End Property

        Public Function IsOtherCode2Null() As Boolean
            Return Me.IsNull(Me.tableListingCategory.OtherCode2Column)
        End Function

        Public Sub SetOtherCode2Null()
            Me(Me.tableListingCategory.OtherCode2Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Date is a value type, so there is no Nothing to return for a missing date. When the
        ''' column holds DBNull, this getter throws unless IsDateCreatedNull is checked first.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableListingCategory.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableListingCategory.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableListingCategory.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Follows the same rules as DateCreated: check IsDateChangedNull before reading.
        ''' </summary>
        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableListingCategory.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableListingCategory.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableListingCategory.DateChangedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Holds whatever string a caller assigns. The table does not fill it in when a row
        ''' changes.
        ''' </summary>
        Public Property ChangedBy() As String
            Get
                Return CType(Me(Me.tableListingCategory.ChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableListingCategory.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.ChangedByColumn)
        End Function

        ''' <summary>
        ''' Clears ChangedBy the same way the other Set...Null methods do, by storing DBNull.
        ''' </summary>
        Public Sub SetChangedByNull()
            Me(Me.tableListingCategory.ChangedByColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Carries the row and the action to the typed row events. Both are fixed at construction and
    ''' exposed read-only.
    ''' </summary>
    Public Class ListingCategoryRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As ListingCategoryRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' row is the row that raised the event, cast by the table's overrides. action is copied
        ''' from the base DataRowChangeEventArgs.
        ''' </summary>
        Public Sub New(ByVal row As ListingCategoryRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ListingCategoryRow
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
