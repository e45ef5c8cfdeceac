''' <summary>
''' Typed DataSet dsAddressType: AddressType.
''' Tables and columns are those that frmProfilesMainAddresses select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsAddressType")>
Partial Public Class dsAddressType
    Inherits System.Data.DataSet

    ''' <summary>
    ''' The typed AddressType property returns this field. InitVars points it again at whichever
    ''' table is registered under the name AddressType.
    ''' </summary>
    Private tableAddressType As AddressTypeDataTable

    ''' <summary>
    ''' Names the set, gives it an XML namespace, and registers a single AddressType table, so the
    ''' typed field and Tables("AddressType") refer to the same object from the start.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAddressType"
        Me.Namespace = "http://www.tempuri.org/dsAddressType.xsd"
        Me.tableAddressType = New AddressTypeDataTable()
        MyBase.Tables.Add(Me.tableAddressType)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property AddressType() As AddressTypeDataTable
        Get
            Return Me.tableAddressType
        End Get
    End Property

    ''' <summary>
    ''' After the base class copies the schema, InitVars makes the clone's typed field point to the
    ''' table held in the clone's own Tables collection.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsAddressType = CType(MyBase.Clone, dsAddressType)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' If no table is named AddressType, the field becomes Nothing. If that table is not an
    ''' AddressTypeDataTable, the cast throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableAddressType = CType(MyBase.Tables("AddressType"), AddressTypeDataTable)
    End Sub

    Public Delegate Sub AddressTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As AddressTypeRowChangeEvent)

    <System.Serializable()>
    Partial Public Class AddressTypeDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The column order matters: AddAddressTypeRow fills cells by position, AddressType first
        ''' and AddressTypeID second, so any added or reordered column must be matched there.
        ''' </summary>
        Public Sub New()
            MyBase.New("AddressType")
            Me.Columns.Add("AddressType", GetType(String))
            Me.Columns.Add("AddressTypeID", GetType(Integer))
        End Sub

        Public ReadOnly Property AddressTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AddressType")
            End Get
        End Property

        Public ReadOnly Property AddressTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AddressTypeID")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at that position. An index outside 0 to Count-1 throws from Rows.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As AddressTypeRow
            Get
                Return CType(Me.Rows(index), AddressTypeRow)
            End Get
        End Property

        Public Event AddressTypeRowChanging As AddressTypeRowChangeEventHandler
        Public Event AddressTypeRowChanged As AddressTypeRowChangeEventHandler
        Public Event AddressTypeRowDeleting As AddressTypeRowChangeEventHandler
        Public Event AddressTypeRowDeleted As AddressTypeRowChangeEventHandler

        Public Overloads Sub AddAddressTypeRow(ByVal row As AddressTypeRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Values are placed by column position. For example, ("Home", 2) sets AddressType to
        ''' "Home" and AddressTypeID to 2, and the row joins the table in the Added state.
        ''' </summary>
        Public Overloads Function AddAddressTypeRow(ByVal AddressType As String, ByVal AddressTypeID As Integer) As AddressTypeRow
            Dim row As AddressTypeRow = CType(Me.NewRow, AddressTypeRow)
            row.ItemArray = New Object() {AddressType, AddressTypeID}
            Me.Rows.Add(row)
            Return row
        End Function

        Public Function NewAddressTypeRow() As AddressTypeRow
            Return CType(Me.NewRow, AddressTypeRow)
        End Function

        Public Sub RemoveAddressTypeRow(ByVal row As AddressTypeRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Walks the untyped Rows collection, so For Each yields DataRow items that callers cast to
        ''' AddressTypeRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' These overrides let the base DataTable create typed copies and typed rows. As a result,
        ''' NewRow returns AddressTypeRow and copying the table returns an AddressTypeDataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New AddressTypeDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New AddressTypeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(AddressTypeRow)
        End Function

        ''' <summary>
        ''' Each of these overrides lets the base class raise its untyped event first, then raises
        ''' the typed event with the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent AddressTypeRowChanged(Me, New AddressTypeRowChangeEvent(CType(e.Row, AddressTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent AddressTypeRowChanging(Me, New AddressTypeRowChangeEvent(CType(e.Row, AddressTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AddressTypeRowDeleted(Me, New AddressTypeRowChangeEvent(CType(e.Row, AddressTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AddressTypeRowDeleting(Me, New AddressTypeRowChangeEvent(CType(e.Row, AddressTypeRow), e.Action))
        End Sub
    End Class

    Partial Public Class AddressTypeRow
        Inherits System.Data.DataRow

        Private tableAddressType As AddressTypeDataTable

        ''' <summary>
        ''' Stores the owning table so the typed properties can find their columns.
        ''' NewRowFromBuilder is where rows are created through this constructor.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAddressType = CType(Me.Table, AddressTypeDataTable)
        End Sub

        Public Property AddressType() As String
            Get
                ' When the cell holds DBNull this cast throws, so check IsAddressTypeNull first.
                Return CType(Me(Me.tableAddressType.AddressTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAddressType.AddressTypeColumn) = value
            End Set
        End Property

        Public Function IsAddressTypeNull() As Boolean
            Return Me.IsNull(Me.tableAddressType.AddressTypeColumn)
        End Function

        ''' <summary>
        ''' A fresh row from NewAddressTypeRow already holds DBNull in both cells, because no column
        ''' sets a default value.
        ''' </summary>
        Public Sub SetAddressTypeNull()
            Me(Me.tableAddressType.AddressTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property AddressTypeID() As Integer
            Get
                ' Throws on a DBNull cell; IsAddressTypeIDNull guards against that.
                Return CType(Me(Me.tableAddressType.AddressTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAddressType.AddressTypeIDColumn) = value
            End Set
        End Property

        Public Function IsAddressTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableAddressType.AddressTypeIDColumn)
        End Function

        Public Sub SetAddressTypeIDNull()
            Me(Me.tableAddressType.AddressTypeIDColumn) = System.Convert.DBNull
        End Sub
    End Class

    Public Class AddressTypeRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Both values are captured at construction and only exposed for reading afterwards.
        ''' </summary>
        Private eventRow As AddressTypeRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As AddressTypeRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As AddressTypeRow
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
