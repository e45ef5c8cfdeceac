''' <summary>
''' Typed DataSet dsCCPayments2: CC_Payment.
''' Tables and columns are those that IG_CCPayment, frmCreditCardPayments, frmCreditCardRefunds select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsCCPayments2")>
Partial Public Class dsCCPayments2
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Typed reference to the table this data set owns. The constructor sets it, and InitVars sets
    ''' it again on a clone so that it points at the table in the clone's own Tables collection.
    ''' </summary>
    Private tableCC_Payment As CC_PaymentDataTable

    ''' <summary>
    ''' Builds the data set with exactly one table. The table is created under the name
    ''' "CC_Payment", which is the name InitVars later uses to find it again.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName and Namespace are what ADO.NET writes as the root element name and XML
        ' namespace when the set is serialized with WriteXml or GetXml. They are also what it
        ' expects when reading XML back with ReadXml.
        Me.DataSetName = "dsCCPayments2"
        Me.Namespace = "http://www.tempuri.org/dsCCPayments2.xsd"
        Me.tableCC_Payment = New CC_PaymentDataTable()
        ' Registering the table in the base Tables collection is what makes it take part in data
        ' set operations such as Clone, Merge, AcceptChanges, GetChanges and XML serialization.
        ' Holding it only in the field would give none of that.
        MyBase.Tables.Add(Me.tableCC_Payment)
    End Sub

    ''' <summary>
    ''' Browsable(False) hides the property from the property grid. Content visibility tells the
    ''' designer to serialize the table's contents rather than assign the property, which it cannot
    ''' do because the property is read-only.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CC_Payment() As CC_PaymentDataTable
        Get
            ' Returns the cached field without looking the table up by name. If a caller removed
            ' the table from Tables, this would still hand back the removed table object.
            Return Me.tableCC_Payment
        End Get
    End Property

    ''' <summary>
    ''' DataSet.Clone copies the schema (tables, columns, constraints) but no rows. The copy is
    ''' built as a new dsCCPayments2, so the cast to this type holds.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsCCPayments2 = CType(MyBase.Clone, dsCCPayments2)
        ' The clone's field was set by its own constructor, and its Tables collection ends up
        ' holding the schema copy. InitVars re-reads the table by name so that the CC_Payment
        ' property returns the table the clone actually contains.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by its name "CC_Payment". If no table of that name exists, the field
    ''' becomes Nothing. If one exists but is not a CC_PaymentDataTable, the CType throws
    ''' InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableCC_Payment = CType(MyBase.Tables("CC_Payment"), CC_PaymentDataTable)
    End Sub

    ''' <summary>
    ''' Shared signature of the four row events on CC_PaymentDataTable. Each handler receives the
    ''' table as sender and a CC_PaymentRowChangeEvent carrying the typed row and the DataRowAction.
    ''' </summary>
    Public Delegate Sub CC_PaymentRowChangeEventHandler(ByVal sender As Object, ByVal e As CC_PaymentRowChangeEvent)

    <System.Serializable()>
    Partial Public Class CC_PaymentDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Creates the table named "CC_Payment" with 29 columns. The order in which they are added
        ''' fixes each column's ordinal, and AddCC_PaymentRow fills rows positionally in exactly
        ''' this order, so reordering, inserting or removing a column here must be mirrored in its
        ''' ItemArray. No primary key, unique constraint or default value is declared. Every column
        ''' therefore accepts DBNull, a new row starts with DBNull in every column, and duplicate
        ''' CC_PaymentID values are not rejected.
        ''' </summary>
        Public Sub New()
            MyBase.New("CC_Payment")
            ' Ordinal 0. Every other column's position follows from the order of these Add calls.
            Me.Columns.Add("CC_TransactionID", GetType(Integer))
            Me.Columns.Add("ASF", GetType(String))
            Me.Columns.Add("CC_PaymentID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("PaymentHeaderID", GetType(Integer))
            Me.Columns.Add("PaymentDate", GetType(Date))
            ' Amount is stored as a Double. Values assigned through the row or through
            ' AddCC_PaymentRow are kept as Double, not rounded to a fixed number of decimal
            ' places.
            Me.Columns.Add("Amount", GetType(Double))
            Me.Columns.Add("CardType", GetType(String))
            ' CardNum is a String column, so the table keeps any text exactly as given; it does
            ' not check length or format.
            Me.Columns.Add("CardNum", GetType(String))
            Me.Columns.Add("NameOnCard", GetType(String))
            Me.Columns.Add("Address1", GetType(String))
            Me.Columns.Add("Address2", GetType(String))
            Me.Columns.Add("City", GetType(String))
            Me.Columns.Add("State", GetType(String))
            Me.Columns.Add("Zip", GetType(String))
            Me.Columns.Add("ZipExt", GetType(String))
            Me.Columns.Add("Country", GetType(String))
            ' PIN is held as text, so leading zeros survive; a value such as "0042" stays "0042",
            ' whereas a numeric column would keep only 42.
            Me.Columns.Add("PIN", GetType(String))
            Me.Columns.Add("PhoneNum", GetType(String))
            ' ValidThrough is text, not a Date. The table accepts any string here, and comparing
            ' or sorting on it works as string comparison, not as date comparison.
            Me.Columns.Add("ValidThrough", GetType(String))
            Me.Columns.Add("Notes", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ChangedBy", GetType(String))
            Me.Columns.Add("TransactionResult", GetType(String))
            ' Processed is a Boolean that can also be DBNull, so the column has three states. A
            ' missing value is not the same as False.
            Me.Columns.Add("Processed", GetType(Boolean))
            ' InvoiceNum is a Decimal even though it is named as a number label. It is compared
            ' and sorted numerically.
            Me.Columns.Add("InvoiceNum", GetType(Decimal))
            Me.Columns.Add("RevenueItem", GetType(String))
            ' Last column, at ordinal 28. It matches the final element of the ItemArray in
            ' AddCC_PaymentRow.
            Me.Columns.Add("CCGatewayID", GetType(Integer))
        End Sub

        ''' <summary>
        ''' Each column accessor does a name lookup in the Columns collection on every call, rather
        ''' than caching the column. It returns Nothing if the column has been removed. The row
        ''' properties call these accessors on every get and set.
        ''' </summary>
        Public ReadOnly Property CC_TransactionIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CC_TransactionID")
            End Get
        End Property

        Public ReadOnly Property ASFColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ASF")
            End Get
        End Property

        Public ReadOnly Property CC_PaymentIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CC_PaymentID")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property PaymentHeaderIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PaymentHeaderID")
            End Get
        End Property

        Public ReadOnly Property PaymentDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PaymentDate")
            End Get
        End Property

        Public ReadOnly Property AmountColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Amount")
            End Get
        End Property

        Public ReadOnly Property CardTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CardType")
            End Get
        End Property

        Public ReadOnly Property CardNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CardNum")
            End Get
        End Property

        Public ReadOnly Property NameOnCardColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("NameOnCard")
            End Get
        End Property

        Public ReadOnly Property Address1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Address1")
            End Get
        End Property

        Public ReadOnly Property Address2Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Address2")
            End Get
        End Property

        Public ReadOnly Property CityColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("City")
            End Get
        End Property

        Public ReadOnly Property StateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("State")
            End Get
        End Property

        Public ReadOnly Property ZipColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Zip")
            End Get
        End Property

        Public ReadOnly Property ZipExtColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ZipExt")
            End Get
        End Property

        Public ReadOnly Property CountryColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Country")
            End Get
        End Property

        Public ReadOnly Property PINColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PIN")
            End Get
        End Property

        Public ReadOnly Property PhoneNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PhoneNum")
            End Get
        End Property

        Public ReadOnly Property ValidThroughColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ValidThrough")
            End Get
        End Property

        Public ReadOnly Property NotesColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Notes")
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

        Public ReadOnly Property TransactionResultColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TransactionResult")
            End Get
        End Property

        Public ReadOnly Property ProcessedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Processed")
            End Get
        End Property

        Public ReadOnly Property InvoiceNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvoiceNum")
            End Get
        End Property

        Public ReadOnly Property RevenueItemColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RevenueItem")
            End Get
        End Property

        Public ReadOnly Property CCGatewayIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CCGatewayID")
            End Get
        End Property

        ''' <summary>
        ''' Same as Rows.Count. It includes rows marked Deleted until AcceptChanges removes them, so
        ''' it can exceed the number of rows whose values are readable.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based positional access to the typed row. An index outside 0 to Count - 1 throws
        ''' from the Rows collection. The cast cannot fail because NewRowFromBuilder only ever
        ''' creates CC_PaymentRow. A row at this index may be in the Deleted state, and reading its
        ''' columns then throws.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As CC_PaymentRow
            Get
                Return CType(Me.Rows(index), CC_PaymentRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised from OnRowChanging before a row's proposed values are committed. A handler can
        ''' still inspect the row and the action (Add, Change and so on).
        ''' </summary>
        Public Event CC_PaymentRowChanging As CC_PaymentRowChangeEventHandler
        ''' <summary>
        ''' Raised from OnRowChanged after the change has been applied to the row.
        ''' </summary>
        Public Event CC_PaymentRowChanged As CC_PaymentRowChangeEventHandler
        ''' <summary>
        ''' Raised from OnRowDeleting while the row can still be read, before it is marked Deleted.
        ''' </summary>
        Public Event CC_PaymentRowDeleting As CC_PaymentRowChangeEventHandler
        ''' <summary>
        ''' Raised from OnRowDeleted once the row has been marked Deleted. Column values are then no
        ''' longer readable through the current version.
        ''' </summary>
        Public Event CC_PaymentRowDeleted As CC_PaymentRowChangeEventHandler

        ''' <summary>
        ''' Attaches a row built with NewCC_PaymentRow. Rows.Add throws if the row already belongs
        ''' to a table, including this one, and the row's state becomes Added.
        ''' </summary>
        Public Overloads Sub AddCC_PaymentRow(ByVal row As CC_PaymentRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Creates, fills and attaches a row in one call and returns it. Because Date, Integer,
        ''' Double, Boolean and Decimal parameters cannot be Nothing, a row built here always has
        ''' values in those columns. To leave one of them DBNull, use NewCC_PaymentRow, set the
        ''' other fields, call the matching Set...Null, then AddCC_PaymentRow(row).
        ''' </summary>
        Public Overloads Function AddCC_PaymentRow(ByVal CC_TransactionID As Integer, ByVal ASF As String, ByVal CC_PaymentID As Integer, ByVal ProfileID As Integer, ByVal PaymentHeaderID As Integer, ByVal PaymentDate As Date, ByVal Amount As Double, ByVal CardType As String, ByVal CardNum As String, ByVal NameOnCard As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal ZipExt As String, ByVal Country As String, ByVal PIN As String, ByVal PhoneNum As String, ByVal ValidThrough As String, ByVal Notes As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ChangedBy As String, ByVal TransactionResult As String, ByVal Processed As Boolean, ByVal InvoiceNum As Decimal, ByVal RevenueItem As String, ByVal CCGatewayID As Integer) As CC_PaymentRow
            Dim row As CC_PaymentRow = CType(Me.NewRow, CC_PaymentRow)
            ' ItemArray assigns by position, so the 29 values must appear in the column order set
            ' by the constructor. For example, swapping CardType and CardNum here would silently
            ' store each in the other's column, since both are String. An array of a different
            ' length throws.
            row.ItemArray = New Object() {CC_TransactionID, ASF, CC_PaymentID, ProfileID, PaymentHeaderID, PaymentDate, Amount, CardType, CardNum, NameOnCard, Address1, Address2, City, State, Zip, ZipExt, Country, PIN, PhoneNum, ValidThrough, Notes, DateCreated, DateChanged, ChangedBy, TransactionResult, Processed, InvoiceNum, RevenueItem, CCGatewayID}
            ' Adding the row raises RowChanging and RowChanged with action Add, so the typed
            ' events fire before the row is returned.
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row with DBNull in every column. It does not belong to the Rows
        ''' collection until AddCC_PaymentRow(row) is called, so Count is unaffected until then.
        ''' </summary>
        Public Function NewCC_PaymentRow() As CC_PaymentRow
            Return CType(Me.NewRow, CC_PaymentRow)
        End Function

        ''' <summary>
        ''' Rows.Remove detaches the row outright instead of marking it Deleted. It is no longer
        ''' tracked as a change, so a data adapter Update will not issue a DELETE for it. Use the
        ''' row's Delete method when the deletion must reach the database.
        ''' </summary>
        Public Sub RemoveCC_PaymentRow(ByVal row As CC_PaymentRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates the Rows collection, yielding each row as Object, including rows in the
        ''' Deleted state. A For Each with a CC_PaymentRow loop variable casts each item.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Called by the base table when it needs a fresh instance, as in Clone and Copy. The copy
        ''' is therefore a CC_PaymentDataTable rather than a plain DataTable, which the InitVars
        ''' cast depends on.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New CC_PaymentDataTable()
        End Function

        ''' <summary>
        ''' Every row the base table creates, through NewRow, Load, Fill or cloning, comes from
        ''' here. This is why every CType to CC_PaymentRow in this file holds.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New CC_PaymentRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base table the row class, so row arrays it builds itself are typed as
        ''' CC_PaymentRow.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CC_PaymentRow)
        End Function

        ''' <summary>
        ''' Each override calls the base first, so handlers of the untyped DataTable events run
        ''' before the typed event is raised with the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The cast is valid because rows of this table are only ever created through
            ' NewRowFromBuilder.
            RaiseEvent CC_PaymentRowChanged(Me, New CC_PaymentRowChangeEvent(CType(e.Row, CC_PaymentRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Raised before the proposed change is committed. The Action says whether this is an
            ' add, change, commit or rollback.
            MyBase.OnRowChanging(e)
            RaiseEvent CC_PaymentRowChanging(Me, New CC_PaymentRowChangeEvent(CType(e.Row, CC_PaymentRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            ' By the time this runs the row is marked Deleted, so handlers should not read its
            ' current column values.
            MyBase.OnRowDeleted(e)
            RaiseEvent CC_PaymentRowDeleted(Me, New CC_PaymentRowChangeEvent(CType(e.Row, CC_PaymentRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Fires while the row's values are still readable. This is the last point a handler
            ' can copy data from a row being deleted.
            MyBase.OnRowDeleting(e)
            RaiseEvent CC_PaymentRowDeleting(Me, New CC_PaymentRowChangeEvent(CType(e.Row, CC_PaymentRow), e.Action))
        End Sub
    End Class

    Partial Public Class CC_PaymentRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The owning table, captured when the row is built, so the column accessors can be reached
        ''' without casting Me.Table on every property call. A row never moves to another table, so
        ''' the reference stays valid.
        ''' </summary>
        Private tableCC_Payment As CC_PaymentDataTable

        ''' <summary>
        ''' Friend, so only code in this assembly, in practice the table's NewRowFromBuilder,
        ''' constructs rows. The builder is what binds the row to its table.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCC_Payment = CType(Me.Table, CC_PaymentDataTable)
        End Sub

        ''' <summary>
        ''' Every typed getter in this class casts the stored object with CType. When the column
        ''' holds DBNull, the cast throws InvalidCastException instead of returning 0, "" or
        ''' Nothing. Callers must test the matching Is...Null first.
        ''' </summary>
        Public Property CC_TransactionID() As Integer
            Get
                Return CType(Me(Me.tableCC_Payment.CC_TransactionIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Assigning through the indexer raises RowChanging and RowChanged. A row that has
                ' been added moves from Unchanged to Modified.
                Me(Me.tableCC_Payment.CC_TransactionIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' DataRow.IsNull checks the current version of the value. Use it as the guard before
        ''' reading the property.
        ''' </summary>
        Public Function IsCC_TransactionIDNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.CC_TransactionIDColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull, which the column allows because no column in this table sets AllowDBNull
        ''' to False. After this, the CC_TransactionID getter throws until a value is set again.
        ''' </summary>
        Public Sub SetCC_TransactionIDNull()
            Me(Me.tableCC_Payment.CC_TransactionIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ASF() As String
            Get
                ' Even String columns throw when they hold DBNull, because VB cannot convert
                ' DBNull to String. A null Notes or ASF must be checked with the Is...Null method,
                ' not compared to Nothing or "".
                Return CType(Me(Me.tableCC_Payment.ASFColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCC_Payment.ASFColumn) = value
            End Set
        End Property

        Public Function IsASFNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.ASFColumn)
        End Function

        Public Sub SetASFNull()
            Me(Me.tableCC_Payment.ASFColumn) = System.Convert.DBNull
        End Sub

        Public Property CC_PaymentID() As Integer
            Get
                ' Same DBNull rule as CC_TransactionID. A row made with NewCC_PaymentRow has no
                ' CC_PaymentID until one is set, so reading it first throws.
                Return CType(Me(Me.tableCC_Payment.CC_PaymentIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCC_Payment.CC_PaymentIDColumn) = value
            End Set
        End Property

        Public Function IsCC_PaymentIDNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.CC_PaymentIDColumn)
        End Function

        Public Sub SetCC_PaymentIDNull()
            Me(Me.tableCC_Payment.CC_PaymentIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableCC_Payment.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCC_Payment.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableCC_Payment.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property PaymentHeaderID() As Integer
            Get
                Return CType(Me(Me.tableCC_Payment.PaymentHeaderIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCC_Payment.PaymentHeaderIDColumn) = value
            End Set
        End Property

        Public Function IsPaymentHeaderIDNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.PaymentHeaderIDColumn)
        End Function

        Public Sub SetPaymentHeaderIDNull()
            Me(Me.tableCC_Payment.PaymentHeaderIDColumn) = System.Convert.DBNull
        End Sub

        Public Property PaymentDate() As Date
            Get
                ' Returns the Date as stored. This property does no time-zone or date-only
                ' trimming.
                Return CType(Me(Me.tableCC_Payment.PaymentDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCC_Payment.PaymentDateColumn) = value
            End Set
        End Property

        Public Function IsPaymentDateNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.PaymentDateColumn)
        End Function

        Public Sub SetPaymentDateNull()
            Me(Me.tableCC_Payment.PaymentDateColumn) = System.Convert.DBNull
        End Sub

        Public Property Amount() As Double
            Get
                ' Reads back the Double stored in Amount. A new row from NewCC_PaymentRow has
                ' DBNull here, so this throws until Amount is assigned.
                Return CType(Me(Me.tableCC_Payment.AmountColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableCC_Payment.AmountColumn) = value
            End Set
        End Property

        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.AmountColumn)
        End Function

        Public Sub SetAmountNull()
            Me(Me.tableCC_Payment.AmountColumn) = System.Convert.DBNull
        End Sub

        Public Property CardType() As String
            Get
                Return CType(Me(Me.tableCC_Payment.CardTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCC_Payment.CardTypeColumn) = value
            End Set
        End Property

        Public Function IsCardTypeNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.CardTypeColumn)
        End Function

        Public Sub SetCardTypeNull()
            Me(Me.tableCC_Payment.CardTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property CardNum() As String
            Get
                ' Returns the card number text exactly as stored. An empty string and DBNull are
                ' different states, and only DBNull makes this getter throw.
                Return CType(Me(Me.tableCC_Payment.CardNumColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCC_Payment.CardNumColumn) = value
            End Set
        End Property

        Public Function IsCardNumNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.CardNumColumn)
        End Function

        Public Sub SetCardNumNull()
            Me(Me.tableCC_Payment.CardNumColumn) = System.Convert.DBNull
        End Sub

        Public Property NameOnCard() As String
            Get
                Return CType(Me(Me.tableCC_Payment.NameOnCardColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCC_Payment.NameOnCardColumn) = value
            End Set
        End Property

        Public Function IsNameOnCardNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.NameOnCardColumn)
        End Function

        Public Sub SetNameOnCardNull()
            Me(Me.tableCC_Payment.NameOnCardColumn) = System.Convert.DBNull
        End Sub

        Public Property Address1() As String
            Get
                Return CType(Me(Me.tableCC_Payment.Address1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCC_Payment.Address1Column) = value
            End Set
        End Property

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableCC_Payment.Address1Column) = System.Convert.DBNull
        End Sub

        Public Property Address2() As String
            Get
                Return CType(Me(Me.tableCC_Payment.Address2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCC_Payment.Address2Column) = value
            End Set
        End Property

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableCC_Payment.Address2Column) = System.Convert.DBNull
        End Sub

        Public Property City() As String
            Get
                Return CType(Me(Me.tableCC_Payment.CityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCC_Payment.CityColumn) = value
            End Set
        End Property

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableCC_Payment.CityColumn) = System.Convert.DBNull
        End Sub

        Public Property State() As String
            Get
                Return CType(Me(Me.tableCC_Payment.StateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCC_Payment.StateColumn) = value
            End Set
        End Property

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableCC_Payment.StateColumn) = System.Convert.DBNull
        End Sub

        Public Property Zip() As String
            Get
                Return CType(Me(Me.tableCC_Payment.ZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCC_Payment.ZipColumn) = value
            End Set
        End Property

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableCC_Payment.ZipColumn) = System.Convert.DBNull
        End Sub

        Public Property ZipExt() As String
            Get
                Return CType(Me(Me.tableCC_Payment.ZipExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCC_Payment.ZipExtColumn) = value
            End Set
        End Property

        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.ZipExtColumn)
        End Function

        Public Sub SetZipExtNull()
            Me(Me.tableCC_Payment.ZipExtColumn) = System.Convert.DBNull
        End Sub

        Public Property Country() As String
            Get
                Return CType(Me(Me.tableCC_Payment.CountryColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCC_Payment.CountryColumn) = value
            End Set
        End Property

        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.CountryColumn)
        End Function

        Public Sub SetCountryNull()
            Me(Me.tableCC_Payment.CountryColumn) = System.Convert.DBNull
        End Sub

        Public Property PIN() As String
            Get
                ' PIN comes back as stored text with leading zeros intact. The getter throws only
                ' when the column holds DBNull.
                Return CType(Me(Me.tableCC_Payment.PINColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCC_Payment.PINColumn) = value
            End Set
        End Property

        Public Function IsPINNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.PINColumn)
        End Function

        Public Sub SetPINNull()
            Me(Me.tableCC_Payment.PINColumn) = System.Convert.DBNull
        End Sub

        Public Property PhoneNum() As String
            Get
                Return CType(Me(Me.tableCC_Payment.PhoneNumColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCC_Payment.PhoneNumColumn) = value
            End Set
        End Property

        Public Function IsPhoneNumNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.PhoneNumColumn)
        End Function

        Public Sub SetPhoneNumNull()
            Me(Me.tableCC_Payment.PhoneNumColumn) = System.Convert.DBNull
        End Sub

        Public Property ValidThrough() As String
            Get
                ' Returns whatever text was stored. No parsing into a date happens here or in the
                ' column.
                Return CType(Me(Me.tableCC_Payment.ValidThroughColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCC_Payment.ValidThroughColumn) = value
            End Set
        End Property

        Public Function IsValidThroughNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.ValidThroughColumn)
        End Function

        Public Sub SetValidThroughNull()
            Me(Me.tableCC_Payment.ValidThroughColumn) = System.Convert.DBNull
        End Sub

        Public Property Notes() As String
            Get
                Return CType(Me(Me.tableCC_Payment.NotesColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCC_Payment.NotesColumn) = value
            End Set
        End Property

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            Me(Me.tableCC_Payment.NotesColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableCC_Payment.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                ' DateCreated and DateChanged are set only by whoever writes them. Nothing in this
                ' class stamps them automatically when a row is added or changed.
                Me(Me.tableCC_Payment.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableCC_Payment.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableCC_Payment.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCC_Payment.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableCC_Payment.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Return CType(Me(Me.tableCC_Payment.ChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCC_Payment.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableCC_Payment.ChangedByColumn) = System.Convert.DBNull
        End Sub

        Public Property TransactionResult() As String
            Get
                Return CType(Me(Me.tableCC_Payment.TransactionResultColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCC_Payment.TransactionResultColumn) = value
            End Set
        End Property

        Public Function IsTransactionResultNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.TransactionResultColumn)
        End Function

        Public Sub SetTransactionResultNull()
            Me(Me.tableCC_Payment.TransactionResultColumn) = System.Convert.DBNull
        End Sub

        Public Property Processed() As Boolean
            Get
                ' Throws on DBNull rather than treating a missing value as False. Callers that
                ' need a plain yes or no must decide how to map the null state, using
                ' IsProcessedNull.
                Return CType(Me(Me.tableCC_Payment.ProcessedColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableCC_Payment.ProcessedColumn) = value
            End Set
        End Property

        Public Function IsProcessedNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.ProcessedColumn)
        End Function

        Public Sub SetProcessedNull()
            Me(Me.tableCC_Payment.ProcessedColumn) = System.Convert.DBNull
        End Sub

        Public Property InvoiceNum() As Decimal
            Get
                ' InvoiceNum comes back as Decimal. Code that needs it as an integer must convert
                ' it explicitly and handle fractional or out-of-range values itself.
                Return CType(Me(Me.tableCC_Payment.InvoiceNumColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCC_Payment.InvoiceNumColumn) = value
            End Set
        End Property

        Public Function IsInvoiceNumNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.InvoiceNumColumn)
        End Function

        Public Sub SetInvoiceNumNull()
            Me(Me.tableCC_Payment.InvoiceNumColumn) = System.Convert.DBNull
        End Sub

        Public Property RevenueItem() As String
            Get
                Return CType(Me(Me.tableCC_Payment.RevenueItemColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCC_Payment.RevenueItemColumn) = value
            End Set
        End Property

        Public Function IsRevenueItemNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.RevenueItemColumn)
        End Function

        Public Sub SetRevenueItemNull()
            Me(Me.tableCC_Payment.RevenueItemColumn) = System.Convert.DBNull
        End Sub

        Public Property CCGatewayID() As Integer
            Get
                ' Last typed accessor, at column ordinal 28. It follows the same DBNull rule as
                ' every other getter.
                Return CType(Me(Me.tableCC_Payment.CCGatewayIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCC_Payment.CCGatewayIDColumn) = value
            End Set
        End Property

        Public Function IsCCGatewayIDNull() As Boolean
            Return Me.IsNull(Me.tableCC_Payment.CCGatewayIDColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull in CCGatewayID. This and every other Set...Null method raise the same
        ''' RowChanging and RowChanged events as a normal assignment.
        ''' </summary>
        Public Sub SetCCGatewayIDNull()
            Me(Me.tableCC_Payment.CCGatewayIDColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event argument passed to the four CC_Payment row events. It pairs the typed row with the
    ''' DataRowAction reported by the base table.
    ''' </summary>
    Public Class CC_PaymentRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As CC_PaymentRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Captures the row and action once. Neither can be changed afterwards, since both
        ''' properties are read-only.
        ''' </summary>
        Public Sub New(ByVal row As CC_PaymentRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' The row that triggered the event. For RowDeleted it is already marked Deleted, so
        ''' reading its current values throws.
        ''' </summary>
        Public ReadOnly Property Row() As CC_PaymentRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Tells a handler why the event fired, for example Add from AddCC_PaymentRow, Change from
        ''' a property setter, or Delete from a row deletion.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
