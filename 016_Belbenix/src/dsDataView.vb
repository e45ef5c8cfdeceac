''' <summary>
''' Typed DataSet dsDataView: DataView.
''' Tables and columns are those that frmProfilesBrowser select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsDataView")>
Partial Public Class dsDataView
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Typed handle on the one table the constructor adds to Tables. Clone re-syncs it through
    ''' InitVars so that it always names the table inside the same dataset.
    ''' </summary>
    Private tableDataView As DataViewDataTable

    ''' <summary>
    ''' Creates the dataset with one table named DataView. Callers fill and read it through the
    ''' DataView property.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsDataView"
        ' Namespace applied to the dataset's XML schema and data when it is written or read as
        ' XML.
        Me.Namespace = "http://www.tempuri.org/dsDataView.xsd"
        Me.tableDataView = New DataViewDataTable()
        ' Registering the table in Tables is what lets adapters, Clone and XML serialization reach
        ' it.
        MyBase.Tables.Add(Me.tableDataView)
    End Sub

    ''' <summary>
    ''' Returns the same object held in Tables, so rows added through either path are visible
    ''' through both.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property DataView() As DataViewDataTable
        Get
            Return Me.tableDataView
        End Get
    End Property

    ''' <summary>
    ''' The base Clone gives a new dsDataView with the schema copied but no rows. InitVars then
    ''' points the clone's field at its own DataView table, so the property returns the table inside
    ''' the clone and not some other table.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsDataView = CType(MyBase.Clone, dsDataView)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' If no table named DataView exists, the field becomes Nothing. If the table found is not a
    ''' DataViewDataTable, the CType throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableDataView = CType(MyBase.Tables("DataView"), DataViewDataTable)
    End Sub

    ''' <summary>
    ''' Signature for the four typed row events. The argument pairs the typed row with the
    ''' DataRowAction that triggered it.
    ''' </summary>
    Public Delegate Sub DataViewRowChangeEventHandler(ByVal sender As Object, ByVal e As DataViewRowChangeEvent)

    <System.Serializable()>
    Partial Public Class DataViewDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Nine columns in a fixed order: DataViewID, SQLText, Descr, Path, UserName, UserNum,
        ''' DateCreated, DateChanged, DefaultView. AddDataViewRow's ItemArray relies on the same
        ''' positions, so the two must change together.
        ''' </summary>
        Public Sub New()
            MyBase.New("DataView")
            ' No primary key, uniqueness constraint or AutoIncrement is set, so this table accepts
            ' duplicate DataViewID values.
            Me.Columns.Add("DataViewID", GetType(Integer))
            Me.Columns.Add("SQLText", GetType(String))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("Path", GetType(String))
            Me.Columns.Add("UserName", GetType(String))
            Me.Columns.Add("UserNum", GetType(Integer))
            ' The two Date columns are independent. Nothing here checks that DateChanged is not
            ' earlier than DateCreated.
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            ' A Boolean column whose accessor is DefaultViewColumn. Do not confuse it with
            ' DataTable's own DefaultView property, which this class inherits unchanged.
            Me.Columns.Add("DefaultView", GetType(Boolean))
        End Sub

        ''' <summary>
        ''' Looked up by name on each call. The string must match the constructor's, or the typed
        ''' row properties get Nothing as their column.
        ''' </summary>
        Public ReadOnly Property DataViewIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DataViewID")
            End Get
        End Property

        Public ReadOnly Property SQLTextColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SQLText")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property PathColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Path")
            End Get
        End Property

        Public ReadOnly Property UserNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UserName")
            End Get
        End Property

        Public ReadOnly Property UserNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UserNum")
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

        Public ReadOnly Property DefaultViewColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DefaultView")
            End Get
        End Property

        ''' <summary>
        ''' Rows.Count also counts rows marked Deleted that have not yet been accepted, so it can
        ''' exceed the number of readable rows.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast is valid because NewRowFromBuilder creates a DataViewRow for every row. A
        ''' deleted row can still be returned here, but reading its current values throws.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As DataViewRow
            Get
                Return CType(Me.Rows(index), DataViewRow)
            End Get
        End Property

        Public Event DataViewRowChanging As DataViewRowChangeEventHandler
        Public Event DataViewRowChanged As DataViewRowChangeEventHandler
        Public Event DataViewRowDeleting As DataViewRowChangeEventHandler
        Public Event DataViewRowDeleted As DataViewRowChangeEventHandler

        ''' <summary>
        ''' The row must be detached and created by this table's NewDataViewRow. Rows.Add throws if
        ''' it already belongs to a table.
        ''' </summary>
        Public Overloads Sub AddDataViewRow(ByVal row As DataViewRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' For example, (5, sql, descr, path, user, 2, created, changed, True) fills positions 0
        ''' through 8 in column order. Each value is converted to its column's type, and a value
        ''' that cannot be converted makes the assignment throw.
        ''' </summary>
        Public Overloads Function AddDataViewRow(ByVal DataViewID As Integer, ByVal SQLText As String, ByVal Descr As String, ByVal Path As String, ByVal UserName As String, ByVal UserNum As Integer, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal DefaultView As Boolean) As DataViewRow
            Dim row As DataViewRow = CType(Me.NewRow, DataViewRow)
            row.ItemArray = New Object() {DataViewID, SQLText, Descr, Path, UserName, UserNum, DateCreated, DateChanged, DefaultView}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row that joins Rows only through AddDataViewRow.
        ''' </summary>
        Public Function NewDataViewRow() As DataViewRow
            Return CType(Me.NewRow, DataViewRow)
        End Function

        ''' <summary>
        ''' Removes the row without marking it Deleted, so an adapter update sends no delete for it.
        ''' Use the row's Delete method when a deletion must reach the database.
        ''' </summary>
        Public Sub RemoveDataViewRow(ByVal row As DataViewRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Yields the DataViewRow objects of Rows as Object. Changing Rows while enumerating
        ''' throws.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Lets the base class clone or copy this table as a DataViewDataTable, keeping the typed
        ''' members available on copies.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New DataViewDataTable()
        End Function

        ''' <summary>
        ''' The single place rows are constructed, which guarantees every row of the table is a
        ''' DataViewRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New DataViewRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base table which row class to use when it builds arrays of rows, so those
        ''' arrays hold DataViewRow elements.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(DataViewRow)
        End Function

        ''' <summary>
        ''' The base handler runs before the typed event, so untyped RowChanged subscribers are
        ''' notified first. The other three overrides keep that order.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DataViewRowChanged(Me, New DataViewRowChangeEvent(CType(e.Row, DataViewRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DataViewRowChanging(Me, New DataViewRowChangeEvent(CType(e.Row, DataViewRow), e.Action))
        End Sub

        ''' <summary>
        ''' By the time this fires the row's current values are gone, so DataViewRowDeleted handlers
        ''' should use e.Row's RowState or Original version rather than its properties.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DataViewRowDeleted(Me, New DataViewRowChangeEvent(CType(e.Row, DataViewRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DataViewRowDeleting(Me, New DataViewRowChangeEvent(CType(e.Row, DataViewRow), e.Action))
        End Sub
    End Class

    Partial Public Class DataViewRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Typed table cached at construction so each property avoids a cast per access.
        ''' </summary>
        Private tableDataView As DataViewDataTable

        ''' <summary>
        ''' Friend, so rows come only from the table's builder path; Me.Table is set before the
        ''' cast.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDataView = CType(Me.Table, DataViewDataTable)
        End Sub

        Public Property DataViewID() As Integer
            Get
                ' A DBNull value makes the CType throw InvalidCastException, so test
                ' IsDataViewIDNull first. The same applies to every getter below.
                Return CType(Me(Me.tableDataView.DataViewIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDataView.DataViewIDColumn) = value
            End Set
        End Property

        Public Function IsDataViewIDNull() As Boolean
            Return Me.IsNull(Me.tableDataView.DataViewIDColumn)
        End Function

        Public Sub SetDataViewIDNull()
            Me(Me.tableDataView.DataViewIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Stored and returned as plain text. Nothing in this class runs, parses or checks it.
        ''' </summary>
        Public Property SQLText() As String
            Get
                Return CType(Me(Me.tableDataView.SQLTextColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataView.SQLTextColumn) = value
            End Set
        End Property

        Public Function IsSQLTextNull() As Boolean
            Return Me.IsNull(Me.tableDataView.SQLTextColumn)
        End Function

        Public Sub SetSQLTextNull()
            Me(Me.tableDataView.SQLTextColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableDataView.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataView.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableDataView.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableDataView.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property Path() As String
            Get
                Return CType(Me(Me.tableDataView.PathColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataView.PathColumn) = value
            End Set
        End Property

        Public Function IsPathNull() As Boolean
            Return Me.IsNull(Me.tableDataView.PathColumn)
        End Function

        Public Sub SetPathNull()
            Me(Me.tableDataView.PathColumn) = System.Convert.DBNull
        End Sub

        Public Property UserName() As String
            Get
                Return CType(Me(Me.tableDataView.UserNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataView.UserNameColumn) = value
            End Set
        End Property

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableDataView.UserNameColumn)
        End Function

        Public Sub SetUserNameNull()
            Me(Me.tableDataView.UserNameColumn) = System.Convert.DBNull
        End Sub

        Public Property UserNum() As Integer
            Get
                ' Reading a null UserNum throws instead of returning 0, so call IsUserNumNull
                ' first.
                Return CType(Me(Me.tableDataView.UserNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDataView.UserNumColumn) = value
            End Set
        End Property

        Public Function IsUserNumNull() As Boolean
            Return Me.IsNull(Me.tableDataView.UserNumColumn)
        End Function

        Public Sub SetUserNumNull()
            Me(Me.tableDataView.UserNumColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                ' Reading a null DateCreated throws instead of returning DateTime.MinValue, so
                ' check IsDateCreatedNull first; DateChanged behaves the same.
                Return CType(Me(Me.tableDataView.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDataView.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableDataView.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableDataView.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableDataView.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDataView.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableDataView.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableDataView.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property DefaultView() As Boolean
            Get
                ' A null DefaultView throws rather than reading as False, so a row never set must
                ' be tested with IsDefaultViewNull.
                Return CType(Me(Me.tableDataView.DefaultViewColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableDataView.DefaultViewColumn) = value
            End Set
        End Property

        Public Function IsDefaultViewNull() As Boolean
            Return Me.IsNull(Me.tableDataView.DefaultViewColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull.Value. This is the only typed way to clear a Boolean column, because the
        ''' setter takes a non-nullable Boolean.
        ''' </summary>
        Public Sub SetDefaultViewNull()
            Me(Me.tableDataView.DefaultViewColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event arguments carrying the typed row and the action, both fixed at construction and
    ''' read-only.
    ''' </summary>
    Public Class DataViewRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As DataViewRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As DataViewRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As DataViewRow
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
