''' <summary>
''' Typed DataSet dsCCTransactions: CC_Transaction.
''' Tables and columns are those that frmCreditCardManualRefunds, sql:daCCTransactions select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsCCTransactions")>
Partial Public Class dsCCTransactions
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached typed reference to the only table this DataSet creates. The CC_Transaction property
    ''' returns it, and InitVars re-reads it from Tables after cloning so that it stays the instance
    ''' actually held in the collection.
    ''' </summary>
    Private tableCC_Transaction As CC_TransactionDataTable

    ''' <summary>
    ''' Builds the single table and registers it in Tables, so a new instance holds exactly one
    ''' table, named CC_Transaction, before anything fills it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsCCTransactions"
        Me.Namespace = "http://www.tempuri.org/dsCCTransactions.xsd"
        Me.tableCC_Transaction = New CC_TransactionDataTable()
        ' Registering through MyBase.Tables is what makes the table reachable by name, and
        ' InitVars depends on that lookup.
        MyBase.Tables.Add(Me.tableCC_Transaction)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CC_Transaction() As CC_TransactionDataTable
        Get
            Return Me.tableCC_Transaction
        End Get
    End Property

    ''' <summary>
    ''' The base Clone builds the copy's table collection itself, so the field that the copy's
    ''' constructor set cannot be relied on. InitVars re-points it at the table now in the copy's
    ''' Tables. The clone carries structure only, no rows.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsCCTransactions = CType(MyBase.Clone, dsCCTransactions)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by the name "CC_Transaction". If no table has that name the field becomes
    ''' Nothing, and if one exists but is not the typed class, the CType throws
    ''' InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableCC_Transaction = CType(MyBase.Tables("CC_Transaction"), CC_TransactionDataTable)
    End Sub

    Public Delegate Sub CC_TransactionRowChangeEventHandler(ByVal sender As Object, ByVal e As CC_TransactionRowChangeEvent)

    <System.Serializable()>
    Partial Public Class CC_TransactionDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Public Sub New()
            ' Declares no columns, so rows of this table have no typed column members. Any columns
            ' the table ends up with are added after construction.
            MyBase.New("CC_Transaction")
        End Sub

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                ' Counts every row in the collection, including rows marked Deleted that have not
                ' yet been accepted.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CC_TransactionRow
            Get
                ' Zero-based. An index outside 0 to Count - 1 throws from Rows, and the cast holds
                ' because NewRowFromBuilder makes every row a CC_TransactionRow.
                Return CType(Me.Rows(index), CC_TransactionRow)
            End Get
        End Property

        Public Event CC_TransactionRowChanging As CC_TransactionRowChangeEventHandler
        Public Event CC_TransactionRowChanged As CC_TransactionRowChangeEventHandler
        Public Event CC_TransactionRowDeleting As CC_TransactionRowChangeEventHandler
        Public Event CC_TransactionRowDeleted As CC_TransactionRowChangeEventHandler

        Public Overloads Sub AddCC_TransactionRow(ByVal row As CC_TransactionRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCC_TransactionRow() As CC_TransactionRow
            Return CType(Me.NewRow, CC_TransactionRow)
        End Function

        Public Sub RemoveCC_TransactionRow(ByVal row As CC_TransactionRow)
            ' Takes the row out of the collection at once instead of marking it Deleted, so no
            ' pending delete remains for it.
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New CC_TransactionDataTable()
        End Function

        ''' <summary>
        ''' The table calls this whenever it builds a row, including through NewRow and while
        ''' loading, which is why every cast to CC_TransactionRow in this class succeeds.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New CC_TransactionRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CC_TransactionRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            ' The base method runs first, so handlers of the untyped RowChanged event see the
            ' change before handlers of the typed event.
            MyBase.OnRowChanged(e)
            RaiseEvent CC_TransactionRowChanged(Me, New CC_TransactionRowChangeEvent(CType(e.Row, CC_TransactionRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CC_TransactionRowChanging(Me, New CC_TransactionRowChangeEvent(CType(e.Row, CC_TransactionRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CC_TransactionRowDeleted(Me, New CC_TransactionRowChangeEvent(CType(e.Row, CC_TransactionRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CC_TransactionRowDeleting(Me, New CC_TransactionRowChangeEvent(CType(e.Row, CC_TransactionRow), e.Action))
        End Sub
    End Class

    Partial Public Class CC_TransactionRow
        Inherits System.Data.DataRow

        Private tableCC_Transaction As CC_TransactionDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table as the typed class so that row members can reach it without
            ' casting each time.
            Me.tableCC_Transaction = CType(Me.Table, CC_TransactionDataTable)
        End Sub
    End Class

    ''' <summary>
    ''' Immutable event data: the row and action are fixed at construction and exposed read-only.
    ''' </summary>
    Public Class CC_TransactionRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As CC_TransactionRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As CC_TransactionRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CC_TransactionRow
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
