''' <summary>
''' Typed DataSet dsPaymentTypeCodes: PaymentTypes.
''' Tables and columns are those that frmPaymentTypeCodes select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsPaymentTypeCodes")>
Partial Public Class dsPaymentTypeCodes
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Typed handle on the set's only table. The PaymentTypes property returns it, and InitVars
    ''' refreshes it after Clone.
    ''' </summary>
    Private tablePaymentTypes As PaymentTypesDataTable

    ''' <summary>
    ''' Creates the PaymentTypes table with its nine columns and adds it to Tables, so a new set has
    ''' the full schema but no rows.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsPaymentTypeCodes"
        Me.Namespace = "http://www.tempuri.org/dsPaymentTypeCodes.xsd"
        Me.tablePaymentTypes = New PaymentTypesDataTable()
        MyBase.Tables.Add(Me.tablePaymentTypes)
    End Sub

    ''' <summary>
    ''' Hidden from the property grid, while the designer serializes the table's contents rather
    ''' than the reference.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property PaymentTypes() As PaymentTypesDataTable
        Get
            Return Me.tablePaymentTypes
        End Get
    End Property

    ''' <summary>
    ''' The base clone builds a new instance and copies the schema. InitVars then rebinds the cached
    ''' field so that PaymentTypes returns the table held in the copy's Tables collection.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsPaymentTypeCodes = CType(MyBase.Clone, dsPaymentTypeCodes)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Finds the table by name. If no table is named PaymentTypes, the field becomes Nothing; if
    ''' that table is not a PaymentTypesDataTable, the cast throws.
    ''' </summary>
    Friend Sub InitVars()
        Me.tablePaymentTypes = CType(MyBase.Tables("PaymentTypes"), PaymentTypesDataTable)
    End Sub

    Public Delegate Sub PaymentTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As PaymentTypesRowChangeEvent)

    <System.Serializable()>
    Partial Public Class PaymentTypesDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' No key, uniqueness or null rule is set, so two rows may share a PaymentType or
        ''' PaymentTypeID, and any field may be null. The order here fixes the positions
        ''' AddPaymentTypesRow uses: PaymentTypeID is fifth and CashBasis eighth.
        ''' </summary>
        Public Sub New()
            MyBase.New("PaymentTypes")
            Me.Columns.Add("PaymentType", GetType(String))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("GLAccountNum", GetType(String))
            Me.Columns.Add("NormalBalance", GetType(String))
            Me.Columns.Add("PaymentTypeID", GetType(Integer))
            Me.Columns.Add("DebitAccount", GetType(String))
            Me.Columns.Add("CreditAccount", GetType(String))
            Me.Columns.Add("CashBasis", GetType(Boolean))
            Me.Columns.Add("CreditCardType", GetType(String))
        End Sub

        ''' <summary>
        ''' Each column property looks its column up by name on every call. A renamed or removed
        ''' column yields Nothing, and the row accessors that use it then fail.
        ''' </summary>
        Public ReadOnly Property PaymentTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PaymentType")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        ''' <summary>
        ''' GLAccountNum, DebitAccount and CreditAccount are separate string columns. Nothing in
        ''' this table relates their values to one another.
        ''' </summary>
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

        Public ReadOnly Property PaymentTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PaymentTypeID")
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

        Public ReadOnly Property CreditCardTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CreditCardType")
            End Get
        End Property

        ''' <summary>
        ''' Includes rows marked deleted that have not yet been accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based: the index must run from 0 to Count - 1, or Rows throws.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As PaymentTypesRow
            Get
                Return CType(Me.Rows(index), PaymentTypesRow)
            End Get
        End Property

        ''' <summary>
        ''' Each typed event is raised after its base DataTable counterpart, with the same row and
        ''' action.
        ''' </summary>
        Public Event PaymentTypesRowChanging As PaymentTypesRowChangeEventHandler
        Public Event PaymentTypesRowChanged As PaymentTypesRowChangeEventHandler
        Public Event PaymentTypesRowDeleting As PaymentTypesRowChangeEventHandler
        Public Event PaymentTypesRowDeleted As PaymentTypesRowChangeEventHandler

        ''' <summary>
        ''' Rows.Add rejects a row that already belongs to this or another table.
        ''' </summary>
        Public Overloads Sub AddPaymentTypesRow(ByVal row As PaymentTypesRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Arguments are stored by position in the constructor's column order. For example, ("CC",
        ''' "Card", "1000", "a", 3, "1000", "2000", True, "b") gives PaymentTypeID 3 and CashBasis
        ''' True. Reordering either the columns or this array would put values in the wrong columns
        ''' or fail type conversion.
        ''' </summary>
        Public Overloads Function AddPaymentTypesRow(ByVal PaymentType As String, ByVal Descr As String, ByVal GLAccountNum As String, ByVal NormalBalance As String, ByVal PaymentTypeID As Integer, ByVal DebitAccount As String, ByVal CreditAccount As String, ByVal CashBasis As Boolean, ByVal CreditCardType As String) As PaymentTypesRow
            Dim row As PaymentTypesRow = CType(Me.NewRow, PaymentTypesRow)
            row.ItemArray = New Object() {PaymentType, Descr, GLAccountNum, NormalBalance, PaymentTypeID, DebitAccount, CreditAccount, CashBasis, CreditCardType}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row with this schema. It joins Rows only through AddPaymentTypesRow.
        ''' </summary>
        Public Function NewPaymentTypesRow() As PaymentTypesRow
            Return CType(Me.NewRow, PaymentTypesRow)
        End Function

        ''' <summary>
        ''' Drops the row from the collection instead of marking it deleted, so the removal is not
        ''' kept as a pending change.
        ''' </summary>
        Public Sub RemovePaymentTypesRow(ByVal row As PaymentTypesRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Yields rows typed as Object, so callers cast each one to PaymentTypesRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Lets the base class clone or copy this table as a PaymentTypesDataTable, which the cast
        ''' in InitVars relies on.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New PaymentTypesDataTable()
        End Function

        ''' <summary>
        ''' Makes every row the table creates a PaymentTypesRow, so the casts in Item,
        ''' NewPaymentTypesRow and the event overrides succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New PaymentTypesRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base table which element type to use for the row arrays it builds.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PaymentTypesRow)
        End Function

        ''' <summary>
        ''' The base call comes first, so untyped RowChanged handlers run before
        ''' PaymentTypesRowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PaymentTypesRowChanged(Me, New PaymentTypesRowChangeEvent(CType(e.Row, PaymentTypesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PaymentTypesRowChanging(Me, New PaymentTypesRowChangeEvent(CType(e.Row, PaymentTypesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PaymentTypesRowDeleted(Me, New PaymentTypesRowChangeEvent(CType(e.Row, PaymentTypesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the delete takes effect, after subscribers of the untyped RowDeleting
        ''' event.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PaymentTypesRowDeleting(Me, New PaymentTypesRowChangeEvent(CType(e.Row, PaymentTypesRow), e.Action))
        End Sub
    End Class

    Partial Public Class PaymentTypesRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Owning table, cached at construction; every accessor reaches its column through it.
        ''' </summary>
        Private tablePaymentTypes As PaymentTypesDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePaymentTypes = CType(Me.Table, PaymentTypesDataTable)
        End Sub

        ''' <summary>
        ''' A null field cannot be cast to String, so this getter throws; test IsPaymentTypeNull
        ''' before reading. The same holds for every string column below.
        ''' </summary>
        Public Property PaymentType() As String
            Get
                Return CType(Me(Me.tablePaymentTypes.PaymentTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePaymentTypes.PaymentTypeColumn) = value
            End Set
        End Property

        Public Function IsPaymentTypeNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.PaymentTypeColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull, which is the value the matching Is...Null function reports.
        ''' </summary>
        Public Sub SetPaymentTypeNull()
            Me(Me.tablePaymentTypes.PaymentTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tablePaymentTypes.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePaymentTypes.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tablePaymentTypes.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property GLAccountNum() As String
            Get
                Return CType(Me(Me.tablePaymentTypes.GLAccountNumColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePaymentTypes.GLAccountNumColumn) = value
            End Set
        End Property

        Public Function IsGLAccountNumNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.GLAccountNumColumn)
        End Function

        Public Sub SetGLAccountNumNull()
            Me(Me.tablePaymentTypes.GLAccountNumColumn) = System.Convert.DBNull
        End Sub

        Public Property NormalBalance() As String
            Get
                Return CType(Me(Me.tablePaymentTypes.NormalBalanceColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePaymentTypes.NormalBalanceColumn) = value
            End Set
        End Property

        Public Function IsNormalBalanceNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.NormalBalanceColumn)
        End Function

        Public Sub SetNormalBalanceNull()
            Me(Me.tablePaymentTypes.NormalBalanceColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The Integer getter throws on a null PaymentTypeID rather than returning zero, so check
        ''' IsPaymentTypeIDNull first.
        ''' </summary>
        Public Property PaymentTypeID() As Integer
            Get
                Return CType(Me(Me.tablePaymentTypes.PaymentTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePaymentTypes.PaymentTypeIDColumn) = value
            End Set
        End Property

        Public Function IsPaymentTypeIDNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.PaymentTypeIDColumn)
        End Function

        Public Sub SetPaymentTypeIDNull()
            Me(Me.tablePaymentTypes.PaymentTypeIDColumn) = System.Convert.DBNull
        End Sub

        Public Property DebitAccount() As String
            Get
                Return CType(Me(Me.tablePaymentTypes.DebitAccountColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePaymentTypes.DebitAccountColumn) = value
            End Set
        End Property

        Public Function IsDebitAccountNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.DebitAccountColumn)
        End Function

        Public Sub SetDebitAccountNull()
            Me(Me.tablePaymentTypes.DebitAccountColumn) = System.Convert.DBNull
        End Sub

        Public Property CreditAccount() As String
            Get
                Return CType(Me(Me.tablePaymentTypes.CreditAccountColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePaymentTypes.CreditAccountColumn) = value
            End Set
        End Property

        Public Function IsCreditAccountNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.CreditAccountColumn)
        End Function

        Public Sub SetCreditAccountNull()
            Me(Me.tablePaymentTypes.CreditAccountColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The Boolean getter likewise throws when CashBasis is null rather than returning False.
        ''' </summary>
        Public Property CashBasis() As Boolean
            Get
                Return CType(Me(Me.tablePaymentTypes.CashBasisColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tablePaymentTypes.CashBasisColumn) = value
            End Set
        End Property

        Public Function IsCashBasisNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.CashBasisColumn)
        End Function

        Public Sub SetCashBasisNull()
            Me(Me.tablePaymentTypes.CashBasisColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Last column in the constructor's order, matching the last argument of
        ''' AddPaymentTypesRow.
        ''' </summary>
        Public Property CreditCardType() As String
            Get
                Return CType(Me(Me.tablePaymentTypes.CreditCardTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePaymentTypes.CreditCardTypeColumn) = value
            End Set
        End Property

        Public Function IsCreditCardTypeNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.CreditCardTypeColumn)
        End Function

        Public Sub SetCreditCardTypeNull()
            Me(Me.tablePaymentTypes.CreditCardTypeColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Read-only pair of the affected row and its DataRowAction, built for each of the four typed
    ''' events.
    ''' </summary>
    Public Class PaymentTypesRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As PaymentTypesRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As PaymentTypesRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As PaymentTypesRow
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
