''' <summary>
''' Typed DataSet dsArticles: NewsArticles.
''' Tables and columns are those that frmArticlesBrowser select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsArticles")>
Partial Public Class dsArticles
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Backing field for NewsArticles. The constructor sets it and InitVars rebinds it; it has to
    ''' stay the same object as Tables("NewsArticles").
    ''' </summary>
    Private tableNewsArticles As NewsArticlesDataTable

    ''' <summary>
    ''' Names the DataSet and its XML namespace, then builds the one NewsArticles table and adds it
    ''' to Tables, so every new instance holds that table.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsArticles"
        Me.Namespace = "http://www.tempuri.org/dsArticles.xsd"
        Me.tableNewsArticles = New NewsArticlesDataTable()
        MyBase.Tables.Add(Me.tableNewsArticles)
    End Sub

    ''' <summary>
    ''' Browsable(False) keeps the property off the property grid. Content visibility makes the
    ''' designer serialize the table's contents instead of assigning a new table.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property NewsArticles() As NewsArticlesDataTable
        Get
            Return Me.tableNewsArticles
        End Get
    End Property

    ''' <summary>
    ''' After MyBase.Clone copies the schema, InitVars rebinds the field by name. The clone's
    ''' NewsArticles property then reports the table that sits in the clone's own Tables collection.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsArticles = CType(MyBase.Clone, dsArticles)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' The lookup uses the literal "NewsArticles", which must equal the name passed to the table's
    ''' base constructor. If it differs, the field becomes Nothing and the NewsArticles property
    ''' returns Nothing.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableNewsArticles = CType(MyBase.Tables("NewsArticles"), NewsArticlesDataTable)
    End Sub

    ''' <summary>
    ''' Handler signature for the four typed row events. It delivers a NewsArticlesRow rather than a
    ''' plain DataRow.
    ''' </summary>
    Public Delegate Sub NewsArticlesRowChangeEventHandler(ByVal sender As Object, ByVal e As NewsArticlesRowChangeEvent)

    <System.Serializable()>
    Partial Public Class NewsArticlesDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Seven columns in a fixed order. AddNewsArticlesRow relies on this order when it fills
        ''' ItemArray, so inserting or moving a column means updating that method as well.
        ''' </summary>
        Public Sub New()
            MyBase.New("NewsArticles")
            Me.Columns.Add("ArticleID", GetType(Integer))
            Me.Columns.Add("ShortDescr", GetType(String))
            Me.Columns.Add("LongDescr", GetType(String))
            Me.Columns.Add("ArticleDate", GetType(Date))
            Me.Columns.Add("ArticleType", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
        End Sub

        ''' <summary>
        ''' Searches Columns by name on each call. The string here has to match the one used in the
        ''' constructor, or the property returns Nothing.
        ''' </summary>
        Public ReadOnly Property ArticleIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ArticleID")
            End Get
        End Property

        Public ReadOnly Property ShortDescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ShortDescr")
            End Get
        End Property

        Public ReadOnly Property LongDescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("LongDescr")
            End Get
        End Property

        Public ReadOnly Property ArticleDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ArticleDate")
            End Get
        End Property

        Public ReadOnly Property ArticleTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ArticleType")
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

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based. With 5 rows, indices 0 to 4 are valid; an index equal to Count throws from
        ''' Rows.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As NewsArticlesRow
            Get
                Return CType(Me.Rows(index), NewsArticlesRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised by the On... overrides below, after the matching untyped DataTable events.
        ''' </summary>
        Public Event NewsArticlesRowChanging As NewsArticlesRowChangeEventHandler
        Public Event NewsArticlesRowChanged As NewsArticlesRowChangeEventHandler
        Public Event NewsArticlesRowDeleting As NewsArticlesRowChangeEventHandler
        Public Event NewsArticlesRowDeleted As NewsArticlesRowChangeEventHandler

        ''' <summary>
        ''' Expects a detached row, normally one from NewNewsArticlesRow. A row that already belongs
        ''' to a table makes Rows.Add throw.
        ''' </summary>
        Public Overloads Sub AddNewsArticlesRow(ByVal row As NewsArticlesRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' ItemArray is filled by position. ShortDescr and LongDescr are both String, so swapping
        ''' those arguments compiles and stores the short text under LongDescr. The same holds for
        ''' the three Date arguments, ArticleDate, DateCreated and DateChanged. With ArticleType
        ''' "Press", the fifth slot holds "Press".
        ''' </summary>
        Public Overloads Function AddNewsArticlesRow(ByVal ArticleID As Integer, ByVal ShortDescr As String, ByVal LongDescr As String, ByVal ArticleDate As Date, ByVal ArticleType As String, ByVal DateCreated As Date, ByVal DateChanged As Date) As NewsArticlesRow
            Dim row As NewsArticlesRow = CType(Me.NewRow, NewsArticlesRow)
            row.ItemArray = New Object() {ArticleID, ShortDescr, LongDescr, ArticleDate, ArticleType, DateCreated, DateChanged}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row built on this table's schema. It is not counted in Rows or Count
        ''' until it is added.
        ''' </summary>
        Public Function NewNewsArticlesRow() As NewsArticlesRow
            Return CType(Me.NewRow, NewsArticlesRow)
        End Function

        ''' <summary>
        ''' Removes the row from Rows outright instead of marking it Deleted, so it drops out of the
        ''' table's pending changes.
        ''' </summary>
        Public Sub RemoveNewsArticlesRow(ByVal row As NewsArticlesRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Yields the rows typed as Object; each must be cast to NewsArticlesRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Lets the base class's copy operations produce NewsArticlesDataTable instances instead of
        ''' plain DataTables.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New NewsArticlesDataTable()
        End Function

        ''' <summary>
        ''' All rows, including those returned by NewRow, are built here. That is what makes the
        ''' casts to NewsArticlesRow in this class hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New NewsArticlesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(NewsArticlesRow)
        End Function

        ''' <summary>
        ''' The base implementation runs first, so the plain RowChanged event fires before
        ''' NewsArticlesRowChanged for the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent NewsArticlesRowChanged(Me, New NewsArticlesRowChangeEvent(CType(e.Row, NewsArticlesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before the new values are accepted. An exception thrown from a handler cancels the
        ''' change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent NewsArticlesRowChanging(Me, New NewsArticlesRowChangeEvent(CType(e.Row, NewsArticlesRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is already Deleted here. Its current values can't be read, only its Original
        ''' version.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent NewsArticlesRowDeleted(Me, New NewsArticlesRowChangeEvent(CType(e.Row, NewsArticlesRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is not yet marked deleted, so handlers can still read every column.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent NewsArticlesRowDeleting(Me, New NewsArticlesRowChangeEvent(CType(e.Row, NewsArticlesRow), e.Action))
        End Sub
    End Class

    Partial Public Class NewsArticlesRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The table the row was built for, captured once in the constructor and used by every
        ''' accessor to find its column.
        ''' </summary>
        Private tableNewsArticles As NewsArticlesDataTable

        ''' <summary>
        ''' Friend, so rows are only constructed inside the assembly, through NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNewsArticles = CType(Me.Table, NewsArticlesDataTable)
        End Sub

        Public Property ArticleID() As Integer
            Get
                ' DBNull in ArticleID makes this cast throw InvalidCastException. Check
                ' IsArticleIDNull wherever the value can be missing.
                Return CType(Me(Me.tableNewsArticles.ArticleIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableNewsArticles.ArticleIDColumn) = value
            End Set
        End Property

        Public Function IsArticleIDNull() As Boolean
            Return Me.IsNull(Me.tableNewsArticles.ArticleIDColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull. IsArticleIDNull then returns True, and the getter throws until a value is
        ''' assigned again.
        ''' </summary>
        Public Sub SetArticleIDNull()
            Me(Me.tableNewsArticles.ArticleIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ShortDescr() As String
            Get
                ' A DBNull ShortDescr throws instead of returning Nothing or an empty string.
                Return CType(Me(Me.tableNewsArticles.ShortDescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableNewsArticles.ShortDescrColumn) = value
            End Set
        End Property

        Public Function IsShortDescrNull() As Boolean
            Return Me.IsNull(Me.tableNewsArticles.ShortDescrColumn)
        End Function

        Public Sub SetShortDescrNull()
            Me(Me.tableNewsArticles.ShortDescrColumn) = System.Convert.DBNull
        End Sub

        Public Property LongDescr() As String
            Get
                ' LongDescr follows the same rule, so test IsLongDescrNull before reading it.
                Return CType(Me(Me.tableNewsArticles.LongDescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableNewsArticles.LongDescrColumn) = value
            End Set
        End Property

        Public Function IsLongDescrNull() As Boolean
            Return Me.IsNull(Me.tableNewsArticles.LongDescrColumn)
        End Function

        Public Sub SetLongDescrNull()
            Me(Me.tableNewsArticles.LongDescrColumn) = System.Convert.DBNull
        End Sub

        Public Property ArticleDate() As Date
            Get
                ' There is no fallback date. A DBNull ArticleDate throws here, so guard the read
                ' with IsArticleDateNull.
                Return CType(Me(Me.tableNewsArticles.ArticleDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableNewsArticles.ArticleDateColumn) = value
            End Set
        End Property

        Public Function IsArticleDateNull() As Boolean
            Return Me.IsNull(Me.tableNewsArticles.ArticleDateColumn)
        End Function

        Public Sub SetArticleDateNull()
            Me(Me.tableNewsArticles.ArticleDateColumn) = System.Convert.DBNull
        End Sub

        Public Property ArticleType() As String
            Get
                ' IsArticleTypeNull guards this read; the cast throws on DBNull like the other
                ' getters.
                Return CType(Me(Me.tableNewsArticles.ArticleTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableNewsArticles.ArticleTypeColumn) = value
            End Set
        End Property

        Public Function IsArticleTypeNull() As Boolean
            Return Me.IsNull(Me.tableNewsArticles.ArticleTypeColumn)
        End Function

        Public Sub SetArticleTypeNull()
            Me(Me.tableNewsArticles.ArticleTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                ' DateCreated and DateChanged each have their own null test; one being set says
                ' nothing about the other.
                Return CType(Me(Me.tableNewsArticles.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableNewsArticles.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableNewsArticles.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableNewsArticles.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableNewsArticles.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                ' Like the other setters, this assignment goes through the DataRow indexer, so it
                ' raises the table's changing and changed events and reaches the typed handlers.
                Me(Me.tableNewsArticles.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableNewsArticles.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableNewsArticles.DateChangedColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' The argument given to typed handlers. It holds the row and the action captured when the
    ''' table raised the event.
    ''' </summary>
    Public Class NewsArticlesRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As NewsArticlesRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As NewsArticlesRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As NewsArticlesRow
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
