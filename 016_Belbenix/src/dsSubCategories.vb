''' <summary>
''' Typed DataSet dsSubCategories: ListingSubCategory.
''' Tables and columns are those that frmCategoryCodes select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsSubCategories")>
Partial Public Class dsSubCategories
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the one table this set holds. The ListingSubCategory property returns it
    ''' without a lookup. InitVars re-reads it from Tables by name, so that on a clone it points at
    ''' the clone's own table and not at the source's.
    ''' </summary>
    Private tableListingSubCategory As ListingSubCategoryDataTable

    ''' <summary>
    ''' Builds the schema in a fixed order: it names the set, sets the XML namespace used when the
    ''' set is read or written as XML, creates the table and then registers it in Tables. The table
    ''' is created under the name "ListingSubCategory", and InitVars depends on that name to find it
    ''' again.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsSubCategories"
        Me.Namespace = "http://www.tempuri.org/dsSubCategories.xsd"
        Me.tableListingSubCategory = New ListingSubCategoryDataTable()
        MyBase.Tables.Add(Me.tableListingSubCategory)
    End Sub

    ''' <summary>
    ''' Hidden from property browsing, but the serializer is told to persist the table's contents
    ''' rather than the reference.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property ListingSubCategory() As ListingSubCategoryDataTable
        Get
            Return Me.tableListingSubCategory
        End Get
    End Property

    ''' <summary>
    ''' DataSet.Clone copies structure, not rows. The copy's private field is then refreshed through
    ''' InitVars, so cln.ListingSubCategory returns the table found by name in the copy's own Tables
    ''' collection.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsSubCategories = CType(MyBase.Clone, dsSubCategories)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Finds the table by name. If no table has that name, the lookup yields Nothing and so does
    ''' the ListingSubCategory property. A table under that name of another type makes the CType
    ''' throw InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableListingSubCategory = CType(MyBase.Tables("ListingSubCategory"), ListingSubCategoryDataTable)
    End Sub

    ''' <summary>
    ''' One signature is shared by all four row events of the table; its argument carries the typed
    ''' row and the DataRowAction.
    ''' </summary>
    Public Delegate Sub ListingSubCategoryRowChangeEventHandler(ByVal sender As Object, ByVal e As ListingSubCategoryRowChangeEvent)

    <System.Serializable()>
    Partial Public Class ListingSubCategoryDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The order of these Adds fixes the column ordinals: SubCategoryID is 0, CategoryID 1 and
        ''' so on up to DateExpires at 10. The ItemArray in AddListingSubCategoryRow assigns by
        ''' position, so reordering here without changing that array puts values into the wrong
        ''' columns or fails conversion. No key is set and AllowDBNull keeps its default, so every
        ''' column may hold DBNull, which is what the row's Is…Null and Set…Null pairs handle.
        ''' </summary>
        Public Sub New()
            MyBase.New("ListingSubCategory")
            Me.Columns.Add("SubCategoryID", GetType(Integer))
            Me.Columns.Add("CategoryID", GetType(Integer))
            Me.Columns.Add("SubCategory", GetType(String))
            Me.Columns.Add("Keywords", GetType(String))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ChangedBy", GetType(String))
            Me.Columns.Add("RedirectToURL", GetType(String))
            Me.Columns.Add("Expires", GetType(Boolean))
            Me.Columns.Add("DateExpires", GetType(Date))
        End Sub

        ''' <summary>
        ''' Each column accessor looks the column up by name on every call. If a name in the
        ''' constructor changes, the lookup returns Nothing, and the row accessors that pass that
        ''' column to the row indexer then fail.
        ''' </summary>
        Public ReadOnly Property SubCategoryIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SubCategoryID")
            End Get
        End Property

        Public ReadOnly Property CategoryIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CategoryID")
            End Get
        End Property

        Public ReadOnly Property SubCategoryColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SubCategory")
            End Get
        End Property

        Public ReadOnly Property KeywordsColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Keywords")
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

        Public ReadOnly Property ChangedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ChangedBy")
            End Get
        End Property

        Public ReadOnly Property RedirectToURLColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RedirectToURL")
            End Get
        End Property

        Public ReadOnly Property ExpiresColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Expires")
            End Get
        End Property

        Public ReadOnly Property DateExpiresColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateExpires")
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
        ''' The index is a position in Rows; an index outside 0 to Count - 1 throws. The cast
        ''' succeeds because NewRowFromBuilder makes every row of this table a
        ''' ListingSubCategoryRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ListingSubCategoryRow
            Get
                Return CType(Me.Rows(index), ListingSubCategoryRow)
            End Get
        End Property

        ''' <summary>
        ''' These events are raised from the On… overrides below, each after the base method has
        ''' run. Handlers of the untyped DataTable events therefore hear of a change before handlers
        ''' of these typed ones.
        ''' </summary>
        Public Event ListingSubCategoryRowChanging As ListingSubCategoryRowChangeEventHandler
        Public Event ListingSubCategoryRowChanged As ListingSubCategoryRowChangeEventHandler
        Public Event ListingSubCategoryRowDeleting As ListingSubCategoryRowChangeEventHandler
        Public Event ListingSubCategoryRowDeleted As ListingSubCategoryRowChangeEventHandler

        ''' <summary>
        ''' The row must come from NewListingSubCategoryRow on this table and must not already be
        ''' attached; otherwise Rows.Add throws.
        ''' </summary>
        Public Overloads Sub AddListingSubCategoryRow(ByVal row As ListingSubCategoryRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The arguments must follow the column order set in the constructor. The Integer, Date and
        ''' Boolean parameters are value types, so this overload cannot leave those columns as
        ''' DBNull. For a null value, create the row with NewListingSubCategoryRow, call the
        ''' matching Set…Null and pass the row to the single-argument overload.
        ''' </summary>
        Public Overloads Function AddListingSubCategoryRow(ByVal SubCategoryID As Integer, ByVal CategoryID As Integer, ByVal SubCategory As String, ByVal Keywords As String, ByVal Descr As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ChangedBy As String, ByVal RedirectToURL As String, ByVal Expires As Boolean, ByVal DateExpires As Date) As ListingSubCategoryRow
            Dim row As ListingSubCategoryRow = CType(Me.NewRow, ListingSubCategoryRow)
            row.ItemArray = New Object() {SubCategoryID, CategoryID, SubCategory, Keywords, Descr, DateCreated, DateChanged, ChangedBy, RedirectToURL, Expires, DateExpires}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the cast always holds. The row stays detached,
        ''' and out of Count and Item, until it is added.
        ''' </summary>
        Public Function NewListingSubCategoryRow() As ListingSubCategoryRow
            Return CType(Me.NewRow, ListingSubCategoryRow)
        End Function

        ''' <summary>
        ''' Rows.Remove detaches the row at once rather than marking it Deleted, so no deletion is
        ''' left for a later update to apply.
        ''' </summary>
        Public Sub RemoveListingSubCategoryRow(ByVal row As ListingSubCategoryRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Yields the DataRow objects of Rows, deleted ones included. A loop that reads fields
        ''' should skip rows whose RowState is Deleted.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base table calls this when it clones or copies itself, so a copy is again a
        ''' ListingSubCategoryDataTable with typed rows.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ListingSubCategoryDataTable()
        End Function

        ''' <summary>
        ''' Every row this table creates passes through here. Item, NewListingSubCategoryRow and the
        ''' event overrides all cast to ListingSubCategoryRow on the strength of this override.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ListingSubCategoryRow(builder)
        End Function

        ''' <summary>
        ''' Reports the row type the base uses when it builds typed row arrays, for example for
        ''' Select results.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ListingSubCategoryRow)
        End Function

        ''' <summary>
        ''' The base handlers run first, then the typed event is raised with the same row and the
        ''' same DataRowAction, such as Add, Change or Commit.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ListingSubCategoryRowChanged(Me, New ListingSubCategoryRowChangeEvent(CType(e.Row, ListingSubCategoryRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ListingSubCategoryRowChanging(Me, New ListingSubCategoryRowChangeEvent(CType(e.Row, ListingSubCategoryRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised after the row is marked Deleted. At that point its current values can no longer
        ''' be read, so a handler reading fields must ask for the original version.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ListingSubCategoryRowDeleted(Me, New ListingSubCategoryRowChangeEvent(CType(e.Row, ListingSubCategoryRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the row's state changes, so handlers here can still read the current
        ''' values of the row being deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ListingSubCategoryRowDeleting(Me, New ListingSubCategoryRowChangeEvent(CType(e.Row, ListingSubCategoryRow), e.Action))
        End Sub
    End Class

    Partial Public Class ListingSubCategoryRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The row caches its table once, at construction, so each accessor avoids a cast. Rows are
        ''' only made through a DataRowBuilder of a ListingSubCategoryDataTable.
        ''' </summary>
        Private tableListingSubCategory As ListingSubCategoryDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableListingSubCategory = CType(Me.Table, ListingSubCategoryDataTable)
        End Sub

        ''' <summary>
        ''' The getter casts the stored value directly. For DBNull the CType throws
        ''' InvalidCastException, so check IsSubCategoryIDNull first; every getter below behaves the
        ''' same way.
        ''' </summary>
        Public Property SubCategoryID() As Integer
            Get
                Return CType(Me(Me.tableListingSubCategory.SubCategoryIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableListingSubCategory.SubCategoryIDColumn) = value
            End Set
        End Property

        Public Function IsSubCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.SubCategoryIDColumn)
        End Function

        ''' <summary>
        ''' System.Convert.DBNull is DBNull.Value. Storing it is the only way to clear a column,
        ''' because the setters accept value types or strings.
        ''' </summary>
        Public Sub SetSubCategoryIDNull()
            Me(Me.tableListingSubCategory.SubCategoryIDColumn) = System.Convert.DBNull
        End Sub

        Public Property CategoryID() As Integer
            Get
                Return CType(Me(Me.tableListingSubCategory.CategoryIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableListingSubCategory.CategoryIDColumn) = value
            End Set
        End Property

        Public Function IsCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.CategoryIDColumn)
        End Function

        Public Sub SetCategoryIDNull()
            Me(Me.tableListingSubCategory.CategoryIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A string column holding DBNull does not come back as Nothing. For a row whose
        ''' SubCategory is null, IsSubCategoryNull returns True and the SubCategory getter throws.
        ''' </summary>
        Public Property SubCategory() As String
            Get
                Return CType(Me(Me.tableListingSubCategory.SubCategoryColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableListingSubCategory.SubCategoryColumn) = value
            End Set
        End Property

        Public Function IsSubCategoryNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.SubCategoryColumn)
        End Function

        Public Sub SetSubCategoryNull()
            Me(Me.tableListingSubCategory.SubCategoryColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Keywords is held as a single string; the row neither splits it nor checks it.
        ''' </summary>
        Public Property Keywords() As String
            Get
                Return CType(Me(Me.tableListingSubCategory.KeywordsColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableListingSubCategory.KeywordsColumn) = value
            End Set
        End Property

        Public Function IsKeywordsNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.KeywordsColumn)
        End Function

        Public Sub SetKeywordsNull()
            Me(Me.tableListingSubCategory.KeywordsColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableListingSubCategory.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableListingSubCategory.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableListingSubCategory.DescrColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DateCreated, DateChanged and DateExpires are stored as given, with no time zone
        ''' conversion and no ordering check between them.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableListingSubCategory.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableListingSubCategory.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableListingSubCategory.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableListingSubCategory.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableListingSubCategory.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableListingSubCategory.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Return CType(Me(Me.tableListingSubCategory.ChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableListingSubCategory.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableListingSubCategory.ChangedByColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' RedirectToURL is stored as plain text; the row does not validate it.
        ''' </summary>
        Public Property RedirectToURL() As String
            Get
                Return CType(Me(Me.tableListingSubCategory.RedirectToURLColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableListingSubCategory.RedirectToURLColumn) = value
            End Set
        End Property

        Public Function IsRedirectToURLNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.RedirectToURLColumn)
        End Function

        Public Sub SetRedirectToURLNull()
            Me(Me.tableListingSubCategory.RedirectToURLColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Expires and DateExpires are independent columns. Setting Expires to False leaves any
        ''' DateExpires value in place, and nothing here requires a date when Expires is True.
        ''' </summary>
        Public Property Expires() As Boolean
            Get
                Return CType(Me(Me.tableListingSubCategory.ExpiresColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableListingSubCategory.ExpiresColumn) = value
            End Set
        End Property

        Public Function IsExpiresNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.ExpiresColumn)
        End Function

        Public Sub SetExpiresNull()
            Me(Me.tableListingSubCategory.ExpiresColumn) = System.Convert.DBNull
        End Sub

        Public Property DateExpires() As Date
            Get
                Return CType(Me(Me.tableListingSubCategory.DateExpiresColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableListingSubCategory.DateExpiresColumn) = value
            End Set
        End Property

        Public Function IsDateExpiresNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.DateExpiresColumn)
        End Function

        Public Sub SetDateExpiresNull()
            Me(Me.tableListingSubCategory.DateExpiresColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' The event arguments hold a reference to the live row, not a snapshot, so reading Row later
    ''' shows its values at that time.
    ''' </summary>
    Public Class ListingSubCategoryRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As ListingSubCategoryRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Both values are set only here; Row and Action are read-only afterwards.
        ''' </summary>
        Public Sub New(ByVal row As ListingSubCategoryRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ListingSubCategoryRow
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
