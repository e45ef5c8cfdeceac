''' <summary>
''' Typed DataSet dsWebContentType: WebContentType.
''' Tables and columns are those that frmWebContentInsert, frmWebContentMain, frmWebContentQuickDocument, frmWebContentQuickImage select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsWebContentType")>
Partial Public Class dsWebContentType
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the set's only table. The constructor sets it, and after cloning
    ''' InitVars sets it again, so it stays the same object as Tables("WebContentType").
    ''' </summary>
    Private tableWebContentType As WebContentTypeDataTable

    ''' <summary>
    ''' Builds the set with exactly one table. DataSetName and Namespace name the root element and
    ''' its namespace when the set is read or written as XML.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsWebContentType"
        Me.Namespace = "http://www.tempuri.org/dsWebContentType.xsd"
        Me.tableWebContentType = New WebContentTypeDataTable()
        ' The table is fully built before it is added, so the field and the Tables entry are one
        ' object from the start.
        MyBase.Tables.Add(Me.tableWebContentType)
    End Sub

    ''' <summary>
    ''' Hidden from property grids, while the designer serializes the table's contents rather than
    ''' the reference.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property WebContentType() As WebContentTypeDataTable
        Get
            Return Me.tableWebContentType
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone builds the copy's tables itself, so InitVars re-reads the field. Without it,
    ''' the clone's WebContentType property would not return the table the clone actually holds.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsWebContentType = CType(MyBase.Clone, dsWebContentType)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' Looks the table up by the name given in the table constructor. If the two names ever
        ' differ, the cast of Nothing yields Nothing and every typed access on the clone fails.
        Me.tableWebContentType = CType(MyBase.Tables("WebContentType"), WebContentTypeDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events, with the row already cast to
    ''' WebContentTypeRow.
    ''' </summary>
    Public Delegate Sub WebContentTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As WebContentTypeRowChangeEvent)

    <System.Serializable()>
    Partial Public Class WebContentTypeDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Column order here is the ItemArray order used by AddWebContentTypeRow: index 0 is
        ''' ContentType, 1 is ContentTypeID, 2 is Descr. No key or AllowDBNull rule is set, so every
        ''' column accepts DBNull and duplicate IDs are allowed.
        ''' </summary>
        Public Sub New()
            MyBase.New("WebContentType")
            Me.Columns.Add("ContentType", GetType(String))
            Me.Columns.Add("ContentTypeID", GetType(Integer))
            Me.Columns.Add("Descr", GetType(String))
        End Sub

        ''' <summary>
        ''' Looks the column up by name on each call instead of caching it, so it returns Nothing if
        ''' the column is removed or renamed.
        ''' </summary>
        Public ReadOnly Property ContentTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContentType")
            End Get
        End Property

        Public ReadOnly Property ContentTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContentTypeID")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        ''' <summary>
        ''' Same as Rows.Count, which includes rows marked Deleted whose deletion is not yet
        ''' accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' An index outside 0 to Count - 1 throws IndexOutOfRangeException. The cast holds because
        ''' NewRowFromBuilder creates every row of this table.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As WebContentTypeRow
            Get
                Return CType(Me.Rows(index), WebContentTypeRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised from the On* overrides below, each after the base handler has run, so handlers of
        ''' the untyped DataTable events see the change first.
        ''' </summary>
        Public Event WebContentTypeRowChanging As WebContentTypeRowChangeEventHandler
        Public Event WebContentTypeRowChanged As WebContentTypeRowChangeEventHandler
        Public Event WebContentTypeRowDeleting As WebContentTypeRowChangeEventHandler
        Public Event WebContentTypeRowDeleted As WebContentTypeRowChangeEventHandler

        ''' <summary>
        ''' The row must come from this table's NewWebContentTypeRow and not be in Rows yet; adding
        ''' a row already in the table throws ArgumentException.
        ''' </summary>
        Public Overloads Sub AddWebContentTypeRow(ByVal row As WebContentTypeRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Example: AddWebContentTypeRow("A", 2, "B") fills a new row by position with ContentType
        ''' "A", ContentTypeID 2 and Descr "B", adds it in the Added state and returns it.
        ''' </summary>
        Public Overloads Function AddWebContentTypeRow(ByVal ContentType As String, ByVal ContentTypeID As Integer, ByVal Descr As String) As WebContentTypeRow
            Dim row As WebContentTypeRow = CType(Me.NewRow, WebContentTypeRow)
            row.ItemArray = New Object() {ContentType, ContentTypeID, Descr}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row holding column defaults. It is not in Rows until passed to
        ''' AddWebContentTypeRow.
        ''' </summary>
        Public Function NewWebContentTypeRow() As WebContentTypeRow
            Return CType(Me.NewRow, WebContentTypeRow)
        End Function

        ''' <summary>
        ''' Rows.Remove drops the row outright instead of marking it Deleted, so an adapter update
        ''' will see no deletion for it.
        ''' </summary>
        Public Sub RemoveWebContentTypeRow(ByVal row As WebContentTypeRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates the untyped Rows collection, so For Each yields DataRow values that the
        ''' caller casts.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Lets Clone and Copy of the table produce another WebContentTypeDataTable with the same
        ''' three columns.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New WebContentTypeDataTable()
        End Function

        ''' <summary>
        ''' Every NewRow call comes through here, which is why the casts to WebContentTypeRow
        ''' elsewhere in this file succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New WebContentTypeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(WebContentTypeRow)
        End Function

        ''' <summary>
        ''' The base call raises the standard RowChanged event; the typed event follows with the
        ''' same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent WebContentTypeRowChanged(Me, New WebContentTypeRowChangeEvent(CType(e.Row, WebContentTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent WebContentTypeRowChanging(Me, New WebContentTypeRowChangeEvent(CType(e.Row, WebContentTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent WebContentTypeRowDeleted(Me, New WebContentTypeRowChangeEvent(CType(e.Row, WebContentTypeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the delete takes effect, so handlers can still read the row's current
        ''' values.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent WebContentTypeRowDeleting(Me, New WebContentTypeRowChangeEvent(CType(e.Row, WebContentTypeRow), e.Action))
        End Sub
    End Class

    Partial Public Class WebContentTypeRow
        Inherits System.Data.DataRow

        Private tableWebContentType As WebContentTypeDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is already set by the builder, so the cast yields the
            ' WebContentTypeDataTable that created this row.
            Me.tableWebContentType = CType(Me.Table, WebContentTypeDataTable)
        End Sub

        ''' <summary>
        ''' CType of a DBNull value to String throws InvalidCastException, so call IsContentTypeNull
        ''' before reading.
        ''' </summary>
        Public Property ContentType() As String
            Get
                Return CType(Me(Me.tableWebContentType.ContentTypeColumn), String)
            End Get
            Set(ByVal value As String)
                ' Writing through the row indexer raises the table's change events; inside
                ' BeginEdit they wait until EndEdit.
                Me(Me.tableWebContentType.ContentTypeColumn) = value
            End Set
        End Property

        Public Function IsContentTypeNull() As Boolean
            Return Me.IsNull(Me.tableWebContentType.ContentTypeColumn)
        End Function

        ''' <summary>
        ''' Convert.DBNull is the same object as DBNull.Value, the value IsContentTypeNull tests
        ''' for.
        ''' </summary>
        Public Sub SetContentTypeNull()
            Me(Me.tableWebContentType.ContentTypeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Unboxes the stored value as Integer and throws when it is DBNull, so check
        ''' IsContentTypeIDNull first.
        ''' </summary>
        Public Property ContentTypeID() As Integer
            Get
                Return CType(Me(Me.tableWebContentType.ContentTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableWebContentType.ContentTypeIDColumn) = value
            End Set
        End Property

        Public Function IsContentTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableWebContentType.ContentTypeIDColumn)
        End Function

        Public Sub SetContentTypeIDNull()
            Me(Me.tableWebContentType.ContentTypeIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' As with ContentType, the getter throws when Descr holds DBNull.
        ''' </summary>
        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableWebContentType.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableWebContentType.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableWebContentType.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableWebContentType.DescrColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Carries the row and DataRowAction from the table's On* overrides to the typed handlers. Both
    ''' are fixed at construction.
    ''' </summary>
    Public Class WebContentTypeRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As WebContentTypeRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As WebContentTypeRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As WebContentTypeRow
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
