''' <summary>
''' Typed DataSet dsBanks: Banks.
''' Tables and columns are those that frmBanks select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsBanks")>
Partial Public Class dsBanks
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Holds the one BanksDataTable that the constructor adds to Tables and that InitVars re-reads
    ''' after cloning. The Banks property returns this field instead of looking the table up, so the
    ''' field must point at the table the DataSet actually contains.
    ''' </summary>
    Private tableBanks As BanksDataTable

    ''' <summary>
    ''' Sets the DataSet name and XML namespace, then creates the Banks table and adds it to Tables,
    ''' so a new dsBanks starts with its table already in place.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsBanks"
        Me.Namespace = "http://www.tempuri.org/dsBanks.xsd"
        Me.tableBanks = New BanksDataTable()
        MyBase.Tables.Add(Me.tableBanks)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Banks() As BanksDataTable
        Get
            Return Me.tableBanks
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone builds a new dsBanks with the same schema and no rows. InitVars then points the
    ''' clone's field at the Banks table the clone now holds, so Banks on the clone returns the
    ''' clone's own table.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsBanks = CType(MyBase.Clone, dsBanks)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by the name "Banks". If no table has that name, Tables returns Nothing
    ''' and so does the field. If the table is a plain DataTable, the CType throws.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableBanks = CType(MyBase.Tables("Banks"), BanksDataTable)
    End Sub

    ''' <summary>
    ''' Shared signature for the four typed row events of BanksDataTable. Here e carries the row
    ''' already cast to BanksRow, together with its DataRowAction.
    ''' </summary>
    Public Delegate Sub BanksRowChangeEventHandler(ByVal sender As Object, ByVal e As BanksRowChangeEvent)

    <System.Serializable()>
    Partial Public Class BanksDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' AddBanksRow's ItemArray depends on this column order: 0 BankName, 1 RoutingNumber, 2
        ''' ProfileID, 3 MDGPBankID, 4 BankID. No primary key or AllowDBNull rule is set, so every
        ''' column accepts DBNull and duplicate BankID values are not rejected.
        ''' </summary>
        Public Sub New()
            MyBase.New("Banks")
            Me.Columns.Add("BankName", GetType(String))
            Me.Columns.Add("RoutingNumber", GetType(String))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("MDGPBankID", GetType(String))
            Me.Columns.Add("BankID", GetType(Integer))
        End Sub

        ''' <summary>
        ''' Each column property finds its column by name on every call. If a name in the
        ''' constructor changes without this string changing too, these return Nothing and the row
        ''' accessors built on them fail.
        ''' </summary>
        Public ReadOnly Property BankNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BankName")
            End Get
        End Property

        Public ReadOnly Property RoutingNumberColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RoutingNumber")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property MDGPBankIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MDGPBankID")
            End Get
        End Property

        Public ReadOnly Property BankIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BankID")
            End Get
        End Property

        ''' <summary>
        ''' Counts every entry of Rows, including rows marked deleted whose changes have not yet
        ''' been accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Rows(index) throws for an index outside 0 to Count - 1. The cast holds because
        ''' NewRowFromBuilder makes every row of this table a BanksRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As BanksRow
            Get
                Return CType(Me.Rows(index), BanksRow)
            End Get
        End Property

        Public Event BanksRowChanging As BanksRowChangeEventHandler
        Public Event BanksRowChanged As BanksRowChangeEventHandler
        Public Event BanksRowDeleting As BanksRowChangeEventHandler
        Public Event BanksRowDeleted As BanksRowChangeEventHandler

        ''' <summary>
        ''' The row should come from NewBanksRow on this table, because a row that already belongs
        ''' to another table cannot be added.
        ''' </summary>
        Public Overloads Sub AddBanksRow(ByVal row As BanksRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds the row from values in column order. For example, ("Bank A", "123", 3, "M1", 12)
        ''' puts 3 in ProfileID and 12 in BankID. Swapping the two Integer arguments still compiles
        ''' but fills the wrong columns.
        ''' </summary>
        Public Overloads Function AddBanksRow(ByVal BankName As String, ByVal RoutingNumber As String, ByVal ProfileID As Integer, ByVal MDGPBankID As String, ByVal BankID As Integer) As BanksRow
            Dim row As BanksRow = CType(Me.NewRow, BanksRow)
            row.ItemArray = New Object() {BankName, RoutingNumber, ProfileID, MDGPBankID, BankID}
            Me.Rows.Add(row)
            Return row
        End Function

        Public Function NewBanksRow() As BanksRow
            Return CType(Me.NewRow, BanksRow)
        End Function

        ''' <summary>
        ''' Rows.Remove detaches the row instead of marking it deleted. BanksTableAdapter.Update
        ''' therefore sends no DELETE for it, so call Delete on the row when the database row must
        ''' go too.
        ''' </summary>
        Public Sub RemoveBanksRow(ByVal row As BanksRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Yields the untyped DataRow objects of Rows, deleted ones included. Each is a BanksRow
        ''' and must be cast before its typed properties can be used.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable clone and copy operations create the new table through CreateInstance, so this
        ''' override keeps copies typed as BanksDataTable with all five columns.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New BanksDataTable()
        End Function

        ''' <summary>
        ''' NewRow goes through this hook, which is why every row here is a BanksRow; GetRowType
        ''' below reports the same type.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New BanksRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(BanksRow)
        End Function

        ''' <summary>
        ''' The base method runs first and raises the untyped RowChanged event, then the typed event
        ''' fires with the same row and action. The other three overrides keep this same order.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BanksRowChanged(Me, New BanksRowChangeEvent(CType(e.Row, BanksRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BanksRowChanging(Me, New BanksRowChangeEvent(CType(e.Row, BanksRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BanksRowDeleted(Me, New BanksRowChangeEvent(CType(e.Row, BanksRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BanksRowDeleting(Me, New BanksRowChangeEvent(CType(e.Row, BanksRow), e.Action))
        End Sub
    End Class

    Partial Public Class BanksRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Cached from Me.Table in the constructor, so each accessor can reach its DataColumn
        ''' without casting the table again.
        ''' </summary>
        Private tableBanks As BanksDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBanks = CType(Me.Table, BanksDataTable)
        End Sub

        ''' <summary>
        ''' The getter casts the stored value, so reading a field that holds DBNull throws
        ''' InvalidCastException. Check IsBankNameNull first.
        ''' </summary>
        Public Property BankName() As String
            Get
                Return CType(Me(Me.tableBanks.BankNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBanks.BankNameColumn) = value
            End Set
        End Property

        Public Function IsBankNameNull() As Boolean
            Return Me.IsNull(Me.tableBanks.BankNameColumn)
        End Function

        Public Sub SetBankNameNull()
            Me(Me.tableBanks.BankNameColumn) = System.Convert.DBNull
        End Sub

        Public Property RoutingNumber() As String
            Get
                Return CType(Me(Me.tableBanks.RoutingNumberColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBanks.RoutingNumberColumn) = value
            End Set
        End Property

        Public Function IsRoutingNumberNull() As Boolean
            Return Me.IsNull(Me.tableBanks.RoutingNumberColumn)
        End Function

        Public Sub SetRoutingNumberNull()
            Me(Me.tableBanks.RoutingNumberColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Because the setter takes an Integer, assigning Nothing stores 0, not DBNull. Use
        ''' SetProfileIDNull to clear the field.
        ''' </summary>
        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableBanks.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBanks.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableBanks.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableBanks.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property MDGPBankID() As String
            Get
                Return CType(Me(Me.tableBanks.MDGPBankIDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBanks.MDGPBankIDColumn) = value
            End Set
        End Property

        Public Function IsMDGPBankIDNull() As Boolean
            Return Me.IsNull(Me.tableBanks.MDGPBankIDColumn)
        End Function

        Public Sub SetMDGPBankIDNull()
            Me(Me.tableBanks.MDGPBankIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' AddBanksRow sets BankID from its caller. After BanksTableAdapter inserts the row, the
        ''' row re-selected through SCOPE_IDENTITY overwrites it with the database-generated value.
        ''' </summary>
        Public Property BankID() As Integer
            Get
                Return CType(Me(Me.tableBanks.BankIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBanks.BankIDColumn) = value
            End Set
        End Property

        Public Function IsBankIDNull() As Boolean
            Return Me.IsNull(Me.tableBanks.BankIDColumn)
        End Function

        Public Sub SetBankIDNull()
            Me(Me.tableBanks.BankIDColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event arguments that pair a row with its action. The class keeps a reference to the live
    ''' row, so reading Row later returns the row's current values.
    ''' </summary>
    Public Class BanksRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As BanksRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As BanksRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As BanksRow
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
