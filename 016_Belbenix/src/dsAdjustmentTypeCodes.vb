''' <summary>
''' Typed DataSet dsAdjustmentTypeCodes: AdjustmentType.
''' Tables and columns are those that frmAdjustmentTypeCodes select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsAdjustmentTypeCodes")>
Partial Public Class dsAdjustmentTypeCodes
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Backing field for the typed AdjustmentType property. Clone refreshes it through InitVars so
    ''' a copy uses its own table.
    ''' </summary>
    Private tableAdjustmentType As AdjustmentTypeDataTable

    ''' <summary>
    ''' Registers exactly one table, AdjustmentType, under the set's name and XML namespace. That
    ''' table is the object that both the typed property and Tables("AdjustmentType") return.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAdjustmentTypeCodes"
        Me.Namespace = "http://www.tempuri.org/dsAdjustmentTypeCodes.xsd"
        Me.tableAdjustmentType = New AdjustmentTypeDataTable()
        MyBase.Tables.Add(Me.tableAdjustmentType)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property AdjustmentType() As AdjustmentTypeDataTable
        Get
            Return Me.tableAdjustmentType
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies the schema only, not the rows. InitVars then points the typed field at
    ''' the table inside the copy.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsAdjustmentTypeCodes = CType(MyBase.Clone, dsAdjustmentTypeCodes)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' The lookup is by name: a missing table leaves the field Nothing, and a table of another type
    ''' throws on the cast.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableAdjustmentType = CType(MyBase.Tables("AdjustmentType"), AdjustmentTypeDataTable)
    End Sub

    ''' <summary>
    ''' One signature is shared by all four typed row events that AdjustmentTypeDataTable raises.
    ''' </summary>
    Public Delegate Sub AdjustmentTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As AdjustmentTypeRowChangeEvent)

    <System.Serializable()>
    Partial Public Class AdjustmentTypeDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Eight columns in a fixed order: six strings, CashBasis as Boolean at index 6, and
        ''' AdjustmentTypeID as Integer at index 7. AddAdjustmentTypeRow relies on this order, so a
        ''' change here must be mirrored in its ItemArray.
        ''' </summary>
        Public Sub New()
            MyBase.New("AdjustmentType")
            Me.Columns.Add("AdjustmentType", GetType(String))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("GLAccountNum", GetType(String))
            Me.Columns.Add("NormalBalance", GetType(String))
            Me.Columns.Add("DebitAccount", GetType(String))
            Me.Columns.Add("CreditAccount", GetType(String))
            Me.Columns.Add("CashBasis", GetType(Boolean))
            Me.Columns.Add("AdjustmentTypeID", GetType(Integer))
        End Sub

        ''' <summary>
        ''' Each accessor looks up its column by name on every call. If a column is renamed in the
        ''' constructor, the lookup returns Nothing and the matching row property then fails.
        ''' </summary>
        Public ReadOnly Property AdjustmentTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AdjustmentType")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property GLAccountNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("GLAccountNum")
            End Get
        End Property

        Public ReadOnly Property NormalBalanceColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("NormalBalance")
            End Get
        End Property

        Public ReadOnly Property DebitAccountColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DebitAccount")
            End Get
        End Property

        Public ReadOnly Property CreditAccountColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CreditAccount")
            End Get
        End Property

        Public ReadOnly Property CashBasisColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CashBasis")
            End Get
        End Property

        Public ReadOnly Property AdjustmentTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AdjustmentTypeID")
            End Get
        End Property

        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted whose changes have not yet
        ''' been accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row stored at that position to the typed row. Indexes outside 0 to Count-1
        ''' throw.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As AdjustmentTypeRow
            Get
                Return CType(Me.Rows(index), AdjustmentTypeRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised by the OnRow overrides below, each one after the base DataTable event of the same
        ''' kind.
        ''' </summary>
        Public Event AdjustmentTypeRowChanging As AdjustmentTypeRowChangeEventHandler
        Public Event AdjustmentTypeRowChanged As AdjustmentTypeRowChangeEventHandler
        Public Event AdjustmentTypeRowDeleting As AdjustmentTypeRowChangeEventHandler
        Public Event AdjustmentTypeRowDeleted As AdjustmentTypeRowChangeEventHandler

        Public Overloads Sub AddAdjustmentTypeRow(ByVal row As AdjustmentTypeRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The arguments map to columns by position. For example, passing CashBasis True and
        ''' AdjustmentTypeID 7 puts True in cell 6 and 7 in cell 7. A Nothing string argument leaves
        ''' that cell at its column default, which is DBNull here. The new row is added immediately
        ''' in the Added state.
        ''' </summary>
        Public Overloads Function AddAdjustmentTypeRow(ByVal AdjustmentType As String, ByVal Descr As String, ByVal GLAccountNum As String, ByVal NormalBalance As String, ByVal DebitAccount As String, ByVal CreditAccount As String, ByVal CashBasis As Boolean, ByVal AdjustmentTypeID As Integer) As AdjustmentTypeRow
            Dim row As AdjustmentTypeRow = CType(Me.NewRow, AdjustmentTypeRow)
            row.ItemArray = New Object() {AdjustmentType, Descr, GLAccountNum, NormalBalance, DebitAccount, CreditAccount, CashBasis, AdjustmentTypeID}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row with every cell DBNull. It joins the table only when passed to
        ''' AddAdjustmentTypeRow.
        ''' </summary>
        Public Function NewAdjustmentTypeRow() As AdjustmentTypeRow
            Return CType(Me.NewRow, AdjustmentTypeRow)
        End Function

        ''' <summary>
        ''' Removing a row is the same as deleting it and accepting the change at once. No Deleted
        ''' row is left behind for an adapter to send as a delete.
        ''' </summary>
        Public Sub RemoveAdjustmentTypeRow(ByVal row As AdjustmentTypeRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Yields untyped DataRow items, so a For Each loop over this table must cast each one to
        ''' AdjustmentTypeRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' CreateInstance, NewRowFromBuilder and GetRowType let base-class operations such as
        ''' NewRow and Copy produce typed tables and typed rows instead of plain ones.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New AdjustmentTypeDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New AdjustmentTypeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(AdjustmentTypeRow)
        End Function

        ''' <summary>
        ''' The base event fires before the typed one, so handlers of the typed event see the row
        ''' after untyped listeners have run.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent AdjustmentTypeRowChanged(Me, New AdjustmentTypeRowChangeEvent(CType(e.Row, AdjustmentTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent AdjustmentTypeRowChanging(Me, New AdjustmentTypeRowChangeEvent(CType(e.Row, AdjustmentTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AdjustmentTypeRowDeleted(Me, New AdjustmentTypeRowChangeEvent(CType(e.Row, AdjustmentTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AdjustmentTypeRowDeleting(Me, New AdjustmentTypeRowChangeEvent(CType(e.Row, AdjustmentTypeRow), e.Action))
        End Sub
    End Class

    Partial Public Class AdjustmentTypeRow
        Inherits System.Data.DataRow

        Private tableAdjustmentType As AdjustmentTypeDataTable

        ''' <summary>
        ''' Caches the typed owner table so that each property below can reach its column accessor
        ''' without a cast.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAdjustmentType = CType(Me.Table, AdjustmentTypeDataTable)
        End Sub

        Public Property AdjustmentType() As String
            Get
                ' The conversion to String throws if the cell is DBNull. Calling
                ' IsAdjustmentTypeNull first avoids that.
                Return CType(Me(Me.tableAdjustmentType.AdjustmentTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustmentType.AdjustmentTypeColumn) = value
            End Set
        End Property

        Public Function IsAdjustmentTypeNull() As Boolean
            Return Me.IsNull(Me.tableAdjustmentType.AdjustmentTypeColumn)
        End Function

        Public Sub SetAdjustmentTypeNull()
            Me(Me.tableAdjustmentType.AdjustmentTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                ' Like every string property here, reading a DBNull cell throws, and assigning
                ' Nothing stores an empty cell rather than text.
                Return CType(Me(Me.tableAdjustmentType.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustmentType.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableAdjustmentType.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableAdjustmentType.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property GLAccountNum() As String
            Get
                ' Values go through without any format check; whatever string is assigned is
                ' stored as given.
                Return CType(Me(Me.tableAdjustmentType.GLAccountNumColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustmentType.GLAccountNumColumn) = value
            End Set
        End Property

        Public Function IsGLAccountNumNull() As Boolean
            Return Me.IsNull(Me.tableAdjustmentType.GLAccountNumColumn)
        End Function

        Public Sub SetGLAccountNumNull()
            Me(Me.tableAdjustmentType.GLAccountNumColumn) = System.Convert.DBNull
        End Sub

        Public Property NormalBalance() As String
            Get
                ' The value is an arbitrary string, so any restriction on it must be enforced by
                ' the caller.
                Return CType(Me(Me.tableAdjustmentType.NormalBalanceColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustmentType.NormalBalanceColumn) = value
            End Set
        End Property

        Public Function IsNormalBalanceNull() As Boolean
            Return Me.IsNull(Me.tableAdjustmentType.NormalBalanceColumn)
        End Function

        Public Sub SetNormalBalanceNull()
            Me(Me.tableAdjustmentType.NormalBalanceColumn) = System.Convert.DBNull
        End Sub

        Public Property DebitAccount() As String
            Get
                Return CType(Me(Me.tableAdjustmentType.DebitAccountColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustmentType.DebitAccountColumn) = value
            End Set
        End Property

        Public Function IsDebitAccountNull() As Boolean
            Return Me.IsNull(Me.tableAdjustmentType.DebitAccountColumn)
        End Function

        Public Sub SetDebitAccountNull()
            Me(Me.tableAdjustmentType.DebitAccountColumn) = System.Convert.DBNull
        End Sub

        Public Property CreditAccount() As String
            Get
                Return CType(Me(Me.tableAdjustmentType.CreditAccountColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustmentType.CreditAccountColumn) = value
            End Set
        End Property

        Public Function IsCreditAccountNull() As Boolean
            Return Me.IsNull(Me.tableAdjustmentType.CreditAccountColumn)
        End Function

        Public Sub SetCreditAccountNull()
            Me(Me.tableAdjustmentType.CreditAccountColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Because the column has no default, a new row reads as DBNull here, and this getter
        ''' throws until a value is assigned or IsCashBasisNull has been checked.
        ''' </summary>
        Public Property CashBasis() As Boolean
            Get
                Return CType(Me(Me.tableAdjustmentType.CashBasisColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableAdjustmentType.CashBasisColumn) = value
            End Set
        End Property

        Public Function IsCashBasisNull() As Boolean
            Return Me.IsNull(Me.tableAdjustmentType.CashBasisColumn)
        End Function

        ''' <summary>
        ''' Once this runs, the CashBasis getter throws until a Boolean is written again.
        ''' </summary>
        Public Sub SetCashBasisNull()
            Me(Me.tableAdjustmentType.CashBasisColumn) = System.Convert.DBNull
        End Sub

        Public Property AdjustmentTypeID() As Integer
            Get
                ' Reading a DBNull cell throws here as well. Rows built through
                ' NewAdjustmentTypeRow stay DBNull until a value is set.
                Return CType(Me(Me.tableAdjustmentType.AdjustmentTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdjustmentType.AdjustmentTypeIDColumn) = value
            End Set
        End Property

        Public Function IsAdjustmentTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableAdjustmentType.AdjustmentTypeIDColumn)
        End Function

        Public Sub SetAdjustmentTypeIDNull()
            Me(Me.tableAdjustmentType.AdjustmentTypeIDColumn) = System.Convert.DBNull
        End Sub
    End Class

    Public Class AdjustmentTypeRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' The row and action are fixed when the event args are built, and both are exposed
        ''' read-only.
        ''' </summary>
        Private eventRow As AdjustmentTypeRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As AdjustmentTypeRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As AdjustmentTypeRow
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
