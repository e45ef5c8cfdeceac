''' <summary>
''' Typed DataSet dsDataDictionary: sysobjects.
''' Tables and columns are those that frmDataDictionary select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsDataDictionary")>
Partial Public Class dsDataDictionary
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Typed handle on the single table that the constructor also adds to the base Tables
    ''' collection. Both must refer to the same object, which is why Clone calls InitVars before
    ''' returning.
    ''' </summary>
    Private tablesysobjects As sysobjectsDataTable

    ''' <summary>
    ''' Builds the dataset with exactly one table, named sysobjects. Callers can fill it by that
    ''' name and read it through the typed property with no further setup.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsDataDictionary"
        Me.Namespace = "http://www.tempuri.org/dsDataDictionary.xsd"
        Me.tablesysobjects = New sysobjectsDataTable()
        ' Adding the table to Tables is what lets adapters, Clone and XML reading and writing see
        ' it. The private field alone would hide the table from all of them.
        MyBase.Tables.Add(Me.tablesysobjects)
    End Sub

    ''' <summary>
    ''' Browsable False keeps the table out of the property grid. Content visibility tells the
    ''' designer to serialize what the table contains rather than assign a new table object.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property sysobjects() As sysobjectsDataTable
        Get
            Return Me.tablesysobjects
        End Get
    End Property

    ''' <summary>
    ''' The base Clone produces a new dsDataDictionary with the schema copied but no rows. The
    ''' clone's private field is not guaranteed to reference the table in its own Tables collection,
    ''' so InitVars re-reads it by name first.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsDataDictionary = CType(MyBase.Clone, dsDataDictionary)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by the name sysobjects. If no table has that name, the field becomes
    ''' Nothing. If the table found is a plain DataTable, the CType throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tablesysobjects = CType(MyBase.Tables("sysobjects"), sysobjectsDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events of sysobjectsDataTable. The argument carries
    ''' the typed row together with the DataRowAction that caused the event.
    ''' </summary>
    Public Delegate Sub sysobjectsRowChangeEventHandler(ByVal sender As Object, ByVal e As sysobjectsRowChangeEvent)

    <System.Serializable()>
    Partial Public Class sysobjectsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Creates the four columns in a fixed order: name, ColumnName, ColumnType, length. The
        ''' positional AddsysobjectsRow overload fills ItemArray by these positions, so reordering
        ''' or inserting a column here shifts every value it stores.
        ''' </summary>
        Public Sub New()
            MyBase.New("sysobjects")
            Me.Columns.Add("name", GetType(String))
            Me.Columns.Add("ColumnName", GetType(String))
            Me.Columns.Add("ColumnType", GetType(String))
            Me.Columns.Add("length", GetType(Integer))
        End Sub

        ''' <summary>
        ''' Each column accessor looks its column up by name on every call. The string must match
        ''' the one used in the constructor, or the accessor returns Nothing and the row properties
        ''' that use it fail.
        ''' </summary>
        Public ReadOnly Property nameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("name")
            End Get
        End Property

        Public ReadOnly Property ColumnNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ColumnName")
            End Get
        End Property

        Public ReadOnly Property ColumnTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ColumnType")
            End Get
        End Property

        Public ReadOnly Property lengthColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("length")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the untyped row to sysobjectsRow. The cast holds because NewRowFromBuilder makes
        ''' every row of this table that type. An index outside 0 to Count - 1 throws from the Rows
        ''' collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As sysobjectsRow
            Get
                Return CType(Me.Rows(index), sysobjectsRow)
            End Get
        End Property

        Public Event sysobjectsRowChanging As sysobjectsRowChangeEventHandler
        Public Event sysobjectsRowChanged As sysobjectsRowChangeEventHandler
        Public Event sysobjectsRowDeleting As sysobjectsRowChangeEventHandler
        Public Event sysobjectsRowDeleted As sysobjectsRowChangeEventHandler

        ''' <summary>
        ''' The row must have come from NewsysobjectsRow on this same table. Rows.Add throws if the
        ''' row already belongs to a table.
        ''' </summary>
        Public Overloads Sub AddsysobjectsRow(ByVal row As sysobjectsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds and attaches a row in one step; for example, ("Orders", "OrderID", "int", 4) sets
        ''' name, ColumnName, ColumnType and length in that order. Each value is converted to its
        ''' column's type on assignment.
        ''' </summary>
        Public Overloads Function AddsysobjectsRow(ByVal name As String, ByVal ColumnName As String, ByVal ColumnType As String, ByVal length As Integer) As sysobjectsRow
            Dim row As sysobjectsRow = CType(Me.NewRow, sysobjectsRow)
            row.ItemArray = New Object() {name, ColumnName, ColumnType, length}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row holding the column defaults. It is not part of Rows until it is
        ''' passed to AddsysobjectsRow.
        ''' </summary>
        Public Function NewsysobjectsRow() As sysobjectsRow
            Return CType(Me.NewRow, sysobjectsRow)
        End Function

        ''' <summary>
        ''' Rows.Remove drops the row outright instead of marking it Deleted, so a later adapter
        ''' update has no deletion to send for it.
        ''' </summary>
        Public Sub RemovesysobjectsRow(ByVal row As sysobjectsRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates the Rows collection, so each item is a sysobjectsRow typed as Object. Adding
        ''' or removing rows during a For Each over this enumerator throws.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base class calls this when it clones or copies the table, so the copies stay
        ''' sysobjectsDataTable rather than plain DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New sysobjectsDataTable()
        End Function

        ''' <summary>
        ''' Every row that NewRow creates passes through here. That is what makes the CType casts in
        ''' Item, the add and new methods, and the event overrides valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New sysobjectsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(sysobjectsRow)
        End Function

        ''' <summary>
        ''' The base handler runs first, so ordinary RowChanged subscribers hear of the change
        ''' before the typed sysobjectsRowChanged event fires. The three overrides below keep the
        ''' same order.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent sysobjectsRowChanged(Me, New sysobjectsRowChangeEvent(CType(e.Row, sysobjectsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before a change is committed. An exception thrown by a subscriber propagates back
        ''' into the assignment or add that triggered it.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent sysobjectsRowChanging(Me, New sysobjectsRowChangeEvent(CType(e.Row, sysobjectsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent sysobjectsRowDeleted(Me, New sysobjectsRowChangeEvent(CType(e.Row, sysobjectsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent sysobjectsRowDeleting(Me, New sysobjectsRowChangeEvent(CType(e.Row, sysobjectsRow), e.Action))
        End Sub
    End Class

    Partial Public Class sysobjectsRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The typed table is captured once at construction, so each property reaches its column
        ''' without casting Me.Table again.
        ''' </summary>
        Private tablesysobjects As sysobjectsDataTable

        ''' <summary>
        ''' Friend, so rows are created only through the table's NewRow path. Me.Table is already
        ''' set by the builder when the cast runs.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesysobjects = CType(Me.Table, sysobjectsDataTable)
        End Sub

        Public Property name() As String
            Get
                ' A DBNull value makes this CType throw InvalidCastException, so call IsnameNull
                ' first. The same holds for every getter in this class.
                Return CType(Me(Me.tablesysobjects.nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablesysobjects.nameColumn) = value
            End Set
        End Property

        Public Function IsnameNull() As Boolean
            Return Me.IsNull(Me.tablesysobjects.nameColumn)
        End Function

        ''' <summary>
        ''' Convert.DBNull is DBNull.Value. The Set…Null methods are the typed way to clear a
        ''' column, since the length setter only accepts an Integer.
        ''' </summary>
        Public Sub SetnameNull()
            Me(Me.tablesysobjects.nameColumn) = System.Convert.DBNull
        End Sub

        Public Property ColumnName() As String
            Get
                Return CType(Me(Me.tablesysobjects.ColumnNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablesysobjects.ColumnNameColumn) = value
            End Set
        End Property

        Public Function IsColumnNameNull() As Boolean
            Return Me.IsNull(Me.tablesysobjects.ColumnNameColumn)
        End Function

        Public Sub SetColumnNameNull()
            Me(Me.tablesysobjects.ColumnNameColumn) = System.Convert.DBNull
        End Sub

        Public Property ColumnType() As String
            Get
                Return CType(Me(Me.tablesysobjects.ColumnTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablesysobjects.ColumnTypeColumn) = value
            End Set
        End Property

        Public Function IsColumnTypeNull() As Boolean
            Return Me.IsNull(Me.tablesysobjects.ColumnTypeColumn)
        End Function

        Public Sub SetColumnTypeNull()
            Me(Me.tablesysobjects.ColumnTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property length() As Integer
            Get
                ' Reading a null length throws rather than returning 0, so test IslengthNull
                ' before reading.
                Return CType(Me(Me.tablesysobjects.lengthColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablesysobjects.lengthColumn) = value
            End Set
        End Property

        Public Function IslengthNull() As Boolean
            Return Me.IsNull(Me.tablesysobjects.lengthColumn)
        End Function

        Public Sub SetlengthNull()
            Me(Me.tablesysobjects.lengthColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event arguments for the typed row events. The row and action are fixed in the constructor
    ''' and exposed read-only.
    ''' </summary>
    Public Class sysobjectsRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As sysobjectsRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As sysobjectsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As sysobjectsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' The DataRowAction passed by the base event, such as Add, Change or Delete.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
