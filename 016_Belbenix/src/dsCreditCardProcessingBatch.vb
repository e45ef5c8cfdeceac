''' <summary>
''' Typed DataSet dsCreditCardProcessingBatch: CreditCardProcessingBatch.
''' Tables and columns are those that IG_CreditCardPaymentBatching select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsCreditCardProcessingBatch")>
Partial Public Class dsCreditCardProcessingBatch
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Typed reference to the set's only table. It must match the entry named
    ''' "CreditCardProcessingBatch" in Tables, which the constructor and InitVars keep true.
    ''' </summary>
    Private tableCreditCardProcessingBatch As CreditCardProcessingBatchDataTable

    ''' <summary>
    ''' Sets the DataSet name and the XML namespace used when the set is written or read as XML. It
    ''' then builds the table, which defines its own columns, and adds it to Tables.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsCreditCardProcessingBatch"
        Me.Namespace = "http://www.tempuri.org/dsCreditCardProcessingBatch.xsd"
        Me.tableCreditCardProcessingBatch = New CreditCardProcessingBatchDataTable()
        MyBase.Tables.Add(Me.tableCreditCardProcessingBatch)
    End Sub

    ''' <summary>
    ''' Hidden from the property grid. The designer serializes the table's contents, not the
    ''' reference.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CreditCardProcessingBatch() As CreditCardProcessingBatchDataTable
        Get
            Return Me.tableCreditCardProcessingBatch
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies the schema into a fresh instance whose field may still point at the
    ''' table its constructor made. InitVars rereads the field by name, so CreditCardProcessingBatch
    ''' on the clone returns the cloned table.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsCreditCardProcessingBatch = CType(MyBase.Clone, dsCreditCardProcessingBatch)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Returns Nothing into the field if no table has this name, and throws InvalidCastException if
    ''' that table is not a CreditCardProcessingBatchDataTable.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableCreditCardProcessingBatch = CType(MyBase.Tables("CreditCardProcessingBatch"), CreditCardProcessingBatchDataTable)
    End Sub

    ''' <summary>
    ''' Handlers get the table as sender and the typed event args with the affected row and action.
    ''' </summary>
    Public Delegate Sub CreditCardProcessingBatchRowChangeEventHandler(ByVal sender As Object, ByVal e As CreditCardProcessingBatchRowChangeEvent)

    <System.Serializable()>
    Partial Public Class CreditCardProcessingBatchDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Fixes the schema at 21 columns in this order, which is also the ItemArray order used by
        ''' the field-list AddCreditCardProcessingBatchRow. Moving or inserting a column here shifts
        ''' which value lands in which column there. No keys, constraints or defaults are set, so
        ''' every column accepts DBNull.
        ''' </summary>
        Public Sub New()
            MyBase.New("CreditCardProcessingBatch")
            Me.Columns.Add("CC_PaymentID", GetType(Integer))
            Me.Columns.Add("YearExpires", GetType(Integer))
            Me.Columns.Add("MonthExpires", GetType(Integer))
            Me.Columns.Add("TPNOrderID", GetType(Integer))
            Me.Columns.Add("Amount", GetType(Double))
            Me.Columns.Add("CardNumber", GetType(String))
            Me.Columns.Add("TypeOfCard", GetType(String))
            Me.Columns.Add("SecurityCode", GetType(String))
            Me.Columns.Add("Address1", GetType(String))
            Me.Columns.Add("Address2", GetType(String))
            Me.Columns.Add("City", GetType(String))
            Me.Columns.Add("State", GetType(String))
            Me.Columns.Add("Country", GetType(String))
            Me.Columns.Add("Zip", GetType(String))
            Me.Columns.Add("FirstName", GetType(String))
            Me.Columns.Add("LastName", GetType(String))
            Me.Columns.Add("RevenueDescr", GetType(String))
            Me.Columns.Add("RevenueItem", GetType(String))
            Me.Columns.Add("EventID", GetType(Integer))
            Me.Columns.Add("EventName", GetType(String))
            Me.Columns.Add("ChangedBy", GetType(String))
        End Sub

        ''' <summary>
        ''' Each Column property looks the column up by name on every call. The row accessors index
        ''' with the result, so renaming a column in the constructor without renaming it here makes
        ''' them fail.
        ''' </summary>
        Public ReadOnly Property CC_PaymentIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CC_PaymentID")
            End Get
        End Property

        Public ReadOnly Property YearExpiresColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("YearExpires")
            End Get
        End Property

        Public ReadOnly Property MonthExpiresColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MonthExpires")
            End Get
        End Property

        Public ReadOnly Property TPNOrderIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TPNOrderID")
            End Get
        End Property

        ''' <summary>
        ''' Amount is the only Double column; every other numeric column is Integer.
        ''' </summary>
        Public ReadOnly Property AmountColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Amount")
            End Get
        End Property

        ''' <summary>
        ''' CardNumber, like the other text columns, is typed String, so values are stored exactly
        ''' as given, without numeric conversion.
        ''' </summary>
        Public ReadOnly Property CardNumberColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CardNumber")
            End Get
        End Property

        Public ReadOnly Property TypeOfCardColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TypeOfCard")
            End Get
        End Property

        Public ReadOnly Property SecurityCodeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SecurityCode")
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

        Public ReadOnly Property CountryColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Country")
            End Get
        End Property

        Public ReadOnly Property ZipColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Zip")
            End Get
        End Property

        Public ReadOnly Property FirstNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("FirstName")
            End Get
        End Property

        Public ReadOnly Property LastNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("LastName")
            End Get
        End Property

        Public ReadOnly Property RevenueDescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RevenueDescr")
            End Get
        End Property

        Public ReadOnly Property RevenueItemColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RevenueItem")
            End Get
        End Property

        Public ReadOnly Property EventIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EventID")
            End Get
        End Property

        Public ReadOnly Property EventNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EventName")
            End Get
        End Property

        Public ReadOnly Property ChangedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ChangedBy")
            End Get
        End Property

        ''' <summary>
        ''' Hidden from the designer. It reports Rows.Count, which still includes rows marked
        ''' deleted until AcceptChanges.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based typed access; an index outside 0 to Count - 1 throws from Rows.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As CreditCardProcessingBatchRow
            Get
                Return CType(Me.Rows(index), CreditCardProcessingBatchRow)
            End Get
        End Property

        ''' <summary>
        ''' The overrides at the end of this class raise these events after the matching base
        ''' events, passing the row cast to CreditCardProcessingBatchRow.
        ''' </summary>
        Public Event CreditCardProcessingBatchRowChanging As CreditCardProcessingBatchRowChangeEventHandler
        Public Event CreditCardProcessingBatchRowChanged As CreditCardProcessingBatchRowChangeEventHandler
        Public Event CreditCardProcessingBatchRowDeleting As CreditCardProcessingBatchRowChangeEventHandler
        Public Event CreditCardProcessingBatchRowDeleted As CreditCardProcessingBatchRowChangeEventHandler

        ''' <summary>
        ''' Adds a row made by NewCreditCardProcessingBatchRow. A row already in a table makes
        ''' Rows.Add throw ArgumentException.
        ''' </summary>
        Public Overloads Sub AddCreditCardProcessingBatchRow(ByVal row As CreditCardProcessingBatchRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds, fills and adds a row in one call. Arguments map by position to the constructor's
        ''' column order. For example, the first argument goes to index 0, CC_PaymentID, and the
        ''' nineteenth goes to index 18, EventID.
        ''' </summary>
        Public Overloads Function AddCreditCardProcessingBatchRow(ByVal CC_PaymentID As Integer, ByVal YearExpires As Integer, ByVal MonthExpires As Integer, ByVal TPNOrderID As Integer, ByVal Amount As Double, ByVal CardNumber As String, ByVal TypeOfCard As String, ByVal SecurityCode As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Country As String, ByVal Zip As String, ByVal FirstName As String, ByVal LastName As String, ByVal RevenueDescr As String, ByVal RevenueItem As String, ByVal EventID As Integer, ByVal EventName As String, ByVal ChangedBy As String) As CreditCardProcessingBatchRow
            Dim row As CreditCardProcessingBatchRow = CType(Me.NewRow, CreditCardProcessingBatchRow)
            ' The array has one slot per column, 21 in all, in column order. Because each
            ' parameter already has its column's type, no conversion is needed.
            row.ItemArray = New Object() {CC_PaymentID, YearExpires, MonthExpires, TPNOrderID, Amount, CardNumber, TypeOfCard, SecurityCode, Address1, Address2, City, State, Country, Zip, FirstName, LastName, RevenueDescr, RevenueItem, EventID, EventName, ChangedBy}
            ' Adding raises the Changing and Changed events with action Add, so the typed handlers
            ' see the new row here.
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The row is detached and all its fields are DBNull until set. It joins the table only
        ''' through AddCreditCardProcessingBatchRow.
        ''' </summary>
        Public Function NewCreditCardProcessingBatchRow() As CreditCardProcessingBatchRow
            Return CType(Me.NewRow, CreditCardProcessingBatchRow)
        End Function

        ''' <summary>
        ''' Detaches the row without a deleted state, so an adapter update has nothing to delete for
        ''' it. Use the row's Delete when the removal must be saved.
        ''' </summary>
        Public Sub RemoveCreditCardProcessingBatchRow(ByVal row As CreditCardProcessingBatchRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Rows come back typed as Object; cast each to CreditCardProcessingBatchRow to use the
        ''' typed accessors.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base uses this for Clone and Copy of the table, so copies keep the typed columns and
        ''' accessors.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New CreditCardProcessingBatchDataTable()
        End Function

        ''' <summary>
        ''' Every NewRow goes through this factory, so the casts to CreditCardProcessingBatchRow in
        ''' this class hold for rows this table creates.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New CreditCardProcessingBatchRow(builder)
        End Function

        ''' <summary>
        ''' Lets the base create typed row arrays, for example for Select results.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CreditCardProcessingBatchRow)
        End Function

        ''' <summary>
        ''' Plain RowChanged subscribers run inside the base call, ahead of the typed event.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CreditCardProcessingBatchRowChanged(Me, New CreditCardProcessingBatchRowChangeEvent(CType(e.Row, CreditCardProcessingBatchRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before a change is committed. An exception from any Changing handler propagates to
        ''' the code that changed the row.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CreditCardProcessingBatchRowChanging(Me, New CreditCardProcessingBatchRowChangeEvent(CType(e.Row, CreditCardProcessingBatchRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised after the row is marked deleted. Its current values then throw
        ''' DeletedRowInaccessibleException, while DataRowVersion.Original can still be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CreditCardProcessingBatchRowDeleted(Me, New CreditCardProcessingBatchRowChangeEvent(CType(e.Row, CreditCardProcessingBatchRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the delete takes effect, while the row's values can still be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CreditCardProcessingBatchRowDeleting(Me, New CreditCardProcessingBatchRowChangeEvent(CType(e.Row, CreditCardProcessingBatchRow), e.Action))
        End Sub
    End Class

    Partial Public Class CreditCardProcessingBatchRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The owning table in typed form. Every accessor below reaches its DataColumn through this
        ''' field.
        ''' </summary>
        Private tableCreditCardProcessingBatch As CreditCardProcessingBatchDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCreditCardProcessingBatch = CType(Me.Table, CreditCardProcessingBatchDataTable)
        End Sub

        ''' <summary>
        ''' The getter casts the stored object. If the field holds DBNull, for example on a new row
        ''' or after SetCC_PaymentIDNull, the cast throws InvalidCastException, so call
        ''' IsCC_PaymentIDNull first.
        ''' </summary>
        Public Property CC_PaymentID() As Integer
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.CC_PaymentIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' On a row attached to the table, assigning raises the Changing and Changed events
                ' with action Change. Inside BeginEdit, they wait until EndEdit.
                Me(Me.tableCreditCardProcessingBatch.CC_PaymentIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Returns True only for DBNull. A stored 0 counts as a value.
        ''' </summary>
        Public Function IsCC_PaymentIDNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.CC_PaymentIDColumn)
        End Function

        ''' <summary>
        ''' Convert.DBNull is the DBNull.Value singleton. After this call, IsCC_PaymentIDNull
        ''' returns True and the getter throws.
        ''' </summary>
        Public Sub SetCC_PaymentIDNull()
            Me(Me.tableCreditCardProcessingBatch.CC_PaymentIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Stored as a plain Integer with no range check: whatever number is assigned is kept
        ''' unchanged.
        ''' </summary>
        Public Property YearExpires() As Integer
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.YearExpiresColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCreditCardProcessingBatch.YearExpiresColumn) = value
            End Set
        End Property

        Public Function IsYearExpiresNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.YearExpiresColumn)
        End Function

        Public Sub SetYearExpiresNull()
            Me(Me.tableCreditCardProcessingBatch.YearExpiresColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' No bounds are applied, so 0 or 13 is stored and read back just as given.
        ''' </summary>
        Public Property MonthExpires() As Integer
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.MonthExpiresColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCreditCardProcessingBatch.MonthExpiresColumn) = value
            End Set
        End Property

        Public Function IsMonthExpiresNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.MonthExpiresColumn)
        End Function

        Public Sub SetMonthExpiresNull()
            Me(Me.tableCreditCardProcessingBatch.MonthExpiresColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Integer field. As with the others, a DBNull value makes the getter throw, so check
        ''' IsTPNOrderIDNull first.
        ''' </summary>
        Public Property TPNOrderID() As Integer
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.TPNOrderIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCreditCardProcessingBatch.TPNOrderIDColumn) = value
            End Set
        End Property

        Public Function IsTPNOrderIDNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.TPNOrderIDColumn)
        End Function

        Public Sub SetTPNOrderIDNull()
            Me(Me.tableCreditCardProcessingBatch.TPNOrderIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Read back as a Double. An Integer assigned here widens, so 25 reads back as 25.0.
        ''' </summary>
        Public Property Amount() As Double
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.AmountColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableCreditCardProcessingBatch.AmountColumn) = value
            End Set
        End Property

        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.AmountColumn)
        End Function

        Public Sub SetAmountNull()
            Me(Me.tableCreditCardProcessingBatch.AmountColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Kept as text, so spaces and leading zeros are preserved exactly as assigned.
        ''' </summary>
        Public Property CardNumber() As String
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.CardNumberColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCreditCardProcessingBatch.CardNumberColumn) = value
            End Set
        End Property

        Public Function IsCardNumberNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.CardNumberColumn)
        End Function

        Public Sub SetCardNumberNull()
            Me(Me.tableCreditCardProcessingBatch.CardNumberColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Free text; no list of allowed values is enforced at this level.
        ''' </summary>
        Public Property TypeOfCard() As String
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.TypeOfCardColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCreditCardProcessingBatch.TypeOfCardColumn) = value
            End Set
        End Property

        Public Function IsTypeOfCardNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.TypeOfCardColumn)
        End Function

        Public Sub SetTypeOfCardNull()
            Me(Me.tableCreditCardProcessingBatch.TypeOfCardColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Stored as a String, so "0123" stays four characters, where an Integer column would hold
        ''' 123.
        ''' </summary>
        Public Property SecurityCode() As String
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.SecurityCodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCreditCardProcessingBatch.SecurityCodeColumn) = value
            End Set
        End Property

        Public Function IsSecurityCodeNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.SecurityCodeColumn)
        End Function

        Public Sub SetSecurityCodeNull()
            Me(Me.tableCreditCardProcessingBatch.SecurityCodeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' For a row whose address line is DBNull, the getter throws InvalidCastException rather
        ''' than returning Nothing or an empty string.
        ''' </summary>
        Public Property Address1() As String
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.Address1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCreditCardProcessingBatch.Address1Column) = value
            End Set
        End Property

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableCreditCardProcessingBatch.Address1Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Test IsAddress2Null before reading, since a DBNull value here makes the getter throw.
        ''' </summary>
        Public Property Address2() As String
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.Address2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCreditCardProcessingBatch.Address2Column) = value
            End Set
        End Property

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableCreditCardProcessingBatch.Address2Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same string pattern: the getter casts, the setter stores, and DBNull must be checked
        ''' with IsCityNull.
        ''' </summary>
        Public Property City() As String
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.CityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCreditCardProcessingBatch.CityColumn) = value
            End Set
        End Property

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableCreditCardProcessingBatch.CityColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Any string is accepted; no length or format rule applies in this class.
        ''' </summary>
        Public Property State() As String
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.StateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCreditCardProcessingBatch.StateColumn) = value
            End Set
        End Property

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableCreditCardProcessingBatch.StateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The getter throws on DBNull. Code that reads it without IsCountryNull must be sure the
        ''' value was set.
        ''' </summary>
        Public Property Country() As String
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.CountryColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCreditCardProcessingBatch.CountryColumn) = value
            End Set
        End Property

        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.CountryColumn)
        End Function

        Public Sub SetCountryNull()
            Me(Me.tableCreditCardProcessingBatch.CountryColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Text keeps leading zeros, so "01234" is stored and returned with all five characters.
        ''' </summary>
        Public Property Zip() As String
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.ZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCreditCardProcessingBatch.ZipColumn) = value
            End Set
        End Property

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableCreditCardProcessingBatch.ZipColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The getter converts the stored object to String. DBNull cannot be converted, hence the
        ''' paired IsFirstNameNull check.
        ''' </summary>
        Public Property FirstName() As String
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.FirstNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCreditCardProcessingBatch.FirstNameColumn) = value
            End Set
        End Property

        Public Function IsFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.FirstNameColumn)
        End Function

        Public Sub SetFirstNameNull()
            Me(Me.tableCreditCardProcessingBatch.FirstNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Set and read independently of FirstName; nothing here ties the two together.
        ''' </summary>
        Public Property LastName() As String
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.LastNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCreditCardProcessingBatch.LastNameColumn) = value
            End Set
        End Property

        Public Function IsLastNameNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.LastNameColumn)
        End Function

        Public Sub SetLastNameNull()
            Me(Me.tableCreditCardProcessingBatch.LastNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String field read with a cast. IsRevenueDescrNull guards against the DBNull case.
        ''' </summary>
        Public Property RevenueDescr() As String
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.RevenueDescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCreditCardProcessingBatch.RevenueDescrColumn) = value
            End Set
        End Property

        Public Function IsRevenueDescrNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.RevenueDescrColumn)
        End Function

        Public Sub SetRevenueDescrNull()
            Me(Me.tableCreditCardProcessingBatch.RevenueDescrColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Text value. As in the other accessors, DBNull makes the getter throw
        ''' InvalidCastException.
        ''' </summary>
        Public Property RevenueItem() As String
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.RevenueItemColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCreditCardProcessingBatch.RevenueItemColumn) = value
            End Set
        End Property

        Public Function IsRevenueItemNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.RevenueItemColumn)
        End Function

        Public Sub SetRevenueItemNull()
            Me(Me.tableCreditCardProcessingBatch.RevenueItemColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Integer field. Reading it while it holds DBNull throws, so test IsEventIDNull first.
        ''' </summary>
        Public Property EventID() As Integer
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.EventIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCreditCardProcessingBatch.EventIDColumn) = value
            End Set
        End Property

        Public Function IsEventIDNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.EventIDColumn)
        End Function

        Public Sub SetEventIDNull()
            Me(Me.tableCreditCardProcessingBatch.EventIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String accessor; setting it on an attached row raises the table's change events.
        ''' </summary>
        Public Property EventName() As String
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.EventNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCreditCardProcessingBatch.EventNameColumn) = value
            End Set
        End Property

        Public Function IsEventNameNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.EventNameColumn)
        End Function

        Public Sub SetEventNameNull()
            Me(Me.tableCreditCardProcessingBatch.EventNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Last column, index 20 in ItemArray, which is the last parameter of the field-list
        ''' AddCreditCardProcessingBatchRow.
        ''' </summary>
        Public Property ChangedBy() As String
            Get
                Return CType(Me(Me.tableCreditCardProcessingBatch.ChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCreditCardProcessingBatch.ChangedByColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' True only when the column holds DBNull; an empty string counts as a value.
        ''' </summary>
        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableCreditCardProcessingBatch.ChangedByColumn)
        End Function

        ''' <summary>
        ''' After this call, IsChangedByNull returns True and the ChangedBy getter throws until a
        ''' string is assigned.
        ''' </summary>
        Public Sub SetChangedByNull()
            Me(Me.tableCreditCardProcessingBatch.ChangedByColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event data for the typed events. The row and action are fixed at construction and only read
    ''' afterwards.
    ''' </summary>
    Public Class CreditCardProcessingBatchRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As CreditCardProcessingBatchRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Built by the table's overrides from the base event args, which supply the row cast to
        ''' this row class and the action that triggered the event.
        ''' </summary>
        Public Sub New(ByVal row As CreditCardProcessingBatchRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' The affected row. In a Deleted event, its current values can no longer be read.
        ''' </summary>
        Public ReadOnly Property Row() As CreditCardProcessingBatchRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Why the event fired, for example Add, Change or Delete, as passed on from the base
        ''' event.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
