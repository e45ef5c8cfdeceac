''' <summary>
''' Typed DataSet dsListing: Listing.
''' Tables and columns are those that frmListingsMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsListing")>
Partial Public Class dsListing
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Points at the one table the constructor adds; Clone and InitVars keep it pointing at the
    ''' table that is actually in this DataSet's Tables collection, so it must be refreshed whenever
    ''' that collection is rebuilt.
    ''' </summary>
    Private tableListing As ListingDataTable

    ''' <summary>
    ''' Builds the DataSet with exactly one table, named Listing, whose full schema comes from the
    ''' ListingDataTable constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsListing"
        Me.Namespace = "http://www.tempuri.org/dsListing.xsd"
        ' The field is set before the table is added, so Listing never returns Nothing on a
        ' freshly built instance.
        Me.tableListing = New ListingDataTable()
        MyBase.Tables.Add(Me.tableListing)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Listing() As ListingDataTable
        Get
            ' Returns the cached field rather than looking the table up by name, which is why that
            ' field has to follow any change to Tables.
            Return Me.tableListing
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies the schema but no rows into a new dsListing. The new instance's own
    ''' field still refers to the table its constructor made, so InitVars rebinds it to the copied
    ''' Listing table.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsListing = CType(MyBase.Clone, dsListing)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by the name Listing. If no table has that name the field becomes Nothing;
    ''' if one does but is not a ListingDataTable, the cast throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableListing = CType(MyBase.Tables("Listing"), ListingDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by all four row events of ListingDataTable. The argument carries the typed
    ''' row and the DataRowAction.
    ''' </summary>
    Public Delegate Sub ListingRowChangeEventHandler(ByVal sender As Object, ByVal e As ListingRowChangeEvent)

    <System.Serializable()>
    Partial Public Class ListingDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Column order matters: AddListingRow fills columns by position, so the first nine columns
        ''' must stay in this order and keep these types.
        ''' </summary>
        Public Sub New()
            MyBase.New("Listing")
            ' Integer columns hold DBNull until a value is set. A typed getter for such a column
            ' then fails, so callers check the matching IsXNull first.
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("CategoryID", GetType(Integer))
            Me.Columns.Add("SubCategoryID", GetType(Integer))
            Me.Columns.Add("Category", GetType(String))
            Me.Columns.Add("SubCategory", GetType(String))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("Expr1", GetType(String))
            Me.Columns.Add("ListingID", GetType(Integer))
            Me.Columns.Add("Expr2", GetType(String))
            ' Columns of Listing that the main screen binds and saves (Select *); ListingID keys the rows its save finds.
            Me.Columns.Add("ShortDescr", GetType(String))
            ' Boolean flags also start as DBNull rather than False unless a value is set.
            Me.Columns.Add("Active", GetType(Boolean))
            Me.Columns.Add("PrimaryListing", GetType(Boolean))
            Me.Columns.Add("Website", GetType(String))
            Me.Columns.Add("Email", GetType(String))
            Me.Columns.Add("Expires", GetType(Boolean))
            Me.Columns.Add("Keywords", GetType(String))
            Me.Columns.Add("WebListing", GetType(Boolean))
            Me.Columns.Add("PrintListing", GetType(Boolean))
            Me.Columns.Add("Directions", GetType(String))
            Me.Columns.Add("Address1", GetType(String))
            Me.Columns.Add("Address2", GetType(String))
            Me.Columns.Add("City", GetType(String))
            Me.Columns.Add("State", GetType(String))
            Me.Columns.Add("Zip", GetType(String))
            Me.Columns.Add("ZipExt", GetType(String))
            Me.Columns.Add("SoldBy", GetType(Integer))
            Me.Columns.Add("WebsiteRedirect", GetType(String))
            Me.Columns.Add("BusinessLogo", GetType(String))
            Me.Columns.Add("DefaultAppearance", GetType(Boolean))
            Me.Columns.Add("ColorHighLightBox", GetType(String))
            Me.Columns.Add("ColorFont", GetType(String))
            Me.Columns.Add("ColorBorder", GetType(String))
            Me.Columns.Add("BorderSize", GetType(String))
            Me.Columns.Add("FontStyle", GetType(String))
            Me.Columns.Add("FontSize", GetType(String))
            Me.Columns.Add("ShowMap", GetType(Boolean))
            Me.Columns.Add("ShowAddress", GetType(Boolean))
            Me.Columns.Add("ShowPhone", GetType(Boolean))
            Me.Columns.Add("ShowFax", GetType(Boolean))
            Me.Columns.Add("ShowBusDescr", GetType(Boolean))
            Me.Columns.Add("ShowWebsite", GetType(Boolean))
            Me.Columns.Add("ShowEmail", GetType(Boolean))
            Me.Columns.Add("Longitude", GetType(String))
            Me.Columns.Add("Latitude", GetType(String))
            Me.Columns.Add("MapURL", GetType(String))
            Me.Columns.Add("ListingNotes", GetType(String))
            Me.Columns.Add("HTMLOverride", GetType(String))
            Me.Columns.Add("DisplayName", GetType(String))
            Me.Columns.Add("Phone", GetType(String))
            Me.Columns.Add("Phone2", GetType(String))
            Me.Columns.Add("Fax", GetType(String))
            Me.Columns.Add("Rep", GetType(String))
            Me.Columns.Add("OverrideProfileSettings", GetType(Boolean))
            Me.Columns.Add("OverrideSystemPreferences", GetType(Boolean))
            Me.Columns.Add("ListingTypeID", GetType(Integer))
            Me.Columns.Add("ProductsAndServices", GetType(String))
            Me.Columns.Add("DetailsListingTypeID", GetType(Integer))
            Me.Columns.Add("RelatedProfileIdOverride", GetType(String))
            Me.Columns.Add("EntityID", GetType(Integer))
            ' The only Date column in the table.
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ChangedBy", GetType(String))
            ' Making ListingID the key also makes the column unique and non-nullable. A row whose
            ' ListingID is missing or repeats one already in the table is refused when it is added
            ' or edited.
            Me.PrimaryKey = New System.Data.DataColumn() {Me.Columns("ListingID")}
        End Sub

        ''' <summary>
        ''' Each column accessor looks its column up by name on every call, so renaming a column in
        ''' the constructor makes the accessor return Nothing and breaks every typed getter and
        ''' setter that uses it.
        ''' </summary>
        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property CategoryIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CategoryID")
            End Get
        End Property

        Public ReadOnly Property SubCategoryIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SubCategoryID")
            End Get
        End Property

        Public ReadOnly Property CategoryColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Category")
            End Get
        End Property

        Public ReadOnly Property SubCategoryColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SubCategory")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property Expr1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Expr1")
            End Get
        End Property

        ''' <summary>
        ''' Accessor for the key column, used by the typed ListingID property and by code that looks
        ''' rows up by key.
        ''' </summary>
        Public ReadOnly Property ListingIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ListingID")
            End Get
        End Property

        Public ReadOnly Property Expr2Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Expr2")
            End Get
        End Property

        ''' <summary>
        ''' Counts every row in Rows, including rows marked Deleted that have not yet been accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at that position; an index outside 0 to Count-1 throws from Rows.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ListingRow
            Get
                Return CType(Me.Rows(index), ListingRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised by the OnRow overrides below, each after the base DataTable event has already
        ''' run.
        ''' </summary>
        Public Event ListingRowChanging As ListingRowChangeEventHandler
        Public Event ListingRowChanged As ListingRowChangeEventHandler
        Public Event ListingRowDeleting As ListingRowChangeEventHandler
        Public Event ListingRowDeleted As ListingRowChangeEventHandler

        ''' <summary>
        ''' Adds a row made by NewListingRow. A row already in a table, or one whose ListingID
        ''' breaks the key, is refused.
        ''' </summary>
        Public Overloads Sub AddListingRow(ByVal row As ListingRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Sets only the first nine columns, by position. For example, (1, 2, 3, "A", "B", "C",
        ''' "x", 10, "y") gives ProfileID 1 and ListingID 10, with "y" in Expr2. Columns from
        ''' ShortDescr on keep their default, DBNull. A second call with ListingID 10 fails on the
        ''' key.
        ''' </summary>
        Public Overloads Function AddListingRow(ByVal ProfileID As Integer, ByVal CategoryID As Integer, ByVal SubCategoryID As Integer, ByVal Category As String, ByVal SubCategory As String, ByVal Descr As String, ByVal Expr1 As String, ByVal ListingID As Integer, ByVal Expr2 As String) As ListingRow
            Dim row As ListingRow = CType(Me.NewRow, ListingRow)
            ' The array order must match the column order in the constructor; a value of the wrong
            ' type for its column is refused when ItemArray is set.
            row.ItemArray = New Object() {ProfileID, CategoryID, SubCategoryID, Category, SubCategory, Descr, Expr1, ListingID, Expr2}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row typed as ListingRow, because NewRowFromBuilder builds it. It
        ''' joins the table only through AddListingRow or Rows.Add.
        ''' </summary>
        Public Function NewListingRow() As ListingRow
            Return CType(Me.NewRow, ListingRow)
        End Function

        ''' <summary>
        ''' Removes the row outright instead of marking it Deleted, so an adapter has nothing to
        ''' delete for it.
        ''' </summary>
        Public Sub RemoveListingRow(ByVal row As ListingRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates the plain Rows collection, so the items come back as DataRow objects that
        ''' callers cast to ListingRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable.Clone and Copy call this, so copies of the table stay ListingDataTable and
        ''' keep the typed members.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ListingDataTable()
        End Function

        ''' <summary>
        ''' Every row the table creates goes through here, which is what lets the typed casts in
        ''' Item and the events succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ListingRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base table which row type to use when it builds typed row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ListingRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' e.Row is cast to ListingRow, which holds because NewRowFromBuilder makes every row
            ' of this table.
            RaiseEvent ListingRowChanged(Me, New ListingRowChangeEvent(CType(e.Row, ListingRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ListingRowChanging(Me, New ListingRowChangeEvent(CType(e.Row, ListingRow), e.Action))
        End Sub

        ''' <summary>
        ''' The deleted event still carries the row, but reading its fields through the typed
        ''' properties after deletion fails, since a Deleted row has no current version.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ListingRowDeleted(Me, New ListingRowChangeEvent(CType(e.Row, ListingRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ListingRowDeleting(Me, New ListingRowChangeEvent(CType(e.Row, ListingRow), e.Action))
        End Sub
    End Class

    Partial Public Class ListingRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Cached in the constructor so each typed property can reach its column without a lookup
        ''' by table name.
        ''' </summary>
        Private tableListing As ListingDataTable

        ''' <summary>
        ''' Only the table's row builder calls this, so Me.Table is a ListingDataTable whenever the
        ''' cast runs.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableListing = CType(Me.Table, ListingDataTable)
        End Sub

        ''' <summary>
        ''' The typed getter throws InvalidCastException when the field holds DBNull. Guard it with
        ''' IsProfileIDNull; the same applies to every typed getter here.
        ''' </summary>
        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableListing.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableListing.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableListing.ProfileIDColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull through the same column accessor that the getter uses, after which
        ''' IsProfileIDNull returns True.
        ''' </summary>
        Public Sub SetProfileIDNull()
            Me(Me.tableListing.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property CategoryID() As Integer
            Get
                Return CType(Me(Me.tableListing.CategoryIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableListing.CategoryIDColumn) = value
            End Set
        End Property

        Public Function IsCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tableListing.CategoryIDColumn)
        End Function

        Public Sub SetCategoryIDNull()
            Me(Me.tableListing.CategoryIDColumn) = System.Convert.DBNull
        End Sub

        Public Property SubCategoryID() As Integer
            Get
                Return CType(Me(Me.tableListing.SubCategoryIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableListing.SubCategoryIDColumn) = value
            End Set
        End Property

        Public Function IsSubCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tableListing.SubCategoryIDColumn)
        End Function

        Public Sub SetSubCategoryIDNull()
            Me(Me.tableListing.SubCategoryIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String getters also throw on DBNull rather than returning Nothing or an empty string.
        ''' </summary>
        Public Property Category() As String
            Get
                Return CType(Me(Me.tableListing.CategoryColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableListing.CategoryColumn) = value
            End Set
        End Property

        Public Function IsCategoryNull() As Boolean
            Return Me.IsNull(Me.tableListing.CategoryColumn)
        End Function

        Public Sub SetCategoryNull()
            Me(Me.tableListing.CategoryColumn) = System.Convert.DBNull
        End Sub

        Public Property SubCategory() As String
            Get
                Return CType(Me(Me.tableListing.SubCategoryColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableListing.SubCategoryColumn) = value
            End Set
        End Property

        Public Function IsSubCategoryNull() As Boolean
            Return Me.IsNull(Me.tableListing.SubCategoryColumn)
        End Function

        Public Sub SetSubCategoryNull()
            Me(Me.tableListing.SubCategoryColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableListing.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableListing.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableListing.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableListing.DescrColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Expr1 and Expr2 hold whatever the loading query puts there; the row adds no rule of its
        ''' own to them.
        ''' </summary>
        Public Property Expr1() As String
            Get
                Return CType(Me(Me.tableListing.Expr1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableListing.Expr1Column) = value
            End Set
        End Property

        Public Function IsExpr1Null() As Boolean
            Return Me.IsNull(Me.tableListing.Expr1Column)
        End Function

        Public Sub SetExpr1Null()
            Me(Me.tableListing.Expr1Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Setting a value already used by another row in the table violates the key and is
        ''' refused.
        ''' </summary>
        Public Property ListingID() As Integer
            Get
                Return CType(Me(Me.tableListing.ListingIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableListing.ListingIDColumn) = value
            End Set
        End Property

        Public Function IsListingIDNull() As Boolean
            Return Me.IsNull(Me.tableListing.ListingIDColumn)
        End Function

        ''' <summary>
        ''' ListingID is the primary key, so the table does not accept DBNull in this column for a
        ''' row it holds.
        ''' </summary>
        Public Sub SetListingIDNull()
            Me(Me.tableListing.ListingIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Typed accessors stop at Expr2. The other columns of the table, from ShortDescr on, are
        ''' read and written only through the untyped indexer, by name.
        ''' </summary>
        Public Property Expr2() As String
            Get
                Return CType(Me(Me.tableListing.Expr2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableListing.Expr2Column) = value
            End Set
        End Property

        Public Function IsExpr2Null() As Boolean
            Return Me.IsNull(Me.tableListing.Expr2Column)
        End Function

        Public Sub SetExpr2Null()
            Me(Me.tableListing.Expr2Column) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Immutable argument passed to the ListingRowChangeEventHandler events, holding the typed row
    ''' and the action the base table reported.
    ''' </summary>
    Public Class ListingRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As ListingRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Stores the row and action as given; no copy is made and neither value is checked.
        ''' </summary>
        Public Sub New(ByVal row As ListingRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ListingRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' The action comes straight from the base DataRowChangeEventArgs, for example Add, Change
        ''' or Delete.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
