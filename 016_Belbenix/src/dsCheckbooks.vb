''' <summary>
''' Typed DataSet dsCheckbooks: Checkbooks.
''' Tables and columns are those that CheckbooksTableAdapter, frmCheckbooks select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsCheckbooks")>
Partial Public Class dsCheckbooks
    Inherits System.Data.DataSet

    Private tableCheckbooks As CheckbooksDataTable

    ''' <summary>
    ''' Builds the one table up front, so a new dsCheckbooks always holds Checkbooks in its Tables
    ''' collection with all five columns, ready to be filled.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsCheckbooks"
        Me.Namespace = "http://www.tempuri.org/dsCheckbooks.xsd"
        Me.tableCheckbooks = New CheckbooksDataTable()
        MyBase.Tables.Add(Me.tableCheckbooks)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Checkbooks() As CheckbooksDataTable
        Get
            Return Me.tableCheckbooks
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone builds a new dsCheckbooks and copies the schema into it. InitVars then re-reads
    ''' the table from the clone's own Tables collection, so the clone's Checkbooks property and its
    ''' Tables collection refer to the same table object.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsCheckbooks = CType(MyBase.Clone, dsCheckbooks)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Finds the table by the name "Checkbooks". If no table has that name, the field becomes
    ''' Nothing. If the table under that name is a plain DataTable, the cast throws
    ''' InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableCheckbooks = CType(MyBase.Tables("Checkbooks"), CheckbooksDataTable)
    End Sub

    ''' <summary>
    ''' The four typed row events of CheckbooksDataTable share this signature, and each handler
    ''' receives the row already cast to CheckbooksRow.
    ''' </summary>
    Public Delegate Sub CheckbooksRowChangeEventHandler(ByVal sender As Object, ByVal e As CheckbooksRowChangeEvent)

    <System.Serializable()>
    Partial Public Class CheckbooksDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The order of these Add calls sets column ordinals 0 to 4, and the value overload of
        ''' AddCheckbooksRow relies on that order when it sets ItemArray. No key, default or
        ''' AllowDBNull setting is made, so every column accepts DBNull and the table does not
        ''' reject duplicate CheckbookID values.
        ''' </summary>
        Public Sub New()
            MyBase.New("Checkbooks")
            Me.Columns.Add("CheckbookID", GetType(Integer))
            Me.Columns.Add("CheckbookName", GetType(String))
            Me.Columns.Add("BankID", GetType(Integer))
            Me.Columns.Add("BankAccountNumber", GetType(String))
            Me.Columns.Add("MDGPCheckbookID", GetType(String))
        End Sub

        ''' <summary>
        ''' Each column accessor looks up its column by name on every call. If a column is renamed,
        ''' the accessor returns Nothing, and every typed row property that uses it then fails.
        ''' </summary>
        Public ReadOnly Property CheckbookIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CheckbookID")
            End Get
        End Property

        Public ReadOnly Property CheckbookNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CheckbookName")
            End Get
        End Property

        Public ReadOnly Property BankIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BankID")
            End Get
        End Property

        Public ReadOnly Property BankAccountNumberColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BankAccountNumber")
            End Get
        End Property

        Public ReadOnly Property MDGPCheckbookIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MDGPCheckbookID")
            End Get
        End Property

        ''' <summary>
        ''' Rows.Count also counts rows that are marked Deleted but not yet accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Throws IndexOutOfRangeException when index is negative or not below Count. The cast
        ''' succeeds because NewRowFromBuilder makes every row of this table a CheckbooksRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As CheckbooksRow
            Get
                Return CType(Me.Rows(index), CheckbooksRow)
            End Get
        End Property

        Public Event CheckbooksRowChanging As CheckbooksRowChangeEventHandler
        Public Event CheckbooksRowChanged As CheckbooksRowChangeEventHandler
        Public Event CheckbooksRowDeleting As CheckbooksRowChangeEventHandler
        Public Event CheckbooksRowDeleted As CheckbooksRowChangeEventHandler

        ''' <summary>
        ''' The row must come from NewCheckbooksRow on this same table and must not already be in
        ''' it; otherwise Rows.Add throws.
        ''' </summary>
        Public Overloads Sub AddCheckbooksRow(ByVal row As CheckbooksRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The arguments go into ItemArray in column order, so they must follow the constructor's
        ''' sequence. For example, AddCheckbooksRow(5, "Payroll", 2, "A1", "P1") gives CheckbookID
        ''' 5, CheckbookName "Payroll" and BankID 2. Integer parameters cannot carry DBNull, so a
        ''' row with a null BankID has to be built with NewCheckbooksRow and SetBankIDNull.
        ''' </summary>
        Public Overloads Function AddCheckbooksRow(ByVal CheckbookID As Integer, ByVal CheckbookName As String, ByVal BankID As Integer, ByVal BankAccountNumber As String, ByVal MDGPCheckbookID As String) As CheckbooksRow
            Dim row As CheckbooksRow = CType(Me.NewRow, CheckbooksRow)
            row.ItemArray = New Object() {CheckbookID, CheckbookName, BankID, BankAccountNumber, MDGPCheckbookID}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row in which every column is DBNull. The row joins the table, and its
        ''' row events fire, only when it is passed to AddCheckbooksRow.
        ''' </summary>
        Public Function NewCheckbooksRow() As CheckbooksRow
            Return CType(Me.NewRow, CheckbooksRow)
        End Function

        ''' <summary>
        ''' Rows.Remove drops the row outright instead of marking it Deleted, so an adapter update
        ''' afterwards has no deleted row to send. Calling Delete on the row keeps it in the table
        ''' for the adapter.
        ''' </summary>
        Public Sub RemoveCheckbooksRow(ByVal row As CheckbooksRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows, so For Each yields items typed as Object that callers must cast to
        ''' CheckbooksRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable.Clone and Copy call this method, so copies of the table stay
        ''' CheckbooksDataTable rather than becoming a plain DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New CheckbooksDataTable()
        End Function

        ''' <summary>
        ''' Makes NewRow, and any fill through the base table, build CheckbooksRow objects. This is
        ''' why the casts to CheckbooksRow in this file hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New CheckbooksRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CheckbooksRow)
        End Function

        ''' <summary>
        ''' The base method runs first, so untyped RowChanged subscribers are notified before the
        ''' typed CheckbooksRowChanged event.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CheckbooksRowChanged(Me, New CheckbooksRowChangeEvent(CType(e.Row, CheckbooksRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CheckbooksRowChanging(Me, New CheckbooksRowChangeEvent(CType(e.Row, CheckbooksRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CheckbooksRowDeleted(Me, New CheckbooksRowChangeEvent(CType(e.Row, CheckbooksRow), e.Action))
        End Sub

        ''' <summary>
        ''' e.Action says which change raised the event; for a row's Delete call it is
        ''' DataRowAction.Delete.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CheckbooksRowDeleting(Me, New CheckbooksRowChangeEvent(CType(e.Row, CheckbooksRow), e.Action))
        End Sub
    End Class

    Partial Public Class CheckbooksRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Set once in the constructor from the row's owning table, so the accessors below do not
        ''' cast on each call.
        ''' </summary>
        Private tableCheckbooks As CheckbooksDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCheckbooks = CType(Me.Table, CheckbooksDataTable)
        End Sub

        ''' <summary>
        ''' Reading the property while the value is DBNull throws InvalidCastException, so callers
        ''' check IsCheckbookIDNull first. A row from NewCheckbooksRow starts in that state.
        ''' </summary>
        Public Property CheckbookID() As Integer
            Get
                Return CType(Me(Me.tableCheckbooks.CheckbookIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCheckbooks.CheckbookIDColumn) = value
            End Set
        End Property

        Public Function IsCheckbookIDNull() As Boolean
            Return Me.IsNull(Me.tableCheckbooks.CheckbookIDColumn)
        End Function

        Public Sub SetCheckbookIDNull()
            Me(Me.tableCheckbooks.CheckbookIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The same DBNull rule holds for the String properties: converting DBNull to String with
        ''' CType throws instead of returning Nothing.
        ''' </summary>
        Public Property CheckbookName() As String
            Get
                Return CType(Me(Me.tableCheckbooks.CheckbookNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCheckbooks.CheckbookNameColumn) = value
            End Set
        End Property

        Public Function IsCheckbookNameNull() As Boolean
            Return Me.IsNull(Me.tableCheckbooks.CheckbookNameColumn)
        End Function

        Public Sub SetCheckbookNameNull()
            Me(Me.tableCheckbooks.CheckbookNameColumn) = System.Convert.DBNull
        End Sub

        Public Property BankID() As Integer
            Get
                Return CType(Me(Me.tableCheckbooks.BankIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCheckbooks.BankIDColumn) = value
            End Set
        End Property

        Public Function IsBankIDNull() As Boolean
            Return Me.IsNull(Me.tableCheckbooks.BankIDColumn)
        End Function

        Public Sub SetBankIDNull()
            Me(Me.tableCheckbooks.BankIDColumn) = System.Convert.DBNull
        End Sub

        Public Property BankAccountNumber() As String
            Get
                Return CType(Me(Me.tableCheckbooks.BankAccountNumberColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCheckbooks.BankAccountNumberColumn) = value
            End Set
        End Property

        Public Function IsBankAccountNumberNull() As Boolean
            Return Me.IsNull(Me.tableCheckbooks.BankAccountNumberColumn)
        End Function

        Public Sub SetBankAccountNumberNull()
            Me(Me.tableCheckbooks.BankAccountNumberColumn) = System.Convert.DBNull
        End Sub

        Public Property MDGPCheckbookID() As String
            Get
                Return CType(Me(Me.tableCheckbooks.MDGPCheckbookIDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCheckbooks.MDGPCheckbookIDColumn) = value
            End Set
        End Property

        Public Function IsMDGPCheckbookIDNull() As Boolean
            Return Me.IsNull(Me.tableCheckbooks.MDGPCheckbookIDColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull, which IsMDGPCheckbookIDNull then reports as True.
        ''' </summary>
        Public Sub SetMDGPCheckbookIDNull()
            Me(Me.tableCheckbooks.MDGPCheckbookIDColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Carries the row and action for the typed events. Both are fixed in the constructor and
    ''' exposed read-only.
    ''' </summary>
    Public Class CheckbooksRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As CheckbooksRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As CheckbooksRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CheckbooksRow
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
