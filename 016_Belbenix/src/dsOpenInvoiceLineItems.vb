''' <summary>
''' Typed DataSet dsOpenInvoiceLineItems: Invoice.
''' Tables and columns are those that frmPaymentInsert, sql:daOpenInvoiceLineItems select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsOpenInvoiceLineItems")>
Partial Public Class dsOpenInvoiceLineItems
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the one table this set holds, returned by the Invoice property. The
    ''' constructor fills it and InitVars refreshes it. It must stay in step with the entry named
    ''' "Invoice" in the base Tables collection, or Invoice and Tables("Invoice") will point at
    ''' different tables.
    ''' </summary>
    Private tableInvoice As InvoiceDataTable

    ''' <summary>
    ''' Builds the set with one empty Invoice table. No adapter work happens here, so the table has
    ''' its 32 columns but holds no rows until something fills it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName is the root element name and Namespace is the XML namespace used when the
        ' set is written to or read from XML. XML written by one instance reads back cleanly only
        ' into a set with the same two values.
        Me.DataSetName = "dsOpenInvoiceLineItems"
        Me.Namespace = "http://www.tempuri.org/dsOpenInvoiceLineItems.xsd"
        Me.tableInvoice = New InvoiceDataTable()
        ' The table must be added to the base collection as well as cached in the field. Without
        ' this Add, adapter fills, XML output, Clone and InitVars would not see the table, even
        ' though the Invoice property would still return it.
        MyBase.Tables.Add(Me.tableInvoice)
    End Sub

    ''' <summary>
    ''' Browsable(False) keeps the property out of the designer's property grid. Content visibility
    ''' makes the designer serialize the table's contents rather than try to assign a new reference
    ''' to this read-only property.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Invoice() As InvoiceDataTable
        Get
            ' Returns the cached field instead of looking the table up by name. That keeps the
            ' property cheap, but it relies on the constructor and InitVars keeping the field
            ' current.
            Return Me.tableInvoice
        End Get
    End Property

    ''' <summary>
    ''' Produces a set with the same schema and no rows. The base Clone builds the new instance from
    ''' the runtime type, which is why the cast to dsOpenInvoiceLineItems succeeds. It copies tables
    ''' through each table's CreateInstance, so the copy's table is also an InvoiceDataTable.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsOpenInvoiceLineItems = CType(MyBase.Clone, dsOpenInvoiceLineItems)
        ' Without this call, the copy's Invoice property would not return the table actually held
        ' in the copy's Tables collection. Rows filled into one would then be invisible through
        ' the other.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Re-reads the cached field from the Tables collection by the name "Invoice". If no table has
    ''' that name, the field becomes Nothing; if the table exists but is a plain DataTable, the cast
    ''' throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableInvoice = CType(MyBase.Tables("Invoice"), InvoiceDataTable)
    End Sub

    ''' <summary>
    ''' Shared signature of the four typed row events on InvoiceDataTable. Handlers receive the
    ''' table as sender and an InvoiceRowChangeEvent that carries the typed row and the action.
    ''' </summary>
    Public Delegate Sub InvoiceRowChangeEventHandler(ByVal sender As Object, ByVal e As InvoiceRowChangeEvent)

    <System.Serializable()>
    Partial Public Class InvoiceDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Defines the schema as 32 columns in a fixed order, with no primary key, no unique
        ''' constraints and no default values. Every column therefore accepts DBNull, and duplicate
        ''' values in any column, LineItemID included, are not rejected. The order here is the
        ''' positional order that AddInvoiceRow's ItemArray relies on.
        ''' </summary>
        Public Sub New()
            ' "Invoice" is the name InvoiceDataTable is registered under in Tables and the name
            ' InitVars looks up. Renaming it here without changing InitVars would leave a cloned
            ' set's Invoice property as Nothing.
            MyBase.New("Invoice")
            ' This column is index 0 of ItemArray. Inserting a column anywhere in this list shifts
            ' every later position; for example, a new String column added right after ProfileID
            ' would receive the ASF value in AddInvoiceRow, and ASF would receive ItemName's
            ' value.
            Me.Columns.Add("InvoiceDate", GetType(Date))
            Me.Columns.Add("DateDue", GetType(Date))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("ASF", GetType(String))
            Me.Columns.Add("ItemName", GetType(String))
            Me.Columns.Add("LineItemID", GetType(Integer))
            ' InvoiceNum and AdjustedAmountDue use Decimal, while the price, quantity, fee, amount
            ' and commission columns use Double. The row getters cast to exactly these types, so
            ' code that moves values between the two groups has to convert.
            Me.Columns.Add("InvoiceNum", GetType(Decimal))
            ' The column is named "Item", but the typed row exposes it as _Item because DataRow
            ' already has a default Item indexer. The long AddInvoiceRow overload uses the
            ' parameter name _Item for the same reason.
            Me.Columns.Add("Item", GetType(String))
            Me.Columns.Add("ItemNum", GetType(Integer))
            Me.Columns.Add("UnitPrice", GetType(Double))
            Me.Columns.Add("Quantity", GetType(Double))
            Me.Columns.Add("BasePrice", GetType(Double))
            Me.Columns.Add("FlatFee", GetType(Double))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("Amount", GetType(Double))
            Me.Columns.Add("Taxable", GetType(Boolean))
            Me.Columns.Add("Options", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ChangedBy", GetType(String))
            Me.Columns.Add("SoldBy", GetType(Integer))
            Me.Columns.Add("ApplyDate", GetType(Date))
            Me.Columns.Add("ServicePeriod_StartPeriod", GetType(Date))
            Me.Columns.Add("ServicePeriod_EndPeriod", GetType(Date))
            Me.Columns.Add("CommissionPercent", GetType(Double))
            Me.Columns.Add("CommissionAmount", GetType(Double))
            Me.Columns.Add("EventSignUpID", GetType(Integer))
            Me.Columns.Add("BillingID", GetType(Integer))
            Me.Columns.Add("PledgeID", GetType(Integer))
            Me.Columns.Add("AdjustedAmountDue", GetType(Decimal))
            Me.Columns.Add("ReportName", GetType(String))
            Me.Columns.Add("Member", GetType(Boolean))
        End Sub

        ''' <summary>
        ''' Each column accessor looks its column up by name on every call rather than caching it.
        ''' The strings in these getters must match the constructor's names exactly; a mismatch
        ''' makes the lookup return Nothing, and every row property built on that accessor then
        ''' fails.
        ''' </summary>
        Public ReadOnly Property InvoiceDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvoiceDate")
            End Get
        End Property

        Public ReadOnly Property DateDueColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateDue")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property ASFColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ASF")
            End Get
        End Property

        Public ReadOnly Property ItemNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ItemName")
            End Get
        End Property

        Public ReadOnly Property LineItemIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("LineItemID")
            End Get
        End Property

        Public ReadOnly Property InvoiceNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvoiceNum")
            End Get
        End Property

        Public ReadOnly Property ItemColumn() As System.Data.DataColumn
            Get
                ' Backs the row's _Item property and its IsItemNull and SetItemNull helpers; those
                ' helpers keep the column name, not the property name.
                Return Me.Columns("Item")
            End Get
        End Property

        Public ReadOnly Property ItemNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ItemNum")
            End Get
        End Property

        Public ReadOnly Property UnitPriceColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UnitPrice")
            End Get
        End Property

        Public ReadOnly Property QuantityColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Quantity")
            End Get
        End Property

        Public ReadOnly Property BasePriceColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BasePrice")
            End Get
        End Property

        Public ReadOnly Property FlatFeeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("FlatFee")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property AmountColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Amount")
            End Get
        End Property

        Public ReadOnly Property TaxableColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Taxable")
            End Get
        End Property

        Public ReadOnly Property OptionsColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Options")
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

        Public ReadOnly Property ChangedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ChangedBy")
            End Get
        End Property

        Public ReadOnly Property SoldByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SoldBy")
            End Get
        End Property

        Public ReadOnly Property ApplyDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ApplyDate")
            End Get
        End Property

        Public ReadOnly Property ServicePeriod_StartPeriodColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ServicePeriod_StartPeriod")
            End Get
        End Property

        Public ReadOnly Property ServicePeriod_EndPeriodColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ServicePeriod_EndPeriod")
            End Get
        End Property

        Public ReadOnly Property CommissionPercentColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CommissionPercent")
            End Get
        End Property

        Public ReadOnly Property CommissionAmountColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CommissionAmount")
            End Get
        End Property

        Public ReadOnly Property EventSignUpIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EventSignUpID")
            End Get
        End Property

        Public ReadOnly Property BillingIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BillingID")
            End Get
        End Property

        Public ReadOnly Property PledgeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PledgeID")
            End Get
        End Property

        Public ReadOnly Property AdjustedAmountDueColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AdjustedAmountDue")
            End Get
        End Property

        Public ReadOnly Property ReportNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReportName")
            End Get
        End Property

        Public ReadOnly Property MemberColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Member")
            End Get
        End Property

        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted but not yet accepted. The
        ''' count can therefore exceed the number of rows whose values can still be read.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Indexes Rows by position and casts the result to InvoiceRow. An index outside 0 to Count
        ''' - 1 throws. A row at that position whose state is Deleted is still returned, but its
        ''' property getters throw.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As InvoiceRow
            Get
                Return CType(Me.Rows(index), InvoiceRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised from the OnRow overrides below after the matching untyped DataTable event.
        ''' Untyped RowChanging and RowChanged handlers therefore run before these typed ones.
        ''' </summary>
        Public Event InvoiceRowChanging As InvoiceRowChangeEventHandler
        Public Event InvoiceRowChanged As InvoiceRowChangeEventHandler
        Public Event InvoiceRowDeleting As InvoiceRowChangeEventHandler
        Public Event InvoiceRowDeleted As InvoiceRowChangeEventHandler

        ''' <summary>
        ''' Adds a row made by NewInvoiceRow or this table's NewRow. The row must be detached and
        ''' created by this table, otherwise Rows.Add throws. Adding raises the Changing and Changed
        ''' events with Action Add.
        ''' </summary>
        Public Overloads Sub AddInvoiceRow(ByVal row As InvoiceRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds, fills and adds a row in one step. All 32 parameters are non-nullable, so this
        ''' overload cannot leave any column as DBNull. For a row with missing values, use
        ''' NewInvoiceRow, set only the known properties, then call the single-argument overload.
        ''' </summary>
        Public Overloads Function AddInvoiceRow(ByVal InvoiceDate As Date, ByVal DateDue As Date, ByVal ProfileID As Integer, ByVal ASF As String, ByVal ItemName As String, ByVal LineItemID As Integer, ByVal InvoiceNum As Decimal, ByVal _Item As String, ByVal ItemNum As Integer, ByVal UnitPrice As Double, ByVal Quantity As Double, ByVal BasePrice As Double, ByVal FlatFee As Double, ByVal Descr As String, ByVal Amount As Double, ByVal Taxable As Boolean, ByVal Options As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ChangedBy As String, ByVal SoldBy As Integer, ByVal ApplyDate As Date, ByVal ServicePeriod_StartPeriod As Date, ByVal ServicePeriod_EndPeriod As Date, ByVal CommissionPercent As Double, ByVal CommissionAmount As Double, ByVal EventSignUpID As Integer, ByVal BillingID As Integer, ByVal PledgeID As Integer, ByVal AdjustedAmountDue As Decimal, ByVal ReportName As String, ByVal Member As Boolean) As InvoiceRow
            Dim row As InvoiceRow = CType(Me.NewRow, InvoiceRow)
            ' Values are matched to columns by position, not by name, so this array's order must
            ' equal the Columns.Add order in the constructor. For example, the seventh element,
            ' InvoiceNum, lands in the seventh column. If ASF and ItemName were swapped in the
            ' constructor, each string would be stored silently in the other's column, since both
            ' are String.
            row.ItemArray = New Object() {InvoiceDate, DateDue, ProfileID, ASF, ItemName, LineItemID, InvoiceNum, _Item, ItemNum, UnitPrice, Quantity, BasePrice, FlatFee, Descr, Amount, Taxable, Options, DateCreated, DateChanged, ChangedBy, SoldBy, ApplyDate, ServicePeriod_StartPeriod, ServicePeriod_EndPeriod, CommissionPercent, CommissionAmount, EventSignUpID, BillingID, PledgeID, AdjustedAmountDue, ReportName, Member}
            ' Add moves the filled row into Rows with state Added, so a later adapter Update
            ' treats it as an insert.
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row whose columns all start as DBNull, since the constructor sets no
        ''' defaults. The row is not in Rows and is not counted until it is passed to AddInvoiceRow.
        ''' </summary>
        Public Function NewInvoiceRow() As InvoiceRow
            Return CType(Me.NewRow, InvoiceRow)
        End Function

        ''' <summary>
        ''' Rows.Remove drops the row at once, the same as Delete followed by AcceptChanges on that
        ''' row. No Deleted row is left for a later adapter Update to turn into a database delete.
        ''' Passing a row not in this table's Rows throws.
        ''' </summary>
        Public Sub RemoveInvoiceRow(ByVal row As InvoiceRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Lets For Each run directly over the table. Items come back typed as DataRow but are
        ''' InvoiceRow instances, and rows marked Deleted are included.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable.Clone and Copy call this to create the new table, so copies stay
        ''' InvoiceDataTable and the cast in InitVars holds.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New InvoiceDataTable()
        End Function

        ''' <summary>
        ''' The base NewRow calls this. Returning InvoiceRow here is what makes the CType casts in
        ''' Item, AddInvoiceRow and NewInvoiceRow succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New InvoiceRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base class which row type to use when it creates arrays of rows, so such
        ''' arrays hold InvoiceRow entries.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(InvoiceRow)
        End Function

        ''' <summary>
        ''' The cast of e.Row works because every row of this table is created by NewRowFromBuilder.
        ''' The Action is passed through unchanged, for example Add, Change, Commit or Rollback.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent InvoiceRowChanged(Me, New InvoiceRowChangeEvent(CType(e.Row, InvoiceRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before a change is applied. An exception thrown from a handler here propagates to
        ''' the code that made the change, and that change does not take effect.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent InvoiceRowChanging(Me, New InvoiceRowChangeEvent(CType(e.Row, InvoiceRow), e.Action))
        End Sub

        ''' <summary>
        ''' By the time this fires, the row's state is Deleted. Handlers can still use the row
        ''' reference, but its property getters throw, so read values in InvoiceRowDeleting instead.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent InvoiceRowDeleted(Me, New InvoiceRowChangeEvent(CType(e.Row, InvoiceRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires while the row still holds its current values, making it the last point where a
        ''' handler can read them before the deletion.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent InvoiceRowDeleting(Me, New InvoiceRowChangeEvent(CType(e.Row, InvoiceRow), e.Action))
        End Sub
    End Class

    Partial Public Class InvoiceRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Set once from the owning table and used by every property to reach its column. A row
        ''' never moves to another table, so this reference stays valid for the row's life.
        ''' </summary>
        Private tableInvoice As InvoiceDataTable

        ''' <summary>
        ''' Friend, so rows are created only through the table's NewRow path via NewRowFromBuilder.
        ''' The base constructor has already set Me.Table, which is why the cast can run here.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInvoice = CType(Me.Table, InvoiceDataTable)
        End Sub

        ''' <summary>
        ''' Like every typed property below, the getter casts the raw value directly, so reading a
        ''' column that holds DBNull throws InvalidCastException; check IsInvoiceDateNull first. On
        ''' a row already in the table, and outside an edit begun with BeginEdit, the setter raises
        ''' the table's Changing and Changed events with Action Change.
        ''' </summary>
        Public Property InvoiceDate() As Date
            Get
                Return CType(Me(Me.tableInvoice.InvoiceDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableInvoice.InvoiceDateColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Tests for DBNull without converting the value; this is the guard to call before the
        ''' InvoiceDate getter.
        ''' </summary>
        Public Function IsInvoiceDateNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.InvoiceDateColumn)
        End Function

        ''' <summary>
        ''' Storing DBNull is the only way to empty a Date column through this class. Assigning
        ''' Nothing to the Date setter stores Date's default value, not DBNull.
        ''' </summary>
        Public Sub SetInvoiceDateNull()
            Me(Me.tableInvoice.InvoiceDateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DateDue has no rule tying it to InvoiceDate, so a due date earlier than the invoice date
        ''' is accepted as it is.
        ''' </summary>
        Public Property DateDue() As Date
            Get
                Return CType(Me(Me.tableInvoice.DateDueColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableInvoice.DateDueColumn) = value
            End Set
        End Property

        Public Function IsDateDueNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DateDueColumn)
        End Function

        Public Sub SetDateDueNull()
            Me(Me.tableInvoice.DateDueColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ProfileID and the other Integer identifiers are plain values here; no relation or
        ''' constraint checks them against any other table.
        ''' </summary>
        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableInvoice.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableInvoice.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableInvoice.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' For String columns the getter does not turn DBNull into Nothing or an empty string; it
        ''' throws like the others. Test IsASFNull before reading.
        ''' </summary>
        Public Property ASF() As String
            Get
                Return CType(Me(Me.tableInvoice.ASFColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.ASFColumn) = value
            End Set
        End Property

        Public Function IsASFNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ASFColumn)
        End Function

        Public Sub SetASFNull()
            Me(Me.tableInvoice.ASFColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ItemName and the column exposed as _Item are separate String columns; setting one never
        ''' changes the other.
        ''' </summary>
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tableInvoice.ItemNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.ItemNameColumn) = value
            End Set
        End Property

        Public Function IsItemNameNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ItemNameColumn)
        End Function

        Public Sub SetItemNameNull()
            Me(Me.tableInvoice.ItemNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Nothing in the table keeps LineItemID unique, so two rows may share a value and a search
        ''' by it can match more than one row.
        ''' </summary>
        Public Property LineItemID() As Integer
            Get
                Return CType(Me(Me.tableInvoice.LineItemIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableInvoice.LineItemIDColumn) = value
            End Set
        End Property

        Public Function IsLineItemIDNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.LineItemIDColumn)
        End Function

        Public Sub SetLineItemIDNull()
            Me(Me.tableInvoice.LineItemIDColumn) = System.Convert.DBNull
        End Sub

        Public Property InvoiceNum() As Decimal
            Get
                Return CType(Me(Me.tableInvoice.InvoiceNumColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableInvoice.InvoiceNumColumn) = value
            End Set
        End Property

        Public Function IsInvoiceNumNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.InvoiceNumColumn)
        End Function

        Public Sub SetInvoiceNumNull()
            Me(Me.tableInvoice.InvoiceNumColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The property is named _Item, while its helpers IsItemNull and SetItemNull are named
        ''' after the column; see ItemColumn.
        ''' </summary>
        Public Property _Item() As String
            Get
                Return CType(Me(Me.tableInvoice.ItemColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.ItemColumn) = value
            End Set
        End Property

        Public Function IsItemNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ItemColumn)
        End Function

        Public Sub SetItemNull()
            Me(Me.tableInvoice.ItemColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ItemNum is an Integer column that is independent of the String column behind _Item; no
        ''' code here keeps the two consistent.
        ''' </summary>
        Public Property ItemNum() As Integer
            Get
                Return CType(Me(Me.tableInvoice.ItemNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableInvoice.ItemNumColumn) = value
            End Set
        End Property

        Public Function IsItemNumNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ItemNumColumn)
        End Function

        Public Sub SetItemNumNull()
            Me(Me.tableInvoice.ItemNumColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' UnitPrice, Quantity, BasePrice, FlatFee and Amount are stored independently, with no
        ''' expression column tying them together. For example, setting UnitPrice to 10 and Quantity
        ''' to 3 leaves Amount at whatever it held, not 30, so any total must be computed and
        ''' assigned by the caller.
        ''' </summary>
        Public Property UnitPrice() As Double
            Get
                Return CType(Me(Me.tableInvoice.UnitPriceColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableInvoice.UnitPriceColumn) = value
            End Set
        End Property

        Public Function IsUnitPriceNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.UnitPriceColumn)
        End Function

        Public Sub SetUnitPriceNull()
            Me(Me.tableInvoice.UnitPriceColumn) = System.Convert.DBNull
        End Sub

        Public Property Quantity() As Double
            Get
                Return CType(Me(Me.tableInvoice.QuantityColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableInvoice.QuantityColumn) = value
            End Set
        End Property

        Public Function IsQuantityNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.QuantityColumn)
        End Function

        Public Sub SetQuantityNull()
            Me(Me.tableInvoice.QuantityColumn) = System.Convert.DBNull
        End Sub

        Public Property BasePrice() As Double
            Get
                Return CType(Me(Me.tableInvoice.BasePriceColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableInvoice.BasePriceColumn) = value
            End Set
        End Property

        Public Function IsBasePriceNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.BasePriceColumn)
        End Function

        Public Sub SetBasePriceNull()
            Me(Me.tableInvoice.BasePriceColumn) = System.Convert.DBNull
        End Sub

        Public Property FlatFee() As Double
            Get
                Return CType(Me(Me.tableInvoice.FlatFeeColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableInvoice.FlatFeeColumn) = value
            End Set
        End Property

        Public Function IsFlatFeeNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.FlatFeeColumn)
        End Function

        Public Sub SetFlatFeeNull()
            Me(Me.tableInvoice.FlatFeeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Descr, Options and ReportName are free String columns with no length limit set on them
        ''' here; any limit comes only from wherever the values are stored.
        ''' </summary>
        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableInvoice.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableInvoice.DescrColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Amount is Double, while AdjustedAmountDue is Decimal, so comparing or subtracting the
        ''' two needs an explicit conversion.
        ''' </summary>
        Public Property Amount() As Double
            Get
                Return CType(Me(Me.tableInvoice.AmountColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableInvoice.AmountColumn) = value
            End Set
        End Property

        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.AmountColumn)
        End Function

        Public Sub SetAmountNull()
            Me(Me.tableInvoice.AmountColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Taxable can hold three states: True, False or DBNull. IsTaxableNull identifies the null
        ''' case, because the getter throws on DBNull rather than returning False.
        ''' </summary>
        Public Property Taxable() As Boolean
            Get
                Return CType(Me(Me.tableInvoice.TaxableColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableInvoice.TaxableColumn) = value
            End Set
        End Property

        Public Function IsTaxableNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.TaxableColumn)
        End Function

        Public Sub SetTaxableNull()
            Me(Me.tableInvoice.TaxableColumn) = System.Convert.DBNull
        End Sub

        Public Property Options() As String
            Get
                Return CType(Me(Me.tableInvoice.OptionsColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.OptionsColumn) = value
            End Set
        End Property

        Public Function IsOptionsNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.OptionsColumn)
        End Function

        Public Sub SetOptionsNull()
            Me(Me.tableInvoice.OptionsColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DateCreated, DateChanged and ChangedBy are not stamped automatically by any setter in
        ''' this class; they keep whatever was loaded or assigned.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableInvoice.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableInvoice.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableInvoice.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableInvoice.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableInvoice.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableInvoice.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Return CType(Me(Me.tableInvoice.ChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableInvoice.ChangedByColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' SoldBy is an Integer, unlike ChangedBy, which is a String; the two columns are not
        ''' linked here.
        ''' </summary>
        Public Property SoldBy() As Integer
            Get
                Return CType(Me(Me.tableInvoice.SoldByColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableInvoice.SoldByColumn) = value
            End Set
        End Property

        Public Function IsSoldByNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.SoldByColumn)
        End Function

        Public Sub SetSoldByNull()
            Me(Me.tableInvoice.SoldByColumn) = System.Convert.DBNull
        End Sub

        Public Property ApplyDate() As Date
            Get
                Return CType(Me(Me.tableInvoice.ApplyDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableInvoice.ApplyDateColumn) = value
            End Set
        End Property

        Public Function IsApplyDateNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ApplyDateColumn)
        End Function

        Public Sub SetApplyDateNull()
            Me(Me.tableInvoice.ApplyDateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The start and end of the service period are separate columns with no check between them,
        ''' so an end earlier than the start is accepted.
        ''' </summary>
        Public Property ServicePeriod_StartPeriod() As Date
            Get
                Return CType(Me(Me.tableInvoice.ServicePeriod_StartPeriodColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableInvoice.ServicePeriod_StartPeriodColumn) = value
            End Set
        End Property

        Public Function IsServicePeriod_StartPeriodNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ServicePeriod_StartPeriodColumn)
        End Function

        Public Sub SetServicePeriod_StartPeriodNull()
            Me(Me.tableInvoice.ServicePeriod_StartPeriodColumn) = System.Convert.DBNull
        End Sub

        Public Property ServicePeriod_EndPeriod() As Date
            Get
                Return CType(Me(Me.tableInvoice.ServicePeriod_EndPeriodColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableInvoice.ServicePeriod_EndPeriodColumn) = value
            End Set
        End Property

        Public Function IsServicePeriod_EndPeriodNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ServicePeriod_EndPeriodColumn)
        End Function

        Public Sub SetServicePeriod_EndPeriodNull()
            Me(Me.tableInvoice.ServicePeriod_EndPeriodColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' CommissionAmount is not derived from CommissionPercent and Amount anywhere in this
        ''' class. Changing the percent leaves the stored amount as it was until the caller sets it
        ''' too.
        ''' </summary>
        Public Property CommissionPercent() As Double
            Get
                Return CType(Me(Me.tableInvoice.CommissionPercentColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableInvoice.CommissionPercentColumn) = value
            End Set
        End Property

        Public Function IsCommissionPercentNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.CommissionPercentColumn)
        End Function

        Public Sub SetCommissionPercentNull()
            Me(Me.tableInvoice.CommissionPercentColumn) = System.Convert.DBNull
        End Sub

        Public Property CommissionAmount() As Double
            Get
                Return CType(Me(Me.tableInvoice.CommissionAmountColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableInvoice.CommissionAmountColumn) = value
            End Set
        End Property

        Public Function IsCommissionAmountNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.CommissionAmountColumn)
        End Function

        Public Sub SetCommissionAmountNull()
            Me(Me.tableInvoice.CommissionAmountColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' EventSignUpID, BillingID and PledgeID are separate nullable integers. Nothing here
        ''' requires exactly one of them to be set, so a row may carry several of them or none.
        ''' </summary>
        Public Property EventSignUpID() As Integer
            Get
                Return CType(Me(Me.tableInvoice.EventSignUpIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableInvoice.EventSignUpIDColumn) = value
            End Set
        End Property

        Public Function IsEventSignUpIDNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.EventSignUpIDColumn)
        End Function

        Public Sub SetEventSignUpIDNull()
            Me(Me.tableInvoice.EventSignUpIDColumn) = System.Convert.DBNull
        End Sub

        Public Property BillingID() As Integer
            Get
                Return CType(Me(Me.tableInvoice.BillingIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableInvoice.BillingIDColumn) = value
            End Set
        End Property

        Public Function IsBillingIDNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillingIDColumn)
        End Function

        Public Sub SetBillingIDNull()
            Me(Me.tableInvoice.BillingIDColumn) = System.Convert.DBNull
        End Sub

        Public Property PledgeID() As Integer
            Get
                Return CType(Me(Me.tableInvoice.PledgeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableInvoice.PledgeIDColumn) = value
            End Set
        End Property

        Public Function IsPledgeIDNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.PledgeIDColumn)
        End Function

        Public Sub SetPledgeIDNull()
            Me(Me.tableInvoice.PledgeIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The getter casts to Decimal to match the column. As with the other columns, a DBNull
        ''' value throws here, so check IsAdjustedAmountDueNull first.
        ''' </summary>
        Public Property AdjustedAmountDue() As Decimal
            Get
                Return CType(Me(Me.tableInvoice.AdjustedAmountDueColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableInvoice.AdjustedAmountDueColumn) = value
            End Set
        End Property

        Public Function IsAdjustedAmountDueNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.AdjustedAmountDueColumn)
        End Function

        Public Sub SetAdjustedAmountDueNull()
            Me(Me.tableInvoice.AdjustedAmountDueColumn) = System.Convert.DBNull
        End Sub

        Public Property ReportName() As String
            Get
                Return CType(Me(Me.tableInvoice.ReportNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.ReportNameColumn) = value
            End Set
        End Property

        Public Function IsReportNameNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ReportNameColumn)
        End Function

        Public Sub SetReportNameNull()
            Me(Me.tableInvoice.ReportNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Member is a three-state Boolean, like Taxable. Code that treats a missing value as False
        ''' must check IsMemberNull itself.
        ''' </summary>
        Public Property Member() As Boolean
            Get
                Return CType(Me(Me.tableInvoice.MemberColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableInvoice.MemberColumn) = value
            End Set
        End Property

        Public Function IsMemberNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.MemberColumn)
        End Function

        Public Sub SetMemberNull()
            Me(Me.tableInvoice.MemberColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event argument for the four typed row events. It carries the row together with the
    ''' DataRowAction that the base table reported, unchanged.
    ''' </summary>
    Public Class InvoiceRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As InvoiceRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Stores both values as given without checking them, so the row may be in any state,
        ''' including Deleted when the argument comes from OnRowDeleted.
        ''' </summary>
        Public Sub New(ByVal row As InvoiceRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' This is the same row object the table holds, not a copy. Changes made through it alter
        ''' the table and raise its events again.
        ''' </summary>
        Public ReadOnly Property Row() As InvoiceRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Lets one handler attached to several of the events tell the cases apart, for example Add
        ''' from Change in InvoiceRowChanged, or Delete in the deleting events.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
